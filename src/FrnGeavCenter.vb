' Computes the center of gravity of up to four load cells, each a weight at an X,Y position, as
' the weight-averaged X and Y. It shows the result either as a fixed-width text report or as a
' scaled 2D plot of square marker labels. Start-up builds the marker labels and input rows, lists
' the example files, reads the settings file and produces a first report. After that, the buttons,
' the cell count and the example list all go through ProduceReport, which recomputes, rebuilds the
' captions, rewrites the settings file and switches between report and graph. Row 0 of the txtX,
' txtY and txtWGT arrays holds the computed result and rows 1 to 4 the inputs. The graph is
' painted with CreateGraphics from the TimerPic tick whenever Flag_RedrawGraph is set, using the
' axis limits copied at the last report.
Imports System.IO

Public Class FrnGeavCenter

    ''' <summary>
    ''' Milliseconds since system start, as Environment.TickCount gives them; TimerErrMsg_Tick
    ''' subtracts two readings to time how long the CoG marker has been hidden.
    ''' </summary>
    Public Shared Function GetTickCount() As Int32
        Return Environment.TickCount
    End Function

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call

    End Sub

    ''' <summary>
    ''' Defers to Form1__Load, which wraps all of start-up in a single Try.
    ''' </summary>
    Private Sub Form1_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Form1__Load()


    End Sub

#Region " Declarations "

    ''' <summary>
    ''' Becomes the form caption in Form1__Load; Init_Graph_Interface2 copies that caption to the
    ''' graph group.
    ''' </summary>
    Private Const csApplicationName As String = "Center of Gravity Presentation-V1.00 (free application by VELLENO)"

    'Declare collection of text boxes
    Dim Coll_WXY As Collection
    'Declare the form to graph weights
    Dim Frm_GraphSettings As FrmGraphSettings

    'minimaxes
    Dim fX_Max As Single = 10000
    ''' <summary>
    ''' Bounds handed to Public_Data.IsValidValue by the X, Y and weight TextChanged handlers:
    ''' -10000 to 10000 for X and Y, 0 to 10000 for weight. Coll_WXY above holds every row text box,
    ''' plus the settings form's limit boxes and OK button once the settings button is used, so
    ''' Do_Coll_WXY_Enabled can lock them all together.
    ''' </summary>
    Dim fX_Min As Single = -10000
    Dim fY_Max As Single = 10000
    Dim fY_Min As Single = -10000
    Dim fW_Max As Single = 10000
    Dim fW_Min As Single = 0

    ''' <summary>
    ''' Supplies the zeros of the number formats that doDigits builds.
    ''' </summary>
    Private Const ch0 As Char = "0"c
    Private Const ch_ As Char = " "c

    ''' <summary>
    ''' A bare file name, so every open, copy and delete resolves it against the current directory.
    ''' The name itself is also the first line of the file, and Load_Config checks that line as a
    ''' signature.
    ''' </summary>
    Private Const csFileGravCenterConfig As String = "GravCenterConfig.txt"

    ' This flag indicate that program  initializing process is finished
    Dim Flag_ready As Boolean = False
    ''' <summary>
    ''' Flag_ready guards row layout while CreatePoints runs. Flag_LoadDone is set once at the end of
    ''' start-up and gates Do_Coll_WXY_Enabled.
    ''' </summary>
    Dim Flag_LoadDone As Boolean = False

    ''' <summary>
    ''' These are column end positions for the fixed-width report. With DD = 3, WgtIndex = 14,
    ''' X_Index = 21 + 3 = 24 and Y_Index = 33. Their differences give the padded widths: 13 for
    ''' weight (less LoadCellIndex), 10 for X and 9 for Y. ReportWidth is 580 px.
    ''' </summary>
    Dim DD As Integer = 3
    Dim ReportWidth As Integer = 550 + 10 * DD
    Dim LoadCellIndex As Integer = 1
    Dim CoGIndex2 As Integer = 16
    Dim WgtIndex As Integer = 11 + DD
    Dim X_Index As Integer = iLC_size + DD
    Dim Y_Index As Integer = 30 + DD

    ''' <summary>
    ''' 0 means idle. Is_TestingGraphLimits_OK sets it to 1, and TimerPic_Tick counts it up,
    ''' bringing the settings form to the front on the second tick and then resetting it to 0.
    ''' </summary>
    Dim iFlag_GraphSettingsGoToFront As Integer = 0
    ''' <summary>
    ''' 0 while the CoG marker is shown; otherwise the GetTickCount value taken when a click hid it.
    ''' Set_CoG_LbL, Create_Graph and TimerErrMsg_Tick all test it.
    ''' </summary>
    Dim StartTimeCoGinVisible As Int32 = 0


#End Region


#Region " Code "


    ''' <summary>
    ''' Arrays declared with this bound have six slots, 0 to 5. CreatePoints(4) fills 0 to 4: slot 0
    ''' holds the computed center of gravity and slots 1 to 4 the load cells.
    ''' </summary>
    Const ciMaxSize As Integer = 5

    ' Declare array of dynamic label'S Controls
    Dim Gr_Data_of_point(ciMaxSize) As GroupBox


    ' Declare array of dynamic text box array Controls
    Friend txtX(ciMaxSize) As TextBox
    Friend txtY(ciMaxSize) As TextBox
    Friend txtWGT(ciMaxSize) As TextBox

    ''' <summary>
    ''' Custom numeric formats such as "0.00" for two digits, rebuilt by doDigits from the digit
    ''' combo boxes. Every number in the report and in the result row is written through them.
    ''' </summary>
    Dim sLengthFormat As String = ""
    Dim sWeightFormat As String = ""
    'Size of the load cell labels
    Const iLC_size As Integer = 21

    'Declare collection of report labels
    Dim ReportColl As Collection

    ''' <summary>
    ''' Counts nudSizeChanged calls that get past the Flag_ready guard. The first call only lays the
    ''' rows out; later calls also produce a report.
    ''' </summary>
    Dim nudSizeCounter As Integer = 0

    ''' <summary>
    ''' Full paths of the example files, in the same order as the cbxSampleFiles items. It stays
    ''' Nothing when no example file is found.
    ''' </summary>
    Dim SamplesFiles() As String

    ''' <summary>
    ''' Set to request a redraw on the next TimerPic tick.
    ''' </summary>
    Public Flag_RedrawGraph As Boolean = False
    Dim TimerPicCounter As Integer = 0
    Dim m_Brush As Brush

    Dim m_BrushGen As Brush
    Dim m_BrushY As Brush
    Dim m_BrushX As Brush
    Dim m_BrushYgrid As Brush
    Dim m_BrushXgrid As Brush

    ''' <summary>
    ''' m_Color1 and m_ColorLG become the brushes stored in m_Brush and m_BrushGen. The X, Y and
    ''' grid colors become the brushes behind the axis text and the pens that Create_Graph draws
    ''' with. All of them are rebuilt on each Create_Graph.
    ''' </summary>
    Dim m_Color1 As Color = Color.Blue
    Dim m_ColorLG As Color = Color.LightGreen
    Dim m_Color2 As Color = Color.White
    Dim m_ColorX As Color = Color.Black
    Dim m_ColorY As Color = Color.Black
    Dim m_ColorXgrid As Color = Color.LightBlue
    Dim m_ColorYgrid As Color = Color.LightBlue

    Dim m_Pen As Pen
    Dim m_PenY As Pen
    Dim m_PenX As Pen
    Dim m_PenYgrid As Pen
    Dim m_PenXgrid As Pen
    Dim m_BrushSize2 As Rectangle
    Dim myGraphics As Graphics
    Dim myYGraphics As Graphics
    Dim myXGraphics As Graphics

    ''' <summary>
    ''' Right margin in pixels that Init_Graph_Interface2 adds to the graph group width.
    ''' </summary>
    Dim iSz As Integer = 15

    ''' <summary>
    ''' Graph axis limits as text, copied from the settings form in ProduceReport. Create_Graph,
    ''' GetPicWWgt and GetPicHWgt read these copies, so the plot follows the limits of the last
    ''' report rather than what is currently typed in the settings form.
    ''' </summary>
    Dim txtMaxCap_TextX As String = "700"
    Dim txtMaxCap_TextY As String = "900"
    Dim txtMinCap_TextX As String = "0"
    Dim txtMinCap_TextY As String = "0"

    Const ciSize As Integer = 5

    ''' <summary>
    ''' Square marker labels on the graph: slot 0 is the red CoG marker and slots 1 to 4 are the
    ''' load cells. Create_LbLWgtPoints creates slots 0 to 4.
    ''' </summary>
    Dim LbLLoadCells(ciMaxSize) As Label


