Imports System.Drawing.Printing
Imports VehManager.NET

' Under Mono even a preview needs a printer: these run with the printer stand-in (stubs/printer/start.sh) started.
Public Class PrintingTests
    ' Renders a print form's document through a preview controller, as its preview dialog does.
    Private Function Preview(ByVal f As Form, Optional ByVal nMessages As Integer = 0) As PreviewPageInfo()
        ' Setting a PreviewPrintController makes Print render each page to an image instead of a
        ' printer. GetPreviewPageInfo then returns those pages.
        Dim ctlPreview As New PreviewPrintController
        Dim doc As PrintDocument = Ctl(f, "printListDoc")
        doc.PrintController = ctlPreview
        FormDriver.Answering(Sub() doc.Print())
        ' nMessages is the exact number of boxes the print may raise; zero by default means any
        ' box fails the test.
        Assert.Equal(nMessages, FormDriver.Seen.Count)
        Return ctlPreview.GetPreviewPageInfo()
    End Function

    Private Function Drawn(ByVal pg As PreviewPageInfo) As Boolean
        ' The page image is drawn over a white bitmap of the page's physical size, so anything
        ' other than white was printed.
        Dim bmp As New Bitmap(pg.PhysicalSize.Width, pg.PhysicalSize.Height)
        Dim g As Graphics = Graphics.FromImage(bmp)
        g.Clear(Color.White) : g.DrawImage(pg.Image, 0, 0, bmp.Width, bmp.Height)
        ' Sampling every second pixel in each direction keeps the scan short. It returns True at
        ' the first non-white pixel found.
        For x As Integer = 0 To bmp.Width - 1 Step 2
            For y As Integer = 0 To bmp.Height - 1 Step 2
                If bmp.GetPixel(x, y).ToArgb <> Color.White.ToArgb Then Return True
            Next
        Next
        Return False
    End Function

    Private Function NewVehicle(ByVal sName As String, ByVal nFuel As Integer) As clsVehicle
        Dim t As New clsVehicle.typclsVehicle
        t.vehCommon = sName : t.vehMake = "Ford" : t.vehModel = "Focus" : t.vehYear = 2003 : t.vehPurchaseDate = #3/14/2003# : t.vehRegExpiration = #12/31/2025#
        Dim v As New clsVehicle(t)
        ' The recursive CTE yields i from 1 to nFuel, giving one fill per day from 2 January 2020
        ' with the odometer rising 300 each day from 1300. Because the anchor row always exists,
        ' nFuel of 0 still inserts one row.
        TestDb.RunSql(Main.sConnectString, "WITH RECURSIVE n(i) AS (SELECT 1 UNION ALL SELECT i + 1 FROM n WHERE i < " & nFuel & ") " & _
            "INSERT INTO Fuel (vehID, fuelDate, fuelVolume, fuelCost, fuelOctane, fuelOdometer, fuelTrip, fuelStation) " & _
            "SELECT " & v.vehID & ", date('2020-01-01', '+' || i || ' days'), 10, 30, 87, 1000 + i * 300, 300, 'Shell' FROM n")
        Return v
    End Function

    ' A vehicle's Fuel list of nFuel rows in frmPrinting, printed at the given line height.
    Private Function FuelPrinting(ByVal nFuel As Integer, ByVal sLineHeight As String) As frmPrinting
        TestDb.FreshDatabase()
        Dim v As clsVehicle = NewVehicle("Blue car", nFuel)
        Dim lstFuel As New ListView
        LoadFuel(v.vehID, lstFuel, True)
        ' Only the Fuel list has rows; the other lists are empty.
        FuelPrinting = New frmPrinting(v, New ListView, lstFuel, New ListView)
        ' Index 1 selects the tab whose rows and line height this printing uses.
        FuelPrinting.tabLists.SelectedIndex = 1
        FuelPrinting.txtMntLineHeight.Text = sLineHeight
    End Function

    <Fact>
    Public Sub ListPrintsOverPagesAndEachPreviewStartsAtPageOne()
        Dim f As frmPrinting = FuelPrinting(40, "20")
        Dim pages As PreviewPageInfo() = Preview(f)
        ' Forty rows at line height 20 fill two pages.
        Assert.Equal(2, pages.Length)
        Assert.True(Drawn(pages(0)))
        Assert.Equal(2, Preview(f).Length)
        ' A second preview again gives two pages and ends the counter at 3, one past the last
        ' page. This shows the count restarted at page one.
        Assert.Equal(3S, Ctl(f, "nPageNumber"))
    End Sub

    <Fact>
    Public Sub PreviewPrintButtonDrawsEveryPageAtTheFirstPagesScale()
        Dim f As frmPrinting = FuelPrinting(10, "120")
        Dim scales As New Collections.Generic.List(Of Single)
        ' Elements(0) is the horizontal scale of each page's Graphics transform, recorded once per
        ' page.
        AddHandler CType(Ctl(f, "printListDoc"), PrintDocument).PrintPage, Sub(s, e) scales.Add(e.Graphics.Transform.Elements(0))
        Dim tb As ToolBar = f.printPreview.Controls.OfType(Of ToolBar).First
        ' The first button of the preview dialog's toolbar is pressed, sending every page to
        ' print.
        FormDriver.Answering(Sub() Run(tb, "OnButtonClick", New ToolBarButtonClickEventArgs(tb.Buttons(0))))
        Assert.Empty(FormDriver.Seen)
        Assert.Equal(10, scales.Count)
        ' At line height 120 each of the ten rows takes a page. Every page must keep the 0.72
        ' scale within four decimal places.
        Assert.All(scales, Sub(x) Assert.Equal(0.72F, x, 4))
    End Sub

    <Fact>
    Public Sub LineHeightLeavingNoRoomForARowIsRefused()
        Dim f As frmPrinting = FuelPrinting(10, "250")
        Dim nPages As Integer = 0
        ' An endless preview is cut at 50 pages, so that it fails rather than runs on.
        AddHandler CType(Ctl(f, "printListDoc"), PrintDocument).PrintPage, Sub(s, e)
                                                                                nPages += 1
                                                                                ' And keeps the document's own HasMorePages and also
                                                                                ' stops it at page 50.
                                                                                e.HasMorePages = e.HasMorePages And nPages < 50
                                                                            End Sub
        ' A height of 250 is refused with one box and a single page.
        Assert.Equal(1, Preview(f, 1).Length)
        Assert.Contains("Line height must be less than or equal to 125", FormDriver.Seen(0))
        f.txtMntLineHeight.Text = "125"
        ' At the limit of 125 there is room for one row per page, so the ten rows print on ten
        ' pages.
        Assert.Equal(10, Preview(f).Length)
    End Sub

    <Fact>
    Public Sub VehicleListPrintsAndEachPreviewStartsAtPageOne()
        TestDb.FreshDatabase()
        NewVehicle("Blue car", 1) : NewVehicle("Red van", 1)
        Dim lst As New ListView
        LoadVehicles(lst, True)
        Dim f As New frmPrintVehicles(lst)
        Dim pages As PreviewPageInfo() = Preview(f)
        Assert.Equal(1, pages.Length)
        Assert.True(Drawn(pages(0)))
        Preview(f)
        ' One page of two vehicles ends the counter at 2 on the second preview as well.
        Assert.Equal(2S, Ctl(f, "nPageNumber"))
    End Sub

    <Fact>
    Public Sub VehicleListPreviewAfterACancelledRunPrintsEveryRowAgain()
        TestDb.FreshDatabase()
        NewVehicle("Blue car", 1) : NewVehicle("Red van", 1) : NewVehicle("Green truck", 1)
        Dim lst As New ListView
        LoadVehicles(lst, True)
        Dim f As New frmPrintVehicles(lst)
        f.txtMntLineHeight.Text = "200"
        Dim bCancel As Boolean = True
        ' While bCancel is True every page is cancelled, so the first preview is stopped part way.
        AddHandler CType(Ctl(f, "printListDoc"), PrintDocument).PrintPage, Sub(s, e) e.Cancel = bCancel
        Preview(f)
        bCancel = False
        ' At line height 200 the three vehicles take two pages. That shows the rows consumed by
        ' the cancelled run are printed again.
        Assert.Equal(2, Preview(f).Length)
        Assert.Equal(3S, Ctl(f, "nPageNumber"))
    End Sub

    <Fact>
    Public Sub EmptyOrNonNumericWidthIsRefused()
        Dim f As frmPrinting = FuelPrinting(10, "20")
        f.txtFuelOctaneWidth.Text = ""
        ' An empty column width is refused with one box and a single page.
        Assert.Equal(1, Preview(f, 1).Length)
        Assert.Contains("must be whole numbers", FormDriver.Seen(0))
        Dim lst As New ListView
        LoadVehicles(lst, True)
        Dim fv As New frmPrintVehicles(lst)
        ' The vehicle list refuses a non-numeric width in the same way.
        fv.txtVehYear.Text = "x"
        Assert.Equal(1, Preview(fv, 1).Length)
    End Sub

    <Fact>
    Public Sub InsurancePageKeepsTheCallersChoice()
        TestDb.FreshDatabase()
        Dim v As clsVehicle = NewVehicle("Blue car", 1)
        TestDb.RunSql(Main.sConnectString, "INSERT INTO Insurance (vehID, insCompany, insAgent, insPolicyNum, insNamed, insStartDate, insEndDate, insContactPhone, insContactAddress, insPayment, insPaymentCycle, insCoverage) " & _
            "VALUES (" & v.vehID & ", 'Acme', 'Ann', 'P-1', 'Bob', '2020-01-01', '2021-01-01', '555', 'Main St', 300, 'Yearly', 'Full')")
        Dim f As New frmPrintPage(v)
        ' The option is chosen before Show, and Show must not reset it.
        f.rdoInsurance.Checked = True
        f.Show()
        Assert.True(f.rdoInsurance.Checked)
        Dim pages As PreviewPageInfo() = Preview(f)
        Assert.Equal(1, pages.Length)
        Assert.True(Drawn(pages(0)))
        f.Close()
    End Sub

    <Fact>
    Public Sub ComparisonGraphPrints()
        TestDb.FreshDatabase()
        Dim f As New frmCompareGraph(New Short() {NewVehicle("Blue car", 3).vehID, NewVehicle("Red van", 5).vehID})
        ' Showing the graph must raise no box, as the next assertion checks.
        FormDriver.Answering(Sub() f.Show())
        Assert.Empty(FormDriver.Seen)
        Dim pages As PreviewPageInfo() = Preview(f)
        Assert.Equal(1, pages.Length)
        Assert.True(Drawn(pages(0)))
        f.Close()
    End Sub

    <Fact>
    Public Sub StatisticsPrintAsksNoSave()
        TestDb.FreshDatabase()
        Dim f As New frmVehicle(NewVehicle("Blue car", 1).vehID)
        f.tabVehicle.SelectedTab = f.tpStatistics
        ' The private bChanges flag is set by reflection, so the vehicle counts as having unsaved
        ' changes.
        GetType(frmVehicle).GetField("bChanges", Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic).SetValue(f, True)
        FormDriver.Answering(Sub() Run(f, "tbVehicle_ButtonClick", f.tbVehicle, New ToolBarButtonClickEventArgs(New ToolBarButton With {.Tag = "PRINT"})))
        ' Printing from the Statistics tab must raise only its printing box and no save prompt,
        ' even with changes pending.
        Assert.Equal(1, FormDriver.Seen.Count)
        Assert.StartsWith("Printing", FormDriver.Seen(0))
        f.Dispose()
    End Sub
End Class
