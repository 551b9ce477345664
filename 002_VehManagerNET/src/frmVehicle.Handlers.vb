Partial Public Class frmVehicle
    Inherits System.Windows.Forms.Form

#Region " Windows Form Designer generated code "

#End Region
#Region " Non-generated Form Code "

    'for list sorting

#Region " Task Manager Methods "

    Private Sub NewMgrLogic()
        Dim oThis As frmTaskChoose
        Dim oNextForm As frmManager
        Dim recManager As clsManager.typclsManager

        'no more than 5 in the unregistered version
        If bRegistered = False And currentVehicle.MgrCount >= 5 Then
            MsgBox("In the unregistered version of Vehicle Manager no more than 5 maintenance tasks can be tracked.", MsgBoxStyle.Information)
            Exit Sub
        End If
        oThis = New frmTaskChoose

        If oThis.ShowDialog = DialogResult.OK Then
            If UsingManager(oThis.TaskID, nCurrentVehId) = True Then
                'we'll allow it if the user says yes...
                If MsgBox("""" & GetTaskName(oThis.TaskID) & """ is already being tracked for this vehicle.  Are you sure you want to add this task again?", MsgBoxStyle.YesNo Or MsgBoxStyle.Question) <> MsgBoxResult.Yes Then
                    Exit Sub
                End If
            End If
            'ok, add the task
            'set up a new record to fill in on the new form
            recManager.vehID = nCurrentVehId
            ' -1 is the same no-id value the delete loops skip.
            recManager.mgrID = -1
            recManager.tskID = oThis.TaskID

            oNextForm = New frmManager(recManager)
            oNextForm.ShowDialog()

            ' The dialog result is not checked, so the list and statistics are reloaded even if
            ' frmManager was cancelled.
            Call LoadManager(nCurrentVehId, lstManager, bCreateMngColumns)
            LoadStatistics()
        End If
    End Sub


    Private Sub DeleteMntLogic()
        Dim oItem As ListViewItem
        Dim nMntId As Integer
        Dim oMnt As clsMaintenance
        Dim nVehID As Integer

        'check for a selected item
        If lstMaintenance.SelectedItems.Count <= 0 Then Exit Sub

        'confirm
        If MsgBox("Delete the selected record(s)?", MsgBoxStyle.OKCancel Or MsgBoxStyle.Question) = MsgBoxResult.Cancel Then Exit Sub

        Me.Cursor = Cursors.WaitCursor
        'delete the selected items
        nMntId = -1
        nVehID = -1
        ' Delete() acts on the stored record and leaves the ListViewItem alone, so SelectedItems
        ' does not change while this loop runs. The list is rebuilt only after the loop ends.
        For Each oItem In lstMaintenance.SelectedItems
            ' CType throws if the cell text is not a number. A row is skipped only when its id
            ' text is exactly -1.
            nMntId = CType(oItem.SubItems(1).Text, Integer)
            'ALWAYS get the current special
            nVehID = CType(oItem.SubItems(8).Text, Integer)

            ' confirm it
            If nMntId <> -1 Then
                oMnt = New clsMaintenance(nMntId)
                oMnt.Delete()
            End If
        Next oItem

        'udpate the actual_cost and actual_units fields
        Call LoadVehInfo()

        ' nVehID comes from the last selected row, not from nCurrentVehId. The early exit on an
        ' empty selection guarantees at least one pass, so the -1 default never reaches the
        ' loader.
        Call LoadMaintenance(nVehID, lstMaintenance, bCreateMntColumns)
        Call LoadManager(nCurrentVehId, lstManager, bCreateMngColumns)
        LoadStatistics()

        Me.Cursor = Cursors.Default
    End Sub


    Private Sub DeleteFuelLogic()
        Dim oItem As ListViewItem
        Dim nFuelId As Integer
        Dim oFuel As clsFuel
        Dim nVehID As Integer

        'check for a selected item
        If lstFuel.SelectedItems.Count <= 0 Then Exit Sub

        'confirm
        If MsgBox("Delete the selected record(s)?", MsgBoxStyle.OKCancel Or MsgBoxStyle.Question) = MsgBoxResult.Cancel Then Exit Sub

        Me.Cursor = Cursors.WaitCursor
        'delete the selected items
        nFuelId = -1
        nVehID = -1
        For Each oItem In lstFuel.SelectedItems
            nFuelId = CType(oItem.SubItems(1).Text, Integer)
            'ALWAYS get the current special
            nVehID = CType(oItem.SubItems(10).Text, Integer)

            ' confirm it
            If nFuelId <> -1 Then
                oFuel = New clsFuel(nFuelId)
                oFuel.Delete()
            End If
        Next oItem

        'udpate the actual_cost and actual_units fields
        Call LoadVehInfo()

        ' As in DeleteMntLogic, the reload uses column 10 of the last selected row. The count
        ' check above ensures that row exists.
        Call LoadFuel(nVehID, lstFuel, bCreateFuelColumns)
        LoadStatistics()
        Me.Cursor = Cursors.Default
    End Sub


    Private Sub DeleteMgrLogic()
        Dim oItem As ListViewItem
        Dim nMgrId As Integer
        Dim oMgr As clsManager
        Dim nVehID As Integer

        'check for a selected item
        If lstManager.SelectedItems.Count <= 0 Then Exit Sub

        'confirm
        If MsgBox("Delete the selected record(s)?", MsgBoxStyle.OKCancel Or MsgBoxStyle.Question) = MsgBoxResult.Cancel Then Exit Sub

        Me.Cursor = Cursors.WaitCursor
        'delete the selected items
        nMgrId = -1
        nVehID = -1
        For Each oItem In lstManager.SelectedItems
            nMgrId = CType(oItem.SubItems(1).Text, Integer)
            'ALWAYS get the current special
            nVehID = CType(oItem.SubItems(2).Text, Integer)

            ' confirm it
            If nMgrId <> -1 Then
                oMgr = New clsManager(nMgrId)
                oMgr.Delete()
            End If
        Next oItem

        ' The reload uses column 2 of the last selected row. Vehicle info is not reloaded here,
        ' unlike after maintenance or fuel deletes.
        Call LoadManager(nVehID, lstManager, bCreateMngColumns)
        LoadStatistics()
        Me.Cursor = Cursors.Default
    End Sub

#End Region

#Region " Event Handlers, Tagged Subs, and Control Toggles "


    Private Sub mnuClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        'just close this one
        Me.Close()
    End Sub


    Private Sub mnuNew_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuNew.Click
        'add a new item to the selected list
        NewMaintenanceLogic()
    End Sub


    Private Sub mnuEdit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuEdit.Click
        'edit the currently selected 
        EditMaintenanceLogic()
    End Sub


    Private Sub mnuFuelEdit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuFuelEdit.Click
        'edit the currently selected record
        EditFuelLogic()
    End Sub


    Private Sub mnuFuelNew_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuFuelNew.Click
        'add a new item to the selected list
        NewFuelLogic()
    End Sub


    Private Sub lstFuel_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles lstFuel.DoubleClick
        'edit the currently selected record
        EditFuelLogic()
    End Sub


    Private Sub mnuDeleteFuel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuDeleteFuel.Click
        DeleteFuelLogic()

    End Sub


    Private Sub mnuDeleteMnt_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuDeleteMnt.Click
        DeleteMntLogic()

    End Sub


    Private Sub frmVehicle_Closing(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles MyBase.Closing
        Dim dResp As MsgBoxResult
        Dim mbs As MsgBoxStyle

        'see if they want to save before closing
        If bChanges = True Then
            'if closing the app, don't bother asking if you want to close this one
            If Not bClosingApp Then
                mbs = MsgBoxStyle.YesNoCancel Or MsgBoxStyle.Question
            Else
                mbs = MsgBoxStyle.YesNo Or MsgBoxStyle.Question
            End If
            dResp = MsgBox("Save changes?", mbs, Me.currentVehicle.vehCommon)
            If dResp = MsgBoxResult.Yes Then
                If Not SaveLogic() Then
                    'cancel the closing
                    e.Cancel = True
                    ' Exiting before the Remove below keeps this vehicle in bagOpenVehicles while
                    ' the form stays open.
                    Exit Sub
                End If
            ElseIf dResp = MsgBoxResult.Cancel Then
                e.Cancel = True
                Exit Sub
            End If
        End If
        'remove it from the list of open objects
        bagOpenVehicles.Remove(nCurrentVehId)

        ' MdiParent is used without a null check, so this form must be an MDI child.
        If bagOpenVehicles.Count <= 0 Then
            'disable/re-enable the parent to give it "focus"
            Me.MdiParent.Enabled = False
            Me.MdiParent.Enabled = True
        End If

        'save the new width and height
        If Me.WindowState <> FormWindowState.Maximized Then
            Call progSettings.SaveSetting("VehStartup", "Width", CType(Me.Width, String))
            Call progSettings.SaveSetting("VehStartup", "Height", CType(Me.Height, String))
        End If

    End Sub


    Private Sub tbVehicle_ButtonClick(ByVal sender As Object, ByVal e As System.Windows.Forms.ToolBarButtonClickEventArgs) Handles tbVehicle.ButtonClick
        Dim oItem As Object
        Dim oEdit As frmVehicleEdit
        Dim oConvert As frmUnitConversion
        Dim oNewEvent As frmEvent
        Dim oPrint As frmPrinting
        Dim oResults As MsgBoxResult
        Dim mbs As MsgBoxStyle

        'depending upon the tag property do something
        oItem = e.Button.Tag

        Select Case oItem
            Case "NEW"
                'add a new item to the list as per the selected tab
                If tabVehicle.SelectedTab Is tpMaintenance Then
                    Call NewMaintenanceLogic()
                ElseIf tabVehicle.SelectedTab Is tpFuel Then
                    Call NewFuelLogic()
                ElseIf tabVehicle.SelectedTab Is tpTaskManager Then
                    Call NewMgrLogic()
                    Call LoadManager(nCurrentVehId, lstManager, bCreateMngColumns)
                    Call LoadStatistics()
                End If
            Case "DETAILS"
                Me.Cursor = Cursors.WaitCursor
                oEdit = New frmVehicleEdit(nCurrentVehId)
                oEdit.ShowDialog()
                'refresh the current vehicle (to get the image stream)
                currentVehicle = New clsVehicle(CType(nCurrentVehId, Short))

                'reload all the details
                Call LoadVehInfo()

                Me.Cursor = Cursors.Default
            Case "SAVE"
                Call SaveLogic()
            Case "DELETE"
                'delete the current item
                If tabVehicle.SelectedTab Is tpMaintenance Then
                    Call DeleteMntLogic()
                ElseIf tabVehicle.SelectedTab Is tpFuel Then
                    Call DeleteFuelLogic()
                ElseIf tabVehicle.SelectedTab Is tpTaskManager Then
                    Call DeleteMgrLogic()
                End If

            Case "UNDO"
                If tabVehicle.SelectedTab Is tpInsurance Then
                    ' Reloading from the stored record replaces the fields on the current page.
                    ' The other page keeps its edits.
                    LoadInsuranceInfo()
                ElseIf tabVehicle.SelectedTab Is tpWarranty Then
                    LoadWarrantyInfo()
                End If
            Case "CONVERT"
                'show the conversion form
                oConvert = New frmUnitConversion(nCurrentVehId)
                ' Any result other than Cancel reloads every list, the vehicle info and the
                ' statistics, since conversion can change values shown in each of them.
                If oConvert.ShowDialog() <> DialogResult.Cancel Then
                    'reload all items & the vehicle info
                    LoadMaintenance(nCurrentVehId, lstMaintenance, bCreateMntColumns)
                    LoadFuel(nCurrentVehId, lstFuel, bCreateFuelColumns)
                    Call LoadVehInfo()
                    Call LoadManager(nCurrentVehId, lstManager, bCreateMngColumns)
                    Call LoadStatistics()
                End If
            Case "NEWEVENT"
                'add a new event to this vehicle
                Me.Cursor = Cursors.WaitCursor
                oNewEvent = New frmEvent(currentVehicle.vehCommon)
                oNewEvent.ShowDialog()
                Me.Cursor = Cursors.Default
            Case "PRINT"
                'print the current listview if on the maintenance, fuel or manager screen
                Me.Cursor = Cursors.WaitCursor
                If tabVehicle.SelectedTab Is tpMaintenance Then
                    oPrint = New frmPrinting(currentVehicle, lstMaintenance, lstFuel, lstManager)
                    ' Index 0, 1 and 2 follow the order the three lists are passed to frmPrinting:
                    ' maintenance, fuel, manager.
                    oPrint.tabLists.SelectedIndex = 0
                    oPrint.ShowDialog()
                    oPrint.Dispose()
                    Me.Cursor = Cursors.Default
                    Exit Sub
                ElseIf tabVehicle.SelectedTab Is tpFuel Then
                    oPrint = New frmPrinting(currentVehicle, lstMaintenance, lstFuel, lstManager)
                    oPrint.tabLists.SelectedIndex = 1
                    oPrint.ShowDialog()
                    oPrint.Dispose()
                    Me.Cursor = Cursors.Default
                    Exit Sub
                ElseIf tabVehicle.SelectedTab Is tpTaskManager Then
                    oPrint = New frmPrinting(currentVehicle, lstMaintenance, lstFuel, lstManager)
                    oPrint.tabLists.SelectedIndex = 2
                    oPrint.ShowDialog()
                    oPrint.Dispose()
                    Me.Cursor = Cursors.Default
                    Exit Sub
                ElseIf tabVehicle.SelectedTab Is tpStatistics Then
                    Dim oStat As frmPrintPage

                    'print statistics
                    oStat = New frmPrintPage(currentVehicle)
                    oStat.rdoStatistics.Checked = True
                    oStat.ShowDialog()
                    oStat.Dispose()
                    Me.Cursor = Cursors.Default
                    Exit Sub
                End If

                Me.Cursor = Cursors.Default

                'save if there are any unsaved changes
                If bChanges = True Then
                    'if closing the app, don't bother asking if you want to close this one
                    If Not bClosingApp Then
                        mbs = MsgBoxStyle.YesNoCancel Or MsgBoxStyle.Question
                    Else
                        mbs = MsgBoxStyle.YesNo Or MsgBoxStyle.Question
                    End If
                    oResults = MsgBox("Save changes prior to printing?", mbs, Me.currentVehicle.vehCommon)
                    If oResults = MsgBoxResult.Yes Then
                        'save the info
                        If Not SaveLogic() Then
                            Exit Sub
                        End If
                    ElseIf oResults = MsgBoxResult.Cancel Then
                        Exit Sub
                    End If
                End If

                Me.Cursor = Cursors.WaitCursor


                'print the warranty or insurance info
                If tabVehicle.SelectedTab Is tpInsurance Then
                    Dim oIns As frmPrintPage

                    'print insurance
                    oIns = New frmPrintPage(currentVehicle)
                    oIns.rdoInsurance.Checked = True
                    oIns.ShowDialog()
                    oIns.Dispose()

                    Me.Cursor = Cursors.Default
                    Exit Sub
                ElseIf tabVehicle.SelectedTab Is tpWarranty Then
                    'print warranty info
                    Dim oWarr As frmPrintPage

                    oWarr = New frmPrintPage(currentVehicle)
                    oWarr.rdoWarranty.Checked = True
                    oWarr.ShowDialog()
                    oWarr.Dispose()

                    Me.Cursor = Cursors.Default
                    Exit Sub
                End If

                Me.Cursor = Cursors.Default
            Case "DELETEVEH"
                oResults = MsgBox("Delete this vehicle and all associated records?", MsgBoxStyle.YesNo Or MsgBoxStyle.Question)
                If oResults = MsgBoxResult.Yes Then
                    Me.Cursor = Cursors.WaitCursor
                    ' Me.Close raises frmVehicle_Closing. It may still ask to save pending
                    ' insurance or warranty edits, and it removes the vehicle from
                    ' bagOpenVehicles.
                    currentVehicle.Delete()
                    Me.Cursor = Cursors.Default

                    Me.Close()
                End If

        End Select

    End Sub

    ''' <summary>
    ''' Both pages are validated before either is saved, so a failure on one writes nothing.
    ''' bChanges stays True whenever False is returned.
    ''' </summary>
    Private Function SaveLogic() As Boolean
        'save the warranty/insurance info
        If Not ValidateWarrantyInfo() Then Return False
        If Not ValidateInsuranceInfo() Then Return False

        SaveWarrantyInfo()
        SaveInsuranceInfo()

        ' bChanges covers only the insurance and warranty controls that set it, which are the two
        ' pages this function writes.
        bChanges = False

        Return True
    End Function


    Private Sub DeleteLogic()
        Dim oResults As MsgBoxResult
        'delete
        oResults = MsgBox("Delete all records for """ & currentVehicle.vehCommon & """?", MsgBoxStyle.YesNo Or MsgBoxStyle.Question)
        If oResults = MsgBoxResult.Yes Then
            currentVehicle.Delete()
            Me.Close()

        End If


    End Sub


    Private Sub frmVehicle_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim sAppearance As String

        ' CInt throws if a stored size is not numeric, which would stop the window from opening.
        ' Size is applied here, after the form has been scaled to its font, so the saved size is
        ' not scaled again.
        Width = CInt(Main.progSettings.GetSetting("VehStartup", "Width", "664"))
        Height = CInt(Main.progSettings.GetSetting("VehStartup", "Height", "440"))

        'get the tab appearance & set it
        sAppearance = progSettings.GetSetting("Vehicle", "TabAppearance", "Normal")
        ' Any stored value other than Normal or Buttons falls through to FlatButtons.
        If sAppearance = "Normal" Then
            tabVehicle.Appearance = TabAppearance.Normal
        ElseIf sAppearance = "Buttons" Then
            tabVehicle.Appearance = TabAppearance.Buttons
        Else 'flatbuttons
            tabVehicle.Appearance = TabAppearance.FlatButtons
        End If

        GC.Collect()
    End Sub


    Private Sub tabVehicle_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles tabVehicle.KeyDown
        ' Ctrl+N and Delete act only on the maintenance and fuel tabs. The task manager tab uses
        ' the toolbar and menus instead.
        If e.Control = True Then
            Select Case e.KeyValue
                Case Keys.N 'control+N = new item
                    If tabVehicle.SelectedTab Is tpMaintenance Then
                        Call NewMaintenanceLogic()
                    ElseIf tabVehicle.SelectedTab Is tpFuel Then
                        Call NewFuelLogic()
                    End If
            End Select
        Else
            Select Case e.KeyValue
                Case Keys.Delete
                    'delete the current item
                    If tabVehicle.SelectedTab Is tpMaintenance Then
                        Call DeleteMntLogic()
                    ElseIf tabVehicle.SelectedTab Is tpFuel Then
                        Call DeleteFuelLogic()
                    End If
            End Select
        End If
    End Sub


    Private Sub tabVehicle_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles tabVehicle.SelectedIndexChanged
        'set the focus
        Try
            'set the toolbar
            'disable everyhting by default
            'NEW
            tbVehicle.Buttons(0).Enabled = False
            tbVehicle.Buttons(0).ToolTipText = ""
            'DELETE
            tbVehicle.Buttons(5).Enabled = False
            tbVehicle.Buttons(5).ToolTipText = ""
            'Undo
            tbVehicle.Buttons(8).Enabled = False
            tbVehicle.Buttons(8).ToolTipText = ""

            If tabVehicle.SelectedTab Is tpMaintenance Then
                'enable add, del
                tbVehicle.Buttons(0).Enabled = True
                tbVehicle.Buttons(0).ToolTipText = "New Maintenance Item"
                tbVehicle.Buttons(5).Enabled = True
                tbVehicle.Buttons(5).ToolTipText = "Delete Selected Maintenance Item(s)"
                lstMaintenance.Focus()


            ElseIf tabVehicle.SelectedTab Is tpFuel Then
                'enable add, del
                tbVehicle.Buttons(0).Enabled = True
                tbVehicle.Buttons(0).ToolTipText = "New Fuel Entry"
                tbVehicle.Buttons(5).Enabled = True
                tbVehicle.Buttons(5).ToolTipText = "Delete Selected Fuel Item(s)"
                lstFuel.Focus()


            ElseIf tabVehicle.SelectedTab Is tpInsurance Then
                'enable undo
                tbVehicle.Buttons(8).Enabled = True
                tbVehicle.Buttons(8).ToolTipText = "Undo Insurance Changes"
                txtInsPolicyNum.Focus()

            ElseIf tabVehicle.SelectedTab Is tpWarranty Then
                'enable undo
                tbVehicle.Buttons(8).Enabled = True
                tbVehicle.Buttons(8).ToolTipText = "Undo Warranty Changes"
                txtWarrBumpYr.Focus()

            ElseIf tabVehicle.SelectedTab Is tpTaskManager Then
                'enable add, del
                tbVehicle.Buttons(0).Enabled = True
                tbVehicle.Buttons(0).ToolTipText = "Manage New Task"
                tbVehicle.Buttons(5).Enabled = True
                tbVehicle.Buttons(5).ToolTipText = "Delete Selected Manager Item(s)"
                lstManager.Focus()
            End If


        Catch
            'ignore
        End Try
    End Sub


    ''' <summary>
    ''' The bLoading guard keeps programmatic filling of the fields from marking the form as
    ''' changed. The same rule applies to every handler below that sets bChanges.
    ''' </summary>
    Private Sub txtWarrBumpYr_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtWarrBumpYr.TextChanged
        If bLoading = False Then
            bChanges = True
        End If
    End Sub


    Private Sub txtWarrBumpDist_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtWarrBumpDist.TextChanged
        If bLoading = False Then
            bChanges = True
        End If
    End Sub


    Private Sub txtWarrEmisYr_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtWarrEmisYr.TextChanged
        If bLoading = False Then
            bChanges = True
        End If
    End Sub


    Private Sub txtWarrEmisDist_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtWarrEmisDist.TextChanged
        If bLoading = False Then
            bChanges = True
        End If
    End Sub


    Private Sub txtWarrDriveYr_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtWarrDriveYr.TextChanged
        If bLoading = False Then
            bChanges = True
        End If
    End Sub


    Private Sub txtWarrDriveDist_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtWarrDriveDist.TextChanged
        If bLoading = False Then
            bChanges = True
        End If
    End Sub


    Private Sub txtWarrMisc_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtWarrMisc.TextChanged
        If bLoading = False Then
            bChanges = True
        End If
    End Sub


    Private Sub txtInsPolicyNum_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtInsPolicyNum.TextChanged
        If bLoading = False Then
            bChanges = True
        End If
    End Sub


    Private Sub txtInsCompany_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtInsCompany.TextChanged
        If bLoading = False Then
            bChanges = True
        End If
    End Sub


    Private Sub txtInsNamed_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtInsNamed.TextChanged
        If bLoading = False Then
            bChanges = True
        End If
    End Sub


    Private Sub dtInsStartDate_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles dtInsStartDate.ValueChanged
        If bLoading = False Then
            bChanges = True
        End If
    End Sub


    Private Sub dtInsEndDate_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles dtInsEndDate.ValueChanged
        If bLoading = False Then
            bChanges = True
        End If
    End Sub


    Private Sub txtInsPayment_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtInsPayment.TextChanged
        If bLoading = False Then
            bChanges = True
        End If
    End Sub


    Private Sub cboInsPaymentCycle_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboInsPaymentCycle.SelectedIndexChanged
        If bLoading = False Then
            bChanges = True
        End If
    End Sub


    Private Sub txtInsAgent_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtInsAgent.TextChanged
        If bLoading = False Then
            bChanges = True
        End If
    End Sub


    Private Sub txtInsContactPhone_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtInsContactPhone.TextChanged
        If bLoading = False Then
            bChanges = True
        End If
    End Sub


    Private Sub txtInsContactAddress_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtInsContactAddress.TextChanged
        If bLoading = False Then
            bChanges = True
        End If
    End Sub


    Private Sub txtInsCoverage_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtInsCoverage.TextChanged
        If bLoading = False Then
            bChanges = True
        End If
    End Sub


#End Region

#Region " Control Loaders "

    Private Sub LoadImage()
        Dim oImg As Image
        Dim oObj As Image.GetThumbnailImageAbort

        'load the image if it exists
        If Not IsNothing(currentVehicle.Image) Then
            oImg = System.Drawing.Image.FromStream(currentVehicle.Image)
            If Not picThumb.Image Is Nothing Then picThumb.Image.Dispose()
            picThumb.Image = oImg.GetThumbnailImage(picThumb.Width, picThumb.Height, oObj, IntPtr.Zero)
            oImg.Dispose()

        End If


    End Sub


#End Region

#Region " List Selected Changed Sub "


    Private Sub lstMaintenance_ColumnClick(ByVal sender As Object, ByVal e As System.Windows.Forms.ColumnClickEventArgs) Handles lstMaintenance.ColumnClick
        Me.Cursor = Cursors.WaitCursor
        Dim oSorter As New SorterClass(e.Column)

        ' The index-to-type cases must follow the column order of the loaded list. Column 1 holds
        ' the record id, so it sorts as Int16. Unlisted columns sort as text.
        Select Case e.Column
            Case 0
                oSorter.sColType = "System.DateTime"
            Case 1
                oSorter.sColType = "System.Int16"
            Case 4
                oSorter.sColType = "System.Decimal"
            Case 5
                oSorter.sColType = "System.Currency"
            Case 2, 3, 6, 7
                oSorter.sColType = "System.String"
            Case Else
                oSorter.sColType = "System.String"
        End Select

        'check to see if the user is sorting the same column as before
        If nMntLastSorted = e.Column Then
            'user clicked the same thing again, toggle asc/desc
            If sMntLastSortedDir = "ASC" Then
                oSorter.sSortDir = "DESC"
            Else
                oSorter.sSortDir = "ASC"
            End If
        Else
            'different clicks
            oSorter.sSortDir = "ASC"
        End If

        ' The column and direction are kept so a second click on the same column reverses it.
        ' Clicking column 4 twice gives ASC then DESC, and moving to column 2 starts again at ASC.
        ' Before any click the stored column is 0 and the direction is DESC, so the first click
        ' on column 0 sorts ASC.
        sMntLastSortedDir = oSorter.sSortDir
        nMntLastSorted = e.Column

        ' Setting ListViewItemSorter sorts the list at once. Clearing it straight after keeps that
        ' order but stops the ListView from sorting on its own, so items added later are not put
        ' in sorted order.
        lstMaintenance.ListViewItemSorter = oSorter
        lstMaintenance.ListViewItemSorter = Nothing

        Me.Cursor = Cursors.Default
    End Sub


    Private Sub lstFuel_ColumnClick(ByVal sender As Object, ByVal e As System.Windows.Forms.ColumnClickEventArgs) Handles lstFuel.ColumnClick
        Me.Cursor = Cursors.WaitCursor
        Dim oSorter As New SorterClass(e.Column)

        Select Case e.Column
            Case 0
                oSorter.sColType = "System.DateTime"
            ' Columns 1 and 10 hold the record and vehicle ids, and 5 the octane, so they sort as
            ' Int16 here.
            Case 1, 5, 10
                oSorter.sColType = "System.Int16"
            Case 2, 6, 7, 8
                oSorter.sColType = "System.Decimal"
            Case 3, 4
                oSorter.sColType = "System.Currency"
            Case 9
                oSorter.sColType = "System.String"
            Case Else
                oSorter.sColType = "System.String"
        End Select

        'check to see if the user is sorting the same column as before
        If nFuelLastSorted = e.Column Then
            'user clicked the same thing again, toggle asc/desc
            If sFuelLastSortedDir = "ASC" Then
                oSorter.sSortDir = "DESC"
            Else
                oSorter.sSortDir = "ASC"
            End If
        Else
            'different clicks
            oSorter.sSortDir = "ASC"
        End If

        sFuelLastSortedDir = oSorter.sSortDir
        nFuelLastSorted = e.Column

        lstFuel.ListViewItemSorter = oSorter
        lstFuel.ListViewItemSorter = Nothing

        Me.Cursor = Cursors.Default
    End Sub


    Private Sub lstManager_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles lstManager.DoubleClick
        EditMgrLogic()
    End Sub

#End Region

#Region " Properties "
    ''' <summary>
    ''' The id is returned boxed as Object, so callers must convert it back to Integer.
    ''' </summary>
    Public ReadOnly Property vehID() As Object
        Get
            vehID = nCurrentVehId
        End Get
    End Property

#End Region

    Private Sub mnuMngEdit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuMngEdit.Click
        EditMgrLogic()
    End Sub

    Private Sub mnuMngDelete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuMngDelete.Click
        DeleteMgrLogic()
    End Sub

    Private Sub mnuMngNew_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuMngNew.Click
        NewMgrLogic()
    End Sub

    Private Sub lstManager_ColumnClick(ByVal sender As Object, ByVal e As System.Windows.Forms.ColumnClickEventArgs) Handles lstManager.ColumnClick
        Me.Cursor = Cursors.WaitCursor
        Dim oSorter As New SorterClass(e.Column)

        Select Case e.Column
            Case 5, 7
                oSorter.sColType = "System.DateTime"
            ' Columns 1 and 2 hold the record and vehicle ids, so they sort as Int16 here.
            Case 1, 2
                oSorter.sColType = "System.Int16"
            Case 6, 8
                oSorter.sColType = "System.Decimal"
            Case 0, 3, 4
                oSorter.sColType = "System.String"
            Case Else
                oSorter.sColType = "System.String"
        End Select

        'check to see if the user is sorting the same column as before
        If nMgrLastSorted = e.Column Then
            'user clicked the same thing again, toggle asc/desc
            If sMgrLastSortedDir = "ASC" Then
                oSorter.sSortDir = "DESC"
            Else
                oSorter.sSortDir = "ASC"
            End If
        Else
            'different clicks
            oSorter.sSortDir = "ASC"
        End If

        sMgrLastSortedDir = oSorter.sSortDir
        nMgrLastSorted = e.Column

        lstManager.ListViewItemSorter = oSorter
        lstManager.ListViewItemSorter = Nothing

        Me.Cursor = Cursors.Default

    End Sub

#End Region

End Class
