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
    End Sub
End Class
