Imports System.Data.OleDb

Public Class frmEvent
    Private prv_Event As clsEvent

    'This is used if the form is used to edit something that already exists
    Public Sub New(ByVal pEventID As Short)
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()
        LoadVehiclesCbo(cboVehicle)
        LoadEvents()
        'Add any initialization after the InitializeComponent() call
        prv_Event = New clsEvent(pEventID)
        txtEventName.Text = prv_Event.EventName
        txtEventComments.Text = prv_Event.EventComments
        dtEventDate.Value = CDate(prv_Event.EventDate)
        cboVehicle.Text = GetVehCommon(prv_Event.VehID) 'Code change. use new function
        chkEventReminder.Checked = prv_Event.EventReminder
        LoadRemindMinutes(prv_Event.EventRemindTime)
        ' Recurrence applies only when creating. An edit changes just this one appointment.
        grpRecurrence.Enabled = False
        Me.Text = "Appointment - [" & prv_Event.EventName & "]"
        ' The handler is attached only after the stored date has been loaded, so filling the form
        ' does not raise it.
        AddHandler dtEventDate.ValueChanged, AddressOf dtEventDate_ValueChanged
    End Sub

    'This is used to create a new appointment, for the given vehicle if any
    Public Sub New(ByVal pVehCommon As String)
        MyBase.New()

        InitializeComponent()
        LoadVehiclesCbo(cboVehicle)
        LoadEvents()
        cboVehicle.Text = pVehCommon
        grpRecurrence.Enabled = True
        dtEventDate_ValueChanged(Nothing, Nothing)
        AddHandler dtEventDate.ValueChanged, AddressOf dtEventDate_ValueChanged
    End Sub

    Private Sub btnOk_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOk.Click
        Dim bolValid As Boolean = True
        Dim strMsg As String = ""

        ' Every check runs before the message, so all missing fields are flagged together.
        If txtEventName.Text = "" Then
            strMsg = strMsg & " Appointment Name is required."
            ErrorProvider1.SetError(txtEventName, "Appointment Name is required")
        Else
            ErrorProvider1.SetError(txtEventName, "")
        End If
        If cboVehicle.Text = "" Then
            strMsg = strMsg & vbCrLf & " Vehicle is required."
            ErrorProvider1.SetError(cboVehicle, "Vehicle is required")
        Else
            ErrorProvider1.SetError(cboVehicle, "")
        End If
        ' A number of weeks above zero is only required when Every is selected.
        If rdoWeekly.Checked = True And Val(txtWeeks.Text) <= 0 Then
            strMsg = strMsg & vbCrLf & " Number of weeks is required."
            ErrorProvider1.SetError(lblWeeks, "Number of weeks is required")
        Else
            ErrorProvider1.SetError(lblWeeks, "")
        End If
        ' The reminder is stored in minutes as a Short, so it can be at most 32767 minutes.
        If Val(txtRemindDays.Text) * 1440 + Val(txtRemindHours.Text) * 60 + Val(txtRemindMinutes.Text) > Short.MaxValue Then
            strMsg = strMsg & vbCrLf & " Reminder can be at most 22 days, 18 hours and 7 minutes."
            ErrorProvider1.SetError(txtRemindDays, "Reminder can be at most 22 days, 18 hours and 7 minutes")
        Else
            ErrorProvider1.SetError(txtRemindDays, "")
        End If
        If strMsg <> "" Then
            MsgBox(strMsg, MsgBoxStyle.Exclamation)
            Exit Sub
        End If

        'If we have an existing object
        If IsNothing(prv_Event) = True Then
            ' prv_Event is set only by the edit constructor, so Nothing here means new
            ' appointments are being created.
            If RecurrenceProcessor() = False Then
                ' None stops the dialog from closing, so the end date can be corrected.
                Me.DialogResult = Windows.Forms.DialogResult.None
                Exit Sub
            End If
        Else
            EditExisting()
        End If
        Me.DialogResult = Windows.Forms.DialogResult.OK
        Me.Close()
    End Sub

    Private Sub InsertNew(ByVal pDate As DateTime)
        'This will create a new object bases on the input from the form
        prv_Event = New clsEvent(GetVehID(cboVehicle.Text), txtEventName.Text, pDate, txtEventComments.Text, chkEventReminder.Checked, CalcRemindMinutes)
        Me.Close()
    End Sub

    ''' <summary>
    ''' An empty comments box leaves the stored comments unchanged. Every other field is
    ''' overwritten.
    ''' </summary>
    Private Sub EditExisting()
        'This will edit the currnet object based on the input into the form

        If txtEventComments.Text <> "" Then prv_Event.EventComments = txtEventComments.Text
        prv_Event.EventName = txtEventName.Text
        prv_Event.EventDate = CStr(dtEventDate.Value)
        prv_Event.VehID = GetVehID(cboVehicle.Text)
        prv_Event.EventReminder = chkEventReminder.Checked
        prv_Event.EventRemindTime = CalcRemindMinutes()
        Me.Close()
    End Sub

    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        Me.DialogResult = Windows.Forms.DialogResult.Cancel
        Me.Close()
    End Sub

    Private Sub LoadEvents()
        Dim db As OleDb.OleDbConnection
        Dim dr As OleDb.OleDbDataReader
        Dim cmd As OleDb.OleDbCommand

        db = New OleDb.OleDbConnection(sConnectString)
        cmd = New OleDb.OleDbCommand
        db.Open()

        With cmd
            .CommandType = CommandType.Text
            .CommandText = "SELECT Distinct EventName FROM Event ORDER By EventName"
            .Connection = db
        End With

        dr = cmd.ExecuteReader
        While dr.Read
            txtEventName.Items.Add(dr("EventName").ToString)
        End While
        ' The blank entry comes after the sorted names, so an empty name can be picked again.
        txtEventName.Items.Add("")
        dr.Close()
        db.Close()
        txtEventName.Text = ""
    End Sub

    Private Function RecurrenceProcessor() As Boolean
        'First we will default to If not valid, then exit
        Dim bolValid As Boolean = True
        Dim dtFirstOne As DateTime

        'This is called to insert the object into the db and determine the current value of
        'the form
        Me.Cursor = Cursors.WaitCursor
        dtFirstOne = dtEventDate.Value
        If rdoOnce.Checked = True Then
            InsertNew(dtEventDate.Value)
            Me.Cursor = Cursors.Default
            Return True
        End If

        'Now if it is not a one time appt
        If dtEndDate.Value <= dtFirstOne Then
            ' The end date must be strictly after the start date and time. Returning False makes
            ' the caller keep the dialog open.
            MsgBox("End date must be greater than the Event date", MsgBoxStyle.Exclamation)
            ErrorProvider1.SetError(dtEndDate, "End date must be greater than the Event date")
            Me.Cursor = Cursors.Default
            Return False
        Else
            ErrorProvider1.SetError(dtEndDate, "")
        End If

        If rdoDaily.Checked = True Then
            Do While dtFirstOne < dtEndDate.Value
                InsertNew(dtFirstOne)
                dtFirstOne = dtFirstOne.AddDays(1)
            Loop
        ElseIf rdoWeekDays.Checked = True Then
            Do While dtFirstOne < dtEndDate.Value
                ' Weekends are stepped past without creating an appointment.
                If dtFirstOne.DayOfWeek = DayOfWeek.Sunday Or dtFirstOne.DayOfWeek = DayOfWeek.Saturday Then
                    'Do nothing, we wont add on weekends
                Else
                    InsertNew(dtFirstOne)
                End If
                dtFirstOne = dtFirstOne.AddDays(1)
            Loop
        ElseIf rdoMonthly.Checked = True Then
            Dim shtDay As Short
            Dim dtTemp As DateTime

            ' AddMonths clamps to the last day of a shorter month, so the original day is kept
            ' here and each date is moved back to it when possible. Starting on Jan 31 gives Jan
            ' 31, Feb 28 (or 29), Mar 31, Apr 30.
            shtDay = dtFirstOne.Day
            Do While dtFirstOne < dtEndDate.Value
                If shtDay = dtFirstOne.Day Then
                    InsertNew(dtFirstOne)
                ElseIf shtDay < dtFirstOne.Day Then
                    dtFirstOne = dtFirstOne.AddDays(shtDay - dtFirstOne.Day)
                    InsertNew(dtFirstOne)
                Else
                    ' After a February date, AddMonths lands on Mar 28 or 29, which March can
                    ' extend to the original day. Every other short month is already at its last
                    ' day.
                    If dtFirstOne.Month = 3 Then
                        'Needed this to catch a common bugt
                        dtFirstOne = dtFirstOne.AddDays(shtDay - dtFirstOne.Day)
                    Else
                        ' Day 0 of the next month is the last day of this month. The time of day
                        ' is then added back, because DateSerial returns midnight.
                        dtTemp = DateSerial(dtFirstOne.Year, dtFirstOne.Month + 1, 0)
                        dtTemp = dtTemp.AddHours(dtFirstOne.Hour)
                        dtTemp = dtTemp.AddMinutes(dtFirstOne.Minute)
                        dtTemp = dtTemp.AddSeconds(dtFirstOne.Second)
                        dtFirstOne = dtTemp
                    End If
                    InsertNew(dtFirstOne)
                End If
                dtFirstOne = dtFirstOne.AddMonths(1)
            Loop
        ElseIf rdoWeekly.Checked = True Then
            Dim dtFinal As DateTime
            ' The limit is midnight after the end date. Together with < below, an occurrence on
            ' the end date itself is included whatever its time, and none at that midnight.
            dtFinal = DateSerial(dtEndDate.Value.Year, dtEndDate.Value.Month, dtEndDate.Value.Day + 1)
            Do While dtFirstOne < dtFinal
                InsertNew(dtFirstOne)
                ' The step is 7 days times the number of weeks, so 2 weeks moves forward 14 days.
                dtFirstOne = dtFirstOne.AddDays(7 * CDbl(txtWeeks.Text))
            Loop
        End If

        Me.Cursor = Cursors.Default
        Return True

    End Function

    Private Function CalcRemindMinutes() As Short
        Dim shtDays As Short
        Dim shtHours As Short
        Dim shtMinutes As Short
        Dim shtTotal As Short

        If txtRemindDays.Text <> "" Then
            shtDays = CShort(txtRemindDays.Text)
        Else
            shtDays = 0
        End If
        If txtRemindHours.Text <> "" Then
            shtHours = CShort(txtRemindHours.Text)
        Else
            shtHours = 0
        End If
        If txtRemindMinutes.Text <> "" Then
            shtMinutes = CShort(txtRemindMinutes.Text)
        Else
            shtMinutes = 0
        End If

        ' The reminder offset is in minutes and must fit in a Short (up to 32767). For example, 2
        ' days 3 hours 5 minutes gives 2*1440 + 3*60 + 5 = 3065.
        shtTotal = shtDays * 1440 + shtHours * 60 + shtMinutes
        Return shtTotal
    End Function
    Private Sub LoadRemindMinutes(ByVal pTotalMinutes As Short)
        'This takes a number of minutes and puts it into the appropriate boxes
        Dim shtDays As Short
        Dim shtHours As Short

        ' This is the reverse of CalcRemindMinutes. 1565 minutes becomes 1 day, 2 hours and 5
        ' minutes.
        shtDays = pTotalMinutes \ 1440
        txtRemindDays.Text = CStr(shtDays)
        pTotalMinutes = pTotalMinutes Mod 1440
        shtHours = pTotalMinutes \ 60
        txtRemindHours.Text = CStr(shtHours)
        pTotalMinutes = pTotalMinutes Mod 60

        txtRemindMinutes.Text = CStr(pTotalMinutes)
    End Sub

    Private Sub dtEventDate_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim sSuffix As String = "th"

        Select Case dtEventDate.Value.Day
            Case 1, 21, 31
                sSuffix = "st"
            Case 2, 22
                sSuffix = "nd"
            Case 3, 23
                sSuffix = "rd"
        End Select
        lblWeeks.Text = "week(s) on " & GetDayOfWeek(dtEventDate.Value.DayOfWeek)
        rdoMonthly.Text = "Monthly on the (" & dtEventDate.Value.Day & sSuffix & ")"
    End Sub

    Private Sub rdoWeekly_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles rdoWeekly.CheckedChanged
        If rdoWeekly.Checked = True Then
            txtWeeks.Enabled = True
        Else
            txtWeeks.Enabled = False
        End If
    End Sub
End Class
