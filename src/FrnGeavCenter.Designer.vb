Partial Public Class FrnGeavCenter
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Friend WithEvents GrSettings As System.Windows.Forms.GroupBox
    Friend WithEvents Gr_Length As System.Windows.Forms.GroupBox
    Friend WithEvents cbxXY_Unit As System.Windows.Forms.ComboBox
    Friend WithEvents Gr_Weight As System.Windows.Forms.GroupBox
    Friend WithEvents cbxWGT_unit As System.Windows.Forms.ComboBox
    Friend WithEvents cbxXY_Digits As System.Windows.Forms.ComboBox
    Friend WithEvents cbxWGT_Digits As System.Windows.Forms.ComboBox
    Friend WithEvents nudSize As System.Windows.Forms.NumericUpDown
    Friend WithEvents txtXbase As System.Windows.Forms.TextBox
    Friend WithEvents txtYbase As System.Windows.Forms.TextBox
    Friend WithEvents txtWbase As System.Windows.Forms.TextBox
    Friend WithEvents Gr_Data_of_pointBase As System.Windows.Forms.GroupBox
    Friend WithEvents LbLReport As System.Windows.Forms.Label
    Friend WithEvents LbLReportHeader As System.Windows.Forms.Label
    Friend WithEvents LbLReportTime As System.Windows.Forms.Label
    Friend WithEvents LbLReportCaption1 As System.Windows.Forms.Label
    Friend WithEvents LbLReportCaption2 As System.Windows.Forms.Label
    Friend WithEvents LbLReportCaption3 As System.Windows.Forms.Label
    Friend WithEvents LbLReportFooter1 As System.Windows.Forms.Label
    Friend WithEvents LbLReportFooter2 As System.Windows.Forms.Label
    Friend WithEvents LbLOutput As System.Windows.Forms.Label
    Friend WithEvents Input As System.Windows.Forms.Label
    Friend WithEvents btnProduceReport As System.Windows.Forms.Button
    Friend WithEvents LbLNumberOfLoadCells As System.Windows.Forms.Label
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents LbLWbase As System.Windows.Forms.Label
    Friend WithEvents LbLXbase As System.Windows.Forms.Label
    Friend WithEvents LbLYbase As System.Windows.Forms.Label
    Friend WithEvents LbLTableBorder As System.Windows.Forms.Label
    Friend WithEvents GrGraph As System.Windows.Forms.GroupBox
    Friend WithEvents LbLAutoSize As System.Windows.Forms.Label
    Friend WithEvents btnShowGraph As System.Windows.Forms.Button
    Friend WithEvents PicXscale As System.Windows.Forms.PictureBox
    Friend WithEvents PicYscale As System.Windows.Forms.PictureBox
    Friend WithEvents picGraph As System.Windows.Forms.PictureBox
    Friend WithEvents TimerPic As System.Windows.Forms.Timer
    Friend WithEvents cbxSampleFiles As System.Windows.Forms.ComboBox
    Friend WithEvents btnGraphSettings As System.Windows.Forms.Button
    Friend WithEvents LbLErrMsg As System.Windows.Forms.Label
    Friend WithEvents TimerErrMsg As System.Windows.Forms.Timer
    Friend WithEvents LbLWgtDigits As System.Windows.Forms.Label
    Friend WithEvents LbLWgtUnit As System.Windows.Forms.Label
    Friend WithEvents LbLXYDigits As System.Windows.Forms.Label
    Friend WithEvents LbLXYunit As System.Windows.Forms.Label
    Friend WithEvents LbLLoadCellBase As System.Windows.Forms.Label
    Friend WithEvents LnkLbLIMSsite As System.Windows.Forms.LinkLabel
    Friend WithEvents btnRefreshReport As System.Windows.Forms.Button
    Friend WithEvents PicIMSlogo As System.Windows.Forms.PictureBox
    Friend WithEvents LbLExamples As System.Windows.Forms.Label
    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(FrnGeavCenter))
        Me.GrSettings = New System.Windows.Forms.GroupBox()
        Me.LbLExamples = New System.Windows.Forms.Label()
        Me.cbxSampleFiles = New System.Windows.Forms.ComboBox()
        Me.LbLNumberOfLoadCells = New System.Windows.Forms.Label()
        Me.nudSize = New System.Windows.Forms.NumericUpDown()
        Me.Gr_Weight = New System.Windows.Forms.GroupBox()
        Me.LbLWgtDigits = New System.Windows.Forms.Label()
        Me.LbLWgtUnit = New System.Windows.Forms.Label()
        Me.cbxWGT_Digits = New System.Windows.Forms.ComboBox()
        Me.cbxWGT_unit = New System.Windows.Forms.ComboBox()
        Me.Gr_Length = New System.Windows.Forms.GroupBox()
        Me.LbLXYDigits = New System.Windows.Forms.Label()
        Me.LbLXYunit = New System.Windows.Forms.Label()
        Me.cbxXY_Digits = New System.Windows.Forms.ComboBox()
        Me.cbxXY_Unit = New System.Windows.Forms.ComboBox()
        Me.PicIMSlogo = New System.Windows.Forms.PictureBox()
        Me.Gr_Data_of_pointBase = New System.Windows.Forms.GroupBox()
        Me.LbLYbase = New System.Windows.Forms.Label()
        Me.LbLXbase = New System.Windows.Forms.Label()
        Me.LbLWbase = New System.Windows.Forms.Label()
        Me.txtWbase = New System.Windows.Forms.TextBox()
        Me.txtYbase = New System.Windows.Forms.TextBox()
        Me.txtXbase = New System.Windows.Forms.TextBox()
        Me.LbLReport = New System.Windows.Forms.Label()
        Me.LbLReportHeader = New System.Windows.Forms.Label()
        Me.LbLReportTime = New System.Windows.Forms.Label()
        Me.LbLReportCaption1 = New System.Windows.Forms.Label()
        Me.LbLReportCaption2 = New System.Windows.Forms.Label()
        Me.LbLReportCaption3 = New System.Windows.Forms.Label()
        Me.LbLReportFooter1 = New System.Windows.Forms.Label()
        Me.LbLReportFooter2 = New System.Windows.Forms.Label()
        Me.LbLErrMsg = New System.Windows.Forms.Label()
        Me.LbLOutput = New System.Windows.Forms.Label()
        Me.Input = New System.Windows.Forms.Label()
        Me.btnProduceReport = New System.Windows.Forms.Button()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.LbLTableBorder = New System.Windows.Forms.Label()
        Me.GrGraph = New System.Windows.Forms.GroupBox()
        Me.LnkLbLIMSsite = New System.Windows.Forms.LinkLabel()
        Me.LbLAutoSize = New System.Windows.Forms.Label()
        Me.btnShowGraph = New System.Windows.Forms.Button()
        Me.PicXscale = New System.Windows.Forms.PictureBox()
        Me.PicYscale = New System.Windows.Forms.PictureBox()
        Me.picGraph = New System.Windows.Forms.PictureBox()
        Me.TimerPic = New System.Windows.Forms.Timer(Me.components)
        Me.btnGraphSettings = New System.Windows.Forms.Button()
        Me.TimerErrMsg = New System.Windows.Forms.Timer(Me.components)
        Me.LbLLoadCellBase = New System.Windows.Forms.Label()
        Me.btnRefreshReport = New System.Windows.Forms.Button()
        Me.GrSettings.SuspendLayout()
        CType(Me.nudSize, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Gr_Weight.SuspendLayout()
        Me.Gr_Length.SuspendLayout()
        Me.Gr_Data_of_pointBase.SuspendLayout()
        Me.GrGraph.SuspendLayout()
        Me.SuspendLayout()
        '
        'GrSettings
        '
        Me.GrSettings.Controls.Add(Me.LbLExamples)
        Me.GrSettings.Controls.Add(Me.cbxSampleFiles)
        Me.GrSettings.Controls.Add(Me.LbLNumberOfLoadCells)
        Me.GrSettings.Controls.Add(Me.nudSize)
        Me.GrSettings.Controls.Add(Me.Gr_Weight)
        Me.GrSettings.Controls.Add(Me.Gr_Length)
        Me.GrSettings.Controls.Add(Me.PicIMSlogo)
        Me.GrSettings.Location = New System.Drawing.Point(10, 50)
        Me.GrSettings.Name = "GrSettings"
        Me.GrSettings.Size = New System.Drawing.Size(336, 151)
        Me.GrSettings.TabIndex = 0
        Me.GrSettings.TabStop = False
        '
        'LbLExamples
        '
        Me.LbLExamples.BackColor = System.Drawing.Color.White
        Me.LbLExamples.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.LbLExamples.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.2!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(177, Byte))
        Me.LbLExamples.Location = New System.Drawing.Point(187, 18)
        Me.LbLExamples.Name = "LbLExamples"
        Me.LbLExamples.Size = New System.Drawing.Size(96, 24)
        Me.LbLExamples.TabIndex = 20
        Me.LbLExamples.Text = "Examples"
        Me.LbLExamples.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'cbxSampleFiles
        '
        Me.cbxSampleFiles.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbxSampleFiles.Items.AddRange(New Object() {"0", "1", "2", "3", "4"})
        Me.cbxSampleFiles.Location = New System.Drawing.Point(283, 18)
        Me.cbxSampleFiles.Name = "cbxSampleFiles"
        Me.cbxSampleFiles.Size = New System.Drawing.Size(45, 24)
        Me.cbxSampleFiles.TabIndex = 19
        '
        'LbLNumberOfLoadCells
        '
        Me.LbLNumberOfLoadCells.BackColor = System.Drawing.Color.White
        Me.LbLNumberOfLoadCells.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.LbLNumberOfLoadCells.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.2!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(177, Byte))
        Me.LbLNumberOfLoadCells.Location = New System.Drawing.Point(8, 16)
        Me.LbLNumberOfLoadCells.Name = "LbLNumberOfLoadCells"
        Me.LbLNumberOfLoadCells.Size = New System.Drawing.Size(120, 24)
        Me.LbLNumberOfLoadCells.TabIndex = 15
        Me.LbLNumberOfLoadCells.Text = "# of load cells"
        Me.LbLNumberOfLoadCells.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'nudSize
        '
        Me.nudSize.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(177, Byte))
        Me.nudSize.Location = New System.Drawing.Point(135, 14)
        Me.nudSize.Maximum = New Decimal(New Integer() {4, 0, 0, 0})
        Me.nudSize.Minimum = New Decimal(New Integer() {2, 0, 0, 0})
        Me.nudSize.Name = "nudSize"
        Me.nudSize.Size = New System.Drawing.Size(47, 30)
        Me.nudSize.TabIndex = 2
        Me.nudSize.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.nudSize.Value = New Decimal(New Integer() {3, 0, 0, 0})
        '
        'Gr_Weight
        '
        Me.Gr_Weight.Controls.Add(Me.LbLWgtDigits)
        Me.Gr_Weight.Controls.Add(Me.LbLWgtUnit)
        Me.Gr_Weight.Controls.Add(Me.cbxWGT_Digits)
        Me.Gr_Weight.Controls.Add(Me.cbxWGT_unit)
        Me.Gr_Weight.Location = New System.Drawing.Point(8, 45)
        Me.Gr_Weight.Name = "Gr_Weight"
        Me.Gr_Weight.Size = New System.Drawing.Size(122, 98)
        Me.Gr_Weight.TabIndex = 1
        Me.Gr_Weight.TabStop = False
        Me.Gr_Weight.Text = "Weight"
        '
        'LbLWgtDigits
        '
        Me.LbLWgtDigits.BackColor = System.Drawing.Color.White
        Me.LbLWgtDigits.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.LbLWgtDigits.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.2!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(177, Byte))
        Me.LbLWgtDigits.Location = New System.Drawing.Point(2, 63)
        Me.LbLWgtDigits.Name = "LbLWgtDigits"
        Me.LbLWgtDigits.Size = New System.Drawing.Size(54, 25)
        Me.LbLWgtDigits.TabIndex = 17
        Me.LbLWgtDigits.Text = "Digits"
        Me.LbLWgtDigits.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'LbLWgtUnit
        '
        Me.LbLWgtUnit.BackColor = System.Drawing.Color.White
        Me.LbLWgtUnit.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.LbLWgtUnit.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.2!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(177, Byte))
        Me.LbLWgtUnit.Location = New System.Drawing.Point(6, 22)
        Me.LbLWgtUnit.Name = "LbLWgtUnit"
        Me.LbLWgtUnit.Size = New System.Drawing.Size(48, 24)
        Me.LbLWgtUnit.TabIndex = 16
        Me.LbLWgtUnit.Text = "Unit"
        Me.LbLWgtUnit.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'cbxWGT_Digits
        '
        Me.cbxWGT_Digits.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbxWGT_Digits.Items.AddRange(New Object() {"0", "1", "2", "3"})
        Me.cbxWGT_Digits.Location = New System.Drawing.Point(62, 63)
        Me.cbxWGT_Digits.Name = "cbxWGT_Digits"
        Me.cbxWGT_Digits.Size = New System.Drawing.Size(50, 24)
        Me.cbxWGT_Digits.TabIndex = 2
        '
        'cbxWGT_unit
        '
        Me.cbxWGT_unit.Items.AddRange(New Object() {"g", "kg", "ton", "oz", "lb"})
        Me.cbxWGT_unit.Location = New System.Drawing.Point(61, 24)
        Me.cbxWGT_unit.Name = "cbxWGT_unit"
        Me.cbxWGT_unit.Size = New System.Drawing.Size(54, 24)
        Me.cbxWGT_unit.TabIndex = 0
        Me.cbxWGT_unit.Text = "kg"
        '
        'Gr_Length
        '
        Me.Gr_Length.Controls.Add(Me.LbLXYDigits)
        Me.Gr_Length.Controls.Add(Me.LbLXYunit)
        Me.Gr_Length.Controls.Add(Me.cbxXY_Digits)
        Me.Gr_Length.Controls.Add(Me.cbxXY_Unit)
        Me.Gr_Length.Location = New System.Drawing.Point(201, 45)
        Me.Gr_Length.Name = "Gr_Length"
        Me.Gr_Length.Size = New System.Drawing.Size(126, 98)
        Me.Gr_Length.TabIndex = 0
        Me.Gr_Length.TabStop = False
        Me.Gr_Length.Text = "Position"
        '
        'LbLXYDigits
        '
        Me.LbLXYDigits.BackColor = System.Drawing.Color.White
        Me.LbLXYDigits.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.LbLXYDigits.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.2!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(177, Byte))
        Me.LbLXYDigits.Location = New System.Drawing.Point(8, 63)
        Me.LbLXYDigits.Name = "LbLXYDigits"
        Me.LbLXYDigits.Size = New System.Drawing.Size(54, 25)
        Me.LbLXYDigits.TabIndex = 19
        Me.LbLXYDigits.Text = "Digits"
        Me.LbLXYDigits.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'LbLXYunit
        '
        Me.LbLXYunit.BackColor = System.Drawing.Color.White
        Me.LbLXYunit.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.LbLXYunit.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.2!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(177, Byte))
        Me.LbLXYunit.Location = New System.Drawing.Point(11, 22)
        Me.LbLXYunit.Name = "LbLXYunit"
        Me.LbLXYunit.Size = New System.Drawing.Size(48, 24)
        Me.LbLXYunit.TabIndex = 18
        Me.LbLXYunit.Text = "Unit"
        Me.LbLXYunit.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'cbxXY_Digits
        '
        Me.cbxXY_Digits.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbxXY_Digits.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.cbxXY_Digits.Items.AddRange(New Object() {"0", "1", "2", "3"})
        Me.cbxXY_Digits.Location = New System.Drawing.Point(65, 65)
        Me.cbxXY_Digits.Name = "cbxXY_Digits"
        Me.cbxXY_Digits.Size = New System.Drawing.Size(47, 24)
        Me.cbxXY_Digits.TabIndex = 1
        '
        'cbxXY_Unit
        '
        Me.cbxXY_Unit.Items.AddRange(New Object() {"mm", "cm", "dm", "m"})
        Me.cbxXY_Unit.Location = New System.Drawing.Point(64, 25)
        Me.cbxXY_Unit.Name = "cbxXY_Unit"
        Me.cbxXY_Unit.Size = New System.Drawing.Size(52, 24)
        Me.cbxXY_Unit.TabIndex = 0
        Me.cbxXY_Unit.Text = "cm"
        '
        'PicIMSlogo
        '
        Me.PicIMSlogo.Cursor = System.Windows.Forms.Cursors.Hand
        Me.PicIMSlogo.Image = CType(resources.GetObject("PicIMSlogo.Image"), System.Drawing.Image)
        Me.PicIMSlogo.Location = New System.Drawing.Point(133, 54)
        Me.PicIMSlogo.Name = "PicIMSlogo"
        Me.PicIMSlogo.Size = New System.Drawing.Size(65, 86)
        Me.PicIMSlogo.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicIMSlogo.TabIndex = 118
        Me.PicIMSlogo.TabStop = False
        '
        'Gr_Data_of_pointBase
        '
        Me.Gr_Data_of_pointBase.BackColor = System.Drawing.SystemColors.Control
        Me.Gr_Data_of_pointBase.Controls.Add(Me.LbLYbase)
        Me.Gr_Data_of_pointBase.Controls.Add(Me.LbLXbase)
        Me.Gr_Data_of_pointBase.Controls.Add(Me.LbLWbase)
        Me.Gr_Data_of_pointBase.Controls.Add(Me.txtWbase)
        Me.Gr_Data_of_pointBase.Controls.Add(Me.txtYbase)
        Me.Gr_Data_of_pointBase.Controls.Add(Me.txtXbase)
        Me.Gr_Data_of_pointBase.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.2!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(177, Byte))
        Me.Gr_Data_of_pointBase.Location = New System.Drawing.Point(16, 256)
        Me.Gr_Data_of_pointBase.Name = "Gr_Data_of_pointBase"
        Me.Gr_Data_of_pointBase.Size = New System.Drawing.Size(320, 56)
        Me.Gr_Data_of_pointBase.TabIndex = 3
        Me.Gr_Data_of_pointBase.TabStop = False
        '
        'LbLYbase
        '
        Me.LbLYbase.BackColor = System.Drawing.SystemColors.Control
        Me.LbLYbase.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(177, Byte))
        Me.LbLYbase.Location = New System.Drawing.Point(222, 22)
        Me.LbLYbase.Name = "LbLYbase"
        Me.LbLYbase.Size = New System.Drawing.Size(86, 29)
        Me.LbLYbase.TabIndex = 19
        Me.LbLYbase.Text = "Y"
        Me.LbLYbase.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'LbLXbase
        '
        Me.LbLXbase.BackColor = System.Drawing.SystemColors.Control
        Me.LbLXbase.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(177, Byte))
        Me.LbLXbase.Location = New System.Drawing.Point(116, 14)
        Me.LbLXbase.Name = "LbLXbase"
        Me.LbLXbase.Size = New System.Drawing.Size(88, 29)
        Me.LbLXbase.TabIndex = 18
        Me.LbLXbase.Text = "X"
        Me.LbLXbase.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'LbLWbase
        '
        Me.LbLWbase.BackColor = System.Drawing.SystemColors.Control
        Me.LbLWbase.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(177, Byte))
        Me.LbLWbase.Location = New System.Drawing.Point(35, 21)
        Me.LbLWbase.Name = "LbLWbase"
        Me.LbLWbase.Size = New System.Drawing.Size(87, 29)
        Me.LbLWbase.TabIndex = 17
        Me.LbLWbase.Text = "Weight"
        Me.LbLWbase.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'txtWbase
        '
        Me.txtWbase.AutoSize = False
        Me.txtWbase.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txtWbase.Enabled = False
        Me.txtWbase.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(177, Byte))
        Me.txtWbase.Location = New System.Drawing.Point(35, 21)
        Me.txtWbase.Name = "txtWbase"
        Me.txtWbase.Size = New System.Drawing.Size(87, 29)
        Me.txtWbase.TabIndex = 7
        Me.txtWbase.Text = "Weight"
        Me.txtWbase.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtYbase
        '
        Me.txtYbase.AutoSize = False
        Me.txtYbase.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txtYbase.Enabled = False
        Me.txtYbase.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(177, Byte))
        Me.txtYbase.Location = New System.Drawing.Point(234, 21)
        Me.txtYbase.Name = "txtYbase"
        Me.txtYbase.Size = New System.Drawing.Size(74, 29)
        Me.txtYbase.TabIndex = 6
        Me.txtYbase.Text = "Y"
        Me.txtYbase.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtXbase
        '
        Me.txtXbase.AutoSize = False
        Me.txtXbase.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txtXbase.Enabled = False
        Me.txtXbase.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(177, Byte))
        Me.txtXbase.Location = New System.Drawing.Point(149, 21)
        Me.txtXbase.Name = "txtXbase"
        Me.txtXbase.Size = New System.Drawing.Size(72, 29)
        Me.txtXbase.TabIndex = 5
        Me.txtXbase.Text = "X"
        Me.txtXbase.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'LbLReport
        '
        Me.LbLReport.BackColor = System.Drawing.Color.White
        Me.LbLReport.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.LbLReport.Font = New System.Drawing.Font("Courier New", 16.2!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(177, Byte))
        Me.LbLReport.Location = New System.Drawing.Point(353, 225)
        Me.LbLReport.Name = "LbLReport"
        Me.LbLReport.Size = New System.Drawing.Size(495, 142)
        Me.LbLReport.TabIndex = 4
        Me.LbLReport.Text = "Report"
        '
        'LbLReportHeader
        '
        Me.LbLReportHeader.BackColor = System.Drawing.Color.White
        Me.LbLReportHeader.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.LbLReportHeader.Font = New System.Drawing.Font("Courier New", 16.2!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(177, Byte))
        Me.LbLReportHeader.Location = New System.Drawing.Point(353, 50)
        Me.LbLReportHeader.Name = "LbLReportHeader"
        Me.LbLReportHeader.Size = New System.Drawing.Size(559, 31)
        Me.LbLReportHeader.TabIndex = 5
        Me.LbLReportHeader.Text = "Center of Gravity Report"
        Me.LbLReportHeader.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'LbLReportTime
        '
        Me.LbLReportTime.BackColor = System.Drawing.Color.White
        Me.LbLReportTime.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.LbLReportTime.Font = New System.Drawing.Font("Courier New", 13.8!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(177, Byte))
        Me.LbLReportTime.Location = New System.Drawing.Point(353, 84)
        Me.LbLReportTime.Name = "LbLReportTime"
        Me.LbLReportTime.Size = New System.Drawing.Size(495, 33)
        Me.LbLReportTime.TabIndex = 6
        Me.LbLReportTime.Text = "Time"
        Me.LbLReportTime.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'LbLReportCaption1
        '
        Me.LbLReportCaption1.BackColor = System.Drawing.Color.White
        Me.LbLReportCaption1.Font = New System.Drawing.Font("Courier New", 16.2!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(177, Byte))
        Me.LbLReportCaption1.Location = New System.Drawing.Point(353, 123)
        Me.LbLReportCaption1.Name = "LbLReportCaption1"
        Me.LbLReportCaption1.Size = New System.Drawing.Size(495, 31)
        Me.LbLReportCaption1.TabIndex = 7
        Me.LbLReportCaption1.Text = "Center of Gravity Report Caption"
        Me.LbLReportCaption1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'LbLReportCaption2
        '
        Me.LbLReportCaption2.BackColor = System.Drawing.Color.White
        Me.LbLReportCaption2.Font = New System.Drawing.Font("Courier New", 16.2!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(177, Byte))
        Me.LbLReportCaption2.Location = New System.Drawing.Point(353, 156)
        Me.LbLReportCaption2.Name = "LbLReportCaption2"
        Me.LbLReportCaption2.Size = New System.Drawing.Size(495, 32)
        Me.LbLReportCaption2.TabIndex = 8
        Me.LbLReportCaption2.Text = "Center of Gravity Report Caption"
        Me.LbLReportCaption2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'LbLReportCaption3
        '
        Me.LbLReportCaption3.BackColor = System.Drawing.Color.White
        Me.LbLReportCaption3.Font = New System.Drawing.Font("Courier New", 16.2!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(177, Byte))
        Me.LbLReportCaption3.Location = New System.Drawing.Point(353, 190)
        Me.LbLReportCaption3.Name = "LbLReportCaption3"
        Me.LbLReportCaption3.Size = New System.Drawing.Size(495, 33)
        Me.LbLReportCaption3.TabIndex = 9
        Me.LbLReportCaption3.Text = "Center of Gravity Report Caption"
        Me.LbLReportCaption3.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'LbLReportFooter1
        '
        Me.LbLReportFooter1.BackColor = System.Drawing.Color.White
        Me.LbLReportFooter1.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.LbLReportFooter1.Font = New System.Drawing.Font("Courier New", 16.2!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(177, Byte))
        Me.LbLReportFooter1.Location = New System.Drawing.Point(352, 376)
        Me.LbLReportFooter1.Name = "LbLReportFooter1"
        Me.LbLReportFooter1.Size = New System.Drawing.Size(559, 32)
        Me.LbLReportFooter1.TabIndex = 10
        Me.LbLReportFooter1.Text = "Total"
        Me.LbLReportFooter1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'LbLReportFooter2
        '
        Me.LbLReportFooter2.BackColor = System.Drawing.Color.White
        Me.LbLReportFooter2.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.LbLReportFooter2.Font = New System.Drawing.Font("Courier New", 16.2!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(177, Byte))
        Me.LbLReportFooter2.Location = New System.Drawing.Point(352, 416)
        Me.LbLReportFooter2.Name = "LbLReportFooter2"
        Me.LbLReportFooter2.Size = New System.Drawing.Size(559, 32)
        Me.LbLReportFooter2.TabIndex = 11
        Me.LbLReportFooter2.Text = "Center of Gravity Report"
        Me.LbLReportFooter2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'LbLErrMsg
        '
        Me.LbLErrMsg.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.LbLErrMsg.Font = New System.Drawing.Font("Microsoft Sans Serif", 13.8!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(177, Byte))
        Me.LbLErrMsg.Location = New System.Drawing.Point(352, 501)
        Me.LbLErrMsg.Name = "LbLErrMsg"
        Me.LbLErrMsg.Size = New System.Drawing.Size(559, 32)
        Me.LbLErrMsg.TabIndex = 12
        Me.LbLErrMsg.Text = "LbLErrMsg"
        Me.LbLErrMsg.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.LbLErrMsg.Visible = False
        '
        'LbLOutput
        '
        Me.LbLOutput.BackColor = System.Drawing.Color.White
        Me.LbLOutput.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.LbLOutput.Font = New System.Drawing.Font("Courier New", 16.2!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(177, Byte))
        Me.LbLOutput.Location = New System.Drawing.Point(353, 15)
        Me.LbLOutput.Name = "LbLOutput"
        Me.LbLOutput.Size = New System.Drawing.Size(559, 32)
        Me.LbLOutput.TabIndex = 13
        Me.LbLOutput.Text = "Output"
        Me.LbLOutput.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Input
        '
        Me.Input.BackColor = System.Drawing.Color.White
        Me.Input.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Input.Font = New System.Drawing.Font("Courier New", 16.2!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(177, Byte))
        Me.Input.Location = New System.Drawing.Point(12, 15)
        Me.Input.Name = "Input"
        Me.Input.Size = New System.Drawing.Size(320, 32)
        Me.Input.TabIndex = 14
        Me.Input.Text = "Input"
        Me.Input.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'btnProduceReport
        '
        Me.btnProduceReport.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(177, Byte))
        Me.btnProduceReport.Location = New System.Drawing.Point(168, 210)
        Me.btnProduceReport.Name = "btnProduceReport"
        Me.btnProduceReport.Size = New System.Drawing.Size(178, 32)
        Me.btnProduceReport.TabIndex = 15
        Me.btnProduceReport.Text = "Report / Graph"
        '
        'ToolTip1
        '
        Me.ToolTip1.ShowAlways = True
        '
        'LbLTableBorder
        '
        Me.LbLTableBorder.BackColor = System.Drawing.SystemColors.ControlDark
        Me.LbLTableBorder.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.LbLTableBorder.Font = New System.Drawing.Font("Courier New", 16.2!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(177, Byte))
        Me.LbLTableBorder.Location = New System.Drawing.Point(10, 245)
        Me.LbLTableBorder.Name = "LbLTableBorder"
        Me.LbLTableBorder.Size = New System.Drawing.Size(336, 143)
        Me.LbLTableBorder.TabIndex = 19
        Me.LbLTableBorder.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'GrGraph
        '
        Me.GrGraph.Controls.Add(Me.LnkLbLIMSsite)
        Me.GrGraph.Controls.Add(Me.LbLAutoSize)
        Me.GrGraph.Controls.Add(Me.btnShowGraph)
        Me.GrGraph.Controls.Add(Me.PicXscale)
        Me.GrGraph.Controls.Add(Me.PicYscale)
        Me.GrGraph.Controls.Add(Me.picGraph)
        Me.GrGraph.Location = New System.Drawing.Point(372, 99)
        Me.GrGraph.Name = "GrGraph"
        Me.GrGraph.Size = New System.Drawing.Size(343, 377)
        Me.GrGraph.TabIndex = 104
        Me.GrGraph.TabStop = False
        Me.GrGraph.Text = "GrGraph"
        Me.GrGraph.Visible = False
        '
        'LnkLbLIMSsite
        '
        Me.LnkLbLIMSsite.Location = New System.Drawing.Point(56, 8)
        Me.LnkLbLIMSsite.Name = "LnkLbLIMSsite"
        Me.LnkLbLIMSsite.Size = New System.Drawing.Size(230, 20)
        Me.LnkLbLIMSsite.TabIndex = 117
        Me.LnkLbLIMSsite.TabStop = True
        Me.LnkLbLIMSsite.Text = "Visit our site: http://www.example-weighing.example"
        Me.LnkLbLIMSsite.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'LbLAutoSize
        '
        Me.LbLAutoSize.AutoSize = True
        Me.LbLAutoSize.BackColor = System.Drawing.Color.Yellow
        Me.LbLAutoSize.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.LbLAutoSize.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.LbLAutoSize.Location = New System.Drawing.Point(312, 6)
        Me.LbLAutoSize.Name = "LbLAutoSize"
        Me.LbLAutoSize.Size = New System.Drawing.Size(14, 21)
        Me.LbLAutoSize.TabIndex = 21
        Me.LbLAutoSize.Text = "0"
        Me.LbLAutoSize.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.LbLAutoSize.Visible = False
        '
        'btnShowGraph
        '
        Me.btnShowGraph.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.btnShowGraph.Location = New System.Drawing.Point(14, 340)
        Me.btnShowGraph.Name = "btnShowGraph"
        Me.btnShowGraph.Size = New System.Drawing.Size(74, 23)
        Me.btnShowGraph.TabIndex = 10
        Me.btnShowGraph.Text = "Refresh"
        '
        'PicXscale
        '
        Me.PicXscale.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PicXscale.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.PicXscale.Location = New System.Drawing.Point(90, 333)
        Me.PicXscale.Name = "PicXscale"
        Me.PicXscale.Size = New System.Drawing.Size(308, 30)
        Me.PicXscale.TabIndex = 9
        Me.PicXscale.TabStop = False
        '
        'PicYscale
        '
        Me.PicYscale.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PicYscale.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.PicYscale.Location = New System.Drawing.Point(13, 30)
        Me.PicYscale.Name = "PicYscale"
        Me.PicYscale.Size = New System.Drawing.Size(76, 303)
        Me.PicYscale.TabIndex = 8
        Me.PicYscale.TabStop = False
        '
        'picGraph
        '
        Me.picGraph.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.picGraph.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.picGraph.Location = New System.Drawing.Point(90, 30)
        Me.picGraph.Name = "picGraph"
        Me.picGraph.Size = New System.Drawing.Size(308, 303)
        Me.picGraph.TabIndex = 7
        Me.picGraph.TabStop = False
        '
        'TimerPic
        '
        '
        'btnGraphSettings
        '
        Me.btnGraphSettings.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(177, Byte))
        Me.btnGraphSettings.Location = New System.Drawing.Point(12, 210)
        Me.btnGraphSettings.Name = "btnGraphSettings"
        Me.btnGraphSettings.Size = New System.Drawing.Size(150, 32)
        Me.btnGraphSettings.TabIndex = 112
        Me.btnGraphSettings.Text = "Graph Settings"
        '
        'TimerErrMsg
        '
        Me.TimerErrMsg.Interval = 500
        '
        'LbLLoadCellBase
        '
        Me.LbLLoadCellBase.BackColor = System.Drawing.Color.Yellow
        Me.LbLLoadCellBase.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.LbLLoadCellBase.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.LbLLoadCellBase.Location = New System.Drawing.Point(451, 278)
        Me.LbLLoadCellBase.Name = "LbLLoadCellBase"
        Me.LbLLoadCellBase.Size = New System.Drawing.Size(14, 21)
        Me.LbLLoadCellBase.TabIndex = 113
        Me.LbLLoadCellBase.Text = "0"
        Me.LbLLoadCellBase.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.LbLLoadCellBase.Visible = False
        '
        'btnRefreshReport
        '
        Me.btnRefreshReport.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.btnRefreshReport.Location = New System.Drawing.Point(355, 452)
        Me.btnRefreshReport.Name = "btnRefreshReport"
        Me.btnRefreshReport.Size = New System.Drawing.Size(74, 23)
        Me.btnRefreshReport.TabIndex = 114
        Me.btnRefreshReport.Text = "Refresh"
        '
        'FrnGeavCenter
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(6, 15)
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.ClientSize = New System.Drawing.Size(916, 576)
        Me.Controls.Add(Me.LbLLoadCellBase)
        Me.Controls.Add(Me.btnGraphSettings)
        Me.Controls.Add(Me.GrGraph)
        Me.Controls.Add(Me.btnProduceReport)
        Me.Controls.Add(Me.Input)
        Me.Controls.Add(Me.LbLOutput)
        Me.Controls.Add(Me.LbLErrMsg)
        Me.Controls.Add(Me.LbLReportFooter2)
        Me.Controls.Add(Me.LbLReportFooter1)
        Me.Controls.Add(Me.LbLReportCaption3)
        Me.Controls.Add(Me.LbLReportCaption2)
        Me.Controls.Add(Me.LbLReportCaption1)
        Me.Controls.Add(Me.LbLReportTime)
        Me.Controls.Add(Me.LbLReportHeader)
        Me.Controls.Add(Me.LbLReport)
        Me.Controls.Add(Me.GrSettings)
        Me.Controls.Add(Me.Gr_Data_of_pointBase)
        Me.Controls.Add(Me.LbLTableBorder)
        Me.Controls.Add(Me.btnRefreshReport)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.Fixed3D
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.Name = "FrnGeavCenter"
        Me.Text = "CoG Report Illustration"
        Me.GrSettings.ResumeLayout(False)
        CType(Me.nudSize, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Gr_Weight.ResumeLayout(False)
        Me.Gr_Length.ResumeLayout(False)
        Me.Gr_Data_of_pointBase.ResumeLayout(False)
        Me.GrGraph.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

End Class
