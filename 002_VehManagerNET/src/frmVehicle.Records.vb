Option Strict Off
Option Explicit On

Partial Public Class frmVehicle
	Inherits System.Windows.Forms.Form
	
	Public Sub LoadVehicleRecords(ByVal pVehID As Integer)
		
		'This sub is called to load ListView controls with maintenance, fuel, and reminder
		''items.
		
		nCurrentVehId = pVehID
		
		' A fresh vehicle object is created before any loading. LoadVehInfo and all the later
		' alert and save logic read their values from currentVehicle.
		currentVehicle = New clsVehicle(nCurrentVehId)
		
		LoadVehInfo()
		
		LoadMaintenance(pVehID, lstMaintenance, bCreateMntColumns)
		LoadFuel(pVehID, lstFuel, bCreateFuelColumns)
		LoadManager(pVehID, lstManager, bCreateMngColumns)
		LoadStatistics()
		
	End Sub
	
	Private Sub LoadVehInfo()
		
		'Display vital info about the car (commonly used input).
		
		Me.Text = currentVehicle.vehCommon
		lblVehCommon.Text = currentVehicle.vehCommon & " (" & currentVehicle.vehYear & " " & currentVehicle.vehMake & " " & currentVehicle.vehModel & ")"
		lblVehVIN.Text = "VIN: " & currentVehicle.vehVIN
		lblVehOdometer.Text = "Odometer: " & FormatNumber(currentVehicle.CurrentOdometer, 2)
		
		LoadImage()
		
	End Sub
	
	Private Sub LoadWarrantyInfo()
		
		'Load info about warranty.
		
		bLoading = True
		
		' A WarrantyID of -1 means no warranty record exists. SaveWarrantyInfo uses the same test
		' to choose between creating a record and updating one.
		If currentVehicle.WarrantyID = -1 Then
			'No warranty record has yet been created for this vehicle.
			txtWarrBumpYr.Text = ""
			txtWarrBumpDist.Text = ""
			txtWarrDriveYr.Text = ""
			txtWarrDriveDist.Text = ""
			txtWarrEmisYr.Text = ""
			txtWarrEmisDist.Text = ""
			txtWarrMisc.Text = ""
			bLoading = False
		Else
			'A warranty record does exist for this vehicle
			Dim objWarranty As New clsWarranty(currentVehicle.WarrantyID)
			txtWarrBumpYr.Text = objWarranty.warrBumpYr
			txtWarrBumpDist.Text = objWarranty.warrBumpDist
			txtWarrDriveYr.Text = objWarranty.warrDriveYr
			txtWarrDriveDist.Text = objWarranty.warrDriveDist
			txtWarrEmisYr.Text = objWarranty.warrEmisYr
			txtWarrEmisDist.Text = objWarranty.warrEmisDist
			txtWarrMisc.Text = objWarranty.warrMisc
			bLoading = False
		End If
		
	End Sub
	
	Private Sub SaveWarrantyInfo()
		
		'Check to be sure data validates correctly.
		
		If Not ValidateWarrantyInfo Then Exit Sub
		
		Dim objWarranty As clsWarranty
		
		'Check to see of a warranty record has already been created for this vehicle
		If currentVehicle.WarrantyID = -1 Then
			
			'No record has yet been created for this vehicle - create it now
			
			'Create link variable
			Dim tWarr As clsWarranty.typclsWarranty
			
			'Load data from form into link variable
			tWarr.warrBumpYr = Cdb(txtWarrBumpYr.Text)
			' Validation lets blank fields through, so Cdb can receive an empty string here.
			tWarr.warrBumpDist = Cdb(txtWarrBumpDist.Text)
			tWarr.warrDriveYr = Cdb(txtWarrDriveYr.Text)
			tWarr.warrDriveDist = Cdb(txtWarrDriveDist.Text)
			tWarr.warrEmisYr = Cdb(txtWarrEmisYr.Text)
			tWarr.warrEmisDist = Cdb(txtWarrEmisDist.Text)
			tWarr.warrMisc = txtWarrMisc.Text
			' The new record is linked to the vehicle through this ID.
			tWarr.vehID = nCurrentVehId
			
			'Create new record from this link variable
			objWarranty = New clsWarranty(tWarr)
			
		Else
			'This vehicle already had a warranty record - update it
			
			objWarranty = New clsWarranty(currentVehicle.WarrantyID)
			
			' The existing record is loaded by its ID and its properties are overwritten from the
			' form.
			With objWarranty
				.warrBumpYr = Cdb(txtWarrBumpYr.Text)
				.warrBumpDist = Cdb(txtWarrBumpDist.Text)
				.warrDriveYr = Cdb(txtWarrDriveYr.Text)
				.warrDriveDist = Cdb(txtWarrDriveDist.Text)
				.warrEmisYr = Cdb(txtWarrEmisYr.Text)
				.warrEmisDist = Cdb(txtWarrEmisDist.Text)
				.warrMisc = txtWarrMisc.Text
			End With
			
		End If
		
	End Sub
	
	Private Function ValidateWarrantyInfo() As Boolean
		
		'Check warranty data for errors before saving to database
		
		Dim sError As String = ""
		
		'Validate bumper to bumper year
		If Not txtWarrBumpYr.Text = "" And Not IsNumeric(txtWarrBumpYr.Text) Then
			sError = sError & "Bumper to Bumper time must be a valid number." & vbNewLine
			errProv.SetError(txtWarrBumpYr, "Bumper to Bumper time must be a valid number.")
		Else
			errProv.SetError(txtWarrBumpYr, "")
		End If
		
		'Validate bumper to bumper distance
		If Not txtWarrBumpDist.Text = "" And Not IsNumeric(txtWarrBumpDist.Text) Then
			sError = sError & "Bumper to Bumper distance must be a valid number." & vbNewLine
			errProv.SetError(txtWarrBumpDist, "Bumper to Bumper distance must be a valid number.")
		Else
			errProv.SetError(txtWarrBumpDist, "")
		End If
		
		'Validate emissions time
		If Not txtWarrEmisYr.Text = "" And Not IsNumeric(txtWarrEmisYr.Text) Then
			sError = sError & "Emissions time must be a valid number." & vbNewLine
			errProv.SetError(txtWarrEmisYr, "Emissions time must be a valid number.")
		Else
			errProv.SetError(txtWarrEmisYr, "")
		End If
		
		'Validate emissions distance
		If Not txtWarrEmisDist.Text = "" And Not IsNumeric(txtWarrEmisDist.Text) Then
			sError = sError & "Emissions distance must be a valid number." & vbNewLine
			errProv.SetError(txtWarrEmisDist, "Emissions distance must be a valid number.")
		Else
			errProv.SetError(txtWarrEmisDist, "")
		End If
		
		'Validate drive train time
		If Not txtWarrDriveYr.Text = "" And Not IsNumeric(txtWarrDriveYr.Text) Then
			sError = sError & "Drive train time must be a valid number." & vbNewLine
			errProv.SetError(txtWarrDriveYr, "Drive train time must be a valid number.")
		Else
			errProv.SetError(txtWarrDriveYr, "")
		End If
		
		'Validate drive train distance
		If Not txtWarrDriveDist.Text = "" And Not IsNumeric(txtWarrDriveDist.Text) Then
			sError = sError & "Drive train distance must be a valid number." & vbNewLine
			errProv.SetError(txtWarrDriveDist, "Drive train distance must be a valid number.")
		Else
			errProv.SetError(txtWarrDriveDist, "")
		End If
		
		
		'If no errors have occured data is valid to be saved.
		If Not sError = "" Then
			MsgBox(sError, MsgBoxStyle.Exclamation, "Warranty Validation")
			ValidateWarrantyInfo = False
			Exit Function
		End If
		
		ValidateWarrantyInfo = True
		
	End Function
	
	Private Sub LoadInsuranceInfo()
		
		'Load info about insurance.
		
		bLoading = True
		
		' When no insurance record exists, the two date pickers are not reset and keep whatever
		' values they already show.
		If currentVehicle.InsuranceID = -1 Then
			'No insurance info has been created for this vehicle yet
			txtInsAgent.Text = ""
			txtInsCompany.Text = ""
			txtInsContactAddress.Text = ""
			txtInsContactPhone.Text = ""
			txtInsNamed.Text = ""
			txtInsPayment.Text = ""
			cboInsPaymentCycle.Text = ""
			txtInsPolicyNum.Text = ""
			txtInsCoverage.Text = ""
			bLoading = False
		Else
			'Load info from this vehicle's insurance policy
			Dim objInsurance As New clsInsurance(currentVehicle.InsuranceID)
			txtInsAgent.Text = objInsurance.insAgent
			txtInsCompany.Text = objInsurance.insCompany
			txtInsContactAddress.Text = objInsurance.insContactAddress
			txtInsContactPhone.Text = objInsurance.insContactPhone
			dtInsEndDate.Value = objInsurance.insEndDate
			txtInsNamed.Text = objInsurance.insNamed
			' The payment is shown in currency format, and this same text is what Cdb reads back
			' when the record is saved.
			txtInsPayment.Text = FormatCurrency(objInsurance.insPayment)
			cboInsPaymentCycle.Text = objInsurance.insPaymentCycle
			txtInsPolicyNum.Text = objInsurance.insPolicyNum
			dtInsStartDate.Value = objInsurance.insStartDate
			txtInsCoverage.Text = Cdb(objInsurance.insCoverage)
			bLoading = False
		End If
		
	End Sub
	
	Private Sub SaveInsuranceInfo()
		
		'Check to see of data validates correctly.
		
		If Not ValidateInsuranceInfo Then Exit Sub
		
		Dim objInsurance As clsInsurance
		
		'Check to see of an insurance record has already been created for this vehicle
		If currentVehicle.InsuranceID = -1 Then
			'No record has yet been created for this vehicle - create it now
			
			'Create link variable
			Dim tIns As clsInsurance.typclsInsurance
			
			'Load data from form into link variable
			tIns.insAgent = txtInsAgent.Text
			tIns.insCompany = txtInsCompany.Text
			tIns.insContactAddress = txtInsContactAddress.Text
			tIns.insContactPhone = txtInsContactPhone.Text
			tIns.insEndDate = dtInsEndDate.Value
			tIns.insNamed = txtInsNamed.Text
			tIns.insPayment = Cdb(txtInsPayment.Text)
			tIns.insPaymentCycle = cboInsPaymentCycle.Text
			tIns.insPolicyNum = txtInsPolicyNum.Text
			tIns.insStartDate = dtInsStartDate.Value
			tIns.insCoverage = txtInsCoverage.Text
			' The new insurance record is linked to the vehicle through this ID.
			tIns.vehID = nCurrentVehId
			
			'Create new record from this link variable
			objInsurance = New clsInsurance(tIns)
			
		Else
			'This vehicle already had an insurance record - update it
			
			objInsurance = New clsInsurance(currentVehicle.InsuranceID)
			
			With objInsurance
				.insAgent = txtInsAgent.Text
				.insCompany = txtInsCompany.Text
				.insContactAddress = txtInsContactAddress.Text
				.insContactPhone = txtInsContactPhone.Text
				.insEndDate = dtInsEndDate.Value
				.insNamed = txtInsNamed.Text
				.insPayment = Cdb(txtInsPayment.Text)
				.insPaymentCycle = cboInsPaymentCycle.Text
				.insPolicyNum = txtInsPolicyNum.Text
				.insCoverage = txtInsCoverage.Text
				.insStartDate = dtInsStartDate.Value
			End With
		End If
		
	End Sub
	
	Private Function ValidateInsuranceInfo() As Boolean
		
		'Check insurance data for errors before saving to database
		
		Dim sError As String = ""
		
		'Validate insurance payment amount.
		If Not txtInsPayment.Text = "" And Not IsNumeric(txtInsPayment.Text) Then
			sError = sError & "Payment of " & txtInsPayment.Text & " is not a valid number."
			errProv.SetError(txtInsPayment, "Payment of " & txtInsPayment.Text & " is not a valid number.")
		Else
			errProv.SetError(txtInsPayment, "")
		End If
		
		'If no errors have occured data is valid to be saved.
		If Not sError = "" Then
			MsgBox(sError, MsgBoxStyle.Exclamation, "Insurance Validation")
			ValidateInsuranceInfo = False
			Exit Function
		End If
		
		ValidateInsuranceInfo = True
		
	End Function
	
	'Alternate Record Selection Code For Events
	
	Private Sub lstMaintenance_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles lstMaintenance.DoubleClick
		EditMaintenanceLogic()
	End Sub
	
	'Edit double-clicked maintenance record.
	Private Sub EditMaintenanceLogic()
		
		'Check to see if changes are saved to the Maintenance log.
		Const bTRUE As Boolean = True
		
		Dim got As System.Windows.Forms.ListViewItem
		Dim nID As Integer = -1
		Dim nVehID As Integer = -1
		
		' After the loop, got keeps the last selected item, and that row is the one rewritten
		' below. If nothing is selected, nID stays -1 and got is never used.
		For Each got In lstMaintenance.SelectedItems
			
			'Find the maintenance ID displayed in the second column of the selected item.
			nID = got.SubItems(1).Text
			'Find out the vehicle id in column 8.
			nVehID = got.SubItems(8).Text
			
		Next got
		
		'Be sure that an item WAS selected.
		'If no item is selected then nID will be equal to "-1"
		If nID <> -1 Then
			
			Dim objMaint As clsMaintenance
			
			Me.Cursor = Cursors.WaitCursor
			
			'Create new object to be edited.
			objMaint = New clsMaintenance(nID)
			
			'Create an instance of the form needed for editing the item and show it.
			Dim objEdit As New frmMaintenance(objMaint)
			objEdit.ShowDialog()
			Me.Cursor = Cursors.Default
			
			'Only reload vehicle info if a Maintenance ID has been deleted or updated.
			If objEdit.ChangesSaved = bTRUE Then
				
				'Update the row clicked.
				got.SubItems(0).Text = Format(objMaint.mntDate, "Short Date")
				got.SubItems(1).Text = objMaint.mntID
				got.SubItems(2).Text = GetTaskName(objMaint.tskID)
				got.SubItems(3).Text = objMaint.mntDoneBy
				got.SubItems(4).Text = objMaint.mntOdometer
				got.SubItems(5).Text = Format(objMaint.mntCost, "Currency")
				If objMaint.mntWarrantyWork = bTRUE Then
					got.SubItems(6).Text = "Yes"
				Else
					got.SubItems(6).Text = "No"
				End If
				got.SubItems(7).Text = objMaint.mntMisc
				got.SubItems(8).Text = objMaint.vehID
				
				'Update the top label on the form.
				LoadVehInfo()
				
				'Reload the Manager in case the records were updated.
				LoadManager(nVehID, lstManager, bCreateMngColumns)
				
				'Update stats tab
				LoadStatistics()
				
			ElseIf objEdit.Deleted = bTRUE Then
				
				'Load Vehicle Info.
				LoadVehInfo()
				
				'Reload record
				LoadMaintenance(objMaint.vehID, lstMaintenance, bCreateMntColumns)
				
				'Reload manager record(s)
				LoadManager(nVehID, lstManager, bCreateMngColumns)
				
				'Update stats tab
				LoadStatistics()
				
			End If
			
		End If
		
	End Sub
	
	'Edit double-clicked fuel record.
	Private Sub EditFuelLogic()
		
		'Check to see if changes are saved to the Fuel log.
		Const bTRUE As Boolean = True
		
		Dim nID As Integer = -1
		Dim got As System.Windows.Forms.ListViewItem
		Dim nVehID As Integer = -1
		
		For Each got In lstFuel.SelectedItems
			
			'Find the Fuel ID displayed in the second column of the selected item.
			nID = got.SubItems(1).Text
			'Find out the vehicle id in column 10.
			nVehID = got.SubItems(10).Text
			
		Next got
		
		'Be sure that an item WAS selected.
		'If no item is selected then nID will be equal to "-1"
		If nID <> -1 Then
			
			Me.Cursor = Cursors.WaitCursor
			
			'Create new object to be edited.
			Dim objFuel As New clsFuel(nID)
			
			'Create an instance of the form needed for editing the item and show it.
			Dim objEdit As New frmFuel(objFuel)
			objEdit.ShowDialog()
			Me.Cursor = Cursors.Default
			
			'Only reload vehicle info if a Fuel ID has been deleted or updated.
			If objEdit.ChangesSaved = bTRUE Then
				
				'Update the row clicked.
				got.SubItems(0).Text = Format(objFuel.fuelDate, "Short Date")
				got.SubItems(1).Text = objFuel.fuelID
				got.SubItems(2).Text = FormatNumber(objFuel.fuelVolume)
				got.SubItems(3).Text = FormatCurrency(objFuel.fuelCost)
				' This cell shows price per unit of fuel, for example 45.00 / 15 = 3.00.
				got.SubItems(4).Text = FormatCurrency(objFuel.fuelCost / objFuel.fuelVolume)
				got.SubItems(5).Text = objFuel.fuelOctane
				got.SubItems(6).Text = FormatNumber(objFuel.fuelOdometer)
				got.SubItems(7).Text = FormatNumber(objFuel.fuelTrip)
				' With "#.##", a whole result has no decimal point and a value below one has no
				' leading zero. For example, 300 / 10 shows as "30" and 5 / 10 shows as ".5".
				got.SubItems(8).Text = Format(objFuel.fuelTrip / objFuel.fuelVolume, "#.##")
				got.SubItems(9).Text = objFuel.fuelStation
				got.SubItems(10).Text = objFuel.vehID
				
				'Update the top label on the form.
				LoadVehInfo()
				
				'Update stats tab
				LoadStatistics()
				
			ElseIf objEdit.Deleted = bTRUE Then
				
				'Reload Vehicle Info.
				LoadVehInfo()
				
				'Refresh the listview control after a fuel record is deleted.
				LoadFuel(objFuel.vehID, lstFuel, bCreateFuelColumns)
				
				'Update stats tab
				LoadStatistics()
				
			End If
			
		End If
		
	End Sub
	
	'Edit double-clicked manager record.
	Private Sub EditMgrLogic()
		
		'Check to see if changes are saved to the Maintenance log.
		Const bTRUE As Boolean = True
		
		' The setting is stored as text and converted with CBool, so the default "FALSE" turns row
		' colouring off.
		Dim bColorRows As Boolean = CBool(progSettings.GetSetting("Manager", "ColorRow", "FALSE"))
		
		Dim nID As Integer = -1
		Dim got As System.Windows.Forms.ListViewItem
		Dim nVehID As Integer = -1
		Dim sNextColor As String = "NORMAL"
		
		For Each got In lstManager.SelectedItems
			
			'Find the manager ID displayed in the second column of the selected item.
			nID = got.SubItems(1).Text
			' Column 2 holds the vehicle ID, which is used to reload the list after a delete.
			nVehID = got.SubItems(2).Text
			
		Next got
		
		'Be sure that an item WAS selected.
		'If no item is selected then nID will be equal to "-1"
		If nID <> -1 Then
			
			Me.Cursor = Cursors.WaitCursor
			
			'Create new object to be edited.
			Dim objMgr As New clsManager(nID)
			Dim lnMntID As Long = GetLatestMaintenance(objMgr.tskID, objMgr.vehID)
			
			' The edit form receives a copy of the reminder's fields. After a save the record is
			' read again by its ID, because objMgr still holds the values from before the dialog.
			Dim objTemp As clsManager.typclsManager
			objTemp.mgrID = objMgr.mgrID
			objTemp.mgrIntervalDist = objMgr.mgrIntervalDist
			objTemp.mgrIntervalTime = objMgr.mgrIntervalTime
			objTemp.mgrTimeType = objMgr.mgrTimeType
			objTemp.tskID = objMgr.tskID
			objTemp.vehID = objMgr.vehID
			
			'Create an instance of the form needed for editing the item and show it.
			Dim objEdit As New frmManager(objTemp)
			objEdit.ShowDialog()
			Me.Cursor = Cursors.Default
			
			'Only reload vehicle info if a Maintenance ID has been deleted or updated.
			If objEdit.ChangesSaved = bTRUE Then
				
				objMgr = New clsManager(nID)
				
				'Update the row clicked.
				got.SubItems(0).Text = GetTaskName(objMgr.tskID)
				
				got.SubItems(1).Text = objMgr.mgrID
				got.SubItems(2).Text = objMgr.vehID
				
				If objMgr.mgrIntervalDist > 0 Then
					got.SubItems(3).Text = FormatNumber(objMgr.mgrIntervalDist)
				Else
					got.SubItems(3).Text = "N/A"
				End If
				
				If objMgr.mgrIntervalTime > 0 Then
					got.SubItems(4).Text = CStr(objMgr.mgrIntervalTime) & " " & objMgr.mgrTimeType
				Else
					got.SubItems(4).Text = "N/A"
				End If
				
				If objEdit.txtNextDate.Text <> "" Then
					got.SubItems(7).Text = Format(objEdit.txtNextDate.Text, "Short Date")
				Else
					got.SubItems(7).Text = ""
				End If
				
				If objEdit.txtNextOdometer.Text <> "" Then
					got.SubItems(8).Text = FormatNumber(objEdit.txtNextOdometer.Text)
				Else
					got.SubItems(8).Text = ""
				End If
				
				' A lnMntID other than -1 means a previous maintenance for this task exists. Then
				' the next date and odometer from the edit form decide the colour; otherwise the
				' intervals are counted from the purchase date.
				If lnMntID <> -1 Then
					
					'Code for maintenance alerts when using next date and odometer.
					
					'Color a row red if the maintenance is past do, color blue if maintenance is coming up
					If objEdit.txtNextDate.Text <> "" Then
						' Both warning settings are converted to Short, so a stored value above
						' 32767 throws an overflow here.
						Dim nDays As Short = CShort(progSettings.GetSetting("Manager", "DaysWarning", "7"))
						If CDate(objEdit.txtNextDate.Text) < Now Then
							sNextColor = "PAST"
						ElseIf CDate(objEdit.txtNextDate.Text) < Now.AddDays(nDays) Then
							sNextColor = "SOON"
						End If
					End If
					
					If objEdit.txtNextOdometer.Text <> "" Then
						Dim nDistance As Short = CShort(progSettings.GetSetting("Manager", "DistWarning", "500"))
						' The odometer test uses <=, so reaching the exact due reading counts as
						' PAST. The date test above uses a strict <, so a due date equal to Now is
						' not yet PAST.
						If CDbl(objEdit.txtNextOdometer.Text) <= currentVehicle.CurrentOdometer Then
							sNextColor = "PAST"
						ElseIf sNextColor <> "PAST" And CDbl(objEdit.txtNextOdometer.Text) <= currentVehicle.CurrentOdometer + nDistance Then
							sNextColor = "SOON"
						End If
					End If
					
				Else
					
					'Code for maintenance alerts when using intervals.
					
					Dim dtNextDate As Date
					
					'If the manager is configured to warn based on time it will color a row red as the maintenance comes due.
					'It will color the row blue if the maintenance is coming up.
					
					If Not objEdit.txtMgrIntervalTime.Text = "" AndAlso Not CDbl(objEdit.txtMgrIntervalTime.Text) = 0 Then
						' The interval is added to the purchase date in the chosen unit. For
						' example, 2 Week(s) adds 14 days, and Month(s) and Year(s) use whole
						' numbers through CInt. A unit other than the four listed leaves dtNextDate
						' at the minimum Date value, which is always earlier than Now, so the
						' row shows as PAST.
						Select Case objEdit.cboMgrTimeType.Text
							Case "Day(s)"
								dtNextDate = currentVehicle.vehPurchaseDate.AddDays(CDbl(objEdit.txtMgrIntervalTime.Text))
							Case "Week(s)"
								dtNextDate = currentVehicle.vehPurchaseDate.AddDays(CDbl(objEdit.txtMgrIntervalTime.Text) * 7)
							Case "Month(s)"
								dtNextDate = currentVehicle.vehPurchaseDate.AddMonths(CInt(objEdit.txtMgrIntervalTime.Text))
							Case "Year(s)"
								dtNextDate = currentVehicle.vehPurchaseDate.AddYears(CInt(objEdit.txtMgrIntervalTime.Text))
						End Select
						
						Dim nDays As Short = CShort(progSettings.GetSetting("Manager", "DaysWarning", "7"))
						If dtNextDate < Now Then
							sNextColor = "PAST"
						ElseIf dtNextDate < Now.AddDays(nDays) Then
							sNextColor = "SOON"
						Else
							' Unlike the date-based branch, this one sets NORMAL explicitly when
							' the due date is further away than the warning period.
							sNextColor = "NORMAL"
						End If
					End If
					
					'If manager is configured to warn based on distance it will color a row red
					'as the maintenance distance-wise comes due. It will color the row blue if the
					'maintenance is coming up.
					
					If Not objEdit.txtMgrIntervalDist.Text = "" And Not Cdb(objEdit.txtMgrIntervalDist.Text) = 0 Then
						Dim nDistance As Short = CShort(progSettings.GetSetting("Manager", "DistWarning", "500"))
						' Without a prior maintenance record, the interval distance is compared
						' with the whole odometer reading. For example, an interval of 5000 with
						' an odometer of 4600 and a warning of 500 gives SOON, because 5000 <=
						' 5100.
						If CDbl(objEdit.txtMgrIntervalDist.Text) <= currentVehicle.CurrentOdometer Then
							sNextColor = "PAST"
						ElseIf sNextColor <> "PAST" And CDbl(objEdit.txtMgrIntervalDist.Text) <= currentVehicle.CurrentOdometer + nDistance Then
							sNextColor = "SOON"
						End If
					End If
					
				End If
				
				' bColorRows controls only the back and fore colours, while the icon index is
				' always set. The final branch resets the colours whatever the setting is, so a
				' row that was PAST or SOON returns to the default look.
				If sNextColor = "PAST" Then
					If bColorRows = True Then
						got.BackColor = System.Drawing.Color.Red
						got.ForeColor = System.Drawing.Color.White
					End If
					got.ImageIndex = 0
				ElseIf sNextColor = "SOON" Then
					If bColorRows = True Then
						got.BackColor = System.Drawing.Color.Blue
						got.ForeColor = System.Drawing.Color.White
					End If
					got.ImageIndex = 1
				Else
					got.BackColor = Color.FromKnownColor(KnownColor.Window)
					got.ForeColor = Color.FromKnownColor(KnownColor.WindowText)
					got.ImageIndex = 2
				End If
				
			ElseIf objEdit.Deleted = bTRUE Then
				
				'Refresh the listview control after a manager record is deleted.
				LoadManager(nVehID, lstManager, bCreateMngColumns)
				
				'Update stats tab
				LoadStatistics()
				
			End If
			
		End If
		
	End Sub
	
	Private Sub NewMaintenanceLogic()
		
		'This sub handles adding new maintenance records.
		
		'Form return value.
		Const bTRUE As Boolean = True
		
		'Abort procedure if the user is running in an unregistered mode.
		If bRegistered = False And currentVehicle.MntCount >= 10 Then
			MsgBox("In the unregistered version of Vehicle Manager no more than 10 maintenance records may be entered.", MsgBoxStyle.Information)
			Exit Sub
		End If
		
		'Create new form object and load the Maintenance form.
		Me.Cursor = Cursors.WaitCursor
		' The form is opened with the vehicle ID rather than an existing record, which starts a
		' new entry for this vehicle.
		Dim objNew As New frmMaintenance(nCurrentVehId)
		objNew.ShowDialog()
		Me.Cursor = Cursors.Default
		
		'Determine whether or not to update the Maintenace and Manager list.
		If objNew.ChangesSaved = bTRUE Then
			LoadMaintenance(nCurrentVehId, lstMaintenance, bCreateMntColumns)
			LoadVehInfo()
			LoadManager(nCurrentVehId, lstManager, bCreateMngColumns)
			LoadStatistics()
		End If
		
	End Sub
	
	Private Sub NewFuelLogic()
		
		'This sub handles adding new fuel records.
		
		'Form return value.
		Const bTRUE As Boolean = True
		
		'Abort procedure if the user is running in an unregistered mode.
		If bRegistered = False And currentVehicle.FuelCount >= 10 Then
			MsgBox("In the unregistered version of Vehicle Manager no more than 10 fuel records may be entered.", MsgBoxStyle.Information)
			Exit Sub
		End If
		
		'Create new form object and load the Fuel form.
		Me.Cursor = Cursors.WaitCursor
		Dim objNew As New frmFuel(nCurrentVehId)
		objNew.ShowDialog()
		Me.Cursor = Cursors.Default
		
		'Determine whether or not to update the Fuel list.
		If objNew.ChangesSaved = bTRUE Then
			LoadFuel(nCurrentVehId, lstFuel, bCreateFuelColumns)
			LoadVehInfo()
			LoadStatistics()
		End If
		
	End Sub
	
End Class
