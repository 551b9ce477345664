' Shows one vehicle maintenance record in a form, either as a new record or as an existing record
' being edited. The vehicle-ID constructor starts new mode with currentMntID at -1, while the
' clsMaintenance constructor copies the record into the controls through LoadMnt. Save, Undo and
' Close choose SaveNewLogic or SaveLogic by testing currentMntID against -1, and each save runs
' ValidateMnt first. bLoading stops the change handlers from marking edits while values are set in
' code, and bChanges decides whether closing asks to save. bSaveError keeps the form open after a
' failed save, and callers read ChangesSaved, Deleted and MntID once the form has closed.
Imports System.ComponentModel

Public Class frmMaintenance
	Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' -1 marks a record not yet stored; SaveNewLogic replaces it with the new record's ID, so any
    ''' later save in the same form goes through SaveLogic.
    ''' </summary>
    Private currentMntID As Integer
  Private currentVehID As Integer
    Private currentMnt As clsMaintenance
    ''' <summary>
    ''' Set by ValidateMnt and by the save Catch blocks; the SAVE button and the Closing handler
    ''' read it to decide whether the form may close.
    ''' </summary>
    Private bSaveError As Boolean = False
    Private bChangesSaved As Boolean = False
    Private bDeleted As Boolean = False
    ''' <summary>
    ''' Starts True so that change events raised while the controls are being set up do not mark the
    ''' form as edited.
    ''' </summary>
    Private bLoading As Boolean = True
    Private bChanges As Boolean = False
    Private currentVehicle As clsVehicle

    Public Sub New(ByVal pVehID As Integer)
    MyBase.New()

    InitializeComponent()

    currentVehID = pVehID

    currentMntID = -1
    Me.Text = "Maintenance [New]"
    tbMnt.Buttons(2).Enabled = False
        tbMnt.Buttons(4).Enabled = False
    ' New mode loads no record, so change tracking is switched on straight after the controls are
    ' built.
    bLoading = False
  End Sub

    Public Sub New(ByVal pMnt As clsMaintenance)
        MyBase.New()

        InitializeComponent()

        bLoading = True

        currentMnt = pMnt
        currentVehID = currentMnt.vehID
        currentMntID = currentMnt.mntID
        Me.Text = "Maintenance [Edit]"
        ' LoadMnt clears bChanges at the end, so an edit form opens with no pending changes.
        LoadMnt()
        bLoading = False
    End Sub

    Private Sub LoadMnt()
    bLoading = True

    dtMntDate.Value = currentMnt.mntDate
    cboMntMaintenance.Text = GetTaskName(currentMnt.tskID)
    cboMntDoneBy.Text = currentMnt.mntDoneBy
    txtMntOdometer.Text = FormatNumber(currentMnt.mntOdometer, 2)
    txtMntCost.Text = Format(currentMnt.mntCost, "Currency")
    txtMntMisc.Text = currentMnt.mntMisc
    chkMntWarrantyWork.Checked = currentMnt.mntWarrantyWork

    bLoading = False
    ' Cleared after the controls are filled, so Undo and the initial load both leave nothing to
    ' prompt about on close.
    bChanges = False
  End Sub

  Private Sub LoadVehInfo()
    ' currentVehicle is also read by SaveNewLogic for MgrCount, so this must run first; the Load
    ' event does that.
    currentVehicle = New clsVehicle(currentVehID)
    lblVehCommon.Text = currentVehicle.vehCommon & " (" & currentVehicle.vehYear & " " & currentVehicle.vehMake & " " & currentVehicle.vehModel & ")"
        lblVehOdometer.Text = "Odometer: " & FormatNumber(currentVehicle.CurrentOdometer, 2)

  End Sub

  Private Sub SaveLogic()
    If ValidateMnt() = False Then
      Exit Sub
    End If

    Try
      currentMnt.mntDate = dtMntDate.Value
            ' An unknown task name creates a clsTask with that name and an empty description; the
            ' name is then looked up again instead of reading an ID from tsk.
            If GetTaskID(cboMntMaintenance.Text) = -1 Then
                Dim tsk As clsTask
                Dim typTsk As clsTask.typclsTask
                typTsk.tskName = cboMntMaintenance.Text
                typTsk.tskDesc = ""
                tsk = New clsTask(typTsk)

            End If
            currentMnt.tskID = GetTaskID(cboMntMaintenance.Text)
            currentMnt.mntDoneBy = cboMntDoneBy.Text
            ' Text is assigned straight to the properties and converted implicitly; ValidateMnt
            ' has already checked that cost and odometer are numeric.
            currentMnt.mntOdometer = txtMntOdometer.Text
            currentMnt.mntCost = txtMntCost.Text
            currentMnt.mntMisc = txtMntMisc.Text
            currentMnt.mntWarrantyWork = chkMntWarrantyWork.Checked

            ' Reached only when every assignment succeeded, so a conversion error leaves
            ' ChangesSaved unchanged.
            bChangesSaved = True
    Catch
      MsgBox(Err.Number & ": " & Err.Description, MsgBoxStyle.Critical)
      bSaveError = True
    End Try

    ' Clearing bChanges only on success means a failed save still triggers the save prompt when
    ' the form closes.
    If bSaveError = False Then bChanges = False
  End Sub

  Private Sub SaveNewLogic()
    If ValidateMnt() = False Then
      Exit Sub
    End If

    Try
            Dim typMnt As clsMaintenance.typclsMaintenance

            typMnt.mntDate = dtMntDate.Value
            If GetTaskID(cboMntMaintenance.Text) = -1 Then
                Dim tsk As clsTask
                Dim typTsk As clsTask.typclsTask
                typTsk.tskName = cboMntMaintenance.Text
                typTsk.tskDesc = ""
                tsk = New clsTask(typTsk)

            End If
            typMnt.tskID = GetTaskID(cboMntMaintenance.Text)
            typMnt.mntDoneBy = cboMntDoneBy.Text
            typMnt.mntOdometer = txtMntOdometer.Text
            typMnt.mntCost = txtMntCost.Text
            typMnt.mntMisc = txtMntMisc.Text
            typMnt.vehID = currentVehID
            typMnt.mntWarrantyWork = chkMntWarrantyWork.Checked


      currentMnt = New clsMaintenance(typMnt)
      ' Switches the form into edit mode, so later saves update this record instead of creating a
      ' second one.
      currentMntID = currentMnt.mntID


            bChangesSaved = True
    Catch
      MsgBox(Err.Number & ": " & Err.Description, MsgBoxStyle.Critical)
      bSaveError = True
    End Try

    ' The tracking offer appears only after a successful save and only when UsingManager reports
    ' no manager for this task and vehicle.
    If bSaveError = False And UsingManager(GetTaskID(cboMntMaintenance.Text), currentVehID) = False Then
      ' Skipped when Main.bRegistered is False and the vehicle already has five or more managers;
      ' for example, MgrCount 4 still shows the prompt and MgrCount 5 does not.
      If Not (Main.bRegistered = False And currentVehicle.MgrCount >= 5) Then
        Dim RsltTrackMaintenance As MsgBoxResult = MsgBox("Would you like to track this maintenance using the Task Manager?", MsgBoxStyle.YesNo + MsgBoxStyle.Question)

        If RsltTrackMaintenance = MsgBoxResult.Yes Then
                Dim typMgr As clsManager.typclsManager
                typMgr.tskID = GetTaskID(cboMntMaintenance.Text)
                typMgr.vehID = currentVehID
                ' mgrID -1 hands frmManager a manager that has not been stored yet.
                typMgr.mgrID = -1
                Dim frmMgr As New frmManager(typMgr)
                frmMgr.ShowDialog()
        End If
      End If
    End If

    If bSaveError = False Then bChanges = False
  End Sub

  ''' <summary>
  ''' Checks every required field before reporting, so one message box lists all problems; for
  ''' example, an empty cost and an odometer of "abc" give two lines. It also sets or clears the
  ''' ErrorProvider mark on each control. Date, misc and warranty fields are not checked.
  ''' </summary>
  Private Function ValidateMnt() As Boolean
    Dim sError As String = ""

    If cboMntMaintenance.Text = "" Then
      sError += "Maintenance type is required." & vbCrLf
      errProv.SetError(cboMntMaintenance, "Maintenance type is required.")
    Else
      errProv.SetError(cboMntMaintenance, "")
    End If

    If cboMntDoneBy.Text = "" Then
      sError += "Done By is required." & vbCrLf
      errProv.SetError(cboMntDoneBy, "Done By is required.")
    Else
      errProv.SetError(cboMntDoneBy, "")
    End If

    If txtMntCost.Text = "" Then
      sError += "Cost is required." & vbCrLf
      errProv.SetError(txtMntCost, "Cost is required.")
    ElseIf IsNumeric(txtMntCost.Text) = False Then
      sError += "Cost must be a valid number." & vbCrLf
      errProv.SetError(txtMntCost, "Cost must be a valid number.")
    Else
      errProv.SetError(txtMntCost, "")
    End If

    If txtMntOdometer.Text = "" Then
      sError += "Odometer is required." & vbCrLf
      errProv.SetError(txtMntOdometer, "Odometer is required.")
    ElseIf IsNumeric(txtMntOdometer.Text) = False Then
      sError += "Odometer must be a valid number." & vbCrLf
      errProv.SetError(txtMntOdometer, "Odometer must be a valid number.")
    Else
      errProv.SetError(txtMntOdometer, "")
    End If

    If sError <> "" Then
      MsgBox(sError, MsgBoxStyle.Exclamation)
      bSaveError = True
      ' Assigning the function name sets the return value to False before Exit Function.
      ValidateMnt = False
      Exit Function
    End If

    bSaveError = False
    Return True
  End Function

  ''' <summary>
  ''' ChangesSaved, Deleted and MntID are meant to be read by the caller after the dialog closes.
  ''' </summary>
  Public ReadOnly Property ChangesSaved() As Boolean
    Get
      Return bChangesSaved
    End Get
  End Property

  Public ReadOnly Property Deleted() As Boolean
    Get
      Return bDeleted
    End Get
  End Property

  Public ReadOnly Property MntID() As Integer
    Get
      Return currentMntID
    End Get
  End Property

  ''' <summary>
  ''' Runs after the constructors, so the vehicle label and both combo lists are filled after
  ''' LoadMnt has already set the edit-mode text.
  ''' </summary>
  Private Sub frmMaintenance_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
    LoadVehInfo()
    LoadMaintenanceTypes(cboMntMaintenance)
    LoadMaintenanceWorkers(cboMntDoneBy)
  End Sub

  Private Sub tbMnt_ButtonClick(ByVal sender As Object, ByVal e As System.Windows.Forms.ToolBarButtonClickEventArgs) Handles tbMnt.ButtonClick
    Dim RsltDeleteMaintenance As MsgBoxResult

    Select Case e.Button.Tag
      Case "SAVE"
        dtMntDate.Focus()
        If currentMntID = -1 Then
          SaveNewLogic()
        Else
          SaveLogic()
        End If
        ' After a successful save bChanges is False, so the close that follows does not ask to
        ' save again.
        If bSaveError = False Then
          Me.Close()
        End If
      Case "UNDO"
        ' Undo restores the stored values from currentMnt; a new record has nothing to restore, so
        ' the request is ignored.
        If currentMntID <> -1 Then
          LoadMnt()
        End If
      Case "DELETE"
        If currentMntID <> -1 Then
          RsltDeleteMaintenance = MsgBox("Delete this maintenance item?", MsgBoxStyle.OKCancel + MsgBoxStyle.Question)

          ' Any answer other than Cancel deletes. bDeleted then stops the Closing handler from
          ' offering to save.
          If RsltDeleteMaintenance <> MsgBoxResult.Cancel Then
            currentMnt.Delete()
            bDeleted = True
            bChangesSaved = False
            Me.Close()
          End If
        End If
      Case "CANCEL"
        ' Dropping the change flag lets Close discard edits without the save prompt.
        bChanges = False
        Me.Close()
    End Select
  End Sub

  ''' <summary>
  ''' Every control's change handler follows this pattern, marking edits only when bLoading is
  ''' False.
  ''' </summary>
  Private Sub dtMntDate_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles dtMntDate.ValueChanged
    If bLoading = False Then bChanges = True
  End Sub

  Private Sub cboMntMaintenance_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboMntMaintenance.TextChanged
    If bLoading = False Then bChanges = True
  End Sub

  Private Sub cboMntDoneBy_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboMntDoneBy.TextChanged
    If bLoading = False Then bChanges = True
  End Sub


  Private Sub txtMntCost_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtMntCost.TextChanged
    If bLoading = False Then bChanges = True
  End Sub

  Private Sub txtMntOdometer_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtMntOdometer.TextChanged
    If bLoading = False Then bChanges = True
  End Sub

  Private Sub chkMntWarrantyWork_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkMntWarrantyWork.CheckedChanged
    If bLoading = False Then bChanges = True
  End Sub

  Private Sub txtMntMisc_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtMntMisc.TextChanged
    If bLoading = False Then bChanges = True
  End Sub

  ''' <summary>
  ''' Yes saves in the current mode and cancels the close if the save failed, Cancel keeps the form
  ''' open, and No closes without saving.
  ''' </summary>
  Private Sub frmMaintenance_Closing(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles MyBase.Closing
    Dim RsltClosing As MsgBoxResult

    If bChanges = True And bDeleted = False Then
      RsltClosing = MsgBox("Save changes?", MsgBoxStyle.YesNoCancel + MsgBoxStyle.Question)
      If RsltClosing = MsgBoxResult.Yes Then
        If currentMntID = -1 Then
          SaveNewLogic()
        Else
          SaveLogic()
        End If
        If bSaveError = True Then
          e.Cancel = True
        End If
      ElseIf RsltClosing = MsgBoxResult.Cancel Then
        e.Cancel = True
      End If
    End If
  End Sub

  ''' <summary>
  ''' The menu is shown only for non-empty numeric input, and both labels show the current value
  ''' converted each way. Singular unit words are used when the value equals 1, though the kilometre
  ''' result stays plural.
  ''' </summary>
  Private Sub btnConvert_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnConvert.Click
    Dim btnPoint As New Point(0, 0)

    If txtMntOdometer.Text <> "" Then
      If IsNumeric(txtMntOdometer.Text) = True Then
        If CType(txtMntOdometer.Text, Double) <> 1 Then
          mnuConvert.MenuItems(0).Text = txtMntOdometer.Text & " Kilometers -> " & Km2Mi(CType(txtMntOdometer.Text, Double)) & " Miles"
          mnuConvert.MenuItems(1).Text = txtMntOdometer.Text & " Miles -> " & Mi2Km(CType(txtMntOdometer.Text, Double)) & " Kilometers"
        Else
          mnuConvert.MenuItems(0).Text = txtMntOdometer.Text & " Kilometer -> " & Km2Mi(CType(txtMntOdometer.Text, Double)) & " Mile"
          mnuConvert.MenuItems(1).Text = txtMntOdometer.Text & " Mile -> " & Mi2Km(CType(txtMntOdometer.Text, Double)) & " Kilometers"
        End If
        mnuConvert.Show(btnConvert, btnPoint)
      End If
    End If
  End Sub

  Private Sub mnuMI2KM_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuMI2KM.Click
    ' Replacing the text fires txtMntOdometer_TextChanged, which marks the form as changed.
    txtMntOdometer.Text = Mi2Km(CType(txtMntOdometer.Text, Double))
  End Sub

  Private Sub mnuKM2MI_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuKM2MI.Click
    txtMntOdometer.Text = Km2Mi(CType(txtMntOdometer.Text, Double))
  End Sub

  Private Sub btnEditTask_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnEditTask.Click
    Dim currentTaskName As String = cboMntMaintenance.Text
    ' Held as Object and compared with -1; a name with no stored task opens no editor.
    Dim currentTaskID As Object = GetTaskID(cboMntMaintenance.Text)

    If currentTaskID <> -1 Then
      Dim EditTaskDialog As New frmTaskEdit(currentTaskID)
      If EditTaskDialog.ShowDialog <> DialogResult.Cancel Then
        LoadMaintenanceTypes(cboMntMaintenance)
        ' The list is reloaded after the edit dialog closes, and the name typed before the dialog
        ' is put back into the combo box.
        cboMntMaintenance.Text = currentTaskName
      End If
    End If
  End Sub

End Class
