' Stand-in for one member of Visual Basic's run-time library, Microsoft.VisualBasic's LineInput.
' Under Mono, reading past the end of a file gives Err.Number 5 (62 on Windows), which
' Is_file_busy_By_other_Appl takes for a busy file. This module of the root namespace is found
' before the imported Microsoft.VisualBasic, so the program's LineInput calls reach it unchanged:
' at the end of the file it raises error 62, as on Windows, and otherwise hands on to the library.
Module LineInputStub

    Public Function LineInput(ByVal FileNumber As Integer) As String
        If EOF(FileNumber) Then Err.Raise(62)
        Return FileSystem.LineInput(FileNumber)
    End Function

End Module
