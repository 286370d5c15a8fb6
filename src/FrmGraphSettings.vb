' Edits the graph's axis limits in four text boxes and checks each entry as it is typed. Every
' text change calls IsValidValue with that box's allowed range and hands the message to
' ActivateLbLErrMsg. That method records the offending box in txtErr, blinks the message with the
' timer and locks every other input here and on MasterForm until the entry is valid. Closing never
' disposes the form: it is hidden, or, while an error is shown, the offending box gets back its
' previous value. Load must run before any locking happens, since it builds the control collection
' and sets Flag_ready.
Option Strict Off
Option Explicit On

Public Class FrmGraphSettings
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Controls that are enabled or disabled together while an entry is invalid; filled in Load.
    ''' </summary>
    Dim Coll_XY As Collection
    ''' <summary>
    ''' Stays False until Load has built Coll_XY, so TextChanged events raised before then change no
    ''' enabled state.
    ''' </summary>
    Dim Flag_ready As Boolean

    Friend fXmax_old As Single
    Friend fXmin_old As Single
    Friend fYmax_old As Single
    Friend fYmin_old As Single

    Public Sub New()
        MyBase.New()
        InitializeComponent()
    End Sub

    Private Sub FrmGraphSettings_Closing(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles MyBase.Closing
        ' The close is always cancelled, so the form keeps its controls and values for the next
        ' time it is shown.
        e.Cancel = True
        If LbLErrMsg.Text = "" Then
            Me.Hide()
            Exit Sub
        End If
        Dim Old As String = ""
        ' The Tag text with "Old" removed is the value written back; setting it raises
        ' TextChanged, so the restored value is validated again.
        Old = txtErr.Tag.Replace("Old", "")
        Select Case txtErr.Text
            Case txtXMax.Name
                txtXMax.Text = Old
            Case txtXMin.Name
                txtXMin.Text = Old
            Case txtYMax.Name
                txtYMax.Text = Old
            Case txtYMin.Name
                txtYMin.Text = Old
        End Select
    End Sub

    Private Sub txtXMin_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) _
            Handles txtXMin.TextChanged
        Dim mErrMsg As String
        mErrMsg = IsValidValue(sender, fXMinOfMin, fXMaxOfMin)
        ActivateLbLErrMsg(txtXMin, mErrMsg)
    End Sub

    Public Sub ActivateLbLErrMsg(ByVal Txtbx As TextBox, ByVal ErrMsg As String)
        LbLErrMsg.Text = ErrMsg
        txtErr.Text = Txtbx.Name
        txtErr.Tag = Txtbx.Tag
        TimerErrMsg.Enabled = ErrMsg <> ""
        LbLErrMsg.Visible = ErrMsg <> ""
        ' Passing the visibility inverted unlocks everything only when the message is empty.
        Me.Do_Coll_WXY_Enabled(Txtbx, Not LbLErrMsg.Visible)
    End Sub

    Private Sub TimerErrMsg_Tick(ByVal sender As Object, ByVal e As System.EventArgs) Handles TimerErrMsg.Tick
        ' Moving by an odd 3 pixels flips the parity of Left on each tick, so the label jitters
        ' between two spots, e.g. 10 to 13 in red, then back to 10 in black.
        If LbLErrMsg.Left Mod 2 = 0 Then
            LbLErrMsg.Left += 3
            LbLErrMsg.ForeColor = Color.Red
        Else
            LbLErrMsg.Left -= 3
            LbLErrMsg.ForeColor = Color.Black
        End If
    End Sub

    Private Sub txtXMax_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtXMax.TextChanged
        Dim mErrMsg As String
        mErrMsg = IsValidValue(sender, fXMinOfMax, fXMaxOfMax)
        ActivateLbLErrMsg(txtXMax, mErrMsg)
    End Sub

    Private Sub txtYMin_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtYMin.TextChanged
        Dim mErrMsg As String
        mErrMsg = IsValidValue(sender, fYMinOfMin, fYMaxOfMin)
        ActivateLbLErrMsg(txtYMin, mErrMsg)
    End Sub

    Private Sub txtYMax_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtYMax.TextChanged
        Dim mErrMsg As String
        mErrMsg = IsValidValue(sender, fYMinOfMax, fYMaxOfMax)
        ActivateLbLErrMsg(txtYMax, mErrMsg)
    End Sub

    Public Sub Do_Coll_WXY_Enabled(ByVal sender As TextBox, ByVal FT As Boolean)
        Dim txt As Control
        If Not Flag_ready Then
            Exit Sub
        End If
        If Not FT Then
            sender.BackColor = Color.Yellow
            sender.ForeColor = Color.Red
        Else
            sender.BackColor = Color.White
            sender.ForeColor = Color.Black
        End If
        For Each txt In Coll_XY
            txt.Enabled = FT
        Next
        MasterForm.btnProduceReport.Enabled = FT
        MasterForm.btnGraphSettings.Enabled = FT
        MasterForm.btnRefreshReport.Enabled = FT
        MasterForm.nudSize.Enabled = FT
        ' The edited box itself stays enabled and focused so the user can correct it.
        sender.Enabled = True
        sender.Focus()
    End Sub

    Private Sub FrmGraphSettings_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Coll_XY = New Collection
        Coll_XY.Add(txtXMax)
        Coll_XY.Add(txtXMin)
        Coll_XY.Add(txtYMax)
        Coll_XY.Add(txtYMin)
        Coll_XY.Add(btnOk)
        Dim FnCntr As Integer
        ' MasterForm inputs with indices 1 to 4 are locked as well, twelve controls in all.
        For FnCntr = 1 To 4
            Coll_XY.Add(MasterForm.txtX(FnCntr))
            Coll_XY.Add(MasterForm.txtY(FnCntr))
            Coll_XY.Add(MasterForm.txtWGT(FnCntr))
        Next FnCntr
        Flag_ready = True
    End Sub

    Private Sub btnOk_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOk.Click
        ' Rebuilds the report on the main form before this form is hidden.
        MasterForm.ProduceReport("G")
        Me.Hide()
    End Sub
End Class
