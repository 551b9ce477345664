Imports VehManager.NET

Public Class StartupTests
    ' Shows a new front page and pumps messages until its loader has filled the lists.
    Private Function StartMain() As frmMain
        Dim f As New frmMain
        FormDriver.Answering(Sub()
                                 f.Show()
                                 Dim tEnd As Date = Now.AddSeconds(20)
                                 Do While Ctl(f, "bFormLoading") AndAlso Now < tEnd
                                     Application.DoEvents()
                                 Loop
                             End Sub)
        Return f
    End Function

    <Fact>
    Public Sub FrontPageListsTheVehicles()
        TestDb.FreshDatabase()
        Dim t As New clsVehicle.typclsVehicle
        t.vehCommon = "Red truck" : t.vehMake = "Ford" : t.vehModel = "F-150"
        Dim v As New clsVehicle(t)
        Dim f As frmMain = StartMain()
        Dim lst As ListView = Ctl(f, "lstComparison")
        Assert.Equal("Red truck", lst.Items(0).Text)
        Assert.Equal(CStr(v.vehID), lst.Items(0).SubItems(9).Text)
        f.Close()
    End Sub

    <Fact>
    Public Sub HiddenAppointmentsStayHiddenAfterRestart()
        TestDb.FreshDatabase()
        progSettings.SaveSetting("Startup", "ShowAppointments", "TRUE")
        Dim f As frmMain = StartMain()
        Run(f, "mnuViewAppointments_Click", Nothing, EventArgs.Empty)
        f.Close()
        f = StartMain()
        Assert.False(CType(Ctl(f, "pnlAppt"), Panel).Visible)
        Assert.Equal(DockStyle.Fill, CType(Ctl(f, "pnlMnt"), Panel).Dock)
        Run(f, "mnuViewAppointments_Click", Nothing, EventArgs.Empty)
        Assert.True(CType(Ctl(f, "pnlAppt"), Panel).Visible)
        f.Close()
    End Sub

    <Fact>
    Public Sub MakesAndModelsComeFromTheProgramFolder()
        Dim rows As DataRow() = AllMakesAndModels("Honda")
        Assert.Equal("Accord", rows(0)("Model"))
        Assert.True(AllMakesAndModels().Length > rows.Length)
    End Sub
End Class
