Imports System.Reflection

' Opens the main form as the program does, each test in a new empty working folder, and drives the
' parts of the form that have no public way in.
<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

Module MainForm

    ' Prepare may lay files in the new working folder before the start.
    Function Open(Optional Prepare As Action = Nothing) As FrnGeavCenter
        Dim Dir As String = Path.Combine(Path.GetTempPath(), "GravCenterTest" & Guid.NewGuid().ToString("N"))
        Directory.CreateDirectory(Dir)
        Directory.SetCurrentDirectory(Dir)
        If Prepare IsNot Nothing Then Prepare()
        Return Start()
    End Function

    ' A start in the current working folder.
    Function Start() As FrnGeavCenter
        Public_Data.MasterForm = Nothing
        Dim Frm As New FrnGeavCenter()
        Frm.Show()
        Application.DoEvents()
        Return Frm
    End Function

    ' The example files that the build lays beside the program.
    Function ExamplePath(Name As String) As String
        Return Path.Combine(AppDomain.CurrentDomain.BaseDirectory, Name)
    End Function

    Sub CopyExample(Name As String)
        File.Copy(ExamplePath(Name), Name)
    End Sub

    ' Runs the form's timers and events until Done is true or Seconds have passed.
    Function WaitFor(Done As Func(Of Boolean), Optional Seconds As Double = 5) As Boolean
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

    Function Settings(Frm As FrnGeavCenter) As FrmGraphSettings
        Return CType(GetType(FrnGeavCenter).GetField("Frm_GraphSettings", BindingFlags.Instance Or BindingFlags.NonPublic).GetValue(Frm), FrmGraphSettings)
    End Function

    ' A click as the mouse gives it, for controls that have no PerformClick.
    Sub Click(Ctrl As Control)
        GetType(Control).GetMethod("OnClick", BindingFlags.Instance Or BindingFlags.NonPublic).Invoke(Ctrl, {EventArgs.Empty})
    End Sub

    ' Runs Action and answers OK to each message box that it shows, after running BeforeOk; returns
    ' the captions of the boxes shown.
    Function AnsweringOk(Action As Action, Optional BeforeOk As Action = Nothing) As List(Of String)
        Dim Shown As New List(Of String)
        Using Tmr As New Timer With {.Interval = 50}
            AddHandler Tmr.Tick, Sub()
                                     For Each Box As Form In Application.OpenForms.Cast(Of Form).ToList()
                                         If Box.Visible AndAlso Box.GetType().Name = "MessageBoxForm" Then
                                             Shown.Add(Box.Text)
                                             If BeforeOk IsNot Nothing Then BeforeOk()
                                             Box.DialogResult = DialogResult.OK
                                         End If
                                     Next
                                 End Sub
            Tmr.Start()
            Action()
        End Using
        Return Shown
    End Function

End Module