#End Region


    'Create load cell array points
    Public Sub CreatePoints(ByVal iMaxSize As Integer)
        ' Builds one group box per row, from 0 to iMaxSize, each holding X, Y and weight text
        ' boxes. Position and size are copied from the designer's template controls so every row
        ' looks like the template. Flag_ready is cleared first and set only at the end, so
        ' nudSizeChanged ignores calls while rows are half built; an exception leaves it False.
        Dim i As Integer = 0
        Flag_ready = False

        Try

            Coll_WXY = New Collection

            For i = 0 To iMaxSize Step 1

                ' Generate weight Textbox and define it properties

                txtWGT(i) = New TextBox
                With txtWGT(i)
                    .Font = New Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(177, Byte))
                    .Location = New System.Drawing.Point(288, 32)
                    .Name = "txtW" & 1
                    .Text = "0"
                    .TextAlign = HorizontalAlignment.Right
                    .Visible = True
                    ' Tag holds the row index, the same in all three boxes of a row.
                    .Tag = i
                    ' These handlers also serve the designer template boxes, so every row
                    ' validates against the same bounds.
                    AddHandler .TextChanged, AddressOf txtWbase_TextChanged
                    AddHandler .Click, AddressOf txtWbase_Click
                    AddHandler .KeyDown, AddressOf txtWbase_KeyDown

                End With

                ' Generate Y Textbox and define it properties
                txtY(i) = New TextBox
                With txtY(i)
                    .Font = New Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(177, Byte))
                    .Location = New System.Drawing.Point(144, 32)
                    .Name = "txtYbase"
                    .TabIndex = 6
                    .TextAlign = HorizontalAlignment.Right
                    .Text = "0"
                    .Tag = i
                    AddHandler .TextChanged, AddressOf txtYbase_TextChanged
                    AddHandler .Click, AddressOf txtYbase_Click
                    AddHandler .KeyDown, AddressOf txtYbase_KeyDown
                End With


                ' Generate X Textbox and define it properties
                txtX(i) = New TextBox
                With txtX(i)
                    .Font = New Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(177, Byte))
                    .Location = New System.Drawing.Point(16, 32)
                    .Name = "txtXbase"
                    .TabIndex = 5
                    .TextAlign = HorizontalAlignment.Right
                    .Text = "0"
                    .Tag = i
                    AddHandler .TextChanged, AddressOf txtXbase_TextChanged
                    AddHandler .Click, AddressOf txtXbase_Click
                    AddHandler .KeyDown, AddressOf txtXbase_KeyDown
                End With

                ' Generate a new point Groupbox and define its properties
                Gr_Data_of_point(i) = New GroupBox
                With Gr_Data_of_point(i)
                    .Font = New Font("Microsoft Sans Serif", 10.2!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(177, Byte))
                    ' Rows are stacked 60 px apart below the template's top: with a template top
                    ' of 100, row 2 sits at 220. Left and Size are then overwritten from the
                    ' template.
                    Dim D As Integer = 60
                    Dim B As Integer = Gr_Data_of_pointBase.Top
                    .Location = New System.Drawing.Point(26, B + i * D)
                    .Name = "Gr_Data_of_pointBase"
                    .Size = New System.Drawing.Size(416, D)
                    .TabIndex = 3
                    .TabStop = False
                    .Text = "#" & CStr(i)
                    .Visible = True
                    .Controls.Add(txtX(i))
                    .Controls.Add(txtY(i))
                    .Controls.Add(txtWGT(i))
                    Me.Controls.Add(Gr_Data_of_point(i))
                    .Left = Gr_Data_of_pointBase.Left
                    .Size = Gr_Data_of_pointBase.Size

                End With

                ' The template boxes' positions are relative to the template group, so copying
                ' them lays each row out like the template.
                txtX(i).Location = txtXbase.Location
                txtX(i).Size = txtXbase.Size

                txtY(i).Location = txtYbase.Location
                txtY(i).Size = txtYbase.Size

                txtWGT(i).Location = txtWbase.Location
                txtWGT(i).Size = txtWbase.Size
                Gr_Data_of_point(i).BringToFront()
                ' Add text box to collection

                Coll_WXY.Add(txtWGT(i), Nothing, Nothing, Nothing)
                Coll_WXY.Add(txtX(i), Nothing, Nothing, Nothing)
                Coll_WXY.Add(txtY(i), Nothing, Nothing, Nothing)
            Next

            ' After the loop i equals iMaxSize + 1. With 4, the result row goes to y = 184 + 4 *
            ' 72 + 11 = 483, and it is then hidden because it only holds computed values.
            Gr_Data_of_point(0).Location = New System.Drawing.Point(26, 184 + (i - 1) * 72 + 11)
            Gr_Data_of_point(0).BackColor = SystemColors.ControlDark
            Gr_Data_of_point(0).Visible = False

            ' Sample inputs for rows 1 to 3; Load_Config normally replaces them right afterwards.
            txtWGT(1).Text = "100"
            txtWGT(2).Text = "120"
            txtWGT(3).Text = "110"

            txtX(1).Text = "1"
            txtX(2).Text = "10"
            txtX(3).Text = "20"

            txtY(1).Text = "2"
            txtY(2).Text = "20"
            txtY(3).Text = "10"

            ' Fixed start height; nudSizeChanged recomputes it from the visible rows.
            Height = 570

            Flag_ready = True
        Catch ex As Exception
            Stop

        End Try

    End Sub

    Private Sub txtXbase_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtXbase.Click


    End Sub
    ''' <summary>
    ''' Every X box, template or row, validates here. The message, empty when the value is valid,
    ''' drives the error label and the form-wide lock in ActivateLbLErrMsg.
    ''' </summary>
    Private Sub txtXbase_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtXbase.TextChanged
        Dim ErrMsg As String

        ErrMsg = Public_Data.IsValidValue(sender, fX_Min, fX_Max)

        ActivateLbLErrMsg(CType(sender, TextBox), ErrMsg)

    End Sub


    Private Sub txtXbase_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtXbase.KeyDown

    End Sub


    Private Sub txtYbase_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtYbase.Click

    End Sub
    ''' <summary>
    ''' Same as the X handler, with the Y bounds.
    ''' </summary>
    Private Sub txtYbase_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtYbase.TextChanged
        Dim ErrMsg As String

        ErrMsg = Public_Data.IsValidValue(sender, fY_Min, fY_Max)
        ActivateLbLErrMsg(CType(sender, TextBox), ErrMsg)

    End Sub

    Private Sub txtYbase_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtYbase.KeyDown

    End Sub


    Private Sub txtWbase_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtWbase.Click

    End Sub
    ''' <summary>
    ''' Weight uses fW_Min of 0 as its lower bound.
    ''' </summary>
    Private Sub txtWbase_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtWbase.TextChanged
        Dim ErrMsg As String

        ErrMsg = Public_Data.IsValidValue(sender, fW_Min, fW_Max)
        ActivateLbLErrMsg(CType(sender, TextBox), ErrMsg)

    End Sub

    Private Sub txtWbase_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtWbase.KeyDown

    End Sub

    'Calculate grav center
    Public Sub GetGravCenterData(ByVal iMaxSize As Integer)
        ' Appends one fixed-width line per active cell to LbLReport while summing W, W*X and W*Y.
        ' The center is sum(W*X)/sum(W) and sum(W*Y)/sum(W), written to row 0. With the start-up
        ' sample of three cells (W 100, 120, 110 at X 1, 10, 20 and Y 2, 20, 10) the sums are 330,
        ' 3500 and 3700, giving X 10.61 and Y 11.21 at two digits.
        Dim i As Integer = 0
        Dim sCap As String
        Try

            Dim XS As Single = 0
            Dim YS As Single = 0
            Dim WGTS As Single = 0

            ' The formats must be current before any number is written.
            Me.doDigits()

            Me.LbLReport.Text = ""

            For i = 1 To iMaxSize
                With LbLReport
                    ' Each value is parsed with CSng and re-formatted, so the row shows the chosen
                    ' digit count whatever the box holds. Non-numeric text throws, and the empty
                    ' Catch ends the method with the report as built so far.
                    .Text &= " " & CStr(i) & Me.Get_FormatedString(CSng(txtWGT(i).Text).ToString(sWeightFormat), WgtIndex - LoadCellIndex)
                    .Text &= Me.Get_FormatedString(CSng(txtX(i).Text).ToString(sLengthFormat), X_Index - WgtIndex)
                    .Text &= Me.Get_FormatedString(CSng(txtY(i).Text).ToString(sLengthFormat), Y_Index - X_Index)
                    .Text &= vbCrLf
                End With
                XS += CSng(txtWGT(i).Text) * CSng(txtX(i).Text)
                YS += CSng(txtWGT(i).Text) * CSng(txtY(i).Text)
                WGTS += CSng(txtWGT(i).Text)
            Next

            ' Single division: a total weight of zero yields NaN or infinity instead of raising an
            ' error.
            txtX(0).Text = (XS / WGTS).ToString(sLengthFormat)
            txtY(0).Text = (YS / WGTS).ToString(sLengthFormat)
            txtWGT(0).Text = WGTS.ToString(sWeightFormat)
            sCap = ""
            ' Adds a spacer line padded to the weight column width.
            LbLReport.Text &= "  " & Get_FormatedString(sCap, WgtIndex - LoadCellIndex) & vbCrLf

            ' With the defaults, WgtIndex - LoadCellIndex - 5 makes the total field 8 characters
            ' wide after the "Total  " caption.
            LbLReportFooter1.Text = "Total  " & Get_FormatedString(CSng(txtWGT(0).Text).ToString(sWeightFormat), WgtIndex - LoadCellIndex - 5) & vbCrLf

            LbLReportFooter2.Text = "Center of Gravity"
            With LbLReportFooter2
                ' X_Index - CoGIndex2 = 24 - 16 = 8 characters with the defaults, placed after the
                ' 17-character caption.
                .Text &= Get_FormatedString(CSng(txtX(0).Text).ToString(sLengthFormat), X_Index - CoGIndex2)
                .Text &= Get_FormatedString(CSng(txtY(0).Text).ToString(sLengthFormat), Y_Index - X_Index)
            End With

            'Visible
            Me.Do_Visible(True)

        Catch ex As Exception

        End Try

    End Sub

    ''' <summary>
    ''' ReportType "" shows the text report. "G" shows the graph if all cells fit the limits. Any
    ''' other value, such as the report button's "RG", toggles: it shows the graph when it is hidden
    ''' and the limits fit, and otherwise returns to the report. Every call first recomputes,
    ''' rebuilds the captions and rewrites the settings file.
    ''' </summary>
    Public Sub ProduceReport(ByVal ReportType As String)
        GetGravCenterData(CInt(nudSize.Value))
        CreateReport()
        Me.Save_Config()

        Dim ProduceRep As Boolean
        ' ProduceRep stays False for an empty type, which means show the report.
        If ReportType <> "" Then ProduceRep = Not GrGraph.Visible
        ' Snapshot of the settings-form limits that the graph code reads.
        txtMaxCap_TextX = Me.Frm_GraphSettings.txtXMax.Text
        txtMaxCap_TextY = Me.Frm_GraphSettings.txtYMax.Text
        txtMinCap_TextX = Me.Frm_GraphSettings.txtXMin.Text
        txtMinCap_TextY = Me.Frm_GraphSettings.txtYMin.Text

        If ReportType = "G" Then
            If Me.Is_TestingGraphLimits_OK() Then Show_graph2D(True)

        Else
            If ProduceRep Then
                If Me.Is_TestingGraphLimits_OK() Then Show_graph2D(ProduceRep)
            Else
                Show_graph2D(ProduceRep)
            End If
        End If


    End Sub

    ''' <summary>
    ''' Builds "0." plus one zero per digit, so "2" gives "0.00". The combo text must parse as an
    ''' integer, or the Catch reaches Stop.
    ''' </summary>
    Public Sub doDigits()
        Try
            sLengthFormat = "0." & New String(ch0, CInt(Me.cbxXY_Digits.Text))
            sWeightFormat = "0." & New String(ch0, CInt(Me.cbxWGT_Digits.Text))
        Catch ex As Exception
            Stop

        End Try
    End Sub
    ''' <summary>
    ''' Order matters here. The marker labels and input rows must exist before Load_Config writes
    ''' into them. Digits come from the file before doDigits runs. The report label collection must
    ''' exist before Do_Visible loops over it.
    ''' </summary>
    Private Sub Form1__Load()
        Try
            Me.Text = csApplicationName


            ' MasterForm lives in Public_Data; it is only set here when nothing has claimed it
            ' yet.
            If MasterForm Is Nothing Then MasterForm = Me

            Me.LbLErrMsg.Text = ""

            ' Created hidden here because Load_Config writes the graph limits into its text boxes.
            If Frm_GraphSettings Is Nothing Then Me.Frm_GraphSettings = New FrmGraphSettings

            ' Marker labels are squares of iLC_size, 21 px.
            Me.Create_LbLWgtPoints(iLC_size)

            Me.Do_Samples()

            ' Creates your points
            Me.CreatePoints(4)

            'Load settings parameters
            Load_Config(csFileGravCenterConfig)

            ' Load_Config may have changed the digit combos.
            Me.doDigits()

            'initialize
            Me.nudSizeChanged()

            'Create collection of report labels
            Me.Create_ReportCollection()


            'Reset the visible report's parameters
            Me.Do_Visible(False)

            'Reset the minimum form width
            Me.Width = 400

            'Update symbol form
            Me.Do_LbLbase()

            Dim Txt As String

            Txt = "# of digits after the decimal point in the report"
            Me.ToolTip1.SetToolTip(Me.cbxXY_Digits, Txt)
            Me.ToolTip1.SetToolTip(Me.cbxWGT_Digits, Txt)
            Me.ToolTip1.SetToolTip(Me.cbxSampleFiles, "Select example file")

            Txt = "Click to visit our site - http://www.example-weighing.example"
            Txt &= vbCrLf & "VELLENO"
            Txt &= vbCrLf & "Example Weighing Company"

            Me.ToolTip1.SetToolTip(Me.PicIMSlogo, Txt)
            Me.ToolTip1.SetToolTip(Me.LbLExamples, "Correspond to the examples in site's description")


            ' First report. Flag_LoadDone is still False, so the result-row text changes it makes
            ' do not trigger the lock highlighting.
            ProduceReport("")

            ' Lets pending messages, including events queued by the start-up changes, run before
            ' Flag_LoadDone is set.
            Application.DoEvents()
            Flag_LoadDone = True

            ' Requests a first paint attempt; Create_Graph returns at once while the graph group
            ' is hidden.
            Me.Flag_RedrawGraph = True

            Me.Top = 0
            Me.Left = 0

        Catch ex As Exception
            Stop

        End Try

    End Sub

    ''' <summary>
    ''' Builds the three caption lines so their labels line up with the data columns, measuring
    ''' positions inside the strings themselves. With the defaults, Out1 is "Load", then "Weight"
    ''' padded to 11, then "*Position*" padded to 16, so "Position" starts at 22. Out2 then puts X
    ''' at 21 and Y at 30. The unit brackets in Out3 open one character to the left of each, so each
    ''' unit's first letter sits under X and Y.
    ''' </summary>
    Public Sub CreateReport()
        Dim Out1, Out2, Out3, CapTot, CapCoG As String
        Dim i, l As Integer
        Dim ind As Integer
        ind = LbLOutput.Left

        Out1 = "Load" & Get_FormatedString("Weight", WgtIndex - 3)
        Out1 &= Get_FormatedString("*Position*", Y_Index - WgtIndex - 3)

        l = Out1.IndexOf("Position") - 5
        Out2 = "Cell" & New String(" "c, l) & "X        Y"

        'column separators
        Dim sSep_1, sSep_2, sSep_3 As String

        l = Out1.IndexOf("Weight") - 1
        sSep_1 = New String(" "c, l)

        l = Out2.IndexOf("X") - 1

        Out3 = " #" & sSep_1 & "(" & Me.cbxWGT_unit.Text & ")"
        i = Out3.Length

        ' l - i must not be negative. Here that limits the weight unit to 8 characters; a longer
        ' unit makes New String throw ArgumentOutOfRangeException.
        sSep_2 = New String(" "c, l - i)
        Out3 = Out3 & sSep_2 & "(" & Me.cbxXY_Unit.Text & ")"

        l = Out2.IndexOf("Y") - 1
        i = Out3.Length
        ' Same rule for the second gap: the length unit may be at most 7 characters.
        sSep_3 = New String(" "c, l - i)

        Out3 = Out3 & sSep_3 & "(" & Me.cbxXY_Unit.Text & ")"

        CapTot = "Total Weight:"
        CapCoG = "CoG:"
        With Me

            .LbLReportHeader.Text = "Center of Gravity Report"
            .LbLReportTime.Text = "Time: "
            .LbLReportCaption1.Text = Out1
            .LbLReportCaption2.Text = Out2
            .LbLReportCaption3.Text = Out3

            .LbLOutput.Width = ReportWidth
            .LbLReportHeader.Width = ReportWidth
            .LbLReportTime.Width = ReportWidth
            .LbLReportCaption1.Width = ReportWidth
            .LbLReportCaption2.Width = ReportWidth
            .LbLReportCaption3.Width = ReportWidth
            .LbLReport.Width = ReportWidth

            .LbLReportHeader.Left = ind
            .LbLReportTime.Left = ind
            .LbLReportCaption1.Left = ind
            .LbLReportCaption2.Left = ind
            .LbLReportCaption3.Left = ind
            .LbLReport.Left = ind



            .LbLReportFooter1.Width = ReportWidth
            .LbLReportFooter2.Width = ReportWidth
            .LbLReportFooter1.Left = ind
            .LbLReportFooter2.Left = ind


            ' Timestamp in the current culture's long date and long time.
            .LbLReportTime.Text = Me.Show_NowDate
            .LbLReport.Visible = True
            ' Widens the form to fit the report plus a 33 px margin; the width of 400 set in
            ' Form1__Load is only a starting value.
            Me.Width = .LbLReportFooter2.Left + ReportWidth + 33

        End With

    End Sub

    Private Sub nudSize_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles nudSize.ValueChanged

        nudSizeChanged()

    End Sub

    ''' <summary>
    ''' Right-aligns Text in a field of iSize characters by padding spaces on the left, so ("3.50",
    ''' 8) gives four spaces followed by "3.50". Text exactly as long as the field is returned
    ''' unchanged. Longer text is never cut; it goes to Stop with Text1 still empty.
    ''' </summary>
    Public Function Get_FormatedString(ByVal Text As String, ByVal iSize As Integer) As String
        Dim l As Integer
        Dim Text1 As String = ""

        l = Text.Length
        If iSize > l Then
            Text1 = New String(" "c, iSize - l) & Text
        ElseIf iSize = l Then
            Text1 = Text
        Else
            Stop
        End If

        Return Text1

    End Function

    'Collection of report labels for program internal processes
    Public Sub Create_ReportCollection()
        ' Gathers the report labels so Do_Visible can show or hide them in one loop. It must run
        ' before the first Do_Visible call.
        ReportColl = New Collection

        ReportColl.Add(Me.LbLReport, Nothing, Nothing, Nothing)
        ReportColl.Add(Me.LbLReportCaption1, Nothing, Nothing, Nothing)
        ReportColl.Add(Me.LbLReportCaption2, Nothing, Nothing, Nothing)
        ReportColl.Add(Me.LbLReportCaption3, Nothing, Nothing, Nothing)
        ReportColl.Add(Me.LbLReportFooter1, Nothing, Nothing, Nothing)
        ReportColl.Add(Me.LbLReportFooter2, Nothing, Nothing, Nothing)
        ReportColl.Add(Me.LbLReportHeader, Nothing, Nothing, Nothing)
        ReportColl.Add(Me.LbLReportTime, Nothing, Nothing, Nothing)

    End Sub

    'Hide/Show report labels
    Public Sub Do_Visible(ByVal FT As Boolean)
        Dim Lbl As Control

        For Each Lbl In ReportColl
            Lbl.Visible = FT
        Next

    End Sub

    'Visible/UnVisible data points
    Public Sub nudSizeChanged()
        ' Shows rows and markers 1 up to the chosen count and stretches the table border to the
        ' last visible row plus 15 px. The form height is then set 50 px below whichever is lower,
        ' the border or the error label.
        Dim i, Ih_LC_base As Integer
        Dim iDH, iEH As Integer
        Dim iHeight As Integer

        ' Ignores ValueChanged events raised before CreatePoints has built the rows.
        If Not Flag_ready Then Exit Sub

        Dim iCot As Integer = CInt(nudSize.Value)

        For i = 1 To 4
            Gr_Data_of_point(i).Visible = (i <= iCot)
            LbLLoadCells(i).Visible = (i <= iCot)
            If Gr_Data_of_point(i).Visible Then
                ' Runs for each visible row, so the last one wins; with no visible rows the border
                ' keeps its old height.
                LbLTableBorder.Height = Gr_Data_of_point(i).Top - Gr_Data_of_pointBase.Top + Gr_Data_of_point(i).Height + 15
            End If

        Next

        ' The error label always aligns with the bottom of row 4, whether that row is visible or
        ' not.
        i = 4
        Me.LbLErrMsg.Top = Gr_Data_of_point(i).Top + Gr_Data_of_point(i).Height - LbLErrMsg.Height

        Ih_LC_base = 50
        iDH = LbLTableBorder.Top + LbLTableBorder.Height + Ih_LC_base
        iEH = LbLErrMsg.Top + LbLErrMsg.Height + Ih_LC_base

        iHeight = iDH
        If iEH > iHeight Then iHeight = iEH
        Me.Height = iHeight
        Me.Flag_RedrawGraph = True
        ' Skips the report on the first call. Later calls redraw the graph when it is showing, and
        ' otherwise the text report.
        If Me.nudSizeCounter > 0 Then
            If Me.GrGraph.Visible Then ProduceReport("G") Else ProduceReport("")
        End If
        nudSizeCounter += 1


    End Sub

    ''' <summary>
    ''' Writes a fixed four-cell file in the line order Load_Config reads. That order is: the
    ''' signature line; the count; the units and digits; "Load Cell Data:"; X, Y and W per cell;
    ''' "End:"; "Minimax: "; then the six limits. Every value line has the form "Name: value", which
    ''' GetValueFromLine splits at the first colon.
    ''' </summary>
    Public Sub Save_Config_Default()
        Dim FL, i As Integer

        FL = FreeFile()

        ' Runs once. It retries only when Is_file_busy_By_other_Appl reports a busy file and the
        ' user chooses OK.
        Do
            Try
                FileOpen(FL, csFileGravCenterConfig, OpenMode.Output)
                PrintLine(FL, csFileGravCenterConfig)
                PrintLine(FL, "Number of Load Cells: " & CStr(4))
                PrintLine(FL, "Length unit: cm")
                PrintLine(FL, "Length Digits: " & CStr(2))
                PrintLine(FL, "Weight unit: kg")
                PrintLine(FL, "Weight Digits: " & CStr(0))
                PrintLine(FL, "Load Cell Data:")

                i = 1
                PrintLine(FL, "X" & CStr(i) & ": " & CStr(60))
                PrintLine(FL, "Y" & CStr(i) & ": " & CStr(250))
                PrintLine(FL, "W" & CStr(i) & ": " & CStr(22))
                i = 2
                PrintLine(FL, "X" & CStr(i) & ": " & CStr(460))
                PrintLine(FL, "Y" & CStr(i) & ": " & CStr(250))
                PrintLine(FL, "W" & CStr(i) & ": " & CStr(24))
                i = 3
                PrintLine(FL, "X" & CStr(i) & ": " & CStr(460))
                PrintLine(FL, "Y" & CStr(i) & ": " & CStr(50))
                PrintLine(FL, "W" & CStr(i) & ": " & CStr(25))
                i = 4
                PrintLine(FL, "X" & CStr(i) & ": " & CStr(60))
                PrintLine(FL, "Y" & CStr(i) & ": " & CStr(50))
                PrintLine(FL, "W" & CStr(i) & ": " & CStr(29))

                PrintLine(FL, "End:")
                PrintLine(FL, "Minimax: ")
                PrintLine(FL, "X_Max: " & CStr(500))
                PrintLine(FL, "X_Min: " & CStr(0))
                PrintLine(FL, "Y_Max: " & CStr(300))
                PrintLine(FL, "Y_Min: " & CStr(0))

                PrintLine(FL, "W_Max: " & CStr(10000))
                PrintLine(FL, "W_Min: " & CStr(-10000))
                FileClose(FL)
            Catch ex As Exception
                If Is_file_busy_By_other_Appl(ex, FL, csFileGravCenterConfig) Then
                    Continue Do
                End If
            End Try
            Exit Do
        Loop
    End Sub

    ''' <summary>
    ''' Same layout as Save_Config_Default, but with live values: the cell count, the unit and digit
    ''' combos, the text of each active row and the four graph limits from the settings form. The
    ''' weight limits are always written as 10000 and -10000.
    ''' </summary>
    Public Sub Save_Config()
        Dim FL, i As Integer

        Dim xMax, yMax, xMin, yMin As Single
        Dim xMaxC, yMaxC, xMinC, yMinC As Single

        'find free file index
        FL = FreeFile()

        Do
            Try
                ' OpenMode.Output truncates, so the whole file is rewritten each time.
                FileOpen(FL, csFileGravCenterConfig, OpenMode.Output)

                PrintLine(FL, csFileGravCenterConfig)
                PrintLine(FL, "Number of Load Cells: " & nudSize.Value)
                PrintLine(FL, "Length unit: " & cbxXY_Unit.Text)
                PrintLine(FL, "Length Digits: " & cbxXY_Digits.Text)
                PrintLine(FL, "Weight unit: " & cbxWGT_unit.Text)
                PrintLine(FL, "Weight Digits: " & cbxWGT_Digits.Text)
                PrintLine(FL, "Load Cell Data:")

                ' get X,Y CoG minimaxes
                xMaxC = CSng(txtX(1).Text)
                xMinC = CSng(txtX(1).Text)
                yMaxC = CSng(txtY(1).Text)
                yMinC = CSng(txtY(1).Text)
                For i = 1 To CInt(nudSize.Value)
                    If xMaxC < CDbl(txtX(i).Text) Then xMaxC = CSng(txtX(i).Text)
                    If xMinC > CDbl(txtX(i).Text) Then xMinC = CSng(txtX(i).Text)
                    If yMaxC < CDbl(txtY(i).Text) Then yMaxC = CSng(txtY(i).Text)
                    If yMinC > CDbl(txtY(i).Text) Then yMinC = CSng(txtY(i).Text)

                    ' Row texts are written exactly as typed, without reformatting.
                    PrintLine(FL, "X" & CStr(i) & ": " & txtX(i).Text)
                    PrintLine(FL, "Y" & CStr(i) & ": " & txtY(i).Text)
                    PrintLine(FL, "W" & CStr(i) & ": " & txtWGT(i).Text)

                Next

                PrintLine(FL, "End:")
                PrintLine(FL, "Minimax: ")
                ' calc minimaxes

                xMax = CSng(Me.Frm_GraphSettings.txtXMax.Text)
                xMin = CSng(Me.Frm_GraphSettings.txtXMin.Text)
                yMax = CSng(Me.Frm_GraphSettings.txtYMax.Text)
                yMin = CSng(Me.Frm_GraphSettings.txtYMin.Text)

                If xMaxC > xMax Then
                End If
                If xMinC < xMin Then
                End If
                If yMaxC > yMax Then
                End If
                If yMinC < yMin Then
                End If

                PrintLine(FL, "X_Max: " & Me.Frm_GraphSettings.txtXMax.Text)
                PrintLine(FL, "X_Min: " & Me.Frm_GraphSettings.txtXMin.Text)
                PrintLine(FL, "Y_Max: " & Me.Frm_GraphSettings.txtYMax.Text)
                PrintLine(FL, "Y_Min: " & Me.Frm_GraphSettings.txtYMin.Text)
                PrintLine(FL, "W_Max: " & CStr(10000))
                PrintLine(FL, "W_Min: " & CStr(-10000))

                FileClose(FL)
            Catch ex As Exception
                ' Any other error closes the file and gives up without a message.
                If Is_file_busy_By_other_Appl(ex, FL, csFileGravCenterConfig) Then
                    Continue Do
                End If
                FileClose(FL)
            End Try

            Exit Do
        Loop
    End Sub

    ''' <summary>
    ''' Reads a file in the Save_Config layout strictly line by line. Each GetValueFromLine call
    ''' consumes one line, so the file must list the same lines in the same order. The bare
    ''' LineInput calls skip the "Load Cell Data:", "End:" and "Minimax: " lines. Example files go
    ''' through the same reader, so they must also start with the signature line.
    ''' </summary>
    Public Sub Load_Config(ByVal fileName As String)
        Dim iFL As Integer
        Dim i As Integer
        Dim XMAx, XMin, YMax, YMin, WMax, WMin As Single

        'find free file index
        iFL = FreeFile()
        Do
            Try

                ' A missing file is replaced by defaults, with the digit combos reset to 0, and
                ' then read on this same pass.
                If Not System.IO.File.Exists(fileName) Then
                    Me.cbxWGT_Digits.Text = "0"
                    Me.cbxXY_Digits.Text = "0"
                    Save_Config_Default()


                End If

                Dim Line As String = ""

                FileOpen(iFL, fileName, OpenMode.Input)
                Line = LineInput(iFL)
                'Is this file the configuration file
                If Line <> csFileGravCenterConfig Then
                    ' For the settings file, a wrong first line makes File_is_corrupt move the
                    ' file aside. The loop then starts over, finds the file missing and writes
                    ' defaults.
                    FileClose(iFL)
                    File_is_corrupt()
                    Continue Do
                End If

                Dim [iN] As Integer

                ' The count must be integer text; otherwise CInt throws and the Catch rewrites the
                ' file from the form.
                [iN] = CInt(Me.GetValueFromLine(iFL, "Number of Load Cells: "))

                Me.cbxXY_Unit.Text = Me.GetValueFromLine(iFL, "Length unit: ")
                Me.cbxXY_Digits.Text = Me.GetValueFromLine(iFL, "Length Digits: ")

                Me.cbxWGT_unit.Text = Me.GetValueFromLine(iFL, "Weight unit: ")
                Me.cbxWGT_Digits.Text = Me.GetValueFromLine(iFL, "Weight Digits: ")

                Line = LineInput(iFL)

                ' Only the first [iN] rows are read; any rows beyond keep their previous text.
                For i = 1 To [iN]
                    txtX(i).Text = Me.GetValueFromLine(iFL, "X" & CStr(i) & ": ")
                    txtY(i).Text = Me.GetValueFromLine(iFL, "Y" & CStr(i) & ": ")
                    txtWGT(i).Text = Me.GetValueFromLine(iFL, "W" & CStr(i) & ": ")
                Next

                Line = LineInput(iFL)
                Line = LineInput(iFL)

                ' Limits are parsed as Single and re-formatted with ToString, so "500.0" comes
                ' back as "500".
                XMAx = CSng(Me.GetValueFromLine(iFL, "X_Max:"))
                XMin = CSng(Me.GetValueFromLine(iFL, "X_Min:"))
                YMax = CSng(Me.GetValueFromLine(iFL, "Y_Max:"))
                YMin = CSng(Me.GetValueFromLine(iFL, "Y_Min:"))
                WMax = CSng(Me.GetValueFromLine(iFL, "W_Max:"))
                WMin = CSng(Me.GetValueFromLine(iFL, "W_Min:"))
                Me.Frm_GraphSettings.txtYMax.Text = YMax.ToString
                Me.Frm_GraphSettings.txtYMin.Text = YMin.ToString
                Me.Frm_GraphSettings.txtXMax.Text = XMAx.ToString
                Me.Frm_GraphSettings.txtXMin.Text = XMin.ToString

                ' The Tags carry "Old" followed by the loaded value, and the matching fields on
                ' FrmGraphSettings receive the same numbers.
                Me.Frm_GraphSettings.txtYMax.Tag = "Old" & YMax.ToString
                Me.Frm_GraphSettings.txtYMin.Tag = "Old" & YMin.ToString
                Me.Frm_GraphSettings.txtXMax.Tag = "Old" & XMAx.ToString
                Me.Frm_GraphSettings.txtXMin.Tag = "Old" & XMin.ToString

                Me.Frm_GraphSettings.fYmax_old = YMax
                Me.Frm_GraphSettings.fYmin_old = YMin
                Me.Frm_GraphSettings.fXmax_old = XMAx
                Me.Frm_GraphSettings.fXmin_old = XMin

                FileClose(iFL)

                ' Set last on purpose. When the count differs from the current one, the change
                ' raises nudSize.ValueChanged, which lays out the rows and, after start-up,
                ' produces a report from the values just loaded.
                Me.nudSize.Value = [iN]

            Catch ex As Exception
                If Is_file_busy_By_other_Appl(ex, iFL, csFileGravCenterConfig) Then
                    Continue Do
                End If

                ' Error 62 is handled like a bad signature: the file is moved aside and the load
                ' retried, ending with defaults.
                If Err.Number = 62 Then
                    FileClose(iFL)
                    File_is_corrupt()
                    Continue Do
                End If
                FileClose(iFL)
                ' Any other failure rewrites the file from the current form state.
                Save_Config()

            End Try
            Exit Do

        Loop
    End Sub


    ''' <summary>
    ''' Consumes exactly one line, whatever it holds. If sName occurs anywhere in the line, it
    ''' returns the trimmed text after the first colon, so "X1: 60" gives "60". Otherwise, or when
    ''' the line has no colon past its first character, it returns an empty string, which the
    ''' numeric callers' CInt or CSng then reject.
    ''' </summary>
    Public Function GetValueFromLine(ByVal iFL As Integer, ByVal sName As String) As String
        Dim iX, iV As Integer

        Dim sLine As String = ""
        Dim sValue As String = ""

        sLine = LineInput(iFL)
        iX = sLine.IndexOf(sName)
        If iX >= 0 Then
            iV = sLine.IndexOf(":")
            If iV > 0 Then
                sValue = sLine.Substring(iV + 1)

            End If
        End If
        Return sValue.Trim
    End Function

    ''' <summary>
    ''' Joins the current culture's long date and long time with a space.
    ''' </summary>
    Public Function Show_NowDate() As String


        Dim sDate As String


        Dim r As Date
        r = Now()
        sDate = r.ToLongDateString
        sDate &= " " & r.ToLongTimeString


        Return sDate
    End Function

    Private Sub btnProduceReport_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnProduceReport.Click
        Me.ProduceReport("RG")
    End Sub

    ''' <summary>
    ''' The template text boxes are only layout sources for CreatePoints. Here each one is hidden
    ''' and a label with the same bounds is shown in its place.
    ''' </summary>
    Public Sub Do_LbLbase()
        '
        Me.LbLWbase.Top = txtWbase.Top
        Me.LbLWbase.Left = txtWbase.Left
        Me.LbLWbase.Width = txtWbase.Width
        Me.LbLWbase.Height = txtWbase.Height
        txtWbase.Visible = False
        Me.LbLWbase.Visible = True
        '
        Me.LbLXbase.Top = txtXbase.Top
        Me.LbLXbase.Left = txtXbase.Left
        Me.LbLXbase.Width = txtXbase.Width
        Me.LbLXbase.Height = txtXbase.Height
        txtXbase.Visible = False
        Me.LbLXbase.Visible = True


        '
        Me.LbLYbase.Top = txtYbase.Top
        Me.LbLYbase.Left = txtYbase.Left
        Me.LbLYbase.Width = txtYbase.Width
        Me.LbLYbase.Height = txtYbase.Height
        txtYbase.Visible = False
        Me.LbLYbase.Visible = True

    End Sub
    ''' <summary>
    ''' Lists files in the current directory named like "...\CoGnn_Example.txt" ("/" on Mono). nI1 - nI2 = 6 means
    ''' exactly two characters lie between "\CoG" and "_Example.txt", and those become the combo
    ''' item, e.g. "CoG03_Example.txt" gives "03". SamplesFiles keeps the same order, so an item's
    ''' index finds its path.
    ''' </summary>
    Public Sub Do_Samples()
        Dim FNs() As String
        Dim i, iCot As Integer
        Dim nI1, nI2 As Integer

        ' Examples are looked for in the current directory, the same place the settings file name
        ' resolves to.
        Dim Cur_Dir As String = System.IO.Directory.GetCurrentDirectory

        FNs = System.IO.Directory.GetFiles(Cur_Dir)

        Me.cbxSampleFiles.Items.Clear()
        iCot = FNs.Length
        Dim cnt As Integer = 0
        Dim Fn, STR1 As String

        Try
            For i = 0 To iCot - 1

                nI1 = FNs(i).LastIndexOf("_Example.txt")
                If nI1 > 0 Then
                    ' Both indexes count from the start of the full path. Including the separator
                    ' means the file name itself must begin with "CoG".
                    nI2 = FNs(i).LastIndexOf(Path.DirectorySeparatorChar & "CoG")
                    If nI2 > 0 Then
                        If nI1 - nI2 = 6 Then
                            Fn = FNs(i)
                            ReDim Preserve SamplesFiles(cnt)
                            SamplesFiles(cnt) = Fn
                            cnt += 1
                            STR1 = Fn.Substring(nI2 + 4, 2)
                            Me.cbxSampleFiles.Items.Add(STR1)
                        End If

                    End If
                End If
            Next


        Catch ex As Exception
            Stop
        End Try

    End Sub

    ''' <summary>
    ''' FT True shows the graph group in the report area and hides the report body; False does the
    ''' reverse. The header label stays visible in both cases and only its text changes. The layout
    ''' call re-enables TimerPic, and Flag_RedrawGraph makes it paint.
    ''' </summary>
    Public Sub Show_graph2D(ByVal FT As Boolean)

        Me.Flag_RedrawGraph = True
        Me.GrGraph.Visible = FT
        Me.LbLReportCaption1.Visible = Not FT
        Me.LbLReportCaption2.Visible = Not FT
        Me.LbLReportCaption3.Visible = Not FT
        Me.LbLReport.Visible = Not FT
        Me.LbLReportFooter1.Visible = Not FT
        Me.LbLReportFooter2.Visible = Not FT


        Me.GrGraph.Left = Me.LbLOutput.Left
        Me.GrGraph.Width = Me.LbLOutput.Width

        ' Centers the link label horizontally inside the graph group.
        Me.LnkLbLIMSsite.Left = CInt(0.5 * (Me.GrGraph.Width - Me.LnkLbLIMSsite.Width))
        Me.GrGraph.Height = Me.LbLReport.Top + Me.LbLReport.Height - Me.LbLOutput.Top

        Init_New_Graph_Interface()

        If Me.GrGraph.Visible Then
            LbLReportHeader.Text = "Center of Gravity Graph"
        Else
            LbLReportHeader.Text = "Center of Gravity Report"
        End If

    End Sub

    ''' <summary>
    ''' Redraws while Flag_RedrawGraph is set. A successful Create_Graph clears the flag itself;
    ''' otherwise TimerPicCounter clears it after four ticks.
    ''' </summary>
    Private Sub TimerPic_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TimerPic.Tick

        If Flag_RedrawGraph Then
            Me.Create_Graph()
            TimerPicCounter += 1
            ' Counts only ticks that attempted a redraw.
            If TimerPicCounter > 3 Then

                Flag_RedrawGraph = False
                TimerPicCounter = 0
            End If
        End If

        ' Delays bringing FrmGraphSettings to the front: 1 becomes 2, then 3 on the next tick,
        ' which brings the form forward and resets the counter.
        If Me.iFlag_GraphSettingsGoToFront > 0 Then
            Me.iFlag_GraphSettingsGoToFront += 1
            If Me.iFlag_GraphSettingsGoToFront > 2 Then
                Me.Frm_GraphSettings.BringToFront()
                Me.iFlag_GraphSettingsGoToFront = 0
            End If
        End If

    End Sub

    Private Sub picGraph_Paint(ByVal sender As System.Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles picGraph.Paint
        Me.Flag_RedrawGraph = True

    End Sub

    ''' <summary>
    ''' Clears the plot and draws four evenly spaced grid lines per axis, with their values in the
    ''' scale strips. It then places the axis titles and moves every marker label to its data point.
    ''' Each range is split into fHstep + 1 = 5 parts, so X 0 to 500 gets lines at 100, 200, 300 and
    ''' 400, and Y 0 to 300 gets lines at 60, 120, 180 and 240.
    ''' </summary>
    Public Sub Create_Graph()


        Dim i As Integer = 0
        Dim sxTitle As String
        Dim sYTitle As String
        sYTitle = "Y (" & cbxXY_Unit.Text & ")"
        sxTitle = "X (" & cbxXY_Unit.Text & ")"

        Try

            ' Check if there are graph data on response to put it into the graph

            If Not Me.GrGraph.Visible Then
                ' A hidden graph draws nothing and leaves Flag_RedrawGraph set.
                Exit Sub
            End If
            Dim iCot As Integer = CInt(Me.nudSize.Value)
            Dim RH As Single
            Dim RW As Single
            Dim fHstep As Integer
            Dim fWstep As Integer
            Dim BRUSH_BackGraph As Drawing.SolidBrush
            Dim BRUSH_LoadCell As Drawing.SolidBrush
            Dim PenXgrid, PenYgrid, PenX, PenY As Drawing.Pen

            BRUSH_BackGraph = New Drawing.SolidBrush(Me.m_Color1)
            BRUSH_LoadCell = New Drawing.SolidBrush(Me.m_ColorLG)


            Me.m_Brush = BRUSH_BackGraph
            Me.m_BrushY = New Drawing.SolidBrush(Me.m_ColorY)
            Me.m_BrushX = New Drawing.SolidBrush(Me.m_ColorX)
            Me.m_BrushYgrid = New Drawing.SolidBrush(Me.m_ColorYgrid)
            Me.m_BrushXgrid = New Drawing.SolidBrush(Me.m_ColorXgrid)

            PenXgrid = New Drawing.Pen(Me.m_BrushXgrid, 1)
            PenYgrid = New Drawing.Pen(Me.m_BrushXgrid, 1)

            PenX = New Drawing.Pen(Me.m_BrushX, 2)
            PenY = New Drawing.Pen(Me.m_BrushY, 2)

            Dim fXh_step, fYh_step, YMAx, YMin, XMax, XMin As Single
            Dim RYh As Integer

            fHstep = 4
            fWstep = 4

            YMAx = CSng(Me.txtMaxCap_TextY)
            XMax = CSng(Me.txtMaxCap_TextX)
            YMin = CSng(Me.txtMinCap_TextY)
            XMin = CSng(Me.txtMinCap_TextX)

            fYh_step = (YMAx - YMin) / (fHstep + 1)
            fXh_step = (XMax - XMin) / (fWstep + 1)

            Dim myFont As Drawing.Font = PicYscale.Font
            Dim myFont1 As Drawing.Font = PicXscale.Font

            Dim zy As Single

            Me.m_BrushGen = BRUSH_LoadCell

            ' Drawing made through CreateGraphics is not kept by the control and is lost on the
            ' next repaint. That is why painting only sets Flag_RedrawGraph and TimerPic redraws.
            myGraphics = picGraph.CreateGraphics()
            myYGraphics = PicYscale.CreateGraphics
            Me.myXGraphics = Me.PicXscale.CreateGraphics

            ' Only the plot area is cleared; the scale strips are drawn over without clearing.
            myGraphics.Clear(Color.White)


            Dim LC_Cot As Integer = 4

            Dim sCaption As String
            Dim Result As String
            Dim xx1, xx2 As Single
            Dim [iN] As Integer

            'Evaluate the gradation of the figures on X and Y axes
            sCaption = "0"
            ' Axis numbers use the length digit count, and 0 digits keeps the plain "0" format.
            [iN] = CInt(cbxXY_Digits.Text)
            If [iN] > 0 Then
                sCaption = "0." & New String("0"c, [iN])
            End If

            '* Do Y Axis
            For i = 1 To fHstep
                xx2 = YMin + i * fYh_step
                zy = Me.GetPicHWgt(xx2)
                Result = xx2.ToString(sCaption)
                ' LbLAutoSize works as a text ruler: after its text is set, its Width right-aligns
                ' the value 5 px left of the tick at the strip's right edge.
                Me.LbLAutoSize.Text = Result
                RW = Me.PicYscale.Width - 5 - LbLAutoSize.Width
                myGraphics.DrawLine(PenYgrid, Me.GetPicWWgt(XMin), zy, Me.GetPicWWgt(XMax), zy)
                myYGraphics.DrawString(Result, myFont, Me.m_BrushY, RW, zy)

                ' A 5 px tick at the strip's right edge, next to the plot.
                myYGraphics.DrawLine(PenY, Me.PicYscale.Width - 5, zy, Me.PicYscale.Width, zy)


            Next

            zy = 5

            Me.LbLAutoSize.Text = sYTitle

            RW = Me.PicYscale.Width - 5 - LbLAutoSize.Width
            ' The Y title is right-aligned at the top of the strip, 5 px down.
            myYGraphics.DrawString(sYTitle, myFont, Me.m_BrushY, RW, zy)

            ' Print X Markers
            For i = 1 To fWstep
                xx1 = XMin + i * fXh_step
                RW = GetPicWWgt(xx1)

                RYh = CInt(GetPicHWgt(YMAx))

                myGraphics.DrawLine(PenXgrid, RW, GetPicHWgt(YMin), RW, RYh)

                Result = xx1.ToString(sCaption)
                Me.LbLAutoSize.Text = Result

                ' Each X value is drawn so that it ends at its grid line.
                RH = RW - LbLAutoSize.Width

                myXGraphics.DrawString(Result, myFont1, Me.m_BrushX, RH, 3)

                ' A 5 px tick at the top of the X strip under each grid line.
                myXGraphics.DrawLine(PenY, RW, 0, RW, 5)

            Next

            Result = sxTitle

            ' XMin plus five steps equals XMax, so the X title is placed against the right edge of
            ' the plot.
            RH = GetPicWWgt(XMin + fXh_step + fWstep * fXh_step)

            RW = RH - LbLAutoSize.Width

            myXGraphics.DrawString(Result, myFont1, Me.m_BrushX, RW, 3)


            ' Index 0 places the CoG marker, and 1 to iCot the active cells.
            For i = 0 To iCot
                Me.Set_CoG_LbL(i)
            Next

            If iCot > LC_Cot Then
                For i = iCot + 1 To LC_Cot
                    Me.LbLLoadCells(i).Visible = False
                Next
            End If


            Me.GrGraph.Visible = True
            Me.Flag_RedrawGraph = False
            ' The overlap warning is checked only while the CoG marker is shown, so the message is
            ' left alone during the 3 s a click keeps the marker hidden.
            If Me.StartTimeCoGinVisible = 0 Then
                If Me.IsLoadCellOverlapedWithCoG() Then
                    Me.LbLErrMsg.Text = "CoG overlaps an LC. Click on CoG to see the LC."
                    Me.LbLErrMsg.ForeColor = Color.Red
                    Me.LbLErrMsg.Visible = True
                    Me.TimerErrMsg.Enabled = True
                Else
                    Me.LbLErrMsg.Text = ""
                    Me.TimerErrMsg.Enabled = False
                End If
            End If

        Catch ex As Exception
        End Try

    End Sub


    ''' <summary>
    ''' Maps an X value linearly onto picGraph's width, with XMin at 0 and XMax at the right edge.
    ''' With limits 0 to 500 and a 420 px plot, X = 60 gives 60 * 420 / 500 = 50.4. Equal limits
    ''' divide by zero in Single arithmetic and give an infinite or NaN factor.
    ''' </summary>
    Public Function GetPicWWgt(ByVal fWgtCur As Single) As Single

        ' 0 - LbL.Left
        'iWinBox - LbL.Width

        Dim iWGTFullScale As Single = CSng(txtMaxCap_TextX)
        Dim iWGTMinScale As Single = CSng(txtMinCap_TextX)
        Dim iXLbl, rFactor, iW As Single

        iXLbl = Me.picGraph.Width

        rFactor = iXLbl / (iWGTFullScale - iWGTMinScale)
        iW = rFactor * (fWgtCur - iWGTMinScale)

        Return iW

    End Function

    ''' <summary>
    ''' Same mapping for Y, but flipped because pixel rows grow downward: YMin lands on the bottom
    ''' edge and YMax on row 0. With limits 0 to 300 and a 300 px plot, Y = 250 gives 300 - 250 =
    ''' 50.
    ''' </summary>
    Public Function GetPicHWgt(ByVal fWgtCur As Single) As Single

        ' 0 - LbL.Top 
        'iWinBox - LbL.Top + LbL.Height

        ' X - 0
        ' 0 - LbL.Top + LbL.Height
        Dim iWGTFullScale As Single = CSng(txtMaxCap_TextY)
        Dim iWGTMinScale As Single = CSng(txtMinCap_TextY)
        Dim iXLbl, rFactor, iWH As Single

        iXLbl = Me.picGraph.Height

        rFactor = iXLbl / (iWGTFullScale - iWGTMinScale)
        iWH = iXLbl - rFactor * (fWgtCur - iWGTMinScale)

        Return iWH

    End Function

    ''' <summary>
    ''' Shadows the VB function inside this form. A string must pass Information.IsNumeric and, if
    ''' it is longer than one character, must not end with "-" or "+", so "12-" is refused. A single
    ''' character is judged by Information.IsNumeric alone.
    ''' </summary>
    Public Function IsNumeric(ByVal NumberStr As String) As Boolean
        Dim iL As Integer
        If Information.IsNumeric(NumberStr) Then
            iL = NumberStr.Length
            If iL > 1 Then
                Dim STR2 As String = VB_Right(NumberStr, 1)
                Return Not (STR2 = "-" Or STR2 = "+")
            Else
                Return True
            End If
        Else
            Return False
        End If

    End Function

    ''' <summary>
    ''' Returns the last RightPart characters, but an empty string when the text is not longer than
    ''' RightPart, so VB_Right("ab", 2) is "" rather than "ab".
    ''' </summary>
    Public Function VB_Right(ByVal Line As String, ByVal RightPart As Integer) As String
        Dim iL As Integer
        Dim sRight As String
        iL = Line.Length
        If iL <= RightPart Then Return ""
        sRight = Line.Substring(iL - RightPart)

        Return sRight
    End Function

    ''' <summary>
    ''' Lays out the graph from a given group size. The scale strip is as wide as the text "10000W"
    ''' measured in LbLAutoSize. The plot is GrHeight - 65 px tall (25 for the X strip, a 30 px top
    ''' offset and a 10 px margin) and GrWidth - 60 px wide. The group width is then recomputed to
    ''' fit the plot plus a 15 px margin, and enabling TimerPic starts the redraw loop.
    ''' </summary>
    Public Sub Init_Graph_Interface2(ByVal GrWidth As Integer, ByVal GrHeight As Integer)


        Dim iDpicGraph_PicYscale As Integer = 30
        Dim iD_PicYscale As Integer = 10
        Me.LbLAutoSize.Text = CStr(Me.fY_Max) & "W"
        Dim iH_PicXscale, iWOfPicYScale As Integer
        iWOfPicYScale = Me.LbLAutoSize.Width
        iH_PicXscale = 25

        'Height of Graph-group
        Me.GrGraph.Height = GrHeight


        Me.GrGraph.Width = GrWidth
        Me.GrGraph.Text = Me.Text

        Me.picGraph.Height = GrHeight - iH_PicXscale - 2 * iDpicGraph_PicYscale + iDpicGraph_PicYscale - iD_PicYscale

        Me.PicYscale.Top = iDpicGraph_PicYscale
        Me.PicYscale.Left = iD_PicYscale
        Me.PicYscale.Width = iWOfPicYScale
        Me.PicYscale.Height = Me.picGraph.Height


        Me.picGraph.Top = Me.PicYscale.Top
        Me.picGraph.Left = Me.PicYscale.Left + Me.PicYscale.Width

        Me.PicXscale.Top = Me.picGraph.Top + Me.picGraph.Height
        Me.picGraph.Width = Me.GrGraph.Width - 6 * Me.PicYscale.Left
        Me.PicXscale.Left = Me.picGraph.Left
        Me.PicXscale.Width = Me.picGraph.Width
        Me.PicXscale.Height = iH_PicXscale
        Me.GrGraph.Width = Me.PicXscale.Left + Me.PicXscale.Width + iSz
        Me.btnShowGraph.Top = Me.PicXscale.Top
        Me.btnShowGraph.Left = Me.PicYscale.Left
        Me.btnShowGraph.Width = Me.PicYscale.Width
        Me.btnShowGraph.Height = Me.PicXscale.Height


        Me.TimerPic.Enabled = True

    End Sub

    ''' <summary>
    ''' Sizes the graph from text width rather than from the group. The Y strip is as wide as
    ''' "10000WW" in LbLAutoSize, the plot is five strip widths tall and 1.4 times that wide, and
    ''' the group is as tall as the plot plus 30 px above and below. If the text measured 60 px, the
    ''' plot would be 300 by 420 px.
    ''' </summary>
    Public Sub Init_New_Graph_Interface()


        Dim iDpicGraph_PicYscale As Integer = 30
        Dim iD_PicYscale As Integer = 10
        Me.LbLAutoSize.Text = CStr(Me.fY_Max) & "WW"
        Dim iH_PicXscale, iWOfPicYScale As Integer
        iWOfPicYScale = Me.LbLAutoSize.Width
        iH_PicXscale = 25

        Me.GrGraph.Text = Me.Text.Replace("CoG ", "CoG Graphical ")
        Me.GrGraph.Text = ""
        Me.GrGraph.Top = Me.LbLReportCaption1.Top - 10

        Me.PicYscale.Top = iDpicGraph_PicYscale
        Me.PicYscale.Left = iD_PicYscale
        Me.PicYscale.Width = iWOfPicYScale
        Me.PicYscale.Height = 5 * iWOfPicYScale
        Me.picGraph.Top = Me.PicYscale.Top
        Me.picGraph.Left = Me.PicYscale.Left + Me.PicYscale.Width
        Me.picGraph.Height = Me.PicYscale.Height

        Me.picGraph.Width = CInt(1.4 * Me.PicYscale.Height)

        Me.PicXscale.Top = Me.picGraph.Top + Me.picGraph.Height
        Me.PicXscale.Left = Me.picGraph.Left
        Me.PicXscale.Width = Me.picGraph.Width
        Me.PicXscale.Height = iH_PicXscale
        Me.GrGraph.Height = Me.picGraph.Height + 2 * Me.picGraph.Top
        Me.btnShowGraph.Top = Me.PicXscale.Top
        Me.btnShowGraph.Left = Me.PicYscale.Left
        Me.btnShowGraph.Width = Me.PicYscale.Width
        Me.btnShowGraph.Height = Me.PicXscale.Height


        Me.TimerPic.Enabled = True

    End Sub


    ''' <summary>
    ''' Loads the chosen example through Load_Config after InitMinimax, then shows it as a graph if
    ''' every cell fits the limits. Once a report is produced, Save_Config writes the example's
    ''' values into the settings file as well.
    ''' </summary>
    Private Sub cbxSampleFiles_SelectedIndexChanged1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbxSampleFiles.SelectedIndexChanged
        Dim Is_OK As Boolean

        Dim iInd As Integer = Me.cbxSampleFiles.SelectedIndex
        Dim Fn As String

        Fn = Me.SamplesFiles(iInd)
        InitMinimax()
        Me.Load_Config(Fn)
        Me.Flag_RedrawGraph = True
        Is_OK = Is_TestingGraphLimits_OK()
        If Is_OK Then ProduceReport("G")

    End Sub

    ''' <summary>
    ''' Creates the settings form if needed, refreshes the cell extremes, and shows the form in its
    ''' normal state at the front.
    ''' </summary>
    Private Sub btnGraphSettings_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnGraphSettings.Click
        If Me.Frm_GraphSettings Is Nothing Then
            Me.Frm_GraphSettings = New FrmGraphSettings
        End If
        Me.get_All_minimax()

        Me.Frm_GraphSettings.Show()

        ' These five controls are added again on every click. A Collection without keys accepts
        ' repeats, and Do_Coll_WXY_Enabled only sets Enabled, so a repeat just receives the same
        ' value twice.
        Coll_WXY.Add(Frm_GraphSettings.txtYMax, Nothing, Nothing, Nothing)
        Coll_WXY.Add(Frm_GraphSettings.txtYMin, Nothing, Nothing, Nothing)
        Coll_WXY.Add(Frm_GraphSettings.txtXMax, Nothing, Nothing, Nothing)
        Coll_WXY.Add(Frm_GraphSettings.txtXMin, Nothing, Nothing, Nothing)
        Coll_WXY.Add(Frm_GraphSettings.btnOk, Nothing, Nothing, Nothing)

        Me.Frm_GraphSettings.WindowState = FormWindowState.Normal
        Me.Frm_GraphSettings.BringToFront()

    End Sub

    ''' <summary>
    ''' Finds the extremes of the active cells and stores them in Public_Data. Whatever their names
    ''' suggest, fXMinOfMax receives the largest X and fXMaxOfMin the smallest X, and the Y pair
    ''' works the same way. Is_TestingGraphLimits_OK compares these values with the limits.
    ''' Non-numeric text ends the application after File_is_corrupt.
    ''' </summary>
    Public Sub get_All_minimax()

        Dim i As Integer = 0

        Try
            'Calculate X, Y maximums and minimums
            Dim X1, X2, Y1, Y2 As Single

            X1 = CSng(txtX(1).Text)
            X2 = CSng(txtX(1).Text)
            Y1 = CSng(txtY(1).Text)
            Y2 = CSng(txtY(1).Text)

            ' Row 1 seeds the extremes, so a single cell gives equal maximum and minimum.
            For i = 2 To CInt(nudSize.Value)
                If X1 < CSng(Me.txtX(i).Text) Then X1 = CSng(Me.txtX(i).Text)
                If X2 > CSng(Me.txtX(i).Text) Then X2 = CSng(Me.txtX(i).Text)

                If Y1 < CSng(Me.txtY(i).Text) Then Y1 = CSng(Me.txtY(i).Text)
                If Y2 > CSng(Me.txtY(i).Text) Then Y2 = CSng(Me.txtY(i).Text)

            Next
            fXMinOfMax = X1
            fXMaxOfMin = X2
            fYMinOfMax = Y1
            fYMaxOfMin = Y2
        Catch ex As Exception
            Me.File_is_corrupt()
            End
        End Try

    End Sub

    ''' <summary>
    ''' An empty message (vbNullString compares equal to "") hides the label, stops the blinking and
    ''' unlocks the form. Any other text shows the label, starts TimerErrMsg and locks everything
    ''' except Txtbx.
    ''' </summary>
    Public Sub ActivateLbLErrMsg(ByVal Txtbx As TextBox, ByVal ErrMsg As String)

        Me.LbLErrMsg.Text = ErrMsg
        Me.TimerErrMsg.Enabled = (ErrMsg <> vbNullString)
        Me.LbLErrMsg.Visible = (ErrMsg <> vbNullString)
        Do_Coll_WXY_Enabled(Txtbx, Not Me.LbLErrMsg.Visible)

    End Sub


    ''' <summary>
    ''' Jiggles the error label by 3 px on alternate ticks: an even Left moves to odd and turns red,
    ''' and an odd Left moves back and turns black, so Left 100 goes 103, 100, 103. It also restores
    ''' the CoG marker and the message once more than 3000 ms have passed since a click hid them.
    ''' </summary>
    Private Sub TimerErrMsg_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TimerErrMsg.Tick
        If Me.LbLErrMsg.Left Mod 2 = 0 Then
            Me.LbLErrMsg.Left += 3
            Me.LbLErrMsg.ForeColor = Color.Red
        Else
            Me.LbLErrMsg.Left -= 3
            Me.LbLErrMsg.ForeColor = Color.Black
        End If
        Dim dT As Int32
        If Me.StartTimeCoGinVisible <> 0 Then
            If Not Me.LbLLoadCells(0).Visible Then
                dT = GetTickCount() - Me.StartTimeCoGinVisible
                If dT > 3000 Then
                    Me.LbLLoadCells(0).Visible = True
                    Me.LbLErrMsg.Visible = True
                    Me.StartTimeCoGinVisible = 0
                End If

            End If

        End If

    End Sub

    ''' <summary>
    ''' While a field is invalid (FT False), every control in Coll_WXY, the action buttons, the
    ''' cell count and the examples are disabled. The offending box stays enabled and focused so it
    ''' must be corrected first. Nothing
    ''' happens until Form1__Load sets Flag_LoadDone, so texts set during start-up cause no
    ''' highlighting.
    ''' </summary>
    Public Sub Do_Coll_WXY_Enabled(ByVal sender As System.Windows.Forms.TextBox, ByVal FT As Boolean)
        Dim ctrl As Control

        If Not Flag_LoadDone Then Exit Sub

        If Not FT Then
            sender.BackColor = Color.Yellow
            sender.ForeColor = Color.Red
        Else
            sender.BackColor = Color.White
            sender.ForeColor = Color.Black
        End If

        For Each ctrl In Coll_WXY
            ctrl.Enabled = FT
        Next
        Me.btnProduceReport.Enabled = FT
        Me.btnGraphSettings.Enabled = FT
        Me.btnShowGraph.Enabled = FT
        Me.btnRefreshReport.Enabled = FT
        Me.nudSize.Enabled = FT
        Me.cbxSampleFiles.Enabled = FT
        sender.Enabled = True
        sender.Focus()

    End Sub

    ''' <summary>
    ''' Creates five square marker labels, 0 to 4, inside GrGraph, each iSz on a side (this
    ''' parameter hides the field of the same name). Initial positions are placeholders that
    ''' Set_CoG_LbL replaces. Label 0 is red with white text for the CoG; Tag and Text carry the
    ''' index, and all labels share LbLLoadCellBase_Click.
    ''' </summary>
    Public Sub Create_LbLWgtPoints(ByVal iSz As Integer)

        Dim i, iCot As Integer
        Dim iC As Integer = 4
        Dim iTp As Integer

        iCot = CInt(nudSize.Value)
        iTp = iSz

        For i = 0 To iC
            Try
                LbLLoadCells(i) = New Label
                With LbLLoadCells(i)
                    .BackColor = Color.Yellow
                    .BorderStyle = BorderStyle.FixedSingle
                    .Location = New System.Drawing.Point(228, 48 + 10 * i)
                    .Name = "LbLLoadCells" & i.ToString
                    .Size = New System.Drawing.Size(iTp, iTp)
                    .TabIndex = 20 + i
                    .Tag = i.ToString
                    .Text = i.ToString
                    .TextAlign = System.Drawing.ContentAlignment.MiddleCenter
                    ' Counts index 0 too, so with nudSize at 4, labels 0 to 3 start visible.
                    ' nudSizeChanged and Set_CoG_LbL set visibility later.
                    .Visible = (i < iCot)
                    AddHandler .Click, AddressOf LbLLoadCellBase_Click
                    If i = 0 Then
                        .BackColor = Color.Red
                        .ForeColor = Color.White
                    End If
                    Me.GrGraph.Controls.Add(LbLLoadCells(i))
                    .BringToFront()

                End With
            Catch ex As Exception
                Stop
            End Try
        Next
        ' Keeps the CoG marker above the load cell markers created after it.
        Me.LbLLoadCells(0).BringToFront()

    End Sub

    Private Sub btnShowGraph_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnShowGraph.Click
        Dim Is_OK As Boolean
        Me.Flag_RedrawGraph = True
        Is_OK = Is_TestingGraphLimits_OK()
        If Is_OK Then ProduceReport("G")
    End Sub

    ''' <summary>
    ''' Centers marker ind on its data point. Its position is picGraph's offset in the group plus 1,
    ''' plus the mapped pixel, minus 11 (about half the 21 px label). With picGraph at left 70, top
    ''' 30 and a point mapped to (50, 50), the label goes to left 110, top 70. The tooltip repeats
    ''' the row's raw texts with their units.
    ''' </summary>
    Public Sub Set_CoG_LbL(ByVal ind As Integer)
        ' Leaves the CoG marker hidden while a click keeps it out of view.
        If ind = 0 And Me.StartTimeCoGinVisible <> 0 Then Exit Sub
        Dim FH As Single
        Dim FW As Single

        FH = Me.picGraph.Top + 1
        FW = Me.picGraph.Left + 1

        Dim sName, Tool_Tip_Text As String
        Dim iX, iY, iSz As Integer
        iX = CInt(Me.GetPicWWgt(CSng(Me.txtX(ind).Text)))
        iY = CInt(Me.GetPicHWgt(CSng(Me.txtY(ind).Text)))

        iSz = 11
        Me.LbLLoadCells(ind).Top = CInt(FH + iY) - iSz

        Me.LbLLoadCells(ind).Left = CInt(FW + iX) - iSz


        If ind = 0 Then
            sName = "CoG"
        Else
            sName = "LC" & CStr(ind)

        End If
        Tool_Tip_Text = sName & ":  W = " & Me.txtWGT(ind).Text & " (" & Me.cbxWGT_unit.Text & ")"
        Tool_Tip_Text = Tool_Tip_Text & vbCrLf & "X = " & txtX(ind).Text & " (" & Me.cbxXY_Unit.Text & ")" & ",  Y = " & Me.txtY(ind).Text & " (" & Me.cbxXY_Unit.Text & ")"
        Me.ToolTip1.SetToolTip(Me.LbLLoadCells(ind), Tool_Tip_Text)

        Me.LbLLoadCells(ind).Visible = True
        Public_Data.Delay(12)
        Me.LbLLoadCells(ind).Refresh()

    End Sub

    ''' <summary>
    ''' Returns True only when the largest X and Y of the active cells are within the maximum limits
    ''' and the smallest are within the minimum limits. Each failing limit adds its own bit (1 X
    ''' max, 2 X min, 4 Y max, 8 Y min) and turns its box light green; all four boxes go back to
    ''' white only when every check passes. For example, cells from X 60 to 460 with an X max of 400
    ''' give 1. On failure it shows a message and the settings form and returns False. Any
    ''' exception, such as non-numeric limit text, ends the application after File_is_corrupt.
    ''' </summary>
    Public Function Is_TestingGraphLimits_OK() As Boolean
        Dim iStopIF As Integer
        Try
            Me.get_All_minimax()
            iStopIF = 0
            If Public_Data.fXMinOfMax > CDbl(Me.Frm_GraphSettings.txtXMax.Text) Then
                Me.Frm_GraphSettings.txtXMax.BackColor = Color.LightGreen
                iStopIF += 1
            End If

            If Public_Data.fXMaxOfMin < CDbl(Me.Frm_GraphSettings.txtXMin.Text) Then
                Me.Frm_GraphSettings.txtXMin.BackColor = Color.LightGreen
                iStopIF += 2

            End If

            If Public_Data.fYMinOfMax > CDbl(Me.Frm_GraphSettings.txtYMax.Text) Then
                Me.Frm_GraphSettings.txtYMax.BackColor = Color.LightGreen
                iStopIF += 4
            End If

            If Public_Data.fYMaxOfMin < CDbl(Me.Frm_GraphSettings.txtYMin.Text) Then
                Me.Frm_GraphSettings.txtYMin.BackColor = Color.LightGreen
                iStopIF += 8
            End If

            If iStopIF = 0 Then
                Me.Frm_GraphSettings.txtXMax.BackColor = Color.White
                Me.Frm_GraphSettings.txtXMin.BackColor = Color.White
                Me.Frm_GraphSettings.txtYMax.BackColor = Color.White
                Me.Frm_GraphSettings.txtYMin.BackColor = Color.White

                Return True
            End If

            MessageBox.Show("Correct graph limits in order to display all load cells inside the graph.", csAttention, MessageBoxButtons.OK, MessageBoxIcon.Information)

            Try
                Public_Data.MasterForm = Me
                Me.Frm_GraphSettings.Show()
                Me.Frm_GraphSettings.BringToFront()
                ' TimerPic_Tick counts this up and brings the settings form to the front again two
                ' ticks later.
                Me.iFlag_GraphSettingsGoToFront = 1
                Return False
            Catch ex As Exception
                Stop
            End Try

        Catch ex As Exception
            Me.File_is_corrupt()
            End
        End Try

        Return False
    End Function


    ''' <summary>
    ''' Only the CoG marker, Tag "0", reacts. A click hides the marker and the message, records the
    ''' time and starts TimerErrMsg, which shows them again after 3 s. A second click during that
    ''' time is ignored.
    ''' </summary>
    Private Sub LbLLoadCellBase_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LbLLoadCellBase.Click
        If sender.Tag = "0" Then
            If Me.StartTimeCoGinVisible <> 0 Then Exit Sub

            Me.LbLLoadCells(0).Visible = False
            Me.LbLErrMsg.Visible = False
            Me.StartTimeCoGinVisible = GetTickCount()
            Me.TimerErrMsg.Enabled = True
        End If

    End Sub

    ''' <summary>
    ''' Tests each corner of every visible cell marker against the CoG marker's rectangle. For a
    ''' corner inside, the rectangle from that corner to the opposite CoG corner approximates the
    ''' overlap. The areas add up across corners and cells, and the result is True once the total
    ''' exceeds a quarter of the CoG area. With 21 px markers the CoG area is 441 and the limit
    ''' 110.25; a cell shifted 10 px right and down has its top-left corner inside, giving 11 * 11 =
    ''' 121, so it counts as overlapping.
    ''' </summary>
    Public Function IsLoadCellOverlapedWithCoG() As Boolean
        Dim irL_CoG, irt_CoG, irb_CoG, irR_CoG As Integer
        Dim iRq As Integer
        Dim irLc, irTc, irRc, irBc As Integer
        Dim iRqc As Integer
        Dim iL As Integer = 0
        Dim iQ As Single = 0.25

        irL_CoG = Me.LbLLoadCells(iL).Left
        irt_CoG = Me.LbLLoadCells(iL).Top
        irR_CoG = Me.LbLLoadCells(iL).Left + Me.LbLLoadCells(iL).Width
        irb_CoG = Me.LbLLoadCells(iL).Top + Me.LbLLoadCells(iL).Height
        iRq = CInt(Me.Get_Square(irL_CoG, irt_CoG, irR_CoG, irb_CoG))

        IsLoadCellOverlapedWithCoG = False
        iRqc = 0
        For iL = 1 To 4
            If Me.LbLLoadCells(iL).Visible Then
                irLc = Me.LbLLoadCells(iL).Left
                irTc = Me.LbLLoadCells(iL).Top
                irRc = Me.LbLLoadCells(iL).Left + Me.LbLLoadCells(iL).Width
                irBc = Me.LbLLoadCells(iL).Top + Me.LbLLoadCells(iL).Height

                If Me.IsPointInsideRect(irLc, irTc, irL_CoG, irt_CoG, irR_CoG, irb_CoG) Then
                    iRqc = CInt(iRqc + Me.Get_Square(irLc, irTc, irR_CoG, irb_CoG))
                    If iRqc > iQ * iRq Then
                        IsLoadCellOverlapedWithCoG = True
                        Exit For

                    End If
                End If

                If Me.IsPointInsideRect(irRc, irTc, irL_CoG, irt_CoG, irR_CoG, irb_CoG) Then
                    iRqc = CInt(iRqc + Me.Get_Square(irRc, irTc, irL_CoG, irb_CoG))
                    If iRqc > iQ * iRq Then
                        IsLoadCellOverlapedWithCoG = True
                        Exit For

                    End If
                End If

                If Me.IsPointInsideRect(irRc, irBc, irL_CoG, irt_CoG, irR_CoG, irb_CoG) Then
                    iRqc = CInt(iRqc + Me.Get_Square(irRc, irBc, irL_CoG, irt_CoG))
                    If iRqc > iQ * iRq Then
                        IsLoadCellOverlapedWithCoG = True
                        Exit For

                    End If
                End If
                If Me.IsPointInsideRect(irLc, irBc, irL_CoG, irt_CoG, irR_CoG, irb_CoG) Then
                    iRqc = CInt(iRqc + Me.Get_Square(irLc, irBc, irR_CoG, irt_CoG))
                    If iRqc > iQ * iRq Then
                        IsLoadCellOverlapedWithCoG = True
                        Exit For

                    End If
                End If

            End If
        Next

    End Function
    ''' <summary>
    ''' Points on the edges count as inside.
    ''' </summary>
    Public Function IsPointInsideRect(ByVal pX As Integer, ByVal pY As Integer, ByVal rL As Integer, ByVal rT As Integer, ByVal rR As Integer, ByVal rB As Integer) As Boolean

        If rL <= pX And pX <= rR Then
            If rT <= pY And pY <= rB Then
                Return True
            End If
        End If
        Return False

    End Function
    ''' <summary>
    ''' The absolute value means the corners may come in either order: (10, 10, 0, 0) gives 100.
    ''' </summary>
    Public Function Get_Square(ByVal L As Integer, ByVal T As Integer, ByVal R As Integer, ByVal B As Integer) As Single

        Dim iR As Integer

        iR = (R - L) * (B - T)

        Return Math.Abs(iR)

    End Function

    ''' <summary>
    ''' Err reflects the exception the caller has just caught. For the listed error numbers, or a
    ''' message containing em_process_cnt_access, it closes the file number and asks the user; OK
    ''' returns True so the caller's loop retries, and Cancel ends the application. Any other error
    ''' returns False.
    ''' </summary>
    Public Function Is_file_busy_By_other_Appl(ByVal ex As System.Exception, ByVal LogFL_NApp As Integer, ByVal sFILE_NAME As String) As Boolean
        Dim myAns As DialogResult
        Dim sMsg As String

        If Err.Number = 75 Or Err.Number = 57 Or Err.Number = 5 Or ex.Message.IndexOf(em_process_cnt_access) >= 0 Then

            If LogFL_NApp > 0 Then FileClose(LogFL_NApp)

            sMsg = cMsgCantAccessFile_ItIsUsedByOtherAppl.Replace("FILE_NAME", sFILE_NAME)
            myAns = MessageBox.Show(sMsg, csAttention, MessageBoxButtons.OKCancel, MessageBoxIcon.Warning, MessageBoxDefaultButton.Button1)
            If myAns = System.Windows.Forms.DialogResult.OK Then
                Return True
            Else
                End
            End If
        End If

        Return False
    End Function

    ''' <summary>
    ''' Copies the settings file over any existing Bad_ copy, deletes the original and tells the
    ''' user. When called from Load_Config, the retry then finds the file missing and writes
    ''' defaults.
    ''' </summary>
    Public Sub File_is_corrupt()
        Dim sCorruptFile As String
        Dim sMsg As String

        sCorruptFile = "Bad_" & csFileGravCenterConfig
        sMsg = "File ‘" & csFileGravCenterConfig & "’ is corrupt." _
        & vbCrLf & "The corrupt file is being renamed to " & sCorruptFile & "." _
        & vbCrLf & "Using default values."

        File.Copy(csFileGravCenterConfig, sCorruptFile, True)
        File.Delete(csFileGravCenterConfig)
        System.Windows.Forms.MessageBox.Show(sMsg, csAttention, MessageBoxButtons.OK, MessageBoxIcon.Error)

    End Sub

    Private Sub cbxSampleFiles_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbxSampleFiles.Click


    End Sub

    Private Sub btnRefreshReport_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRefreshReport.Click

        ProduceReport("")

    End Sub

    ''' <summary>
    ''' Opens the site with the browser executable at a fixed path, and does nothing when that file
    ''' is not there.
    ''' </summary>
    Private Sub GoTo_VELLENO_site()

        Try
            Dim sFN As String = "C:\Program Files\Internet Explorer\iexplore.exe"
            If File.Exists(sFN) Then
                Shell(sFN & " http://www.example-weighing.example", AppWinStyle.NormalFocus)
            End If
        Catch ex As Exception
            Stop
        End Try

    End Sub

    Private Sub LnkLbLIMSsite_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LnkLbLIMSsite.Click
        Me.GoTo_VELLENO_site()
    End Sub

    Private Sub PicIMSlogo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PicIMSlogo.Click
        Me.GoTo_VELLENO_site()
    End Sub

End Class
