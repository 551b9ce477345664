' Runs the main window of a vehicle record keeper: a front page with vehicle comparison,
' appointment and upcoming-maintenance lists, which becomes an MDI container holding vehicle
' windows once a vehicle is opened. Window geometry, panel visibility, the splitter position and a
' five-slot most-recent list live in progSettings under the Startup section; the constructor and
' Load read them, and handlers write them back as the user changes them or closes. The lists are
' filled by thread entry points that hand themselves to the UI thread with Invoke, so the
' list-filling code runs on the form's own thread. Vehicles open through LoadVehicle or
' NewVehicleLogic, which record each ID in bagOpenVehicles and switch the form to MDI;
' frmMain_EnabledChanged and NoLongerMDI switch it back once that bag is empty. A timer polls the
' Event table and raises reminders for events inside their reminder window.
Imports System.IO
Imports System.Threading
Imports System.Windows.Forms.DialogResult
Public Class frmMain

    ''' <summary>
    ''' Restores the window from the Startup settings that frmMain_Closing writes. With nothing
    ''' saved, the form opens 640 by 480 at the screen origin in the normal state.
    ''' </summary>
    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        Me.Width = progSettings.GetSetting("Startup", "Width", 640)
        Me.Height = progSettings.GetSetting("Startup", "Height", 480)
        Dim locCoor As New Point(progSettings.GetSetting("Startup", "X", 0), progSettings.GetSetting("Startup", "Y", 0))
        Me.Location = locCoor
        ' The flag is stored as the text "TRUE" or "FALSE", so only an exact "TRUE" maximizes the
        ' window; any other stored value leaves it normal.
        If progSettings.GetSetting("Startup", "Maximized", "FALSE") = "TRUE" Then
            Me.WindowState = FormWindowState.Maximized
        Else
            Me.WindowState = FormWindowState.Normal
        End If

    End Sub

    ' Where possible, the individual menus are divided into private subs
    ' containing the menu's logic.  This allows the menu's logic to
    ' be triggered either by the menu or the toolbar.

    Private sEventLastSortedDir As String = "ASC"
    ''' <summary>
    ''' Column index and direction of the last appointment-list sort. lstEvents_ColumnClick compares
    ''' a new click with these to decide whether to flip the direction.
    ''' </summary>
    Private nEventLastSorted As Integer = 0

    Private sCompLastSortedDir As String = "ASC"
    ''' <summary>
    ''' The same pair for the comparison list, kept apart so that sorting one list does not change
    ''' how the other toggles.
    ''' </summary>
    Private nCompLastSorted As Integer = 0

    ' Column initialization
    Private bCreateRecentColumns As Boolean = True
    ''' <summary>
    ''' Passed with the maintenance and comparison lists to their loaders on every load, refreshes
    ''' included.
    ''' </summary>
    Private bCreateUpcomingColumns As Boolean = True
    Private bCreateCompareCols As Boolean = True

    ''' <summary>
    ''' Cleared at the end of LoadDataThread, after the loading form has been closed.
    ''' </summary>
    Private bFormLoading As Boolean = True

    '////////////////////////////////////////////////////////////////////////////////
    'Load ////////////////////////////////////////////////////////////////////////
    '////////////////////////////////////////////////////////////////////////////////
    Private dataThread As Thread
    ''' <summary>
    ''' Created with the main form, so ShowLoadForm shows this same instance, LoadDataThread closes
    ''' it and frmMain_Closing closes it again.
    ''' </summary>
    Private frmLoading As New frmLoading
    ''' <summary>
    ''' Order matters here. Panel visibility is set before any list loads, the recent menu is built
    ''' from settings, and the data thread starts last. Its Invoke call can only run once the UI
    ''' thread next processes messages.
    ''' </summary>
    Private Sub frmMain_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        If Not bRegistered Then Me.Text = Me.Text & " [Unregistered Version]"

        ' CBool accepts the stored "TRUE" or "FALSE" text. The flag decides whether NoLongerMDI
        ' reloads the lists when the form returns to its front page.
        bAutoRefreshLists = CBool(progSettings.GetSetting("Misc", "AutoRefreshLists", "TRUE"))
        Try
            ' The loading form is shown while this form keeps loading;
            ' LoadDataThread closes it when the lists are filled.
            ShowLoadForm()
        Catch
        End Try
        ' The form starts as a plain window showing the front page. It becomes an MDI container
        ' only when a vehicle window opens, and the Window menu is enabled only in that state.
        Me.IsMdiContainer = False
        mnuWindow.Enabled = False
        ' When appointments are hidden, the maintenance panel is docked to fill the left area
        ' instead of sitting above the appointment panel.
        If progSettings.GetSetting("Startup", "ShowAppointments", "TRUE") = "TRUE" Then
            pnlLeft.Visible = True
            pnlAppt.Visible = True
        Else
            pnlAppt.Visible = False
            pnlMnt.Dock = DockStyle.Fill
        End If
        If CBool(progSettings.GetSetting("Startup", "ShowUpcomingAppts", "TRUE")) = True Then
            pnlLeft.Visible = True
            pnlMnt.Visible = True
        Else
            pnlMnt.Visible = False
        End If
        ' The saved splitter position becomes the maintenance panel's height, or 168 pixels when
        ' none is saved.
        pnlMnt.Size = New Size(pnlMnt.Width, progSettings.GetSetting("Startup", "MntApptSplitY", 168))
        LoadRecentList()
        Try
            ' dataThread refers only to the data loader, and that is the thread frmMain_Closing
            ' aborts.
            dataThread = New Thread(New ThreadStart(AddressOf LoadDataThread))
            dataThread.Start()
        Catch
        End Try
    End Sub
    '////////////////////////////////////////////////////////////////////////////////
    'Exit Menu ////////////////////////////////////////////////////////////////////////
    '////////////////////////////////////////////////////////////////////////////////
    Private Sub mnuExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuExit.Click
        ' Close runs frmMain_Closing, which saves settings and closes the vehicle windows; End
        ' then ends the process.
        Me.Close()
        End
    End Sub
    '////////////////////////////////////////////////////////////////////////////////
    'Loading Form
    '////////////////////////////////////////////////////////////////////////////////
    ' Because of VB.NET's choppy threading, this section does some strange stuff.
    ' Mono paints from one thread only, so the loading form is shown on this form's thread.
    Private Sub ShowLoadForm()
        ' DoEvents lets the loading form paint before this thread goes on loading the main form.
        frmLoading.Show() : Application.DoEvents()
    End Sub

    ''' <summary>
    ''' Returns the form to its front page after the last vehicle window goes, after an import or
    ''' after a restore. The MDI area is dropped, the lists reload on a new data thread when
    ''' automatic refresh is on, and the title and Window menu are reset.
    ''' </summary>
    Public Sub NoLongerMDI()
        Me.IsMdiContainer = False
        pnlFront.Visible = True

        If bAutoRefreshLists Then
            Try
                dataThread = New Thread(New ThreadStart(AddressOf LoadDataThread))
                dataThread.Start()
            Catch
            End Try
        End If
        If Not bRegistered Then
            Me.Text = "Vehicle Manager [Unregistered Version]"
        Else
            Me.Text = "Vehicle Manager"
        End If
        mnuWindow.Enabled = False
    End Sub

    ''' <summary>
    ''' Entry point for the comparison refresh thread. It re-posts itself to the list's UI thread
    ''' with Invoke and exits, so the worker thread only waits while the UI thread reloads the list.
    ''' </summary>
    Private Sub LoadCompareThread()
        If lstComparison.InvokeRequired Then lstComparison.Invoke(New MethodInvoker(AddressOf LoadCompareThread)) : Exit Sub
        lblCompare.Text = "Vehicle Comparison Loading..."
        LoadComparison(lstComparison, bCreateCompareCols)
        lblCompare.Text = "Vehicle Comparison"
    End Sub
    Private Sub LoadApptThread()
        If lstEvents.InvokeRequired Then lstEvents.Invoke(New MethodInvoker(AddressOf LoadApptThread)) : Exit Sub
        lblAppt.Text = "Appointments Loading..."
        lstEvents.Visible = False
        LoadEvents(lstEvents)
        lstEvents.Visible = True
        ' Mono hides a list's column headers when the list is hidden and shown: setting the view again restores them.
        lstEvents.View = View.List : lstEvents.View = View.Details
        lblAppt.Text = "Appointments"
    End Sub
    ''' <summary>
    ''' Maintenance refresh entry point, using the same Invoke hand-off and the same hide, fill,
    ''' show and view reset sequence as the appointment loader above.
    ''' </summary>
    Private Sub LoadMntThread()
        If lstUpcomingMnt.InvokeRequired Then lstUpcomingMnt.Invoke(New MethodInvoker(AddressOf LoadMntThread)) : Exit Sub
        lblUpcomingMnt.Text = "Upcoming Maintenance Loading..."
        lstUpcomingMnt.Visible = False
        LoadAllManager(lstUpcomingMnt, bCreateUpcomingColumns)
        lstUpcomingMnt.Visible = True
        lstUpcomingMnt.View = View.List : lstUpcomingMnt.View = View.Details
        lblUpcomingMnt.Text = "Upcoming Maintenance"
    End Sub
    ''' <summary>
    ''' Startup loader, started by frmMain_Load and NoLongerMDI. Like the refresh entry points, it
    ''' moves itself onto the UI thread. It always fills the comparison list, but fills the other
    ''' two lists only when their panels are set to show.
    ''' </summary>
    Private Sub LoadDataThread()
        If lstComparison.InvokeRequired Then lstComparison.Invoke(New MethodInvoker(AddressOf LoadDataThread)) : Exit Sub
        lblCompare.Text = "Vehicle Comparison Loading..."
        LoadComparison(lstComparison, bCreateCompareCols)
        lblCompare.Text = "Vehicle Comparison"
        ' Reads the saved settings rather than panel visibility, so the choice saved by the hide
        ' buttons and the View menu decides which lists load.
        If progSettings.GetSetting("Startup", "ShowAppointments", "TRUE") = "TRUE" Then
            lblAppt.Text = "Appointments Loading..."
            lstEvents.Visible = False
            LoadEvents(lstEvents)
            lstEvents.Visible = True
            lstEvents.View = View.List : lstEvents.View = View.Details
            lblAppt.Text = "Appointments"
        End If
        If CBool(progSettings.GetSetting("Startup", "ShowUpcomingAppts", "TRUE")) = True Then
            lblUpcomingMnt.Text = "Upcoming Maintenance Loading..."
            lstUpcomingMnt.Visible = False
            LoadAllManager(lstUpcomingMnt, bCreateUpcomingColumns)
            lstUpcomingMnt.Visible = True
            lstUpcomingMnt.View = View.List : lstUpcomingMnt.View = View.Details
            lblUpcomingMnt.Text = "Upcoming Maintenance"
        End If
        frmLoading.Close()
        bFormLoading = False
    End Sub
    '////////////////////////////////////////////////////////////////////////////////
    'Toolbar Click ////////////////////////////////////////////////////////////////////////
    '////////////////////////////////////////////////////////////////////////////////
    Private Sub frmMain_VisibleChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.VisibleChanged


    End Sub

    ''' <summary>
    ''' Toolbar buttons are told apart by their Tag text; a tag that matches no case does nothing.
    ''' </summary>
    Private Sub tbMain_ButtonClick(ByVal sender As Object, ByVal e As System.Windows.Forms.ToolBarButtonClickEventArgs) Handles tbMain.ButtonClick
        Select Case e.Button.Tag
            Case "NEW"
                NewVehicleLogic()
            Case "OPEN"
                OpenVehicleLogic()
            Case "RECENT"
                ' The recent menu pops up at a fixed point 210 pixels from the toolbar's left edge
                ' and two pixels above its bottom.
                Dim loc As New Point(210, tbMain.Size.Height - 2)
                mnuRecent.Show(tbMain, loc)
        End Select
    End Sub
    '////////////////////////////////////////////////////////////////////////////////
    'New Vehicle ////////////////////////////////////////////////////////////////////////
    '////////////////////////////////////////////////////////////////////////////////
    Private Sub NewVehicleLogic()
        Cursor = Cursors.WaitCursor
        Dim f As New frmVehicleWizard
        ' Cancel and OK can be used bare because the file imports the DialogResult enumeration.
        ' Any result other than Cancel counts as success.
        If f.ShowDialog() <> Cancel Then
            Dim f2 As New frmVehicle(f.NewVehicleID)
            bagOpenVehicles.Add(f.NewVehicleID)
            ' The form must be an MDI container before f2.MdiParent is set; the front page is
            ' hidden while vehicle windows are shown.
            Me.IsMdiContainer = True
            mnuWindow.Enabled = True
            Me.pnlFront.Visible = False
            f2.MdiParent = Me
            f2.Show()
        End If
        Cursor = Cursors.Default
    End Sub
    Private Sub mnuNew_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuNew.Click
        NewVehicleLogic()
    End Sub
    Private Sub lnkNewVehicle_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles lnkNewVehicle.LinkClicked
        NewVehicleLogic()
    End Sub
    '////////////////////////////////////////////////////////////////////////////////
    'Open Vehicle ////////////////////////////////////////////////////////////////////////
    '////////////////////////////////////////////////////////////////////////////////
    Private Sub OpenVehicleLogic()
        Cursor = Cursors.WaitCursor
        Dim f As New frmVehicleOpen
        f.ShowDialog()
        Cursor = Cursors.WaitCursor
        If f.SelectedVehicles.Count > 0 Then
            Dim v As Integer
            Me.IsMdiContainer = True
            mnuWindow.Enabled = True
            Me.pnlFront.Visible = False
            Cursor = Cursors.WaitCursor
            ' SelectedVehicles holds the keys as text, which v turns into Integers and LoadVehicle
            ' narrows to Short. When the selection is empty the form stays non-MDI.
            For Each v In f.SelectedVehicles
                LoadVehicle(v)
            Next v
        End If
        Cursor = Cursors.Default
    End Sub
    Private Sub mnuOpen_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuOpen.Click
        OpenVehicleLogic()
    End Sub
    Private Sub lnkOpenVehicle_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles lnkOpenVehicle.LinkClicked
        OpenVehicleLogic()
    End Sub
    ''' <summary>
    ''' Column 3 of the maintenance list holds the vehicle ID. Vehicles already open or missing from
    ''' the database are skipped, and any exception drops the form back to its front page through
    ''' NoLongerMDI.
    ''' </summary>
    Private Sub lstUpcomingMnt_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles lstUpcomingMnt.DoubleClick
        Dim nItem As ListViewItem
        Try
            Cursor = Cursors.WaitCursor
            For Each nItem In lstUpcomingMnt.SelectedItems
                If Not bagOpenVehicles.Exists(nItem.SubItems(3).Text) Then
                    If VehIDExists(CLng(nItem.SubItems(3).Text)) = True Then
                        Me.IsMdiContainer = True
                        mnuWindow.Enabled = True
                        Me.pnlFront.Visible = False
                        LoadVehicle(CShort(nItem.SubItems(3).Text))
                    End If
                End If
            Next
            Cursor = Cursors.Default
        Catch
            NoLongerMDI()
        End Try
    End Sub
    '////////////////////////////////////////////////////////////////////////////////
    'Recent Vehicle List ////////////////////////////////////////////////////////////////////////
    '////////////////////////////////////////////////////////////////////////////////
    Private Sub RemoveCurrent(ByVal nID As Long)
        If CLng(progSettings.GetSetting("Startup", "Recent1", "0")) = nID Then
            MoveUpRecentList(1)
        ElseIf CLng(progSettings.GetSetting("Startup", "Recent2", "0")) = nID Then
            MoveUpRecentList(2)
        ElseIf CLng(progSettings.GetSetting("Startup", "Recent3", "0")) = nID Then
            MoveUpRecentList(3)
        ElseIf CLng(progSettings.GetSetting("Startup", "Recent4", "0")) = nID Then
            MoveUpRecentList(4)
        End If
    End Sub
    ''' <summary>
    ''' Shifts every recent slot below nMoveBelow up by one: slot nMoveBelow takes the next slot's
    ''' ID, and so on down to slot 4 taking slot 5. The tests use &lt;=, so one call falls through
    ''' all later steps. With slots 7,3,9,4,2 and nMoveBelow 3, the slots become 7,3,4,2,2.
    ''' </summary>
    Private Sub MoveUpRecentList(ByVal nMoveBelow As Short)
        Dim SavThis As Long

        If nMoveBelow = 1 Then
            SavThis = progSettings.GetSetting("Startup", "Recent2", "0")
            progSettings.SaveSetting("Startup", "Recent1", CStr(SavThis))
        End If
        If nMoveBelow <= 2 Then
            SavThis = progSettings.GetSetting("Startup", "Recent3", "0")
            progSettings.SaveSetting("Startup", "Recent2", CStr(SavThis))
        End If
        If nMoveBelow <= 3 Then
            SavThis = progSettings.GetSetting("Startup", "Recent4", "0")
            progSettings.SaveSetting("Startup", "Recent3", CStr(SavThis))
        End If
        If nMoveBelow <= 4 Then
            SavThis = progSettings.GetSetting("Startup", "Recent5", "0")
            progSettings.SaveSetting("Startup", "Recent4", CStr(SavThis))
        End If
    End Sub
    ''' <summary>
    ''' Shifts slots 1 to 4 down into 2 to 5, dropping what slot 5 held. It copies from the bottom
    ''' up so no value is overwritten before it has moved. Slot 1 keeps its old value until
    ''' LoadVehicle writes the new ID there.
    ''' </summary>
    Private Sub MoveDownRecentList()
        Dim lGetThis As Long
        lGetThis = progSettings.GetSetting("Startup", "Recent4", "0")
        progSettings.SaveSetting("Startup", "Recent5", CStr(lGetThis))
        lGetThis = progSettings.GetSetting("Startup", "Recent3", "0")
        progSettings.SaveSetting("Startup", "Recent4", CStr(lGetThis))
        lGetThis = progSettings.GetSetting("Startup", "Recent2", "0")
        progSettings.SaveSetting("Startup", "Recent3", CStr(lGetThis))
        lGetThis = progSettings.GetSetting("Startup", "Recent1", "0")
        progSettings.SaveSetting("Startup", "Recent2", CStr(lGetThis))
    End Sub
    '////////////////////////////////////////////////////////////////////////////////
    'Help ////////////////////////////////////////////////////////////////////////
    '////////////////////////////////////////////////////////////////////////////////
    Private Sub mnuAbout_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuAbout.Click
        Dim f As New frmAbout
        f.ShowDialog()
    End Sub
    '////////////////////////////////////////////////////////////////////////////////
    'Options //////////////////////////////////////////////////////////////////
    '////////////////////////////////////////////////////////////////////////////////
    Private Sub mnuOptions_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuOptions.Click
        Dim f As New frmOptions
        f.ShowDialog()
        If f.DialogResult = Cancel Then Exit Sub
        Cursor = Cursors.WaitCursor
        Dim f2 As frmVehicle
        For Each f2 In Me.MdiChildren
            f2.LoadVehicleRecords(CInt(f2.vehID))
        Next
        Cursor = Cursors.Default
    End Sub
    '////////////////////////////////////////////////////////////////////////////////
    'Closing the app ///////////////////////////////////////////////////////////////////
    '////////////////////////////////////////////////////////////////////////////////
    Private Sub frmMain_Closing(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles MyBase.Closing
        Cursor = Cursors.WaitCursor
        Dim f As frmVehicle
        Dim x, y As Integer
        x = Me.Location.X
        y = Me.Location.Y
        If x < 0 Then x = 0
        If y < 0 Then y = 0
        If Me.WindowState = FormWindowState.Maximized Then
            progSettings.SaveSetting("Startup", "Maximized", "TRUE")
        Else
            progSettings.SaveSetting("Startup", "Maximized", "FALSE")
            progSettings.SaveSetting("Startup", "Width", CStr(Me.Width))
            progSettings.SaveSetting("Startup", "Height", CStr(Me.Height))
            progSettings.SaveSetting("Startup", "X", CStr(x))
            progSettings.SaveSetting("Startup", "Y", CStr(y))
        End If
        ' The global flag is raised before any vehicle window closes, so it is already set while
        ' their closing code runs.
        bClosingApp = True
        f = CType(Me.ActiveMdiChild, frmVehicle)
        ' Closing and disposing the active child lets another child become active, so the loop
        ' ends only when no frmVehicle child is active.
        Do While Not f Is Nothing
            f.Close()
            f.Dispose()
            f = CType(Me.ActiveMdiChild, frmVehicle)
        Loop
        Try
            ' Only a thread that has not finished is aborted. Any exception from the check or the
            ' abort, including one from dataThread never having been set, is swallowed so closing
            ' continues.
            If dataThread.ThreadState <> System.Threading.ThreadState.Stopped Then
                dataThread.Abort()
            End If
        Catch
        End Try
        frmLoading.Close()
        Cursor = Cursors.Default
    End Sub

    '////////////////////////////////////////////////////////////////////////////////
    'Tasks //////////////////////////////////////////////////////////////////////
    '////////////////////////////////////////////////////////////////////////////////
    Private Sub mnuTasks_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuTasks.Click
        ' Vehicle windows reload after the task dialog whatever its result, using the same loop as
        ' the options menu.
        Cursor = Cursors.WaitCursor
        Dim f As New frmTasks
        f.ShowDialog()
        Cursor = Cursors.WaitCursor
        Dim f2 As frmVehicle
        For Each f2 In Me.MdiChildren
            f2.LoadVehicleRecords(CInt(f2.vehID))
        Next
        Cursor = Cursors.Default
    End Sub
    '////////////////////////////////////////////////////////////////////////////////
    'Window Menu //////////////////////////////////////////////////////////////////////
    '////////////////////////////////////////////////////////////////////////////////
    Private Sub mnuCloseAll_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuCloseAll.Click
        Cursor = Cursors.WaitCursor
        Dim f As frmVehicle
        For Each f In Me.MdiChildren
            f.Close()
        Next
        Cursor = Cursors.Default
    End Sub

    Private Sub mnuWindowCascade_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuWindowCascade.Click
        Me.LayoutMdi(MdiLayout.Cascade)
    End Sub

    Private Sub mnuWindowArrange_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuWindowArrange.Click
        Me.LayoutMdi(MdiLayout.ArrangeIcons)
    End Sub

    Private Sub mnuWindowHorz_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuWindowHorz.Click
        Me.LayoutMdi(MdiLayout.TileHorizontal)
    End Sub

    Private Sub mnuWindowVert_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuWindowVert.Click
        Me.LayoutMdi(MdiLayout.TileVertical)
    End Sub
    '////////////////////////////////////////////////////////////////////////////////
    'Events List Events //////////////////////////////////////////////////////////////////////
    '////////////////////////////////////////////////////////////////////////////////
    Private Sub NewEventLogic()
        Dim f As frmEvent
        Cursor = Cursors.WaitCursor
        f = New frmEvent("")
        Cursor = Cursors.Default
        f.ShowDialog()
        If f.DialogResult = OK Then
            LoadEvents(lstEvents)
        End If
    End Sub
    ''' <summary>
    ''' The event ID comes from column 3 of the selected row. With several rows selected, the last
    ''' one in the loop wins, and -1 stays as the marker for no selection. The cell text converts
    ''' implicitly to Short, so non-numeric text throws.
    ''' </summary>
    Private Sub EditEvent()
        Dim nItem As ListViewItem
        Dim f As frmEvent
        Dim lEventID As Short = -1
        For Each nItem In lstEvents.SelectedItems
            lEventID = lstEvents.Items(nItem.Index).SubItems(3).Text
        Next
        If lEventID <> -1 Then
            Cursor = Cursors.WaitCursor
            f = New frmEvent(lEventID)
            Cursor = Cursors.Default
            f.ShowDialog()
            If f.DialogResult = OK Then
                LoadEvents(lstEvents)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Uses the same selection rule as EditEvent. The appointment is deleted only after a Yes
    ''' answer, and the list then reloads from the database.
    ''' </summary>
    Private Sub DeleteEventLogic()
        Dim nItem As ListViewItem
        Dim lEventID As Short = -1
        For Each nItem In lstEvents.SelectedItems
            lEventID = lstEvents.Items(nItem.Index).SubItems(3).Text
        Next
        If lEventID <> -1 Then
            Dim r As MsgBoxResult = MsgBox("Delete the selected appointment?", MsgBoxStyle.Question Or MsgBoxStyle.YesNo)
            If r = MsgBoxResult.Yes Then
                Dim clsEvt As New clsEvent(lEventID)
                clsEvt.Delete()
                LoadEvents(lstEvents)
            End If
        End If
    End Sub

    Private Sub lnkNewEvent_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles lnkNewEvent.LinkClicked
        NewEventLogic()
    End Sub

    Private Sub mnuNewEvent_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuNewEvent.Click
        NewEventLogic()
    End Sub
    Private Sub mnuEditEvent_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuEditEvent.Click
        EditEvent()
    End Sub
    Private Sub mnuDeleteEvent_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuDeleteEvent.Click
        DeleteEventLogic()
    End Sub

    Private Sub lnkDeleteEvent_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles lnkDeleteEvent.LinkClicked
        DeleteEventLogic()
    End Sub
    Private Sub lnkEditEvent_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles lnkEditEvent.LinkClicked
        EditEvent()
    End Sub
    Private Sub lstEvents_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles lstEvents.DoubleClick
        EditEvent()
    End Sub

    ''' <summary>
    ''' Each tick queries future events whose reminder flag is set and raises a reminder for those
    ''' inside their reminder window. Example: an event at 14:30 with a 15-minute reminder time is
    ''' due once Now.AddMinutes(15) reaches 14:30, so a tick at 14:20 shows it and a tick at 14:10
    ''' does not.
    ''' </summary>
    Private Sub tmrEventReminder_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tmrEventReminder.Tick
        On Error GoTo ErrHandler
        Dim evt As clsEvent
        Dim evtTime As Date
        Dim nResult As MsgBoxResult
        Dim nMins As Short
        Dim frmE As frmEvent

        Dim rdEvt As OleDb.OleDbDataReader
        Dim cmdEvt As New OleDb.OleDbCommand
        Dim cnEvt As New OleDb.OleDbConnection(sConnectString)
        Dim sSQL As String

        sSQL = ""
        sSQL = sSQL & " SELECT *"
        sSQL = sSQL & " FROM Event"
        sSQL = sSQL & " WHERE EventDate >= ?"
        sSQL = sSQL & " AND EventReminder = True"

        cnEvt.Open()
        cmdEvt.CommandText = sSQL
        cmdEvt.CommandType = CommandType.Text
        cmdEvt.Connection = cnEvt
        ' The positional ? in the query is bound to the current time; OleDb matches parameters by
        ' position, not by the @EventDate name.
        cmdEvt.Parameters.Add("@EventDate", OleDb.OleDbType.Date).Value = Now()

        rdEvt = cmdEvt.ExecuteReader
        Do While rdEvt.Read()
            evt = New clsEvent(rdEvt.Item("EventID"))
            evtTime = evt.EventDate
            nMins = evt.EventRemindTime
            If evtTime <= Now.AddMinutes(nMins) Then
                evt.EventReminder = False
                nResult = MessageBox.Show("Vehicle: " & GetVehCommon(evt.VehID) & vbCrLf & "Appointment: " & evt.EventName & vbCrLf & "Date: " & Strings.Format(CDate(evt.EventDate), "MMM dd, yyyy h:mm tt") & vbCrLf & vbCrLf & "Would you like to view this appointment?", "Reminder", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button1)
                ' MessageBox.Show returns a DialogResult, which is compared here with
                ' MsgBoxResult.Yes; both enumerations give Yes the value 6.
                If nResult = MsgBoxResult.Yes Then
                    frmE = New frmEvent(evt.EventID)
                    frmE.ShowDialog()
                    If frmE.DialogResult = OK Then
                        LoadEvents(lstEvents)
                    End If
                End If
            End If
        Loop
        cnEvt.Close()
        cnEvt.Dispose()
        Exit Sub
' Any error jumps here, so the connection is released whether the query, a dialog or the list
' reload failed.
ErrHandler:
        cnEvt.Close()
        cnEvt.Dispose()
    End Sub
    ''' <summary>
    ''' Column 0 sorts as dates and the other columns as text. Clicking the last sorted column again
    ''' flips its direction, while any other column starts ascending. Example: two clicks on column
    ''' 2 sort ascending then descending; a following click on column 0 sorts ascending.
    ''' </summary>
    Private Sub lstEvents_ColumnClick(ByVal sender As Object, ByVal e As System.Windows.Forms.ColumnClickEventArgs) Handles lstEvents.ColumnClick
        Cursor = Cursors.WaitCursor
        Dim tmpSorter As New SorterClass(e.Column)
        If e.Column = 0 Then
            tmpSorter.sColType = "System.DateTime"
        Else
            tmpSorter.sColType = "System.String"
        End If
        If nEventLastSorted = e.Column Then
            If sEventLastSortedDir = "ASC" Then
                tmpSorter.sSortDir = "DESC"
            Else
                tmpSorter.sSortDir = "ASC"
            End If
        Else
            tmpSorter.sSortDir = "ASC"
        End If
        sEventLastSortedDir = tmpSorter.sSortDir
        nEventLastSorted = e.Column
        ' Assigning a sorter sorts the items at once. Clearing it right after keeps that order
        ' without re-sorting items added by later loads.
        lstEvents.ListViewItemSorter = tmpSorter
        lstEvents.ListViewItemSorter = Nothing
        Cursor = Cursors.Default
    End Sub
    '////////////////////////////////////////////////////////////////////////////////
    'Import data //////////////////////////////////////////////////////////////////////
    '////////////////////////////////////////////////////////////////////////////////
    Private Sub mnuImportData_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuImportData.Click
        Dim iStat As New frmImportStatus
        ' With a vehicle window open the MDI container stays: it cannot be dropped from under the window.
        If iStat.ShowDialog() <> DialogResult.Cancel AndAlso Me.MdiChildren.Length = 0 Then
            NoLongerMDI()
        End If
    End Sub
    '////////////////////////////////////////////////////////////////////////////////
    'Finance Calculator //////////////////////////////////////////////////////////////////////
    '////////////////////////////////////////////////////////////////////////////////
    Private Sub mnuFinanceCalc_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuFinanceCalc.Click
        Dim f As New frmFinanceCalc
        f.ShowDialog()
    End Sub
    '////////////////////////////////////////////////////////////////////////////////
    'View Menu //////////////////////////////////////////////////////////////////////
    '////////////////////////////////////////////////////////////////////////////////
    Private Sub mnuView_Popup(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuView.Popup
        If Me.IsMdiContainer = True Then
            mnuViewAppointments.Enabled = False
        Else
            mnuViewAppointments.Enabled = True
        End If

        If pnlAppt.Visible = True Then
            mnuViewAppointments.Text = "Hide &Appointment List"
        Else
            mnuViewAppointments.Text = "Show &Appointment List"
        End If

        If pnlMnt.Visible = True Then
            mnuShowUpcoming.Text = "Hide &Upcoming Maintenance"
        Else
            mnuShowUpcoming.Text = "Show &Upcoming Maintenance"
        End If
    End Sub

    ''' <summary>
    ''' Hiding appointments saves that choice and lets the maintenance panel fill the left area. The
    ''' left panel goes away entirely when both lists are hidden.
    ''' </summary>
    Private Sub btnHideAppointments_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnHideAppointments.Click
        pnlAppt.Visible = False
        progSettings.SaveSetting("Startup", "ShowAppointments", "FALSE")
        pnlMnt.Dock = DockStyle.Fill
        If pnlMnt.Visible = False And pnlAppt.Visible = False Then
            pnlLeft.Visible = False
        Else
            pnlLeft.Visible = True
        End If
    End Sub
    ''' <summary>
    ''' Docking is set before the toggle: showing appointments puts the maintenance panel back at
    ''' the top, and hiding them makes it fill the left area.
    ''' </summary>
    Private Sub mnuViewAppointments_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuViewAppointments.Click
        If pnlAppt.Visible = False Then
            pnlLeft.Visible = True
            pnlMnt.Dock = DockStyle.Top
        Else
            pnlMnt.Dock = DockStyle.Fill
        End If
        pnlAppt.Visible = Not pnlAppt.Visible
        If pnlAppt.Visible = True Then
            progSettings.SaveSetting("Startup", "ShowAppointments", "TRUE")
        Else
            progSettings.SaveSetting("Startup", "ShowAppointments", "FALSE")
        End If
        If pnlMnt.Visible = False And pnlAppt.Visible = False Then
            pnlLeft.Visible = False
        Else
            pnlLeft.Visible = True
        End If
    End Sub
    ''' <summary>
    ''' Only visibility and its setting change here; the appointment panel keeps its docking.
    ''' </summary>
    Private Sub btnHideMnt_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnHideMnt.Click
        pnlMnt.Visible = False
        progSettings.SaveSetting("Startup", "ShowUpcomingAppts", "FALSE")
        If pnlMnt.Visible = False And pnlAppt.Visible = False Then
            pnlLeft.Visible = False
        Else
            pnlLeft.Visible = True
        End If
    End Sub
    ''' <summary>
    ''' The left panel is shown before the toggle, so a maintenance list hidden along with it comes
    ''' back.
    ''' </summary>
    Private Sub mnuShowUpcoming_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuShowUpcoming.Click
        If pnlMnt.Visible = False Then
            pnlLeft.Visible = True
        End If
        pnlMnt.Visible = Not pnlMnt.Visible
        If pnlMnt.Visible = True Then
            progSettings.SaveSetting("Startup", "ShowUpcomingAppts", "TRUE")
        Else
            progSettings.SaveSetting("Startup", "ShowUpcomingAppts", "FALSE")
        End If
        If pnlMnt.Visible = False And pnlAppt.Visible = False Then
            pnlLeft.Visible = False
        Else
            pnlLeft.Visible = True
        End If
    End Sub
    ''' <summary>
    ''' The splitter's Y position is saved as the height that Load gives the maintenance panel.
    ''' </summary>
    Private Sub spltMntAppt_SplitterMoved(ByVal sender As Object, ByVal e As System.Windows.Forms.SplitterEventArgs) Handles spltMntAppt.SplitterMoved
        progSettings.SaveSetting("Startup", "MntApptSplitY", CStr(spltMntAppt.Location.Y))
    End Sub
    Private Sub frmMain_EnabledChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.EnabledChanged
        If (bagOpenVehicles.Count <= 0) And Me.Enabled = True Then
            ' Posted, so the MDI area is dropped after the closing window has gone (Mono fails otherwise),
            ' and only if no vehicle was opened meanwhile (a dialog closing re-enables the form too).
            Me.BeginInvoke(New MethodInvoker(Sub() If bagOpenVehicles.Count <= 0 Then NoLongerMDI()))
        End If
    End Sub
    Private Sub mnuCheckForUpdate_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuCheckForUpdate.Click
        Cursor = Cursors.WaitCursor
        Dim f As New frmUpdates
        f.ShowDialog()
        Cursor = Cursors.Default
    End Sub
    ''' <summary>
    ''' Rebuilds the Recent menu from slots 1 to 5 in order, skipping empty slots (0) and vehicles
    ''' that no longer exist. Each item's text is the vehicle's vehCommon value, which
    ''' RecentMenuClick turns back into an ID.
    ''' </summary>
    Public Sub LoadRecentList()
        Dim tmpRecent As clsVehicle
        Dim lGetThis As Long
        mnuRecent.MenuItems.Clear()
        lGetThis = progSettings.GetSetting("Startup", "Recent1", "0")
        If lGetThis <> 0 And VehIDExists(lGetThis) Then
            tmpRecent = New clsVehicle(CShort(lGetThis))
            mnuRecent.MenuItems.Add(tmpRecent.vehCommon, AddressOf RecentMenuClick)
        End If
        lGetThis = progSettings.GetSetting("Startup", "Recent2", "0")
        If lGetThis <> 0 And VehIDExists(lGetThis) Then
            tmpRecent = New clsVehicle(CShort(lGetThis))
            mnuRecent.MenuItems.Add(tmpRecent.vehCommon, AddressOf RecentMenuClick)
        End If
        lGetThis = progSettings.GetSetting("Startup", "Recent3", "0")
        If lGetThis <> 0 And VehIDExists(lGetThis) Then
            tmpRecent = New clsVehicle(CShort(lGetThis))
            mnuRecent.MenuItems.Add(tmpRecent.vehCommon, AddressOf RecentMenuClick)
        End If
        lGetThis = progSettings.GetSetting("Startup", "Recent4", "0")
        If lGetThis <> 0 And VehIDExists(lGetThis) Then
            tmpRecent = New clsVehicle(CShort(lGetThis))
            mnuRecent.MenuItems.Add(tmpRecent.vehCommon, AddressOf RecentMenuClick)
        End If
        lGetThis = progSettings.GetSetting("Startup", "Recent5", "0")
        If lGetThis <> 0 And VehIDExists(lGetThis) Then
            tmpRecent = New clsVehicle(CShort(lGetThis))
            mnuRecent.MenuItems.Add(tmpRecent.vehCommon, AddressOf RecentMenuClick)
        End If
    End Sub
    ''' <summary>
    ''' The clicked item's text is looked up with GetVehID. An ID of 0 or less does nothing, an
    ''' already open vehicle gets a notice, and any other ID opens through LoadVehicle after the
    ''' switch to MDI.
    ''' </summary>
    Public Sub RecentMenuClick(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim nID As Short
        nID = GetVehID(sender.Text)
        If nID > 0 And Not bagOpenVehicles.Exists(nID) Then
            Me.IsMdiContainer = True
            mnuWindow.Enabled = True
            pnlFront.Visible = False
            Cursor = Cursors.WaitCursor
            LoadVehicle(nID)
            Cursor = Cursors.Default
        ElseIf nID > 0 Then
            MsgBox("""" & sender.Text & """ is already open.", MsgBoxStyle.Information)
        End If
    End Sub
    ''' <summary>
    ''' Opens one vehicle window and makes its ID the most recent. RemoveCurrent closes any gap
    ''' where the ID already sat, MoveDownRecentList pushes slots down, and slot 1 takes the ID.
    ''' Example: slots 7,3,9,4,2 and ID 9 become 7,3,4,2,2, then 7,7,3,4,2, then 9,7,3,4,2; opening
    ''' 2 instead gives 2,7,3,9,4.
    ''' </summary>
    Private Sub LoadVehicle(ByVal nVehID As Short)
        If Not VehIDExists(nVehID) Then Exit Sub
        Dim f As New frmVehicle(nVehID)
        bagOpenVehicles.Add(nVehID)
        RemoveCurrent(nVehID)
        MoveDownRecentList()

        progSettings.SaveSetting("Startup", "Recent1", CStr(nVehID))
        ' The menu is rebuilt before the window shows, so the new order is already in place.
        LoadRecentList()
        f.MdiParent = Me
        f.Show()
    End Sub
    ''' <summary>
    ''' These link handlers only pass a fixed page address to OpenWebPage.
    ''' </summary>
    Private Sub lnkWebPage_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles lnkWebPage.LinkClicked
        OpenWebPage("http://www.vmsupport.example/vm/FormBugReport.htm")
    End Sub
    Private Sub lnkEnhance_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles lnkEnhance.LinkClicked
        OpenWebPage("http://www.vmsupport.example/vm/FormRequest.htm")
    End Sub
    Private Sub lnkCheckUpdate_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles lnkCheckUpdate.LinkClicked
        Cursor = Cursors.WaitCursor
        Dim f As New frmUpdates
        f.ShowDialog()
        Cursor = Cursors.Default
    End Sub
    Private Sub lnkSupport_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles lnkSupport.LinkClicked
        OpenWebPage("http://www.vmsupport.example/vm/FormSupport.htm")
    End Sub
    ''' <summary>
    ''' Column 9 of the comparison list holds the vehicle ID, and sSubject keeps the row's first
    ''' column so the error message can name the vehicle. On any exception, the open-vehicle list is
    ''' cleared and the form returns to its front page.
    ''' </summary>
    Private Sub lstComparison_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles lstComparison.DoubleClick
        Dim nItem As ListViewItem
        Dim sSubject As String

        Try
            Cursor = Cursors.WaitCursor
            For Each nItem In lstComparison.SelectedItems
                sSubject = nItem.SubItems(0).Text
                If Not bagOpenVehicles.Exists(nItem.SubItems(9).Text) Then
                    If VehIDExists(CLng(nItem.SubItems(9).Text)) = True Then
                        Me.IsMdiContainer = True
                        mnuWindow.Enabled = True
                        pnlFront.Visible = False
                        ' LoadVehicle takes a Short, so the cell text is converted implicitly.
                        LoadVehicle(nItem.SubItems(9).Text)
                    End If
                End If
            Next
            Cursor = Cursors.Default
        Catch
            Cursor = Cursors.Default
            MsgBox("There was an error loading " & sSubject & vbCrLf & "The error text is: " & CStr(Err.Number) & ": " & Err.Description, MsgBoxStyle.Critical)
            bagOpenVehicles.Clear()
            GC.Collect()
            NoLongerMDI()
        End Try
    End Sub

    ''' <summary>
    ''' Each column gets a type name that SorterClass compares by. The direction rule is the same as
    ''' for the appointment list, kept in its own fields.
    ''' </summary>
    Private Sub lstComparison_ColumnClick(ByVal sender As Object, ByVal e As System.Windows.Forms.ColumnClickEventArgs) Handles lstComparison.ColumnClick
        Cursor = Cursors.WaitCursor
        Dim tmpSorter As New SorterClass(e.Column)
        ' Compare on veh id is not as pretty
        Select Case e.Column
            Case 9
                tmpSorter.sColType = "System.Int16"
            Case 3, 6
                tmpSorter.sColType = "System.Decimal"
            Case 4, 5, 7, 8
                tmpSorter.sColType = "System.Currency"
            Case 0, 1, 2
                tmpSorter.sColType = "System.String"
            Case Else
                tmpSorter.sColType = "System.String"
        End Select

        If nCompLastSorted = e.Column Then
            If sCompLastSortedDir = "ASC" Then
                tmpSorter.sSortDir = "DESC"
            Else
                tmpSorter.sSortDir = "ASC"
            End If
        Else
            tmpSorter.sSortDir = "ASC"
        End If
        sCompLastSortedDir = tmpSorter.sSortDir
        nCompLastSorted = e.Column
        lstComparison.ListViewItemSorter = tmpSorter
        lstComparison.ListViewItemSorter = Nothing
        Me.Cursor = Cursors.Default
    End Sub
    ''' <summary>
    ''' Each refresh button starts its own entry point and stores the new thread in dataThread,
    ''' replacing any earlier one.
    ''' </summary>
    Private Sub btnRefreshComparison_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRefreshComparison.Click
        Try
            dataThread = New Thread(New ThreadStart(AddressOf LoadCompareThread))
            dataThread.Start()
        Catch
        End Try
    End Sub
    Private Sub btnRefreshMnt_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRefreshMnt.Click
        Try
            dataThread = New Thread(New ThreadStart(AddressOf LoadMntThread))
            dataThread.Start()
        Catch
        End Try

    End Sub
    Private Sub btnRefreshAppt_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRefreshAppt.Click
        Try
            dataThread = New Thread(New ThreadStart(AddressOf LoadApptThread))
            dataThread.Start()
        Catch
        End Try

    End Sub
    ''' <summary>
    ''' Same logic as lstComparison_DoubleClick, reached from a menu item.
    ''' </summary>
    Private Sub mnuOpenVeh_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuOpenVeh.Click
        Dim nItem As ListViewItem
        Dim sSubject As String 'Exception catcher.  This is the object of the error.

        Try
            Cursor = Cursors.WaitCursor
            For Each nItem In lstComparison.SelectedItems
                sSubject = nItem.SubItems(0).Text
                If Not bagOpenVehicles.Exists(nItem.SubItems(9).Text) Then
                    If VehIDExists(CLng(nItem.SubItems(9).Text)) = True Then
                        Me.IsMdiContainer = True
                        mnuWindow.Enabled = True
                        pnlFront.Visible = False
                        LoadVehicle(nItem.SubItems(9).Text)
                    End If
                End If
            Next
            Cursor = Cursors.Default
        Catch
            Cursor = Cursors.Default
            MsgBox("There was an error loading " & sSubject & vbCrLf & "The error text is: " & CStr(Err.Number) & ": " & Err.Description, MsgBoxStyle.Critical)
            bagOpenVehicles.Clear()
            GC.Collect()
            NoLongerMDI()
        End Try
    End Sub

    ''' <summary>
    ''' Collects the IDs of selected comparison rows whose vehicles still exist. nIDs starts with
    ''' one slot, and ReDim Preserve grows it to nItemX+1 as each ID is kept. Example: three
    ''' selected rows, one of them a deleted vehicle, give a two-element array; when no ID is kept,
    ''' the graph is not shown.
    ''' </summary>
    Private Sub mnuGraph_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuGraph.Click
        Dim nIDs(0) As Short
        Dim nItemX As Short = 0
        Dim f As frmCompareGraph
        Dim nItem As ListViewItem
        Cursor = Cursors.WaitCursor
        For Each nItem In lstComparison.SelectedItems
            If VehIDExists(CLng(nItem.SubItems(9).Text)) = True Then
                ReDim Preserve nIDs(nItemX)
                nIDs(nItemX) = CShort(nItem.SubItems(9).Text)
                nItemX = CShort(nItemX + 1)
            End If
        Next
        Cursor = Cursors.Default
        If nItemX > 0 Then
            f = New frmCompareGraph(nIDs)
            f.ShowDialog()
        End If
    End Sub

    ''' <summary>
    ''' The title loses its unregistered mark only if the dialog left bRegistered True.
    ''' </summary>
    Private Sub mnuRegister_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuRegister.Click
        Dim f As New frmRegister
        f.ShowDialog()
        If bRegistered = True Then
            Me.Text = "Vehicle Manager"
        End If
    End Sub

    ''' <summary>
    ''' Register is offered only while the program is unregistered, checked each time the Help menu
    ''' is selected.
    ''' </summary>
    Private Sub mnuHelp_Select(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuHelp.Select
        mnuRegister.Enabled = Not bRegistered
    End Sub

    Private bShowedInfo As Boolean = False

    ''' <summary>
    ''' Shows the welcome note on the first paint of a session unless the Info/Main setting is
    ''' "FALSE". bShowedInfo is set before ShowDialog because the modal dialog lets this form
    ''' repaint, which would otherwise show the note again.
    ''' </summary>
    Private Sub frmMain_Paint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles MyBase.Paint
        If bShowedInfo = False And Not progSettings.GetSetting("Info", "Main", "TRUE") = "FALSE" Then
            bShowedInfo = True
            Dim fInfo As New frmInfo("Info", "Main", "Welcome.htm")
            fInfo.txtInfo.Text = "Welcome to Vehicle Manager!  Users of Vehicle Manager 2.2 or earlier will want to begin by importing their old data into the new format.  Simply navigate to the File menu -> Import Data...  Press the 'Import...' button and select your vmdata2000.vmd file, located by default in C:\Program Files\Vehicle Manager"
            ' Widens the dialog by half, so a width of 400 becomes 600; the Double result is
            ' converted back to Integer.
            fInfo.Size = New Size(fInfo.Width * 1.5, fInfo.Height)
            fInfo.ShowDialog()
        End If

    End Sub

    ''' <summary>
    ''' Copies the live data file from the program folder to a name the user picks. The copy is
    ''' refused when the chosen name equals the source path as text.
    ''' </summary>
    Private Sub mnuToolBackup_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuToolBackup.Click
        Dim srcData As String
        Dim destNew As String
        srcData = Application.StartupPath & IO.Path.DirectorySeparatorChar & sDatabaseName
        Dim f As New SaveFileDialog
        f.Title = "Please select a folder and name for your backup data file"
        f.ValidateNames = False
        f.AddExtension = False
        f.CheckPathExists = True
        f.FileName = sDatabaseName
        f.OverwritePrompt = True
        f.Filter = "Vehicle Manager Data File (" & sDatabaseExt & ")|*" & sDatabaseExt & ";"

        If f.ShowDialog() = Cancel Then Exit Sub

        If srcData = f.FileName Then
            MsgBox("The backup file can not be the same as the main data file.  Please select a different directory and/or filename.", MsgBoxStyle.Exclamation)
            Exit Sub
        End If

        Dim backupFile As New FileInfo(srcData)

        ' Mid from Len - 3 takes the last four characters of the name, so "backup" gives "ckup".
        ' When those characters differ from sDatabaseExt, the extension is appended, so a name
        ' ending in another extension keeps it and gains this one too.
        If Mid(f.FileName, Len(f.FileName) - 3) <> sDatabaseExt Then
            destNew = f.FileName & sDatabaseExt
        Else
            destNew = f.FileName
        End If
        ' Overwriting is allowed because the save dialog has already asked about replacing an
        ' existing file.
        backupFile.CopyTo(destNew, True)
        MsgBox("Your data file has been successfully saved to " & destNew & "." & vbCr _
        & "To restore this data file it must be named " & sDatabaseName _
        & " and it should be moved to " & Application.StartupPath & ", overwriting the current version.", _
            MsgBoxStyle.Information)
    End Sub

    ''' <summary>
    ''' Restores by copying a chosen backup over the live data file. Paths are compared by
    ''' FileInfo.FullName, so a relative or differently written path to the same file is still
    ''' caught.
    ''' </summary>
    Private Sub mnuToolsRestore_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuToolsRestore.Click
        Dim srcData As String
        srcData = Application.StartupPath & IO.Path.DirectorySeparatorChar & sDatabaseName
        Dim f As New OpenFileDialog
        f.Title = "Please select the backup data file to restore"
        f.Filter = "Vehicle Manager Data File (" & sDatabaseExt & ")|*" & sDatabaseExt & ";"

        If f.ShowDialog() = Cancel Then Exit Sub

        If New FileInfo(srcData).FullName = New FileInfo(f.FileName).FullName Then
            MsgBox("The backup file can not be the same as the main data file.  Please select a different file.", MsgBoxStyle.Exclamation)
            Exit Sub
        End If
        If MsgBox("Your current data file will be overwritten by " & f.FileName & ".  Continue?", MsgBoxStyle.YesNo Or MsgBoxStyle.Question) = MsgBoxResult.No Then Exit Sub

        ' A vehicle window kept open (its save cancelled) would be left on the old data.
        mnuCloseAll_Click(sender, e)
        If Me.MdiChildren.Length > 0 Then Exit Sub
        ' The copy overwrites the live file; NoLongerMDI then reloads the lists from it when
        ' automatic refresh is on.
        File.Copy(f.FileName, srcData, True)
        NoLongerMDI()
        MsgBox("Your data file has been successfully restored from " & f.FileName & ".", MsgBoxStyle.Information)
    End Sub

    ''' <summary>
    ''' The research-site menu items only hand a fixed address to OpenWebPage.
    ''' </summary>
    Private Sub mnuEdmunds_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuEdmunds.Click
        OpenWebPage("http://www.edmunds.com")
    End Sub

    Private Sub mnuNADA_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuNADA.Click
        OpenWebPage("http://www3.nadaguides.com/")
    End Sub

    Private Sub mnuKelley_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuKelley.Click
        OpenWebPage("http://www.kbb.com/")
    End Sub

    Private Sub mnuIntVehSupport_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuIntVehSupport.Click
        OpenWebPage("http://www.vmsupport.example/vm/vmsupport.htm")
    End Sub

    Private Sub mnuMotorTrend_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuMotorTrend.Click
        OpenWebPage("http://www.motortrend.com")
    End Sub

    Private Sub mnuCarAndDriver_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuCarAndDriver.Click
        OpenWebPage("http://www.caranddriver.com")
    End Sub

    Private Sub mnuAutoSpies_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuAutoSpies.Click
        OpenWebPage("http://www.imakenews.com/autospies/")
    End Sub

    Private Sub mnuRoadAndTrack_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuRoadAndTrack.Click
        OpenWebPage("http://www.roadandtrack.com")
    End Sub

    ''' <summary>
    ''' Both help items open the help file from the program folder, one at its table of contents and
    ''' one at its search page with an empty keyword.
    ''' </summary>
    Private Sub mnuHelpContents_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuHelpContents.Click
        Help.ShowHelp(Me, GetAppPath() & "VehManager.chm", HelpNavigator.TableOfContents)
    End Sub

    Private Sub mnuHelpSearch_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuHelpSearch.Click
        Help.ShowHelp(Me, GetAppPath() & "VehManager.chm", HelpNavigator.Find, "")
    End Sub

End Class
