Imports System.Reflection

' Opens the main form as the program does, each test in a new empty working folder, and answers
' the message boxes that the code shows.
<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

Module MainForm

    Function Open() As FrnGeavCenter
        Dim Dir As String = Path.Combine(Path.GetTempPath(), "GravCenterTest" & Guid.NewGuid().ToString("N"))
        Directory.CreateDirectory(Dir)
        Directory.SetCurrentDirectory(Dir)
        Public_Data.MasterForm = Nothing
        Dim Frm As New FrnGeavCenter()
        Frm.Show()
        Application.DoEvents()
        Return Frm
    End Function

End Module
