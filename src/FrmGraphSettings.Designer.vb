Option Strict Off
Option Explicit On
Partial Class FrmGraphSettings
	Inherits System.Windows.Forms.Form
	
#Region "Windows Form Designer generated code "
	<System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(FrmGraphSettings))
        Me.txtXMin = New System.Windows.Forms.TextBox
        Me.txtYMin = New System.Windows.Forms.TextBox
        Me.txtXMax = New System.Windows.Forms.TextBox
        Me.txtYMax = New System.Windows.Forms.TextBox
        Me.LbLYMax = New System.Windows.Forms.Label
        Me.LbLXmax = New System.Windows.Forms.Label
        Me.LbLXMin = New System.Windows.Forms.Label
        Me.LbLYMin = New System.Windows.Forms.Label
        Me.LbLErrMsg = New System.Windows.Forms.Label
        Me.TimerErrMsg = New System.Windows.Forms.Timer(Me.components)
        Me.chlManualSetting = New System.Windows.Forms.CheckBox
        Me.txtErr = New System.Windows.Forms.TextBox
        Me.btnOk = New System.Windows.Forms.Button
        Me.SuspendLayout()
        '
        'txtXMin
        '
        Me.txtXMin.AutoSize = False
        Me.txtXMin.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.8!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(177, Byte))
        Me.txtXMin.Location = New System.Drawing.Point(200, 192)
        Me.txtXMin.Name = "txtXMin"
        Me.txtXMin.Size = New System.Drawing.Size(62, 30)
        Me.txtXMin.TabIndex = 115
        Me.txtXMin.Text = "0"
        '
        'txtYMin
        '
        Me.txtYMin.AutoSize = False
        Me.txtYMin.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.8!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(177, Byte))
        Me.txtYMin.Location = New System.Drawing.Point(72, 153)
        Me.txtYMin.Name = "txtYMin"
        Me.txtYMin.Size = New System.Drawing.Size(62, 30)
        Me.txtYMin.TabIndex = 114
        Me.txtYMin.Text = "0"
        '
        'txtXMax
        '
        Me.txtXMax.AutoSize = False
        Me.txtXMax.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.8!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(177, Byte))
        Me.txtXMax.Location = New System.Drawing.Point(384, 192)
        Me.txtXMax.Name = "txtXMax"
        Me.txtXMax.Size = New System.Drawing.Size(62, 30)
        Me.txtXMax.TabIndex = 113
        Me.txtXMax.Text = "1000"
        '
        'txtYMax
        '
        Me.txtYMax.AutoSize = False
        Me.txtYMax.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.8!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(177, Byte))
        Me.txtYMax.Location = New System.Drawing.Point(76, 44)
        Me.txtYMax.Name = "txtYMax"
        Me.txtYMax.Size = New System.Drawing.Size(57, 30)
        Me.txtYMax.TabIndex = 112
        Me.txtYMax.Text = "1000"
        '
        'LbLYMax
        '
        Me.LbLYMax.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.LbLYMax.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(177, Byte))
        Me.LbLYMax.Location = New System.Drawing.Point(8, 44)
        Me.LbLYMax.Name = "LbLYMax"
        Me.LbLYMax.Size = New System.Drawing.Size(64, 30)
        Me.LbLYMax.TabIndex = 116
        Me.LbLYMax.Text = "Y Max"
        Me.LbLYMax.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'LbLXmax
        '
        Me.LbLXmax.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.LbLXmax.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(177, Byte))
        Me.LbLXmax.Location = New System.Drawing.Point(320, 192)
        Me.LbLXmax.Name = "LbLXmax"
        Me.LbLXmax.Size = New System.Drawing.Size(64, 30)
        Me.LbLXmax.TabIndex = 117
        Me.LbLXmax.Text = "X Max"
        Me.LbLXmax.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'LbLXMin
        '
        Me.LbLXMin.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.LbLXMin.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(177, Byte))
        Me.LbLXMin.Location = New System.Drawing.Point(136, 192)
        Me.LbLXMin.Name = "LbLXMin"
        Me.LbLXMin.Size = New System.Drawing.Size(64, 30)
        Me.LbLXMin.TabIndex = 118
        Me.LbLXMin.Text = "X Min"
        Me.LbLXMin.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'LbLYMin
        '
        Me.LbLYMin.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.LbLYMin.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(177, Byte))
        Me.LbLYMin.Location = New System.Drawing.Point(8, 152)
        Me.LbLYMin.Name = "LbLYMin"
        Me.LbLYMin.Size = New System.Drawing.Size(64, 30)
        Me.LbLYMin.TabIndex = 119
        Me.LbLYMin.Text = "Y Min"
        Me.LbLYMin.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'LbLErrMsg
        '
        Me.LbLErrMsg.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.LbLErrMsg.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(177, Byte))
        Me.LbLErrMsg.Location = New System.Drawing.Point(10, 231)
        Me.LbLErrMsg.Name = "LbLErrMsg"
        Me.LbLErrMsg.Size = New System.Drawing.Size(451, 30)
        Me.LbLErrMsg.TabIndex = 120
        Me.LbLErrMsg.Text = ""
        Me.LbLErrMsg.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'TimerErrMsg
        '
        Me.TimerErrMsg.Interval = 500
        '
        'chlManualSetting
        '
        Me.chlManualSetting.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.8!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(177, Byte))
        Me.chlManualSetting.Location = New System.Drawing.Point(17, 192)
        Me.chlManualSetting.Name = "chlManualSetting"
        Me.chlManualSetting.TabIndex = 121
        Me.chlManualSetting.Text = "Manual"
        Me.chlManualSetting.Visible = False
        '
        'txtErr
        '
        Me.txtErr.AutoSize = False
        Me.txtErr.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.8!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(177, Byte))
        Me.txtErr.Location = New System.Drawing.Point(203, 117)
        Me.txtErr.Name = "txtErr"
        Me.txtErr.Size = New System.Drawing.Size(157, 30)
        Me.txtErr.TabIndex = 122
        Me.txtErr.Text = "0500"
        Me.txtErr.Visible = False
        '
        'btnOk
        '
        Me.btnOk.Font = New System.Drawing.Font("Microsoft Sans Serif", 13.8!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(177, Byte))
        Me.btnOk.Location = New System.Drawing.Point(179, 48)
        Me.btnOk.Name = "btnOk"
        Me.btnOk.Size = New System.Drawing.Size(224, 104)
        Me.btnOk.TabIndex = 123
        Me.btnOk.Text = "OK"
        '
        'FrmGraphSettings
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(6, 15)
        Me.ClientSize = New System.Drawing.Size(468, 264)
        Me.Controls.Add(Me.btnOk)
        Me.Controls.Add(Me.txtErr)
        Me.Controls.Add(Me.chlManualSetting)
        Me.Controls.Add(Me.LbLErrMsg)
        Me.Controls.Add(Me.LbLYMin)
        Me.Controls.Add(Me.LbLXMin)
        Me.Controls.Add(Me.LbLXmax)
        Me.Controls.Add(Me.LbLYMax)
        Me.Controls.Add(Me.txtXMin)
        Me.Controls.Add(Me.txtYMin)
        Me.Controls.Add(Me.txtXMax)
        Me.Controls.Add(Me.txtYMax)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.Fixed3D
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.Name = "FrmGraphSettings"
        Me.Text = "Graph Settings"
        Me.ResumeLayout(False)

    End Sub
	Protected Overloads Overrides Sub Dispose(ByVal Disposing As Boolean)
		If Disposing Then
			If Not components Is Nothing Then
				components.Dispose()
			End If
		End If
		MyBase.Dispose(Disposing)
	End Sub
    Private components As System.ComponentModel.IContainer
    Friend WithEvents txtXMin As System.Windows.Forms.TextBox
    Friend WithEvents txtYMin As System.Windows.Forms.TextBox
    Friend WithEvents txtXMax As System.Windows.Forms.TextBox
    Friend WithEvents LbLYMax As System.Windows.Forms.Label
    Friend WithEvents LbLXmax As System.Windows.Forms.Label
    Friend WithEvents LbLXMin As System.Windows.Forms.Label
    Friend WithEvents LbLYMin As System.Windows.Forms.Label
    Friend WithEvents LbLErrMsg As System.Windows.Forms.Label
    Friend WithEvents TimerErrMsg As System.Windows.Forms.Timer
    Friend WithEvents chlManualSetting As System.Windows.Forms.CheckBox
    Friend WithEvents txtErr As System.Windows.Forms.TextBox
    Friend WithEvents btnOk As System.Windows.Forms.Button
    Friend WithEvents txtYMax As System.Windows.Forms.TextBox
#End Region
End Class
