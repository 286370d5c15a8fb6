' Shared module state and helpers: a main-form reference, X and Y bounds starting at ±100000,
' message text, and a validator that returns an empty string when valid or skipped and an error
' text otherwise.
Option Explicit On

Module Public_Data

    Public MasterForm As FrnGeavCenter

    Public Const em_process_cnt_access As String = "The process cannot acce"

    ' Min-Max of Max - Min of Min
    Public fXMaxOfMax As Single = 100000
    Public fXMinOfMax As Single = -100000
    Public fXMaxOfMin As Single = 100000
    Public fXMinOfMin As Single = -100000
    Public fYMaxOfMax As Single = 100000
    Public fYMinOfMax As Single = -100000
    Public fYMaxOfMin As Single = 100000
    Public fYMinOfMin As Single = -100000

    Public csAttention As String = "Attention"
    Public cMsgCantAccessFile_ItIsUsedByOtherAppl As String = _
      "Can’t access file " + ControlChars.CrLf + "FILE_NAME" + ControlChars.CrLf + _
      " because it is being used by another application." + ControlChars.CrLf + _
      " Please, close the application using the file and click ‘OK’ to retry, or click ‘Cancel’ to terminate."

    Public Function IsValidValue(ByVal sender As Object, ByVal fMin As Single, ByVal fMax As Single) As String
        Dim sInput As String
        Dim fInput As Single
        Dim csTag As String

        ' sender is late-bound, so Text and Tag are looked up at run time.
        sInput = sender.Text
        IsValidValue = ""

        csTag = sender.Tag
        ' if Tag = 0, skip validation
        If csTag = "0" Then
            Exit Function
        End If
        If IsNumeric(sInput) Then
            fInput = CSng(sInput)
            ' Bounds are inclusive: with fMin 0 and fMax 10, "10" passes while "10.5" gets the
            ' range message.
            If (fInput > fMax) Or (fInput < fMin) Then
                IsValidValue = "Value out of range: [" + CStr(fMin) + ", " + CStr(fMax) + "]"
            Else
                IsValidValue = ""
            End If
        Else
            IsValidValue = "Invalid Value"
        End If

    End Function

    Public Sub Delay(ByVal iDelay As Integer)
        System.Threading.Thread.Sleep(iDelay)
    End Sub

    Public Sub InitMinimax()

        ' Only the inner bounds are reset, each to the opposite extreme; the outer bounds keep
        ' their current values.
        fXMinOfMax = -100000
        fXMaxOfMin = 100000
        fYMinOfMax = -100000
        fYMaxOfMin = 100000

    End Sub

End Module
