Imports System.Reflection

' Opens the main form as the program does, each test in a new empty working folder, and drives the
' parts of the form that have no public way in.
<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

Module MainForm

    ' Files named here are copied from the build output into the working folder before the start.
    Function Open(ParamArray Files() As String) As FrnGeavCenter
        Dim Dir As String = Path.Combine(Path.GetTempPath(), "GravCenterTest" & Guid.NewGuid().ToString("N"))
        Directory.CreateDirectory(Dir)
        For Each Name As String In Files
            File.Copy(Path.Combine(AppDomain.CurrentDomain.BaseDirectory, Name), Path.Combine(Dir, Name))
        Next
        Directory.SetCurrentDirectory(Dir)
        Public_Data.MasterForm = Nothing
        Dim Frm As New FrnGeavCenter()
        Frm.Show()
        Application.DoEvents()
        Return Frm
    End Function

    ' Runs the form's timers and events until Done is true or Seconds have passed.
    Function WaitFor(Done As Func(Of Boolean), Optional Seconds As Double = 2) As Boolean
        Dim Until As Date = Now.AddSeconds(Seconds)
        While Not Done() AndAlso Now < Until
            Application.DoEvents()
            Threading.Thread.Sleep(10)
        End While
        Return Done()
    End Function

    Function Marker(Frm As FrnGeavCenter, Index As Integer) As Label
        Return CType(Frm.GrGraph.Controls("LbLLoadCells" & Index), Label)
    End Function

    ' A click as the mouse gives it, for controls that have no PerformClick.
    Sub Click(Ctrl As Control)
        GetType(Control).GetMethod("OnClick", BindingFlags.Instance Or BindingFlags.NonPublic).Invoke(Ctrl, {EventArgs.Empty})
    End Sub

End Module
