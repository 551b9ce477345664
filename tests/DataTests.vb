Imports VehManager.NET

' The data jobs through the program's own classes, each on a fresh database from the shipped schema.
Public Class DataTests
    ''' <summary>
    ''' Only the name, starting odometer and two dates are filled. The purchase date has no time and
    ''' the registration date has 2:15 PM, so the round trip covers both a midnight and a
    ''' time-of-day value.
    ''' </summary>
    Private Function NewVehicle(ByVal pName As String, Optional ByVal pOdometer As Double = 0) As clsVehicle
        Dim t As New clsVehicle.typclsVehicle
        t.vehCommon = pName : t.vehOdometerStart = pOdometer : t.vehPurchaseDate = #3/14/2003# : t.vehRegExpiration = #12/31/2025 2:15:00 PM#
        Return New clsVehicle(t)
    End Function

    ''' <summary>
    ''' The warranty flag is always set, which the listing check in FuelAndMaintenanceRowsReadBack
    ''' relies on.
    ''' </summary>
    Private Function NewMaintenance(ByVal pVehID As Integer, ByVal pTskID As Integer, ByVal pDate As Date, ByVal pOdometer As Double, ByVal pCost As Decimal) As clsMaintenance
        Return New clsMaintenance(New clsMaintenance.typclsMaintenance With {.vehID = pVehID, .tskID = pTskID, .mntDate = pDate, .mntOdometer = pOdometer, .mntCost = pCost, .mntWarrantyWork = True})
    End Function

    <Fact>
    Public Sub VehicleKeepsDatesPictureAndName()
        ' Every test starts from FreshDatabase. Parallel runs are turned off for the assembly, so
        ' no other test touches the file in the meantime.
        TestDb.FreshDatabase()
        Dim v As clsVehicle = NewVehicle("Blue car")
        ' A three-byte temporary file is enough to check that the picture is stored and read back
        ' byte for byte as a MemoryStream.
        Dim sPic As String = IO.Path.GetTempFileName
        IO.File.WriteAllBytes(sPic, New Byte() {1, 2, 3})
        v.Image = sPic
        Dim v2 As New clsVehicle(CShort(v.vehID))
        Assert.Equal(#3/14/2003#, v2.vehPurchaseDate)
        Assert.Equal(#12/31/2025 2:15:00 PM#, v2.vehRegExpiration)
        Assert.Equal(New Byte() {1, 2, 3}, CType(v2.Image, IO.MemoryStream).ToArray)
        ' The lookup ignores case: "BLUE CAR" finds "Blue car". It returns a Long, hence the CLng.
        Assert.Equal(CLng(v.vehID), GetVehID("BLUE CAR"))
        v2.Delete()
        ' After a delete, the next vehicle must still get a larger id, so a deleted key is never
        ' handed out again.
        Assert.True(NewVehicle("Red car").vehID > v.vehID)
    End Sub

    <Fact>
    Public Sub NewRowsKeepTheirKeysWhenAnotherCopyInsertsToo()
        TestDb.FreshDatabase()
        ' Each trigger adds a row just after the program's own, as another copy of the program on the same file might.
        For Each sTable As String In {"Vehicle (vehCommon)", "Insurance (insCompany)", "Warranty (warrMisc)", "Option (optName)", "Task (tskName)", "Maintenance (mntDoneBy)", "Fuel (fuelStation)", "Manager (mgrTimeType)"}
            ' For "Vehicle (vehCommon)" this builds "CREATE TRIGGER tVehicle AFTER INSERT ON
            ' Vehicle BEGIN INSERT INTO Vehicle (vehCommon) VALUES ('Other'); END". If a save took
            ' the table's highest key after inserting, it would get the 'Other' row and the reads
            ' below would fail.
            TestDb.RunSql(sConnectString, "CREATE TRIGGER t" & sTable.Split(" "c)(0) & " AFTER INSERT ON " & sTable.Split(" "c)(0) & " BEGIN INSERT INTO " & sTable & " VALUES ('Other'); END")
        Next
        Dim v As clsVehicle = NewVehicle("Van")
        Dim ins As New clsInsurance(New clsInsurance.typclsInsurance With {.vehID = v.vehID, .insCompany = "Acme"})
        Dim war As New clsWarranty(New clsWarranty.typclsWarranty With {.vehID = v.vehID, .warrMisc = "Three years"})
        Dim opt As New clsOption(New clsOption.typclsOption With {.vehID = v.vehID, .optName = "Roof rack"})
        ' Each object reloaded by the id it was given must return the program's value, not
        ' 'Other'.
        Assert.Equal(New Object() {"Van", "Acme", "Three years", "Roof rack"}, New Object() {New clsVehicle(CShort(v.vehID)).vehCommon, New clsInsurance(ins.insID).insCompany, New clsWarranty(war.warrID).warrMisc, New clsOption(opt.optID).optName})
        Dim nVeh As Integer = v.vehID
        Dim tsk As New clsTask(New clsTask.typclsTask With {.tskName = "Oil change"})
        Dim m As clsMaintenance = NewMaintenance(nVeh, tsk.tskID, #1/5/2024#, 2000, 10D)
        Dim f As New clsFuel(New clsFuel.typclsFuel With {.vehID = nVeh, .fuelDate = #2/1/2024#, .fuelStation = "Corner"})
        Dim mgr As New clsManager(New clsManager.typclsManager With {.vehID = nVeh, .tskID = tsk.tskID, .mgrTimeType = "Month(s)"})
        ' The odometer is expected as 2000.0 because the boxed value read back is a Double, and an
        ' Integer 2000 would not compare equal inside an Object array.
        Assert.Equal(New Object() {"Oil change", 2000.0, "Corner", "Month(s)"},
                     New Object() {New clsTask(tsk.tskID).tskName, New clsMaintenance(m.mntID).mntOdometer, New clsFuel(f.fuelID).fuelStation, New clsManager(mgr.mgrID).mgrTimeType})
    End Sub

    <Fact>
    Public Sub RowsWithKeysAbove32767LoadAndAnOptionWithoutDescription()
        TestDb.FreshDatabase()
        Dim v As clsVehicle = NewVehicle("Van")
        ' Ids 40000 to 40002 lie above Short's 32767, so these rows can only load if the ids
        ' travel as Integer. The Warranty insert has no column list, so its values follow the
        ' table's column order.
        TestDb.RunSql(sConnectString, "INSERT INTO Insurance (insID, vehID, insCompany, insStartDate, insEndDate, insPayment) VALUES (40000, " & v.vehID & ", 'Acme', '2024-01-01 00:00:00', '2025-01-01 00:00:00', 10);" &
            "INSERT INTO Warranty VALUES (40001, " & v.vehID & ", 3, 36000, 5, 60000, 8, 80000, 'Three years');" &
            "INSERT INTO Option (optID, vehID, optName) VALUES (40002, " & v.vehID & ", 'Roof rack')")
        Dim nOptID As Integer = 40002
        Dim opt As New clsOption(nOptID)
        ' The option row was inserted without a description, so the NULL must read back as "". The
        ' insurance and warranty rows are found through the vehicle.
        Assert.Equal(New Object() {"Acme", "Three years", "Roof rack", ""}, New Object() {New clsInsurance(v.InsuranceID).insCompany, New clsWarranty(v.WarrantyID).warrMisc, opt.optName, opt.optDesc})
    End Sub

    <Fact>
    Public Sub FuelAndMaintenanceRowsReadBack()
        TestDb.FreshDatabase()
        Dim nVeh As Integer = NewVehicle("Van").vehID
        Dim tsk As New clsTask(New clsTask.typclsTask With {.tskName = "Oil change"})
        ' 29.95 checks that cents survive the Currency round trip, and 9:00 AM checks that a time
        ' survives.
        Dim mOld As clsMaintenance = NewMaintenance(nVeh, tsk.tskID, #6/5/2023 9:00:00 AM#, 1000, 29.95D)
        Dim mNew As clsMaintenance = NewMaintenance(nVeh, tsk.tskID, #1/5/2024#, 2000, 10D)
        Dim m As New clsMaintenance(CShort(mOld.mntID))
        Assert.Equal(#6/5/2023 9:00:00 AM#, m.mntDate)
        Assert.Equal(29.95D, m.mntCost)
        ' mNew is later in both date and odometer, so either ordering must pick it over mOld.
        Assert.Equal(CLng(mNew.mntID), GetLatestMaintenance(tsk.tskID, nVeh))
        Dim lst As New ListView
        LoadMaintenance(nVeh, lst, True)
        Assert.Equal("Yes", lst.Items(0).SubItems(6).Text)
        Dim f As New clsFuel(New clsFuel.typclsFuel With {.vehID = nVeh, .fuelDate = #2/1/2024#, .fuelVolume = 10.5, .fuelCost = 31.5D, .fuelOctane = 87, .fuelTrip = 300, .fuelStation = "Corner"})
        Dim f2 As New clsFuel(CShort(f.fuelID))
        ' Each expected element has the type read back (Double 10.5, Decimal 31.5D, Integer 87),
        ' since boxed values of different types do not compare equal.
        Assert.Equal(New Object() {#2/1/2024#, 10.5, 31.5D, 87, "Corner"}, New Object() {f2.fuelDate, f2.fuelVolume, f2.fuelCost, f2.fuelOctane, f2.fuelStation})
    End Sub

    <Fact>
    Public Sub TaskMaintenanceFuelAndManagerKeysAbove32767Load()
        TestDb.FreshDatabase()
        ' Seeding sqlite_sequence at 40000 makes the next key in each of these tables 40001, which
        ' the assert on the task id confirms.
        TestDb.RunSql(sConnectString, "INSERT INTO sqlite_sequence VALUES ('Task', 40000), ('Maintenance', 40000), ('Fuel', 40000), ('Manager', 40000)")
        Dim nVeh As Integer = NewVehicle("Van").vehID
        Dim tsk As New clsTask(New clsTask.typclsTask With {.tskName = "Oil change"})
        Dim m As clsMaintenance = NewMaintenance(nVeh, tsk.tskID, #1/5/2024#, 2000, 10D)
        Dim f As New clsFuel(New clsFuel.typclsFuel With {.vehID = nVeh, .fuelDate = #2/1/2024#, .fuelStation = "Corner"})
        Dim mgr As New clsManager(New clsManager.typclsManager With {.vehID = nVeh, .tskID = tsk.tskID, .mgrTimeType = "Month(s)"})
        Assert.Equal(40001, tsk.tskID)
        Assert.Equal(New Object() {"Oil change", 2000.0, #2/1/2024#, 40001},
                     New Object() {New clsTask(tsk.tskID).tskName, New clsMaintenance(m.mntID).mntOdometer, New clsFuel(f.fuelID).fuelDate, New clsManager(mgr.mgrID).tskID})
    End Sub

    <Fact>
    Public Sub StatisticsFromKnownRows()
        TestDb.FreshDatabase()
        ' Worked numbers: the start is 1000, and two fills of 10 units at 30 each cover trips of
        ' 200, with odometers 1200 and 1400. That gives economy 400 / 20 = 20, average cost 60 /
        ' 20 = 3, and maintenance 100 over 3000 - 1000 = 2000, which is 0.05.
        Dim nVeh As Integer = NewVehicle("Van", 1000).vehID
        Dim tsk As New clsTask(New clsTask.typclsTask With {.tskName = "Tyres"})
        NewMaintenance(nVeh, tsk.tskID, #1/5/2024#, 3000, 100D)
        For Each n As Integer In {1, 2}
            Dim f As New clsFuel(New clsFuel.typclsFuel With {.vehID = nVeh, .fuelDate = Today, .fuelVolume = 10, .fuelCost = 30D, .fuelOdometer = 1000 + 200 * n, .fuelTrip = 200, .fuelStation = ""})
        Next
        Assert.Equal(20.0, FuelEconomy(nVeh))
        Assert.Equal(3.0, FuelAvgCost(nVeh))
        Assert.Equal(2L, FuelTotalCount(nVeh))
        Assert.Equal(0.05, MntAvgCost(nVeh))
        ' A vehicle id with no fuel rows must give 0 rather than a division error.
        Assert.Equal(0.0, FuelEconomy(nVeh + 1))
    End Sub

    <Fact>
    Public Sub AppointmentSavedAndListedWhenAhead()
        TestDb.FreshDatabase()
        Dim nVeh As Short = CShort(NewVehicle("Van").vehID)
        ' One event is three days ahead with a 15-minute reminder, and one is three days past with
        ' no reminder. Only the future one may appear in the listing.
        Dim evt As New clsEvent(nVeh, "Service", Now.AddDays(3), "", True, 15)
        Dim evtPast As New clsEvent(nVeh, "MOT", Now.AddDays(-3), "Old", False)
        Dim e2 As New clsEvent(evt.EventID)
        Assert.True(e2.EventReminder)
        Assert.Equal(CShort(15), e2.EventRemindTime)
        ' An empty comment must come back as "", not as a null.
        Assert.Equal("", e2.EventComments)
        Dim lst As New ListView
        LoadEvents(lst)
        Assert.Equal(1, lst.Items.Count)
        Assert.Equal("Service", lst.Items(0).SubItems(1).Text)
    End Sub

    <Fact>
    Public Sub SameAppointmentTwiceKeepsItsOwnRow()
        TestDb.FreshDatabase()
        Dim nVeh As Short = CShort(NewVehicle("Van").vehID)
        ' Two events with the same vehicle, name and time must still get separate ids, and
        ' deleting one must leave the other.
        Dim evt As New clsEvent(nVeh, "Service", #5/1/2024 9:00:00 AM#, "", False)
        Dim evt2 As New clsEvent(nVeh, "Service", #5/1/2024 9:00:00 AM#, "", False)
        Assert.NotEqual(evt.EventID, evt2.EventID)
        evt2.Delete()
        Assert.Equal("Service", New clsEvent(evt.EventID).EventName)
    End Sub

    <Fact>
    Public Sub ReminderClearsItsFlagWhileReadingEvents()
        TestDb.FreshDatabase()
        ' The event falls 10 minutes ahead, inside its 15-minute reminder window.
        Dim evt As New clsEvent(CShort(NewVehicle("Van").vehID), "Service", Now.AddMinutes(10), "", True, 15)
        ' The main form's tick handler runs with No as the dialog answer. Seen(0) is the first
        ' message text, and the reload must then find the reminder flag cleared.
        FormDriver.Answering(Sub() FormDriver.Run(Main.frmMain, "tmrEventReminder_Tick", Nothing, EventArgs.Empty), DialogResult.No)
        Assert.Contains("Service", FormDriver.Seen(0))
        Assert.False(New clsEvent(evt.EventID).EventReminder)
    End Sub

    <Fact>
    Public Sub LookupsIgnoreCaseAndConversionsScaleRows()
        TestDb.FreshDatabase()
        Dim v As clsVehicle = NewVehicle("Van", 100)
        Dim tsk As New clsTask(New clsTask.typclsTask With {.tskName = "Oil Change", .tskDesc = "Every year"})
        Assert.Equal(CLng(tsk.tskID), GetTaskID("OIL CHANGE"))
        ' A name with no task gives -1 rather than an error.
        Assert.Equal(-1L, GetTaskID("Brakes"))
        Assert.True(TaskExists("oil change"))
        Assert.True(VehicleNameExists("VAN"))
        Assert.Equal("Every year", GetTaskDesc(tsk.tskID))
        NewMaintenance(v.vehID, tsk.tskID, Today, 100, 1D)
        ' Worked number: 100 miles x 1.609344 = 160.9344 km. The start and the maintenance row are
        ' both at 100, so the current odometer must read 160.9344 to 6 places.
        ConvertVehMileToKm(v.vehID, True, False, False, False, True)
        Assert.Equal(160.9344, New clsVehicle(CShort(v.vehID)).CurrentOdometer, 6)
        ' Mi2Km returns text rounded to two decimals by FormatNumber, not a number.
        Assert.Equal(FormatNumber(160.9344, 2), Mi2Km(100))
    End Sub

    <Fact>
    Public Sub TaskWithNullDescriptionReadsAsEmpty()
        TestDb.FreshDatabase()
        ' A NULL description must read back as "", the same as a missing one.
        TestDb.RunSql(sConnectString, "INSERT INTO Task (tskName, tskDesc) VALUES ('Wax', NULL)")
        Assert.Equal("", GetTaskDesc(GetTaskID("Wax")))
    End Sub

    <Fact>
    Public Sub TaskInUseIsNotDeleted()
        TestDb.FreshDatabase()
        Dim tsk As New clsTask(New clsTask.typclsTask With {.tskName = "Oil change"})
        Dim m As clsMaintenance = NewMaintenance(NewVehicle("Van").vehID, tsk.tskID, Today, 1, 1D)
        ' Delete refuses, returning False, while a maintenance row still refers to the task, and
        ' succeeds once that row is gone.
        Assert.False(tsk.Delete())
        m.Delete()
        Assert.True(tsk.Delete())
        Assert.Equal(-1L, GetTaskID("Oil change"))
    End Sub

    <Fact>
    Public Sub ImportReadsOldFile()
        ' The old file sits beside the fresh database. It is written empty first so that the data
        ' source exists before its tables are made.
        Dim sFolder As String = IO.Path.GetDirectoryName(TestDb.FreshDatabase())
        Dim sOld As String = IO.Path.Combine(sFolder, "vmdata2000.vmd")
        IO.File.WriteAllBytes(sOld, New Byte() {})
        ' This builds the old layout: Type, Vehicle with VehStartMileage, Maintenance naming its
        ' task by text in mntDone, and Gas with gasMiles and gasGallons.
        TestDb.RunSql("Data Source=" & sOld, "CREATE TABLE Type (typeName); INSERT INTO Type VALUES ('Oil change'), ('Greetings');" &
            "CREATE TABLE Vehicle (VehID, VehCommon, VehMake, VehModel, VehStartMileage, VehPlate, VehPurchaseDate, VehVIN, VehYear);" &
            "INSERT INTO Vehicle VALUES (7, 'Old car', 'Ford', 'T', 500, 'P', '1999-04-01', 'V', 1998);" &
            "CREATE TABLE Maintenance (vehID, mntCost, mntDate, mntDoneBy, mntMileage, mntMisc, mntDone);" &
            "INSERT INTO Maintenance VALUES (7, 20.5, '2000-01-02', 'Me', 900, '', 'Oil change');" &
            "CREATE TABLE Gas (vehID, gasPrice, gasDate, gasOctane, gasOdometer, gasStation, gasMiles, gasGallons);" &
            "INSERT INTO Gas VALUES (7, 15, '2000-01-03', 87, 950, 'Corner', 300, 10);" &
            "CREATE TABLE Tasks (vehID); CREATE TABLE Insurance (vehID); CREATE TABLE Warranty (vehID)")
        ' ChoosingFile supplies the old file's path while the import's LoadDB runs.
        ChoosingFile(sOld, Sub() Call New frmImportStatus().LoadDB())
        Dim nVeh As Long = GetVehID("Old car")
        Assert.Equal(500.0, New clsVehicle(CShort(nVeh)).vehOdometerStart)
        ' The economy expected is 300 / 10 = 30 from the Gas row. 'Oil change' is named by the
        ' maintenance row and must become a task, while the unused 'Greetings' must not.
        Assert.Equal(New Object() {1L, 1L, 30.0, True, False}, New Object() {FuelTotalCount(nVeh), MntTotalCount(nVeh), FuelEconomy(nVeh), TaskExists("Oil change"), TaskExists("Greetings")})
    End Sub
End Class
