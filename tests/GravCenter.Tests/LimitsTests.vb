''' <summary>
''' Checks that a cell outside the graph limits stops the graph, shows a message and opens the graph
''' settings, where each limit that cuts off a cell is marked light green.
''' </summary>
Public Class LimitsTests

    <Fact>
    Public Sub CellOutsideLimitsWarnsAndOpensGraphSettings()
        Using Frm As FrnGeavCenter = MainForm.Open()
            ' X 600 lies past the default X limit of 500.
            Frm.txtX(1).Text = "600"
            Dim Shown As List(Of String) = MainForm.AnsweringOk(Sub() Frm.btnProduceReport.PerformClick())
            Assert.Equal({"Attention"}, Shown)
            Assert.False(Frm.GrGraph.Visible)
            Assert.True(MainForm.Settings(Frm).Visible)
            Assert.Equal(Color.LightGreen, MainForm.Settings(Frm).txtXMax.BackColor)
        End Using
    End Sub

    <Fact>
    Public Sub EachLimitThatCutsOffACellIsMarked()
        Using Frm As FrnGeavCenter = MainForm.Open()
            Dim Limits As FrmGraphSettings = MainForm.Settings(Frm)
            ' Returns whether each limit box is marked, in the order XMax, XMin, YMax, YMin.
            Dim Marked = Function() {Limits.txtXMax, Limits.txtXMin, Limits.txtYMax, Limits.txtYMin}.Select(Function(Box) Box.BackColor = Color.LightGreen)
            Dim Result As Boolean
            Frm.txtX(1).Text = "600" : Frm.txtY(1).Text = "400"
            MainForm.AnsweringOk(Sub() Result = Frm.Is_TestingGraphLimits_OK())
            Assert.False(Result)
            Assert.Equal({True, False, True, False}, Marked())

            Frm.txtX(1).Text = "60" : Frm.txtY(1).Text = "250"
            Assert.True(Frm.Is_TestingGraphLimits_OK())
            Assert.Equal({False, False, False, False}, Marked())

            ' Negative X and Y fall below the lower limits of 0, so only the minimum boxes are
            ' marked.
            Frm.txtX(2).Text = "-10" : Frm.txtY(2).Text = "-5"
            MainForm.AnsweringOk(Sub() Result = Frm.Is_TestingGraphLimits_OK())
            Assert.False(Result)
            Assert.Equal({False, True, False, True}, Marked())
        End Using
    End Sub

End Class
