Imports VehManager.NET

''' <summary>
''' Fills the new-vehicle wizard with a fixed make, model, year and odometer and presses its Save
''' toolbar button. One test checks that the vehicle is stored with exactly those values. The other
''' checks that an empty or repeated common name is refused with a message and no row added.
''' </summary>
Public Class VehicleWizardTests
    Private Function Filled(ByVal sName As String) As frmVehicleWizard
        Dim f As New frmVehicleWizard
        Ctl(f, "txtVehCommon").Text = sName
        Ctl(f, "cboVehMake").Text = "Honda"
        Ctl(f, "cboVehModel").Text = "Civic"
        Ctl(f, "cboVehYear").Text = "2003"
        Ctl(f, "txtVehOdometerStart").Text = "12345"
        Return f
    End Function

    Private Sub Save(ByVal f As frmVehicleWizard)
        ' Save runs inside Answering so that a refusal message is recorded in Seen instead of
        ' blocking the test.
        Answering(Sub() Run(f, "tbMain_ButtonClick", Nothing, New ToolBarButtonClickEventArgs(Ctl(f, "tbtnSave"))))
    End Sub

    <Fact>
    Public Sub SaveCreatesTheVehicle()
        TestDb.FreshDatabase()
        Dim f As frmVehicleWizard = Filled("Daily")
        Ctl(f, "txtVehVIN").Text = "1HGEM22"
        Save(f)
        Assert.Equal(DialogResult.OK, f.DialogResult)
        Dim v As New clsVehicle(CShort(f.NewVehicleID))
        ' Joining the stored fields lets one assertion check all six values in order.
        Assert.Equal("Daily|Honda|Civic|2003|12345|1HGEM22", String.Join("|", v.vehCommon, v.vehMake, v.vehModel, v.vehYear, v.vehOdometerStart, v.vehVIN))
    End Sub

    <Fact>
    Public Sub EmptyOrUsedNameCreatesNothing()
        TestDb.FreshDatabase()
        Save(Filled("Daily"))
        For Each sName As String In New String() {"", "Daily"}
            Dim f As frmVehicleWizard = Filled(sName)
            Save(f)
            ' Each bad name gets its own message: empty asks for a name, and "Daily" is already
            ' taken.
            Assert.Contains(If(sName = "", "Common name is required.", "already assigned this common name"), Seen(0))
            Assert.NotEqual(DialogResult.OK, f.DialogResult)
        Next
        ' Only the first Daily was stored, so the table holds one row.
        Assert.Equal(1, CInt(TestDb.RunSql(Main.sConnectString, "SELECT COUNT(*) FROM Vehicle")))
    End Sub
End Class
