Partial Class frmMain
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Friend WithEvents lblUpcomingMnt As System.Windows.Forms.Label
    Friend WithEvents pnlApptList As System.Windows.Forms.Panel
    Friend WithEvents lblAppt As System.Windows.Forms.Label
    Friend WithEvents mnuHelpSep1 As System.Windows.Forms.MenuItem
    Friend WithEvents mnuCheckForUpdate As System.Windows.Forms.MenuItem
    Friend WithEvents mnuRecent As System.Windows.Forms.ContextMenu
    Friend WithEvents lnkNewEvent As System.Windows.Forms.LinkLabel
    Friend WithEvents mnuShowUpcoming As System.Windows.Forms.MenuItem
    Friend WithEvents tbtnRecent As System.Windows.Forms.ToolBarButton
    Friend WithEvents grpHelp As System.Windows.Forms.GroupBox
    Friend WithEvents lnkWebPage As System.Windows.Forms.LinkLabel
    Friend WithEvents lnkEnhance As System.Windows.Forms.LinkLabel
    Friend WithEvents btnHideMnt As System.Windows.Forms.Button
    Friend WithEvents lnkCheckUpdate As System.Windows.Forms.LinkLabel
    Friend WithEvents lnkSupport As System.Windows.Forms.LinkLabel
    Friend WithEvents lstComparison As System.Windows.Forms.ListView
    Friend WithEvents lblCompare As System.Windows.Forms.Label
    Friend WithEvents spltMntAppt As System.Windows.Forms.Splitter
    Friend WithEvents btnRefreshComparison As System.Windows.Forms.Button
    Friend WithEvents btnRefreshMnt As System.Windows.Forms.Button
    Friend WithEvents mnuCompare As System.Windows.Forms.ContextMenu
    Friend WithEvents lnkDeleteEvent As System.Windows.Forms.LinkLabel
    Friend WithEvents mnuOpenVeh As System.Windows.Forms.MenuItem
    Friend WithEvents spltLeftMain As System.Windows.Forms.Splitter
    Friend WithEvents mnuGraph As System.Windows.Forms.MenuItem
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents btnRefreshAppt As System.Windows.Forms.Button
    Friend WithEvents mnuCompareSep1 As System.Windows.Forms.MenuItem
    Friend WithEvents mnuRegister As System.Windows.Forms.MenuItem
    Friend WithEvents pnlMain As System.Windows.Forms.Panel
    Friend WithEvents mnuHelpSep2 As System.Windows.Forms.MenuItem
    Friend WithEvents mnuToolBackup As System.Windows.Forms.MenuItem
    Friend WithEvents mnuToolSep As System.Windows.Forms.MenuItem
    Friend WithEvents mnuToolsRestore As System.Windows.Forms.MenuItem
    Friend WithEvents mnuInternet As System.Windows.Forms.MenuItem
    Friend WithEvents pnlLeft As System.Windows.Forms.Panel
    Friend WithEvents mnuInternetVeh As System.Windows.Forms.MenuItem
    Friend WithEvents mnuIntVehSupport As System.Windows.Forms.MenuItem
    Friend WithEvents mnuValues As System.Windows.Forms.MenuItem
    Friend WithEvents lstEvents As System.Windows.Forms.ListView
    Friend WithEvents mnuKelley As System.Windows.Forms.MenuItem
    Friend WithEvents mnuNADA As System.Windows.Forms.MenuItem
    Friend WithEvents pnlMnt As System.Windows.Forms.Panel
    Friend WithEvents mnuEdmunds As System.Windows.Forms.MenuItem
    Friend WithEvents mnuEnthusiast As System.Windows.Forms.MenuItem
    Friend WithEvents mnuMotorTrend As System.Windows.Forms.MenuItem
    Friend WithEvents mnuCarAndDriver As System.Windows.Forms.MenuItem
    Friend WithEvents imgArrows As System.Windows.Forms.ImageList
    Friend WithEvents mnuAutoSpies As System.Windows.Forms.MenuItem
    Friend WithEvents mnuRoadAndTrack As System.Windows.Forms.MenuItem
    Friend WithEvents lnkEditEvent As System.Windows.Forms.LinkLabel
    Friend WithEvents imgMng As System.Windows.Forms.ImageList
    Friend WithEvents lstUpcomingMnt As System.Windows.Forms.ListView
    Friend WithEvents pnlAppt As System.Windows.Forms.Panel
    Friend WithEvents mnuHelpSep3 As System.Windows.Forms.MenuItem
    Friend WithEvents mnuWindowVert As System.Windows.Forms.MenuItem
    Friend WithEvents mnuViewAppointments As System.Windows.Forms.MenuItem
    Friend WithEvents mnuViewSep1 As System.Windows.Forms.MenuItem
    Friend WithEvents mnuHelpSearch As System.Windows.Forms.MenuItem
    Friend WithEvents btnHideAppointments As System.Windows.Forms.Button
    Friend WithEvents HelpProvider1 As System.Windows.Forms.HelpProvider
    Friend WithEvents mnuToolSep1 As System.Windows.Forms.MenuItem
    Friend WithEvents mnuHelpContents As System.Windows.Forms.MenuItem
    Friend WithEvents mnuWindowHorz As System.Windows.Forms.MenuItem
    Friend WithEvents mnuFinanceCalc As System.Windows.Forms.MenuItem
    Friend WithEvents mnuSep2 As System.Windows.Forms.MenuItem
    Friend WithEvents mnuImportData As System.Windows.Forms.MenuItem
    Friend WithEvents mnuWindowCascade As System.Windows.Forms.MenuItem
    Friend WithEvents pnlFront As System.Windows.Forms.Panel
    Friend WithEvents tmrEventReminder As System.Windows.Forms.Timer
    Friend WithEvents mnuDeleteEvent As System.Windows.Forms.MenuItem
    Friend WithEvents mnuWindowArrange As System.Windows.Forms.MenuItem
    Friend WithEvents mnuEditEvent As System.Windows.Forms.MenuItem
    Friend WithEvents mnuNewEvent As System.Windows.Forms.MenuItem
    Friend WithEvents mnuCloseAll As System.Windows.Forms.MenuItem
    Friend WithEvents mnuEvents As System.Windows.Forms.ContextMenu
    Friend WithEvents picVehMan As System.Windows.Forms.PictureBox
    Friend WithEvents mnuTasks As System.Windows.Forms.MenuItem
    Friend WithEvents imgsToolbar As System.Windows.Forms.ImageList
    Friend WithEvents mnuView As System.Windows.Forms.MenuItem
    Friend WithEvents lnkOpenVehicle As System.Windows.Forms.LinkLabel
    Friend WithEvents lnkNewVehicle As System.Windows.Forms.LinkLabel
    Friend WithEvents MainMenu1 As System.Windows.Forms.MainMenu
    Friend WithEvents mnuFile As System.Windows.Forms.MenuItem
    Friend WithEvents mnuSep1 As System.Windows.Forms.MenuItem
    Friend WithEvents mnuExit As System.Windows.Forms.MenuItem
    Friend WithEvents tbMain As System.Windows.Forms.ToolBar
    Friend WithEvents tbtnNew As System.Windows.Forms.ToolBarButton
    Friend WithEvents tbtnOpen As System.Windows.Forms.ToolBarButton
    Friend WithEvents mnuNew As System.Windows.Forms.MenuItem
    Friend WithEvents mnuHelp As System.Windows.Forms.MenuItem
    Friend WithEvents mnuAbout As System.Windows.Forms.MenuItem
    Friend WithEvents mnuWindow As System.Windows.Forms.MenuItem
    Friend WithEvents mnuOpen As System.Windows.Forms.MenuItem
    Friend WithEvents mnuTools As System.Windows.Forms.MenuItem
    Friend WithEvents mnuOptions As System.Windows.Forms.MenuItem
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(frmMain))
        Me.MainMenu1 = New System.Windows.Forms.MainMenu
        Me.mnuFile = New System.Windows.Forms.MenuItem
        Me.mnuNew = New System.Windows.Forms.MenuItem
        Me.mnuOpen = New System.Windows.Forms.MenuItem
        Me.mnuSep1 = New System.Windows.Forms.MenuItem
        Me.mnuImportData = New System.Windows.Forms.MenuItem
        Me.mnuSep2 = New System.Windows.Forms.MenuItem
        Me.mnuExit = New System.Windows.Forms.MenuItem
        Me.mnuView = New System.Windows.Forms.MenuItem
        Me.mnuViewAppointments = New System.Windows.Forms.MenuItem
        Me.mnuViewSep1 = New System.Windows.Forms.MenuItem
        Me.mnuShowUpcoming = New System.Windows.Forms.MenuItem
        Me.mnuTools = New System.Windows.Forms.MenuItem
        Me.mnuTasks = New System.Windows.Forms.MenuItem
        Me.mnuFinanceCalc = New System.Windows.Forms.MenuItem
        Me.mnuToolSep = New System.Windows.Forms.MenuItem
        Me.mnuToolBackup = New System.Windows.Forms.MenuItem
        Me.mnuToolsRestore = New System.Windows.Forms.MenuItem
        Me.mnuToolSep1 = New System.Windows.Forms.MenuItem
        Me.mnuOptions = New System.Windows.Forms.MenuItem
        Me.mnuInternet = New System.Windows.Forms.MenuItem
        Me.mnuInternetVeh = New System.Windows.Forms.MenuItem
        Me.mnuIntVehSupport = New System.Windows.Forms.MenuItem
        Me.mnuValues = New System.Windows.Forms.MenuItem
        Me.mnuEdmunds = New System.Windows.Forms.MenuItem
        Me.mnuNADA = New System.Windows.Forms.MenuItem
        Me.mnuKelley = New System.Windows.Forms.MenuItem
        Me.mnuEnthusiast = New System.Windows.Forms.MenuItem
        Me.mnuMotorTrend = New System.Windows.Forms.MenuItem
        Me.mnuCarAndDriver = New System.Windows.Forms.MenuItem
        Me.mnuAutoSpies = New System.Windows.Forms.MenuItem
        Me.mnuRoadAndTrack = New System.Windows.Forms.MenuItem
        Me.mnuWindow = New System.Windows.Forms.MenuItem
        Me.mnuWindowCascade = New System.Windows.Forms.MenuItem
        Me.mnuWindowHorz = New System.Windows.Forms.MenuItem
        Me.mnuWindowVert = New System.Windows.Forms.MenuItem
        Me.mnuWindowArrange = New System.Windows.Forms.MenuItem
        Me.mnuCloseAll = New System.Windows.Forms.MenuItem
        Me.mnuHelp = New System.Windows.Forms.MenuItem
        Me.mnuHelpContents = New System.Windows.Forms.MenuItem
        Me.mnuHelpSearch = New System.Windows.Forms.MenuItem
        Me.mnuHelpSep1 = New System.Windows.Forms.MenuItem
        Me.mnuCheckForUpdate = New System.Windows.Forms.MenuItem
        Me.mnuHelpSep2 = New System.Windows.Forms.MenuItem
        Me.mnuRegister = New System.Windows.Forms.MenuItem
        Me.mnuHelpSep3 = New System.Windows.Forms.MenuItem
        Me.mnuAbout = New System.Windows.Forms.MenuItem
        Me.mnuCompare = New System.Windows.Forms.ContextMenu
        Me.mnuOpenVeh = New System.Windows.Forms.MenuItem
        Me.mnuCompareSep1 = New System.Windows.Forms.MenuItem
        Me.mnuGraph = New System.Windows.Forms.MenuItem
        Me.mnuEvents = New System.Windows.Forms.ContextMenu
        Me.mnuNewEvent = New System.Windows.Forms.MenuItem
        Me.mnuEditEvent = New System.Windows.Forms.MenuItem
        Me.mnuDeleteEvent = New System.Windows.Forms.MenuItem
        Me.mnuRecent = New System.Windows.Forms.ContextMenu
        Me.imgsToolbar = New System.Windows.Forms.ImageList(Me.components)
        Me.imgMng = New System.Windows.Forms.ImageList(Me.components)
        Me.imgArrows = New System.Windows.Forms.ImageList(Me.components)
        Me.tbMain = New System.Windows.Forms.ToolBar
        Me.tbtnNew = New System.Windows.Forms.ToolBarButton
        Me.tbtnOpen = New System.Windows.Forms.ToolBarButton
        Me.tbtnRecent = New System.Windows.Forms.ToolBarButton
        Me.pnlFront = New System.Windows.Forms.Panel
        Me.pnlMain = New System.Windows.Forms.Panel
        Me.lblCompare = New System.Windows.Forms.Label
        Me.btnRefreshComparison = New System.Windows.Forms.Button
        Me.lstComparison = New System.Windows.Forms.ListView
        Me.picVehMan = New System.Windows.Forms.PictureBox
        Me.lnkNewVehicle = New System.Windows.Forms.LinkLabel
        Me.lnkOpenVehicle = New System.Windows.Forms.LinkLabel
        Me.grpHelp = New System.Windows.Forms.GroupBox
        Me.lnkWebPage = New System.Windows.Forms.LinkLabel
        Me.lnkEnhance = New System.Windows.Forms.LinkLabel
        Me.lnkCheckUpdate = New System.Windows.Forms.LinkLabel
        Me.lnkSupport = New System.Windows.Forms.LinkLabel
        Me.spltLeftMain = New System.Windows.Forms.Splitter
        Me.pnlLeft = New System.Windows.Forms.Panel
        Me.pnlAppt = New System.Windows.Forms.Panel
        Me.lblAppt = New System.Windows.Forms.Label
        Me.btnRefreshAppt = New System.Windows.Forms.Button
        Me.btnHideAppointments = New System.Windows.Forms.Button
        Me.pnlApptList = New System.Windows.Forms.Panel
        Me.lstEvents = New System.Windows.Forms.ListView
        Me.lnkNewEvent = New System.Windows.Forms.LinkLabel
        Me.lnkEditEvent = New System.Windows.Forms.LinkLabel
        Me.lnkDeleteEvent = New System.Windows.Forms.LinkLabel
        Me.spltMntAppt = New System.Windows.Forms.Splitter
        Me.pnlMnt = New System.Windows.Forms.Panel
        Me.lblUpcomingMnt = New System.Windows.Forms.Label
        Me.btnRefreshMnt = New System.Windows.Forms.Button
        Me.btnHideMnt = New System.Windows.Forms.Button
        Me.lstUpcomingMnt = New System.Windows.Forms.ListView
        Me.tmrEventReminder = New System.Windows.Forms.Timer(Me.components)
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.HelpProvider1 = New System.Windows.Forms.HelpProvider
        Me.pnlFront.SuspendLayout()
        Me.pnlMain.SuspendLayout()
        Me.grpHelp.SuspendLayout()
        Me.pnlLeft.SuspendLayout()
        Me.pnlAppt.SuspendLayout()
        Me.pnlApptList.SuspendLayout()
        Me.pnlMnt.SuspendLayout()
        Me.SuspendLayout()
        '
        'MainMenu1
        '
        Me.MainMenu1.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.mnuFile, Me.mnuView, Me.mnuTools, Me.mnuInternet, Me.mnuWindow, Me.mnuHelp})
        '
        'mnuFile
        '
        Me.mnuFile.Index = 0
        Me.mnuFile.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.mnuNew, Me.mnuOpen, Me.mnuSep1, Me.mnuImportData, Me.mnuSep2, Me.mnuExit})
        Me.mnuFile.Text = "&File"
        '
        'mnuNew
        '
        Me.mnuNew.Index = 0
        Me.mnuNew.Shortcut = System.Windows.Forms.Shortcut.CtrlN
        Me.mnuNew.Text = "&New Vehicle..."
        '
        'mnuOpen
        '
        Me.mnuOpen.Index = 1
        Me.mnuOpen.Shortcut = System.Windows.Forms.Shortcut.CtrlO
        Me.mnuOpen.Text = "&Open Vehicle(s)..."
        '
        'mnuSep1
        '
        Me.mnuSep1.Index = 2
        Me.mnuSep1.Text = "-"
        '
        'mnuImportData
        '
        Me.mnuImportData.Index = 3
        Me.mnuImportData.Text = "&Import Data..."
        '
        'mnuSep2
        '
        Me.mnuSep2.Index = 4
        Me.mnuSep2.Text = "-"
        '
        'mnuExit
        '
        Me.mnuExit.Index = 5
        Me.mnuExit.Text = "E&xit"
        '
        'mnuView
        '
        Me.mnuView.Index = 1
        Me.mnuView.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.mnuViewAppointments, Me.mnuViewSep1, Me.mnuShowUpcoming})
        Me.mnuView.Text = "&View"
        '
        'mnuViewAppointments
        '
        Me.mnuViewAppointments.Index = 0
        Me.mnuViewAppointments.Text = "Hide &Appointment List"
        '
        'mnuViewSep1
        '
        Me.mnuViewSep1.Index = 1
        Me.mnuViewSep1.Text = "-"
        '
        'mnuShowUpcoming
        '
        Me.mnuShowUpcoming.Index = 2
        Me.mnuShowUpcoming.Text = "Hide &Upcoming Maintenance"
        '
        'mnuTools
        '
        Me.mnuTools.Index = 2
        Me.mnuTools.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.mnuTasks, Me.mnuFinanceCalc, Me.mnuToolSep, Me.mnuToolBackup, Me.mnuToolsRestore, Me.mnuToolSep1, Me.mnuOptions})
        Me.mnuTools.Text = "&Tools"
        '
        'mnuTasks
        '
        Me.mnuTasks.Index = 0
        Me.mnuTasks.Text = "&Tasks..."
        '
        'mnuFinanceCalc
        '
        Me.mnuFinanceCalc.Index = 1
        Me.mnuFinanceCalc.Text = "&Finance Calculator..."
        '
        'mnuToolSep
        '
        Me.mnuToolSep.Index = 2
        Me.mnuToolSep.Text = "-"
        '
        'mnuToolBackup
        '
        Me.mnuToolBackup.Index = 3
        Me.mnuToolBackup.Text = "&Backup Data..."
        '
        'mnuToolsRestore
        '
        Me.mnuToolsRestore.Index = 4
        Me.mnuToolsRestore.Text = "&Restore Data..."
        '
        'mnuToolSep1
        '
        Me.mnuToolSep1.Index = 5
        Me.mnuToolSep1.Text = "-"
        '
        'mnuOptions
        '
        Me.mnuOptions.Index = 6
        Me.mnuOptions.Text = "&Options..."
        '
        'mnuInternet
        '
        Me.mnuInternet.Index = 3
        Me.mnuInternet.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.mnuInternetVeh, Me.mnuValues, Me.mnuEnthusiast})
        Me.mnuInternet.Text = "&Internet"
        '
        'mnuInternetVeh
        '
        Me.mnuInternetVeh.Index = 0
        Me.mnuInternetVeh.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.mnuIntVehSupport})
        Me.mnuInternetVeh.Text = "Vehicle &Manager"
        '
        'mnuIntVehSupport
        '
        Me.mnuIntVehSupport.Index = 0
        Me.mnuIntVehSupport.Text = "Vehicle Manager &Support"
        '
        'mnuValues
        '
        Me.mnuValues.Index = 1
        Me.mnuValues.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.mnuEdmunds, Me.mnuNADA, Me.mnuKelley})
        Me.mnuValues.Text = "Vehicle &Values"
        '
        'mnuEdmunds
        '
        Me.mnuEdmunds.Index = 0
        Me.mnuEdmunds.Text = "&Edmunds"
        '
        'mnuNADA
        '
        Me.mnuNADA.Index = 1
        Me.mnuNADA.Text = "&NADA"
        '
        'mnuKelley
        '
        Me.mnuKelley.Index = 2
        Me.mnuKelley.Text = "&Kelley Blue Book"
        '
        'mnuEnthusiast
        '
        Me.mnuEnthusiast.Index = 2
        Me.mnuEnthusiast.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.mnuMotorTrend, Me.mnuCarAndDriver, Me.mnuAutoSpies, Me.mnuRoadAndTrack})
        Me.mnuEnthusiast.Text = "&Enthusiast"
        '
        'mnuMotorTrend
        '
        Me.mnuMotorTrend.Index = 0
        Me.mnuMotorTrend.Text = "&Motor Trend"
        '
        'mnuCarAndDriver
        '
        Me.mnuCarAndDriver.Index = 1
        Me.mnuCarAndDriver.Text = "&Car and Driver"
        '
        'mnuAutoSpies
        '
        Me.mnuAutoSpies.Index = 2
        Me.mnuAutoSpies.Text = "&AutoSpies"
        '
        'mnuRoadAndTrack
        '
        Me.mnuRoadAndTrack.Index = 3
        Me.mnuRoadAndTrack.Text = "&Road && Track"
        '
        'mnuWindow
        '
        Me.mnuWindow.Index = 4
        Me.mnuWindow.MdiList = True
        Me.mnuWindow.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.mnuWindowCascade, Me.mnuWindowHorz, Me.mnuWindowVert, Me.mnuWindowArrange, Me.mnuCloseAll})
        Me.mnuWindow.Text = "&Window"
        '
        'mnuWindowCascade
        '
        Me.mnuWindowCascade.Index = 0
        Me.mnuWindowCascade.Text = "&Cascade"
        '
        'mnuWindowHorz
        '
        Me.mnuWindowHorz.Index = 1
        Me.mnuWindowHorz.Text = "Tile &Horizontal"
        '
        'mnuWindowVert
        '
        Me.mnuWindowVert.Index = 2
        Me.mnuWindowVert.Text = "Tile &Vertical"
        '
        'mnuWindowArrange
        '
        Me.mnuWindowArrange.Index = 3
        Me.mnuWindowArrange.Text = "&Arrange Icons"
        '
        'mnuCloseAll
        '
        Me.mnuCloseAll.Index = 4
        Me.mnuCloseAll.Text = "C&lose All"
        '
        'mnuHelp
        '
        Me.mnuHelp.Index = 5
        Me.mnuHelp.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.mnuHelpContents, Me.mnuHelpSearch, Me.mnuHelpSep1, Me.mnuCheckForUpdate, Me.mnuHelpSep2, Me.mnuRegister, Me.mnuHelpSep3, Me.mnuAbout})
        Me.mnuHelp.Text = "&Help"
        '
        'mnuHelpContents
        '
        Me.mnuHelpContents.Index = 0
        Me.mnuHelpContents.Shortcut = System.Windows.Forms.Shortcut.F1
        Me.mnuHelpContents.Text = "&Contents"
        '
        'mnuHelpSearch
        '
        Me.mnuHelpSearch.Index = 1
        Me.mnuHelpSearch.Text = "&Search"
        '
        'mnuHelpSep1
        '
        Me.mnuHelpSep1.Index = 2
        Me.mnuHelpSep1.Text = "-"
        '
        'mnuCheckForUpdate
        '
        Me.mnuCheckForUpdate.Index = 3
        Me.mnuCheckForUpdate.Text = "Check for &Update..."
        '
        'mnuHelpSep2
        '
        Me.mnuHelpSep2.Index = 4
        Me.mnuHelpSep2.Text = "-"
        '
        'mnuRegister
        '
        Me.mnuRegister.Index = 5
        Me.mnuRegister.Text = "&Register..."
        '
        'mnuHelpSep3
        '
        Me.mnuHelpSep3.Index = 6
        Me.mnuHelpSep3.Text = "-"
        '
        'mnuAbout
        '
        Me.mnuAbout.Index = 7
        Me.mnuAbout.Text = "&About Vehicle Manager..."
        '
        'mnuCompare
        '
        Me.mnuCompare.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.mnuOpenVeh, Me.mnuCompareSep1, Me.mnuGraph})
        '
        'mnuOpenVeh
        '
        Me.mnuOpenVeh.DefaultItem = True
        Me.mnuOpenVeh.Index = 0
        Me.mnuOpenVeh.Text = "&Open Selected Vehicle(s)"
        '
        'mnuCompareSep1
        '
        Me.mnuCompareSep1.Index = 1
        Me.mnuCompareSep1.Text = "-"
        '
        'mnuGraph
        '
        Me.mnuGraph.Index = 2
        Me.mnuGraph.Text = "&Graph Selected Vehicle(s)..."
        '
        'mnuEvents
        '
        Me.mnuEvents.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.mnuNewEvent, Me.mnuEditEvent, Me.mnuDeleteEvent})
        '
        'mnuNewEvent
        '
        Me.mnuNewEvent.Index = 0
        Me.mnuNewEvent.Text = "&New Appointment..."
        '
        'mnuEditEvent
        '
        Me.mnuEditEvent.DefaultItem = True
        Me.mnuEditEvent.Index = 1
        Me.mnuEditEvent.Text = "&Edit Selected Appointment..."
        '
        'mnuDeleteEvent
        '
        Me.mnuDeleteEvent.Index = 2
        Me.mnuDeleteEvent.Text = "&Delete Selected Appointment"
        '
        'imgsToolbar
        '
        Me.imgsToolbar.ColorDepth = System.Windows.Forms.ColorDepth.Depth8Bit
        Me.imgsToolbar.ImageSize = New System.Drawing.Size(16, 16)
        Me.imgsToolbar.ImageStream = CType(resources.GetObject("imgsToolbar.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.imgsToolbar.TransparentColor = System.Drawing.Color.Transparent
        '
        'imgMng
        '
        Me.imgMng.ColorDepth = System.Windows.Forms.ColorDepth.Depth8Bit
        Me.imgMng.ImageSize = New System.Drawing.Size(16, 16)
        Me.imgMng.ImageStream = CType(resources.GetObject("imgMng.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.imgMng.TransparentColor = System.Drawing.Color.Transparent
        '
        'imgArrows
        '
        Me.imgArrows.ColorDepth = System.Windows.Forms.ColorDepth.Depth8Bit
        Me.imgArrows.ImageSize = New System.Drawing.Size(16, 16)
        Me.imgArrows.ImageStream = CType(resources.GetObject("imgArrows.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.imgArrows.TransparentColor = System.Drawing.Color.Transparent
        '
        'tbMain
        '
        Me.tbMain.Appearance = System.Windows.Forms.ToolBarAppearance.Flat
        Me.tbMain.Buttons.AddRange(New System.Windows.Forms.ToolBarButton() {Me.tbtnNew, Me.tbtnOpen, Me.tbtnRecent})
        Me.tbMain.DropDownArrows = True
        Me.tbMain.ImageList = Me.imgsToolbar
        Me.tbMain.Name = "tbMain"
        Me.tbMain.ShowToolTips = True
        Me.tbMain.Size = New System.Drawing.Size(632, 25)
        Me.tbMain.TabIndex = 0
        Me.tbMain.TextAlign = System.Windows.Forms.ToolBarTextAlign.Right
        '
        'tbtnNew
        '
        Me.tbtnNew.ImageIndex = 0
        Me.tbtnNew.Tag = "NEW"
        Me.tbtnNew.Text = "New Vehicle"
        Me.tbtnNew.ToolTipText = "Create a new vehicle"
        '
        'tbtnOpen
        '
        Me.tbtnOpen.ImageIndex = 1
        Me.tbtnOpen.Tag = "OPEN"
        Me.tbtnOpen.Text = "Open Vehicle"
        Me.tbtnOpen.ToolTipText = "Open one or more vehicles"
        '
        'tbtnRecent
        '
        Me.tbtnRecent.ImageIndex = 2
        Me.tbtnRecent.Tag = "RECENT"
        Me.tbtnRecent.Text = "Recent Vehicles"
        Me.tbtnRecent.ToolTipText = "Open a recently used vehicle"
        '
        'pnlFront
        '
        Me.pnlFront.Controls.AddRange(New System.Windows.Forms.Control() {Me.pnlMain, Me.spltLeftMain, Me.pnlLeft})
        Me.pnlFront.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pnlFront.Location = New System.Drawing.Point(0, 25)
        Me.pnlFront.Name = "pnlFront"
        Me.pnlFront.Size = New System.Drawing.Size(632, 408)
        Me.pnlFront.TabIndex = 1
        '
        'pnlMain
        '
        Me.pnlMain.Controls.AddRange(New System.Windows.Forms.Control() {Me.grpHelp, Me.lnkOpenVehicle, Me.lnkNewVehicle, Me.picVehMan, Me.lstComparison, Me.btnRefreshComparison, Me.lblCompare})
        Me.pnlMain.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pnlMain.Location = New System.Drawing.Point(283, 0)
        Me.pnlMain.Name = "pnlMain"
        Me.pnlMain.Size = New System.Drawing.Size(349, 408)
        Me.pnlMain.TabIndex = 2
        '
        'lblCompare
        '
        Me.lblCompare.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblCompare.BackColor = System.Drawing.Color.CadetBlue
        Me.lblCompare.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCompare.ForeColor = System.Drawing.Color.White
        Me.lblCompare.Location = New System.Drawing.Point(8, 8)
        Me.lblCompare.Name = "lblCompare"
        Me.lblCompare.Size = New System.Drawing.Size(269, 23)
        Me.lblCompare.TabIndex = 0
        Me.lblCompare.Text = "Vehicle Comparison"
        Me.lblCompare.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'btnRefreshComparison
        '
        Me.btnRefreshComparison.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnRefreshComparison.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnRefreshComparison.Location = New System.Drawing.Point(281, 8)
        Me.btnRefreshComparison.Name = "btnRefreshComparison"
        Me.btnRefreshComparison.Size = New System.Drawing.Size(60, 23)
        Me.btnRefreshComparison.TabIndex = 1
        Me.btnRefreshComparison.Text = "Refresh"
        Me.ToolTip1.SetToolTip(Me.btnRefreshComparison, "Reload the vehicle comparison")
        '
        'lstComparison
        '
        Me.lstComparison.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.lstComparison.ContextMenu = Me.mnuCompare
        Me.lstComparison.FullRowSelect = True
        Me.lstComparison.GridLines = True
        Me.lstComparison.HideSelection = False
        Me.lstComparison.Location = New System.Drawing.Point(8, 36)
        Me.lstComparison.Name = "lstComparison"
        Me.lstComparison.Size = New System.Drawing.Size(333, 228)
        Me.lstComparison.TabIndex = 2
        Me.lstComparison.View = System.Windows.Forms.View.Details
        '
        'picVehMan
        '
        Me.picVehMan.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.picVehMan.Image = CType(resources.GetObject("picVehMan.Image"), System.Drawing.Image)
        Me.picVehMan.Location = New System.Drawing.Point(8, 272)
        Me.picVehMan.Name = "picVehMan"
        Me.picVehMan.Size = New System.Drawing.Size(32, 32)
        Me.picVehMan.TabIndex = 3
        Me.picVehMan.TabStop = False
        '
        'lnkNewVehicle
        '
        Me.lnkNewVehicle.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.lnkNewVehicle.AutoSize = True
        Me.lnkNewVehicle.Location = New System.Drawing.Point(48, 272)
        Me.lnkNewVehicle.Name = "lnkNewVehicle"
        Me.lnkNewVehicle.Size = New System.Drawing.Size(99, 13)
        Me.lnkNewVehicle.TabIndex = 4
        Me.lnkNewVehicle.TabStop = True
        Me.lnkNewVehicle.Text = "Create a new vehicle"
        '
        'lnkOpenVehicle
        '
        Me.lnkOpenVehicle.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.lnkOpenVehicle.AutoSize = True
        Me.lnkOpenVehicle.Location = New System.Drawing.Point(48, 290)
        Me.lnkOpenVehicle.Name = "lnkOpenVehicle"
        Me.lnkOpenVehicle.Size = New System.Drawing.Size(114, 13)
        Me.lnkOpenVehicle.TabIndex = 5
        Me.lnkOpenVehicle.TabStop = True
        Me.lnkOpenVehicle.Text = "Open existing vehicle(s)"
        '
        'grpHelp
        '
        Me.grpHelp.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.grpHelp.Controls.AddRange(New System.Windows.Forms.Control() {Me.lnkSupport, Me.lnkCheckUpdate, Me.lnkEnhance, Me.lnkWebPage})
        Me.grpHelp.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.grpHelp.Location = New System.Drawing.Point(8, 312)
        Me.grpHelp.Name = "grpHelp"
        Me.grpHelp.Size = New System.Drawing.Size(333, 88)
        Me.grpHelp.TabIndex = 6
        Me.grpHelp.TabStop = False
        Me.grpHelp.Text = "Help and Support"
        '
        'lnkWebPage
        '
        Me.lnkWebPage.AutoSize = True
        Me.lnkWebPage.Location = New System.Drawing.Point(8, 16)
        Me.lnkWebPage.Name = "lnkWebPage"
        Me.lnkWebPage.Size = New System.Drawing.Size(82, 13)
        Me.lnkWebPage.TabIndex = 0
        Me.lnkWebPage.TabStop = True
        Me.lnkWebPage.Text = "Submit a bug report"
        '
        'lnkEnhance
        '
        Me.lnkEnhance.AutoSize = True
        Me.lnkEnhance.Location = New System.Drawing.Point(8, 33)
        Me.lnkEnhance.Name = "lnkEnhance"
        Me.lnkEnhance.Size = New System.Drawing.Size(118, 13)
        Me.lnkEnhance.TabIndex = 1
        Me.lnkEnhance.TabStop = True
        Me.lnkEnhance.Text = "Request an enhancement"
        '
        'lnkCheckUpdate
        '
        Me.lnkCheckUpdate.AutoSize = True
        Me.lnkCheckUpdate.Location = New System.Drawing.Point(8, 50)
        Me.lnkCheckUpdate.Name = "lnkCheckUpdate"
        Me.lnkCheckUpdate.Size = New System.Drawing.Size(94, 13)
        Me.lnkCheckUpdate.TabIndex = 2
        Me.lnkCheckUpdate.TabStop = True
        Me.lnkCheckUpdate.Text = "Check for an update"
        '
        'lnkSupport
        '
        Me.lnkSupport.AutoSize = True
        Me.lnkSupport.Location = New System.Drawing.Point(8, 67)
        Me.lnkSupport.Name = "lnkSupport"
        Me.lnkSupport.Size = New System.Drawing.Size(71, 13)
        Me.lnkSupport.TabIndex = 3
        Me.lnkSupport.TabStop = True
        Me.lnkSupport.Text = "Get support"
        '
        'spltLeftMain
        '
        Me.spltLeftMain.Location = New System.Drawing.Point(280, 0)
        Me.spltLeftMain.Name = "spltLeftMain"
        Me.spltLeftMain.Size = New System.Drawing.Size(3, 408)
        Me.spltLeftMain.TabIndex = 1
        Me.spltLeftMain.TabStop = False
        '
        'pnlLeft
        '
        Me.pnlLeft.Controls.AddRange(New System.Windows.Forms.Control() {Me.pnlAppt, Me.spltMntAppt, Me.pnlMnt})
        Me.pnlLeft.Dock = System.Windows.Forms.DockStyle.Left
        Me.pnlLeft.Name = "pnlLeft"
        Me.pnlLeft.Size = New System.Drawing.Size(280, 408)
        Me.pnlLeft.TabIndex = 0
        Me.pnlLeft.Visible = False
        '
        'pnlAppt
        '
        Me.pnlAppt.Controls.AddRange(New System.Windows.Forms.Control() {Me.lnkDeleteEvent, Me.lnkEditEvent, Me.lnkNewEvent, Me.pnlApptList, Me.btnHideAppointments, Me.btnRefreshAppt, Me.lblAppt})
        Me.pnlAppt.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pnlAppt.Location = New System.Drawing.Point(0, 171)
        Me.pnlAppt.Name = "pnlAppt"
        Me.pnlAppt.Size = New System.Drawing.Size(280, 237)
        Me.pnlAppt.TabIndex = 2
        '
        'lblAppt
        '
        Me.lblAppt.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblAppt.BackColor = System.Drawing.Color.CadetBlue
        Me.lblAppt.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblAppt.ForeColor = System.Drawing.Color.White
        Me.lblAppt.Location = New System.Drawing.Point(8, 8)
        Me.lblAppt.Name = "lblAppt"
        Me.lblAppt.Size = New System.Drawing.Size(180, 23)
        Me.lblAppt.TabIndex = 0
        Me.lblAppt.Text = "Appointments"
        Me.lblAppt.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'btnRefreshAppt
        '
        Me.btnRefreshAppt.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnRefreshAppt.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnRefreshAppt.Location = New System.Drawing.Point(192, 8)
        Me.btnRefreshAppt.Name = "btnRefreshAppt"
        Me.btnRefreshAppt.Size = New System.Drawing.Size(56, 23)
        Me.btnRefreshAppt.TabIndex = 1
        Me.btnRefreshAppt.Text = "Refresh"
        Me.ToolTip1.SetToolTip(Me.btnRefreshAppt, "Reload the appointments")
        '
        'btnHideAppointments
        '
        Me.btnHideAppointments.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnHideAppointments.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnHideAppointments.Location = New System.Drawing.Point(252, 8)
        Me.btnHideAppointments.Name = "btnHideAppointments"
        Me.btnHideAppointments.Size = New System.Drawing.Size(20, 23)
        Me.btnHideAppointments.TabIndex = 2
        Me.btnHideAppointments.Text = "X"
        Me.ToolTip1.SetToolTip(Me.btnHideAppointments, "Hide the appointments")
        '
        'pnlApptList
        '
        Me.pnlApptList.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.pnlApptList.Controls.AddRange(New System.Windows.Forms.Control() {Me.lstEvents})
        Me.pnlApptList.Location = New System.Drawing.Point(8, 36)
        Me.pnlApptList.Name = "pnlApptList"
        Me.pnlApptList.Size = New System.Drawing.Size(264, 175)
        Me.pnlApptList.TabIndex = 3
        '
        'lstEvents
        '
        Me.lstEvents.ContextMenu = Me.mnuEvents
        Me.lstEvents.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lstEvents.FullRowSelect = True
        Me.lstEvents.GridLines = True
        Me.lstEvents.HideSelection = False
        Me.lstEvents.Name = "lstEvents"
        Me.lstEvents.Size = New System.Drawing.Size(264, 175)
        Me.lstEvents.TabIndex = 0
        Me.lstEvents.View = System.Windows.Forms.View.Details
        '
        'lnkNewEvent
        '
        Me.lnkNewEvent.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.lnkNewEvent.AutoSize = True
        Me.lnkNewEvent.Location = New System.Drawing.Point(8, 216)
        Me.lnkNewEvent.Name = "lnkNewEvent"
        Me.lnkNewEvent.Size = New System.Drawing.Size(27, 13)
        Me.lnkNewEvent.TabIndex = 4
        Me.lnkNewEvent.TabStop = True
        Me.lnkNewEvent.Text = "New"
        '
        'lnkEditEvent
        '
        Me.lnkEditEvent.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.lnkEditEvent.AutoSize = True
        Me.lnkEditEvent.Location = New System.Drawing.Point(48, 216)
        Me.lnkEditEvent.Name = "lnkEditEvent"
        Me.lnkEditEvent.Size = New System.Drawing.Size(24, 13)
        Me.lnkEditEvent.TabIndex = 5
        Me.lnkEditEvent.TabStop = True
        Me.lnkEditEvent.Text = "Edit"
        '
        'lnkDeleteEvent
        '
        Me.lnkDeleteEvent.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.lnkDeleteEvent.AutoSize = True
        Me.lnkDeleteEvent.Location = New System.Drawing.Point(88, 216)
        Me.lnkDeleteEvent.Name = "lnkDeleteEvent"
        Me.lnkDeleteEvent.Size = New System.Drawing.Size(37, 13)
        Me.lnkDeleteEvent.TabIndex = 6
        Me.lnkDeleteEvent.TabStop = True
        Me.lnkDeleteEvent.Text = "Delete"
        '
        'spltMntAppt
        '
        Me.spltMntAppt.Dock = System.Windows.Forms.DockStyle.Top
        Me.spltMntAppt.Location = New System.Drawing.Point(0, 168)
        Me.spltMntAppt.Name = "spltMntAppt"
        Me.spltMntAppt.Size = New System.Drawing.Size(280, 3)
        Me.spltMntAppt.TabIndex = 1
        Me.spltMntAppt.TabStop = False
        '
        'pnlMnt
        '
        Me.pnlMnt.Controls.AddRange(New System.Windows.Forms.Control() {Me.lstUpcomingMnt, Me.btnHideMnt, Me.btnRefreshMnt, Me.lblUpcomingMnt})
        Me.pnlMnt.Dock = System.Windows.Forms.DockStyle.Top
        Me.pnlMnt.Name = "pnlMnt"
        Me.pnlMnt.Size = New System.Drawing.Size(280, 168)
        Me.pnlMnt.TabIndex = 0
        '
        'lblUpcomingMnt
        '
        Me.lblUpcomingMnt.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblUpcomingMnt.BackColor = System.Drawing.Color.CadetBlue
        Me.lblUpcomingMnt.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblUpcomingMnt.ForeColor = System.Drawing.Color.White
        Me.lblUpcomingMnt.Location = New System.Drawing.Point(8, 8)
        Me.lblUpcomingMnt.Name = "lblUpcomingMnt"
        Me.lblUpcomingMnt.Size = New System.Drawing.Size(180, 23)
        Me.lblUpcomingMnt.TabIndex = 0
        Me.lblUpcomingMnt.Text = "Upcoming Maintenance"
        Me.lblUpcomingMnt.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'btnRefreshMnt
        '
        Me.btnRefreshMnt.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnRefreshMnt.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnRefreshMnt.Location = New System.Drawing.Point(192, 8)
        Me.btnRefreshMnt.Name = "btnRefreshMnt"
        Me.btnRefreshMnt.Size = New System.Drawing.Size(56, 23)
        Me.btnRefreshMnt.TabIndex = 1
        Me.btnRefreshMnt.Text = "Refresh"
        Me.ToolTip1.SetToolTip(Me.btnRefreshMnt, "Reload the upcoming maintenance")
        '
        'btnHideMnt
        '
        Me.btnHideMnt.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnHideMnt.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnHideMnt.Location = New System.Drawing.Point(252, 8)
        Me.btnHideMnt.Name = "btnHideMnt"
        Me.btnHideMnt.Size = New System.Drawing.Size(20, 23)
        Me.btnHideMnt.TabIndex = 2
        Me.btnHideMnt.Text = "X"
        Me.ToolTip1.SetToolTip(Me.btnHideMnt, "Hide the upcoming maintenance")
        '
        'lstUpcomingMnt
        '
        Me.lstUpcomingMnt.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.lstUpcomingMnt.FullRowSelect = True
        Me.lstUpcomingMnt.GridLines = True
        Me.lstUpcomingMnt.HideSelection = False
        Me.lstUpcomingMnt.Location = New System.Drawing.Point(8, 36)
        Me.lstUpcomingMnt.Name = "lstUpcomingMnt"
        Me.lstUpcomingMnt.Size = New System.Drawing.Size(264, 124)
        Me.lstUpcomingMnt.SmallImageList = Me.imgMng
        Me.lstUpcomingMnt.TabIndex = 3
        Me.lstUpcomingMnt.View = System.Windows.Forms.View.Details
        '
        'tmrEventReminder
        '
        Me.tmrEventReminder.Enabled = True
        Me.tmrEventReminder.Interval = 60000
        '
        'HelpProvider1
        '
        Me.HelpProvider1.HelpNamespace = "VehManager.chm"
        '
        'frmMain
        '
        Me.ClientSize = New System.Drawing.Size(632, 433)
        Me.Controls.AddRange(New System.Windows.Forms.Control() {Me.pnlFront, Me.tbMain})
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Menu = Me.MainMenu1
        Me.Name = "frmMain"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.Text = "Vehicle Manager"
        Me.pnlFront.ResumeLayout(False)
        Me.pnlMain.ResumeLayout(False)
        Me.grpHelp.ResumeLayout(False)
        Me.pnlLeft.ResumeLayout(False)
        Me.pnlAppt.ResumeLayout(False)
        Me.pnlApptList.ResumeLayout(False)
        Me.pnlMnt.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
End Class
