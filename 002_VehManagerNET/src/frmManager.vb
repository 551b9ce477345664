#Region " Class frmManager "
Public Class frmManager

    Public Sub New(ByVal ptypManager As clsManager.typclsManager)
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call

        'Store the typManager object as a copy of what is passed in
        typManager = ptypManager

        'Load the vehicle information into the labels at the top
        LoadVehInfo()

        ' The title carries the task name so that several manager dialogs can be told apart.
        Me.Text = "Manager [" & GetTaskName(typManager.tskID) & "]"
    End Sub

#Region " Public data types "

#End Region

#Region " Private data types "
    Private typManager As clsManager.typclsManager
    Private bChangesSaved As Boolean = False
    Private bDeleted As Boolean = False
#End Region

#Region " Private functions "
    ''' <summary>
    ''' Assigning the interval fields in LoadManagerInfo raises their change events, which
    ''' already call LoadTimes. The explicit LoadTimes afterwards still covers the case where an
    ''' assignment leaves the text unchanged and raises no event.
    ''' </summary>
    Private Sub frmManager_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        'Set the distance label's text
        lblDistanceLabel.Text = GetUnitOfMeasure(True)
        'Load the info for the manager
        LoadManagerInfo()
        'Load the next "-due" date and odometer readings
        LoadTimes()
    End Sub

    Private Sub LoadTimes()
        'Loads the different fields with corresponding estimated
        'dates and odometer readings
        Dim bIsNum As Boolean = True

        Dim mntID As Long = GetLatestMaintenance(typManager.tskID, typManager.vehID)
        ' With no maintenance on record there is no base date or odometer, so nothing is
        ' filled in. The next-due fields keep whatever they held before.
        If mntID = -1 Then
            Exit Sub
        End If

        Dim dtNextDate As Date

        Dim mntPerformed As New clsMaintenance(CType(mntID, Integer))

        With mntPerformed
            txtLastDate.Text = Format(.mntDate, "Short Date")
            txtLastOdometer.Text = FormatNumber(.mntOdometer)
        End With

        ' Clear the next-due fields first so that a blank or zero interval leaves them empty
        ' rather than stale.
        txtNextOdometer.Text = ""
        txtNextDate.Text = ""

        ' AndAlso keeps Cdb and CDbl away from blank or non-numeric text. A distance of 0 or
        ' less means distance is not tracked.
        If IsNumeric(txtMgrIntervalDist.Text) = bIsNum AndAlso CDbl(Cdb(txtMgrIntervalDist.Text)) > 0 Then
            'Calculate the next "odometer-based" task due reading
            txtNextOdometer.Text = FormatNumber(mntPerformed.mntOdometer + CDbl(txtMgrIntervalDist.Text))
        End If

        If IsNumeric(txtMgrIntervalTime.Text) = bIsNum AndAlso CDbl(Cdb(txtMgrIntervalTime.Text)) > 0 Then
            'Calculate the next "calendar" based task due date
            Select Case cboMgrTimeType.Text
                Case "Day(s)"
                    Try
                        ' Days and weeks accept fractions, so 1.5 weeks becomes AddDays(10.5).
                        ' A result beyond the Date range throws and lands in the Catch.
                        dtNextDate = mntPerformed.mntDate.AddDays(CDbl(txtMgrIntervalTime.Text))
                    Catch
                        MsgBox(txtMgrIntervalTime.Text & " is not a valid number of days.", MsgBoxStyle.Exclamation)
                        ' Setting the text raises TextChanged, which runs LoadTimes again with
                        ' an interval of 1 while this call is still in progress.
                        txtMgrIntervalTime.Text = 1
                    End Try
                Case "Week(s)"
                    Try
                        dtNextDate = mntPerformed.mntDate.AddDays(CDbl(txtMgrIntervalTime.Text) * 7)
                    Catch
                        MsgBox(txtMgrIntervalTime.Text & " is not a valid number of weeks.", MsgBoxStyle.Exclamation)
                        txtMgrIntervalTime.Text = 1
                    End Try
                Case "Month(s)"
                    Try
                        ' Months and years go through CInt, so fractions are rounded to a
                        ' whole number first: 2.5 rounds to 2 and 3.5 rounds to 4. AddMonths
                        ' clamps to the end of a shorter month, so the 31st plus one month can
                        ' land on the 30th or earlier.
                        dtNextDate = mntPerformed.mntDate.AddMonths(CInt(txtMgrIntervalTime.Text))
                    Catch
                        MsgBox(txtMgrIntervalTime.Text & " is not a valid number of months.", MsgBoxStyle.Exclamation)
                        txtMgrIntervalTime.Text = 1
                    End Try
                Case "Year(s)"
                    Try
                        dtNextDate = mntPerformed.mntDate.AddYears(CInt(txtMgrIntervalTime.Text))
                    Catch
                        MsgBox(txtMgrIntervalTime.Text & " is not a valid number of years.", MsgBoxStyle.Exclamation)
                        txtMgrIntervalTime.Text = 1
                    End Try
            End Select
            ' After a Catch the inner LoadTimes has filled the date, and dtNextDate is still unset.
            If dtNextDate <> Date.MinValue Then txtNextDate.Text = Format(dtNextDate, "Short Date")
        End If


    End Sub

    Private Sub LoadVehInfo()
        'This function loads the vehicle information to the labels

        'Grab the Vehicle information from the Database
        Dim VehInfo As New clsVehicle(CType(typManager.vehID, Short))
        'Set the labels to the appropriate values
        lblVehCommon.Text = VehInfo.vehCommon & _
                            " (" & _
                            CInt(VehInfo.vehYear) & " " & VehInfo.vehMake & _
                            " " & VehInfo.vehModel & _
                            ")"
        lblVehOdometer.Text = "Odometer: " & CStr(VehInfo.CurrentOdometer())
    End Sub

    Private Sub LoadManagerInfo()
        'Bad, stupid, ugly manager loading here
        'If we've already assigned this task to be managed for this vehicle
        If typManager.mgrID <> -1 Then
            With typManager
                'Fill the text fields with the data for the manager.
                txtMgrIntervalDist.Text = CStr(.mgrIntervalDist)
                txtMgrIntervalTime.Text = CStr(.mgrIntervalTime)
                cboMgrTimeType.Text = .mgrTimeType
            End With
        Else
            'Blank everything out
            txtMgrIntervalDist.Text = ""
            txtMgrIntervalTime.Text = ""
            ' New managers default to a monthly interval.
            cboMgrTimeType.Text = "Month(s)"
        End If
    End Sub

#End Region

#Region " Public functions "
    Private Sub tbMain_ButtonClick(ByVal sender As Object, ByVal e As System.Windows.Forms.ToolBarButtonClickEventArgs) Handles tbMain.ButtonClick
        'This sub handles all of the click events on the toolbar

        Dim cmangr As clsManager
        Select Case e.Button.Tag
            Case "SAVE"
                'Save and disappear
                'Validate fields
                If Not Validation() Then
                    Exit Sub
                End If

                'Save the entered manager information into the appropriate manager object

                'If this is an existing manager
                If typManager.mgrID <> -1 Then
                    'Use clsManagers to make an updateable object
                    cmangr = New clsManager(typManager.mgrID)
                    'Save the added data to the manager object
                    cmangr.mgrIntervalDist = CDbl(Cdb(txtMgrIntervalDist.Text))
                    cmangr.mgrIntervalTime = CDbl(Cdb(txtMgrIntervalTime.Text))
                    cmangr.mgrTimeType = cboMgrTimeType.Text
                Else
                    'this is a new manager for this vehicle
                    typManager.mgrIntervalDist = CDbl(Cdb(txtMgrIntervalDist.Text))
                    typManager.mgrIntervalTime = CDbl(Cdb(txtMgrIntervalTime.Text))
                    typManager.mgrTimeType = cboMgrTimeType.Text
                    cmangr = New clsManager(typManager)
                End If

                'Close the form, letting the user know that everything went ok
                Me.DialogResult = DialogResult.OK
                ' Callers read this through ChangesSaved after the dialog closes.
                bChangesSaved = True
                Me.Close()

            Case "UNDO"
                'Undo all changes
                LoadManagerInfo()

            Case "DELETE"
                'Delete this manager
                Dim mgrOldManager As clsManager
                Dim msgAnswer As MsgBoxResult

                msgAnswer = MsgBox("Stop tracking " & GetTaskName(typManager.tskID) & " for this vehicle?", MsgBoxStyle.Question Or MsgBoxStyle.YesNo)
                If msgAnswer = MsgBoxResult.No Then
                    Exit Sub
                Else
                    ' When nothing was saved yet there is nothing to delete. The form still
                    ' closes, and Deleted stays False.
                    If typManager.mgrID <> -1 Then

                        mgrOldManager = New clsManager(typManager.mgrID)
                        mgrOldManager.Delete()

                        bDeleted = True
                    End If
                    ' DialogResult is not set here, so a modal caller sees Cancel. It has to
                    ' check Deleted to tell a deletion apart from a cancel.
                    Me.Close()
                End If

            Case "CANCEL"
                'Close the form without saving any data
                Me.DialogResult = DialogResult.Cancel
                bChangesSaved = False
                Me.Close()
        End Select

    End Sub

    Public ReadOnly Property ChangesSaved() As Boolean
        Get
            'returns whether or not the changes have been saved
            Return bChangesSaved
        End Get
    End Property
    Public ReadOnly Property Deleted() As Boolean
        Get
            'returns whether or not the manager has been deleted
            Return bDeleted
        End Get
    End Property

    'Recalculate the next times
    Private Sub txtMgrIntervalDist_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtMgrIntervalDist.TextChanged
        LoadTimes()
    End Sub

    Private Sub txtMgrIntervalTime_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtMgrIntervalTime.TextChanged
        LoadTimes()
    End Sub

    Private Sub cboMgrTimeType_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboMgrTimeType.SelectedIndexChanged
        LoadTimes()
    End Sub
    Private Function Validation() As Boolean
        'Validate the entered data items

        'If txtMgrIntervalDist is filled out, make sure its numeric, otherwise show an error msg
        If txtMgrIntervalDist.Text <> "" And Not IsNumeric(txtMgrIntervalDist.Text) Then
            MsgBox("Interval distance must be a valid number.", MsgBoxStyle.Exclamation)
            Return False
        End If

        'If txtMgrIntervalTime is filled out, make sure its numeric, otherwise show an error msg
        If txtMgrIntervalTime.Text <> "" And Not IsNumeric(txtMgrIntervalTime.Text) Then
            MsgBox("Interval time must be a valid number.", MsgBoxStyle.Exclamation)
            Return False
        End If

        Return True
    End Function
#End Region

End Class
#End Region
