Imports VehManager.NET

' Jobs that once gave wrong results: Open-list sorting, unit conversion and the
' statistics after a fuel delete; list sorting and fuel entry after it.
Public Class SlipTests
    ''' <summary>
    ''' Builds a vehicle whose odometer value also serves as its purchase price, so the price and
    ''' odometer columns sort the same way. The caller reads the new vehID from the constructed
    ''' object.
    ''' </summary>
    Private Function AddVehicle(ByVal sCommon As String, ByVal dOdo As Double, ByVal dtDate As Date, ByVal sDealer As String) As Integer
        Dim t As clsVehicle.typclsVehicle
        t.vehCommon = sCommon : t.vehMake = "" : t.vehModel = "" : t.vehVIN = "" : t.vehPlate = ""
        t.vehYear = 2000 : t.vehPurchaseDate = dtDate : t.vehRegExpiration = dtDate
        t.vehPurchasePrice = CDec(dOdo) : t.vehOdometerStart = dOdo : t.vehPurchaseDealer = sDealer
        Return New clsVehicle(t).vehID
    End Function

    ''' <summary>
    ''' Every fill-up gets the same volume, cost and trip; only the odometer reading varies between
    ''' calls.
    ''' </summary>
    Private Sub AddFuel(ByVal nVehID As Integer, ByVal dOdo As Double)
        Dim t As clsFuel.typclsFuel
        t.vehID = nVehID : t.fuelDate = Today : t.fuelVolume = 10 : t.fuelCost = 20
        t.fuelOdometer = dOdo : t.fuelTrip = 100 : t.fuelStation = ""
        Dim o As New clsFuel(t)
    End Sub

    <Fact>
    Public Sub OpenListSortsEachColumnByItsType()
        TestDb.FreshDatabase()
        ' Big beats Small in every sorted column as text but loses as numbers or dates: 10000
        ' against 900, 1/1/2020 against 12/1/2019, and dealer "b" against "a".
        AddVehicle("Big", 10000, #1/1/2020#, "b")
        AddVehicle("Small", 900, #12/1/2019#, "a")
        Dim f As New frmVehicleOpen
        f.Show()
        Dim lst As ListView = Ctl(f, "lstVehicles")
        ' As text, "10,000.00" and "1/1/2020" come before "900.00" and "12/1/2019".
        For nCol As Integer = 7 To 12
            ' The column number is joined onto both sides of the comparison so that a failure
            ' names the column that sorted wrongly.
            Run(f, "lstVehicles_ColumnClick", lst, New ColumnClickEventArgs(nCol))
            Assert.Equal("Small|" & nCol, lst.Items(0).Text & "|" & nCol)
        Next
    End Sub

    <Fact>
    Public Sub SorterOrdersFractionsAndTakesTwoBlanksAsEqual()
        Dim s As New SorterClass(0)
        s.sColType = "System.Single"
        ' Compared as numbers, 2.5 is less than 10 and gives -1; a text compare would put "10"
        ' first.
        Assert.Equal(-1, s.Compare(New ListViewItem("2.5"), New ListViewItem("10")))
        Assert.Equal(1, s.Compare(New ListViewItem("10"), New ListViewItem("2.5")))
        ' Two blank cells must compare equal rather than fail to parse as numbers.
        Assert.Equal(0, s.Compare(New ListViewItem(""), New ListViewItem("")))
    End Sub

    <Fact>
    Public Sub ConvertUnitsTurnsMilesToKmAndBack()
        TestDb.FreshDatabase()
        Dim nID As Integer = AddVehicle("Car", 100, Today, "")
        AddFuel(nID, 200)
        Dim fv As New frmVehicle(nID)
        ' Double-clicking the odometer label is what makes the conversion toolbar button visible.
        Run(fv, "lblVehOdometer_DoubleClick", Nothing, EventArgs.Empty)
        Assert.True(Ctl(fv, "tbtnUnitConversion").Visible)
        Dim fc As New frmUnitConversion(nID)
        Ctl(fc, "chkVeh").Checked = True
        Ctl(fc, "chkFuel").Checked = True
        ' With both boxes ticked and the default direction, the vehicle's start odometer and its
        ' fuel readings are converted together.
        Run(fc, "btnConvert_Click", Nothing, EventArgs.Empty)
        Dim v As New clsVehicle(CShort(nID))
        ' 100 miles times 1.609344 gives 160.9344 km; the fill-up at 200 becomes 321.8688, which
        ' is now the current odometer.
        Assert.Equal(160.9344, v.vehOdometerStart, 3)
        Assert.Equal(321.8688, v.CurrentOdometer, 3)
        ' Unticking miles-to-km makes the next conversion run the other way, so 321.8688 km
        ' returns to 200 miles to three places.
        Ctl(fc, "rdoMiToKm").Checked = False
        Run(fc, "btnConvert_Click", Nothing, EventArgs.Empty)
        Assert.Equal(200, New clsVehicle(CShort(nID)).CurrentOdometer, 3)
    End Sub

    <Fact>
    Public Sub StatisticsFollowAFuelDelete()
        TestDb.FreshDatabase()
        Dim nID As Integer = AddVehicle("Car", 100, Today, "")
        AddFuel(nID, 200) : AddFuel(nID, 300)
        Dim fv As New frmVehicle(nID)
        fv.Show()
        ' The fuel tab is selected so that its list and fill-up count are shown for the two
        ' fill-ups added above.
        Ctl(fv, "tabVehicle").SelectedTab = Ctl(fv, "tpFuel")
        Assert.Equal("2", Ctl(fv, "lblFuelFillups").Text)
        Ctl(fv, "lstFuel").Items(0).Selected = True
        ' The delete confirmation is answered with OK; the fill-up count label must then drop from
        ' 2 to 1.
        Answering(Sub() Run(fv, "DeleteFuelLogic"), DialogResult.OK)
        Assert.Equal("1", Ctl(fv, "lblFuelFillups").Text)
    End Sub

    <Fact>
    Public Sub NewFuelLeavesAPartlyTypedTripAlone()
        TestDb.FreshDatabase()
        Dim nID As Integer = AddVehicle("Car", 100, Today, "")
        AddFuel(nID, 200)
        Dim f As New frmFuel(nID)
        ' A lone "." is a decimal trip still being typed; entering an odometer afterwards must not
        ' overwrite it.
        Ctl(f, "txtFuelTrip").Text = "."
        Ctl(f, "txtFuelOdometer").Text = "500"
        Assert.Equal(".", Ctl(f, "txtFuelTrip").Text)
    End Sub
End Class
