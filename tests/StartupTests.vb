Imports VehManager.NET

''' <summary>
''' Starts the main window much as a user would, pumping messages until its loading flag clears,
''' then checks what the front page shows. The tests cover the vehicle comparison list, the
''' appointment and maintenance panels across restarts, the recent-vehicles menu, opening a vehicle
''' window and returning from it, and the makes-and-models table. Settings persist between starts
''' and between tests. Each start therefore first stores a fixed window size, and tests that change
''' panel settings put them back before they end.
''' </summary>
Public Class StartupTests
    ' Shows a new front page and pumps messages until its loader has filled the lists.
    Private Function StartMain() As frmMain
        progSettings.SaveSetting("Startup", "Width", "640") : progSettings.SaveSetting("Startup", "Height", "480")
        Dim f As New frmMain
        FormDriver.Answering(Sub()
                                 f.Show()
                                 Dim tEnd As Date = Now.AddSeconds(20)
                                 ' The wait stops after 20 seconds so that a stuck loader ends in
                                 ' failed assertions rather than a hung run; any message shown
                                 ' while loading is answered.
                                 Do While Ctl(f, "bFormLoading") AndAlso Now < tEnd
                                     Application.DoEvents()
                                 Loop
                             End Sub)
        Return f
    End Function

    <Fact>
    Public Sub FrontPageListsTheVehicles()
        TestDb.FreshDatabase()
        Dim nID As Integer = MaintenanceTests.NewVehicle("Red truck")
        Dim f As frmMain = StartMain()
        Dim lst As ListView = Ctl(f, "lstComparison")
        Assert.Equal("Red truck", lst.Items(0).Text)
        ' Sub-item 9 holds the vehicle's ID, which is how the list row is tied to its record.
        Assert.Equal(CStr(nID), lst.Items(0).SubItems(9).Text)
        f.Close()
    End Sub

    <Fact>
    Public Sub HiddenAppointmentsStayHiddenAfterRestart()
        TestDb.FreshDatabase()
        progSettings.SaveSetting("Startup", "ShowAppointments", "TRUE")
        Dim f As frmMain = StartMain()
        ' With appointments set to show, this menu click hides them; the choice has to survive the
        ' close and restart that follow.
        Run(f, "mnuViewAppointments_Click", Nothing, EventArgs.Empty)
        f.Close()
        f = StartMain()
        Assert.False(CType(Ctl(f, "pnlAppt"), Panel).Visible)
        ' With the appointments panel hidden, the maintenance panel takes the whole space.
        Assert.Equal(DockStyle.Fill, CType(Ctl(f, "pnlMnt"), Panel).Dock)
        Run(f, "mnuViewAppointments_Click", Nothing, EventArgs.Empty)
        Assert.True(CType(Ctl(f, "pnlAppt"), Panel).Visible)
        ' With both side panels hidden, the whole left panel must stay hidden after the next
        ' restart.
        Run(f, "btnHideAppointments_Click", Nothing, EventArgs.Empty) : Run(f, "btnHideMnt_Click", Nothing, EventArgs.Empty)
        f.Close()
        f = StartMain()
        Assert.False(CType(Ctl(f, "pnlLeft"), Panel).Visible)
        f.Close()
        ' The shown settings are put back so later tests start with both appointment views on.
        progSettings.SaveSetting("Startup", "ShowAppointments", "TRUE") : progSettings.SaveSetting("Startup", "ShowUpcomingAppts", "TRUE")
    End Sub

    <Fact>
    Public Sub RecentVehiclesNamesEachVehicleAsSoonAsItIsOpened()
        TestDb.FreshDatabase()
        ' All five recent slots are cleared so the menu holds only what this test opens.
        For i As Integer = 1 To 5 : progSettings.SaveSetting("Startup", "Recent" & i, "0") : Next
        MaintenanceTests.NewVehicle("Blue car") : MaintenanceTests.NewVehicle("Red van")
        Dim f As frmMain = StartMain()
        Dim lst As ListView = Ctl(f, "lstComparison")
        FormDriver.Answering(Sub()
                                 lst.Items(0).Selected = True : lst.Items(1).Selected = True
                                 Run(f, "lstComparison_DoubleClick", Nothing, EventArgs.Empty)
                             End Sub)
        Dim mnu As ContextMenu = Ctl(f, "mnuRecent")
        Assert.Equal(2, mnu.MenuItems.Count)
        ' The first menu entry names the second selected vehicle, the one opened last.
        Assert.Equal(lst.Items(1).Text, mnu.MenuItems(0).Text)
        FormDriver.Answering(Sub()
                                 ' Children are closed inside Answering so that any prompt they
                                 ' raise is answered, and the message pumping lets the closes
                                 ' finish before the main form closes.
                                 For Each c As Form In f.MdiChildren : c.Close() : Next
                                 For i As Integer = 1 To 20 : Application.DoEvents() : Next
                             End Sub)
        f.Close()
    End Sub

    <Fact>
    Public Sub AVehicleOpensAndClosingTheLastReturnsToTheFrontPage()
        TestDb.FreshDatabase()
        MaintenanceTests.NewVehicle("Red truck")
        Dim f As frmMain = StartMain()
        Dim lst As ListView = Ctl(f, "lstComparison")
        FormDriver.Answering(Sub()
                                 lst.Items(0).Selected = True
                                 progSettings.SaveSetting("VehStartup", "Width", "700")
                                 f.Enabled = False : f.Enabled = True ' as a dialog closing before the open does
                                 Run(f, "lstComparison_DoubleClick", Nothing, EventArgs.Empty)
                                 For i As Integer = 1 To 20 : Application.DoEvents() : Next
                                 ' Opening a vehicle turns the main window into an MDI container
                                 ' with exactly one child.
                                 Assert.True(f.IsMdiContainer)
                                 Assert.Single(f.MdiChildren)
                                 f.MdiChildren(0).Close()
                                 For i As Integer = 1 To 20 : Application.DoEvents() : Next
                             End Sub)
        ' Closing the last child turns the container off again and brings back the front panel.
        Assert.False(f.IsMdiContainer)
        Assert.True(CType(Ctl(f, "pnlFront"), Panel).Visible)
        Assert.Equal("700", progSettings.GetSetting("VehStartup", "Width", "")) ' the window keeps its saved width
        f.Close()
    End Sub

    <Fact>
    Public Sub MakesAndModelsComeFromTheProgramFolder()
        ' Asking for one make returns only its rows, Accord first; with no argument every make's
        ' rows come back, so there are more.
        Dim rows As DataRow() = AllMakesAndModels("Honda")
        Assert.Equal("Accord", rows(0)("Model"))
        Assert.True(AllMakesAndModels().Length > rows.Length)
    End Sub
End Class
