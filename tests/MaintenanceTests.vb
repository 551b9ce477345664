Imports VehManager.NET

' Maintenance records through frmMaintenance, as a vehicle's Maintenance tab opens it.
Public Class MaintenanceTests
    ''' <summary>
    ''' Builds a vehicle record from the minimum fields and returns the ID that clsVehicle assigns
    ''' when it is constructed from the structure.
    ''' </summary>
    Public Shared Function NewVehicle(ByVal sCommon As String) As Integer
        Dim typ As clsVehicle.typclsVehicle
        typ.vehCommon = sCommon : typ.vehMake = "Ford" : typ.vehModel = "Focus" : typ.vehYear = 2010
        typ.vehPurchaseDate = #1/1/2020# : typ.vehRegExpiration = #1/1/2030#
        Return New clsVehicle(typ).vehID
    End Function

    ''' <summary>
    ''' Counts the rows in a whole table, so callers rely on FreshDatabase having emptied it first.
    ''' </summary>
    Public Shared Function Count(ByVal sTable As String) As Integer
        Return CInt(TestDb.RunSql(Main.sConnectString, "SELECT COUNT(*) FROM " & sTable))
    End Function

    ''' <summary>
    ''' Runs the toolbar handler for each button whose Tag matches. The first box that opens is
    ''' answered No, and any later box falls back to OK.
    ''' </summary>
    Private Sub Click(ByVal f As frmMaintenance, ByVal sTag As String)
        Dim tb As ToolBar = Ctl(f, "tbMnt")
        For Each b As ToolBarButton In tb.Buttons
            If b.Tag = sTag Then Answering(Sub() Run(f, "tbMnt_ButtonClick", tb, New ToolBarButtonClickEventArgs(b)), DialogResult.No)
        Next
    End Sub

    Private Function Fill(ByVal f As frmMaintenance, ByVal sTask As String, ByVal sOdometer As String) As frmMaintenance
        ' Shows the form before its controls are filled.
        f.Show()
        Ctl(f, "dtMntDate").Value = #3/4/2024#
        Ctl(f, "cboMntMaintenance").Text = sTask
        Ctl(f, "cboMntDoneBy").Text = "Joe's Garage"
        Ctl(f, "txtMntOdometer").Text = sOdometer
        Ctl(f, "txtMntCost").Text = "29.95"
        Ctl(f, "chkMntWarrantyWork").Checked = True
        Ctl(f, "txtMntMisc").Text = "synthetic"
        Return f
    End Function

    <Fact>
    Public Sub SavesANewRecordAndReadsItBack()
        TestDb.FreshDatabase()
        Dim f As frmMaintenance = Fill(New frmMaintenance(NewVehicle("Red Car")), "Oil Change", "12345")
        Click(f, "SAVE")
        Assert.True(f.ChangesSaved)
        Dim m As New clsMaintenance(CShort(f.MntID))
        ' The expected values carry their exact types: Double for the odometer, Decimal for the
        ' cost, and the date with its time removed. This matters because Assert.Equal compares the
        ' object arrays element by element.
        Assert.Equal(New Object() {#3/4/2024#, "Oil Change", "Joe's Garage", 12345.0, 29.95D, True, "synthetic"},
                     New Object() {m.mntDate.Date, GetTaskName(m.tskID), m.mntDoneBy, m.mntOdometer, m.mntCost, m.mntWarrantyWork, m.mntMisc})
    End Sub

    <Fact>
    Public Sub EditUndoesSavesAndDeletes()
        TestDb.FreshDatabase()
        Dim f As frmMaintenance = Fill(New frmMaintenance(NewVehicle("Red Car")), "Oil Change", "12345")
        Click(f, "SAVE")
        f = New frmMaintenance(New clsMaintenance(CShort(f.MntID)))
        f.Show()
        Ctl(f, "txtMntCost").Text = "50"
        Click(f, "UNDO")
        ' Undo must restore the saved cost in the form's currency format, so the expected text is
        ' formatted the same way.
        Assert.Equal(Format(29.95, "Currency"), Ctl(f, "txtMntCost").Text)
        Ctl(f, "txtMntCost").Text = "50"
        Click(f, "SAVE")
        Assert.Equal(50D, New clsMaintenance(CShort(f.MntID)).mntCost)
        f = New frmMaintenance(New clsMaintenance(CShort(f.MntID)))
        f.Show()
        Click(f, "DELETE")
        Assert.True(f.Deleted)
        Assert.Equal(0, Count("Maintenance"))
    End Sub

    <Fact>
    Public Sub FailedSaveStillAsksToSaveOnClose()
        TestDb.FreshDatabase()
        Dim nVeh As Integer = NewVehicle("Red Car")
        Dim f As frmMaintenance = Fill(New frmMaintenance(nVeh), "Oil Change", "12345")
        Click(f, "SAVE")
        ' The same failing save is tried on a new record and on an existing one. In both cases the
        ' form must still prompt on close.
        For Each fm As frmMaintenance In {Fill(New frmMaintenance(nVeh), "Oil Change", "1"), New frmMaintenance(New clsMaintenance(CShort(f.MntID)))}
            fm.Show()
            ' A cost of 1E+30 is the input that makes the save fail here.
            Ctl(fm, "txtMntCost").Text = FormatCurrency(1.0E+30)
            Click(fm, "SAVE")
            ' The close prompt is answered No so that the test does not save and the form closes.
            Answering(Sub() fm.Close(), DialogResult.No)
            Assert.Contains("Save changes?", String.Join("|", Seen))
        Next
    End Sub

    <Fact>
    Public Sub MissingTaskAndOdometerAreFlaggedAndNothingSaved()
        TestDb.FreshDatabase()
        Dim f As frmMaintenance = Fill(New frmMaintenance(NewVehicle("Red Car")), "", "")
        Click(f, "SAVE")
        Assert.Contains("Maintenance type is required.", Seen(0))
        Assert.Contains("Odometer is required.", Seen(0))
        Assert.True(f.Visible)
        Assert.Equal(0, Count("Maintenance"))
        ' The form stays open after the refused save, so the test disposes of it itself.
        f.Dispose()
    End Sub

    <Fact>
    Public Sub UnregisteredCopyStopsAtTenRecords()
        TestDb.FreshDatabase()
        Dim f As frmMaintenance = Fill(New frmMaintenance(NewVehicle("Red Car")), "Oil Change", "12345")
        Click(f, "SAVE")
        For i As Integer = 1 To 9
            ' Each insert copies record 1 with a NULL ID, so the database assigns a new ID. Nine
            ' copies plus the original make ten records.
            TestDb.RunSql(Main.sConnectString, "INSERT INTO Maintenance SELECT NULL, vehID, mntDate, tskID, mntDoneBy, mntOdometer, mntCost, mntMisc, mntWarrantyWork FROM Maintenance WHERE mntID = 1")
        Next
        ' In a fresh database the one vehicle has ID 1, and the eleventh record must be refused
        ' with a box.
        Answering(Sub() Run(New frmVehicle(1), "NewMaintenanceLogic"))
        Assert.Contains("no more than 10 maintenance records", Seen(0))
        Assert.Equal(10, Count("Maintenance"))
    End Sub
End Class
