' Shows a bar chart that compares one chosen statistic across a given set of vehicles, and lets
' the user print it. The constructor stores the vehicle list and labels the per-unit options with
' the units read from settings. The Load handler then enables and runs BuildBar, which gets each
' vehicle's value from modStatistics, draws the chart into an image and puts that image in
' picGraph. Each option radio button and both layout checkboxes call BuildBar again. The print
' page handler scales whatever image picGraph holds at that moment into the page margins.
Imports System.Drawing
Imports System.Drawing.Printing

Imports Graphing.Bar
Imports Graphing.baseProperties


Public Class frmCompareGraph

    ''' <summary>
    ''' Replaced by the constructor's argument; each element is passed both to the clsVehicle
    ''' constructor and to the modStatistics functions.
    ''' </summary>
    Dim arrVehicles As Short() = New Short(0) {}
    ''' <summary>
    ''' Stays False until the form's Load runs, so BuildBar does nothing when CheckedChanged events
    ''' fire while InitializeComponent sets up controls, before arrVehicles has been assigned.
    ''' </summary>
    Dim bLoad As Boolean = False
    ''' <summary>
    ''' Unit names come from program settings, with "gallon" and "mile" as defaults, and feed both
    ''' the radio button labels and the chart titles.
    ''' </summary>
    Dim sUnitVolume As String = Main.progSettings.GetSetting("Misc", "UnitOfVolume", "gallon")
    Dim sUnitDist As String = Main.progSettings.GetSetting("Misc", "UnitOfMeasure", "mile")

    Public Sub New(ByVal parrVehicles As Short())
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call
        arrVehicles = parrVehicles

        Me.rdoFuelAvgCost.Text = "Average Fuel Cost per " & sUnitVolume
        Me.rdoAvgTravCost.Text = "Average Fuel Cost per " & sUnitDist

        Me.printPreview.Icon = Me.Icon
        PreviewPrintButton(printPreview)
    End Sub

    Private Sub frmCompareGraph_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            bLoad = True
            Call BuildBar()

        Catch
            MsgBox("Error")
        End Try
    End Sub

    Public Sub BuildBar()
        Dim bar As New BarChunkCollection
        Dim temp As VehManager.NET.clsVehicle
        Dim pnum, i As Int64
        Dim tnum As Short = 0
        Dim tmpMnt As Single
        Dim imgGraph As System.Drawing.Image

        If bLoad = False Then Exit Sub

        pbLoad.Value = 0
        pbLoad.Visible = True
        Me.Cursor = Cursors.WaitCursor


        With bar.ChartBaseProperties
            .BarShadow = False
            .OutlineBar = True
            .DisplayKey = True
            If chkVert.Checked = True Then
                .BarType = BarTypes.Vertical
            Else
                .BarType = BarTypes.Horizontal
            End If
            If chkKeyLoc.Checked Then
                .KeyLocation = Graphing.baseProperties.Location.Right
            Else
                .KeyLocation = Graphing.baseProperties.Location.Bottom
            End If
            .BoxAroundKey = False
            .Height = 500
            ' Width grows by 50 pixels per vehicle, with a 500 pixel floor: 8 vehicles give 400,
            ' so 500 is used; 12 vehicles give 600.
            If arrVehicles.GetLength(0) * 50 < 500 Then
                .Width = 500
            Else
                .Width = arrVehicles.GetLength(0) * 50
            End If
            .TitleFontStyle = FontStyle.Bold + FontStyle.Italic + FontStyle.Underline
            .TitleColor = Color.Orange
        End With

        ' The maximum allows ten steps per vehicle plus ten. Each vehicle adds 3, 3 and 4, and the
        ' finish adds 10, so with 4 vehicles the bar climbs to exactly 50.
        pbLoad.Maximum = arrVehicles.GetLength(0) * 10 + 10

        For Each pnum In arrVehicles
            ' The vehicle object is used here only for its vehCommon text, which becomes the bar's
            ' legend name.
            temp = New VehManager.NET.clsVehicle(pnum)

            pbLoad.Value = pbLoad.Value + 3
            With bar.BarPiece
                ' tnum counts the bars added so far, so consecutive bars get different colours
                ' until the palette wraps.
                .Color = Me.DetermineColor(tnum)
                ' Only the first checked option in this order sets the title and value. The title
                ' is rewritten on every pass with the same text.
                If Me.rdoFuelEconomy.Checked = True Then
                    bar.ChartBaseProperties.Title = "Fuel Economy"
                    .Value = FormatNumber(modStatistics.FuelEconomy(pnum), 1)
                ElseIf Me.rdoFuelAvgCost.Checked = True Then
                    bar.ChartBaseProperties.Title = "Average Fuel Cost per " & sUnitVolume
                    .Value = FormatCurrency(modStatistics.FuelAvgCost(pnum))
                ElseIf Me.rdoAvgTravCost.Checked = True Then
                    bar.ChartBaseProperties.Title = "Average Fuel Cost per " & sUnitDist
                    .Value = FormatCurrency(modStatistics.FuelAvgTravelCost(pnum))
                ElseIf Me.rdoFuelTotVolume.Checked = True Then
                    bar.ChartBaseProperties.Title = "Total Fuel Volume"
                    .Value = FormatNumber(modStatistics.FuelTotalVolume(pnum), 1)
                ElseIf Me.rdoFuelTotalCost.Checked = True Then
                    bar.ChartBaseProperties.Title = "Total Fuel Cost"
                    .Value = FormatCurrency(modStatistics.FuelTotalCost(pnum))
                ElseIf Me.rdoTotalMntCost.Checked = True Then
                    bar.ChartBaseProperties.Title = "Total Maintenance Cost"
                    .Value = FormatCurrency(modStatistics.MntTotalCost(pnum))
                End If

                pbLoad.Value = pbLoad.Value + 3

                .KeyName = temp.vehCommon
                .Add()
            End With
            tnum = tnum + 1

            pbLoad.Value = pbLoad.Value + 4
            ' Repaints the form so the progress bar visibly advances during the loop.
            Refresh()
        Next pnum

        imgGraph = bar.Draw()
        bar.Dispose()
        ' The old image is disposed before it is replaced so its bitmap resources are released at
        ' once. The chart object is likewise disposed as soon as its image has been taken.
        If Not Me.picGraph.Image Is Nothing Then Me.picGraph.Image.Dispose()
        Me.picGraph.Image = imgGraph

        GC.Collect()
        pbLoad.Value = pbLoad.Value + 10
        pbLoad.Visible = False
        Me.Cursor = Cursors.Default
    End Sub

    ''' <summary>
    ''' Colours cycle every ten bars: pNum 0 and 10 both give Blue, and 13 gives Olive.
    ''' </summary>
    Private Function DetermineColor(ByVal pNum As Int16) As Color
        Select Case pNum Mod 10
            Case 0
                Return Color.Blue
            Case 1
                Return Color.Red
            Case 2
                Return Color.Indigo
            Case 3
                Return Color.Olive
            Case 4
                Return Color.Azure
            Case 5
                Return Color.CadetBlue
            Case 6
                Return Color.Brown
            Case 7
                Return Color.Sienna
            Case 8
                Return Color.Silver
            Case 9
                Return Color.SkyBlue
        End Select
    End Function

    ''' <summary>
    ''' CheckedChanged fires for the button being cleared as well as the one being set. Each handler
    ''' therefore rebuilds only when its button becomes checked, giving one rebuild per switch.
    ''' </summary>
    Private Sub rdoFuelAvgCost_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rdoFuelAvgCost.CheckedChanged
        If Me.rdoFuelAvgCost.Checked = True Then Call BuildBar()
    End Sub

    Private Sub rdoFuelEconomy_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rdoFuelEconomy.CheckedChanged
        If Me.rdoFuelEconomy.Checked = True Then Call BuildBar()
    End Sub

    Private Sub rdoAvgTravCost_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rdoAvgTravCost.CheckedChanged
        If Me.rdoAvgTravCost.Checked = True Then Call BuildBar()
    End Sub

    Private Sub rdoFuelTotVolume_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rdoFuelTotVolume.CheckedChanged
        If Me.rdoFuelTotVolume.Checked = True Then Call BuildBar()
    End Sub

    Private Sub rdoFuelTotalCost_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rdoFuelTotalCost.CheckedChanged
        If Me.rdoFuelTotalCost.Checked = True Then Call BuildBar()
    End Sub

    Private Sub rdoTotalMntCost_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rdoTotalMntCost.CheckedChanged
        If Me.rdoTotalMntCost.Checked = True Then Call BuildBar()
    End Sub

    ''' <summary>
    ''' Margins and paper size come from the page setup dialog's settings and are in hundredths of
    ''' an inch.
    ''' </summary>
    Private Sub printListDoc_PrintPage(ByVal sender As Object, ByVal e As System.Drawing.Printing.PrintPageEventArgs) Handles printListDoc.PrintPage
        Dim bottom As Short
        Dim i As Int64 = 0
        Dim j As Int64 = 0
        Dim left As Short
        Dim right As Short
        Dim top As Short
        Dim width As Short
        Dim height As Short

        'Retrieve the size of margins as specified in Page Setup
        left = pgSetup.PageSettings.Margins.Left
        right = pgSetup.PageSettings.Margins.Right
        top = pgSetup.PageSettings.Margins.Top
        bottom = pgSetup.PageSettings.Margins.Bottom

        'Retrieve height and width of page based on orientation
        printPreview.Text = "Print Preview"
        ' PaperSize is given in portrait terms, so in landscape its Height is the horizontal span.
        If pgSetup.PageSettings.Landscape = True Then
            width = pgSetup.PageSettings.PaperSize.Height
            height = pgSetup.PageSettings.PaperSize.Width
        Else
            width = pgSetup.PageSettings.PaperSize.Width
            height = pgSetup.PageSettings.PaperSize.Height
        End If

        ' The chart is stretched to fill the area inside the margins, so its proportions follow
        ' the page rather than the image. For example, portrait paper 850 wide with left and right
        ' margins of 100 gives a 650-wide drawing.
        e.Graphics.DrawImage(Me.picGraph.Image, left, top, width - left - right, height - top - bottom)
    End Sub

    Private Sub tbGraph_ButtonClick(ByVal sender As Object, ByVal e As System.Windows.Forms.ToolBarButtonClickEventArgs) Handles tbGraph.ButtonClick
        ' Buttons are told apart by their Tag text; any other tag does nothing.
        Select Case e.Button.Tag
            Case "PRINT"
                printPreview.ShowDialog()
            Case "SETUP"
                Me.pgSetup.ShowDialog()
        End Select
    End Sub

    ''' <summary>
    ''' Both checkbox states change the layout, so these handlers rebuild on every change, not only
    ''' when the box becomes checked.
    ''' </summary>
    Private Sub chkVert_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkVert.CheckedChanged
        Call BuildBar()
    End Sub

    Private Sub chkKeyLoc_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkKeyLoc.CheckedChanged
        Call BuildBar()
    End Sub
End Class
