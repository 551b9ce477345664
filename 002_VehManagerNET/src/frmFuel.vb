''' <summary>
''' Edits one fuel purchase for a vehicle in a dialog, either as a new record (the vehicle-ID
''' constructor, with currentFuelID -1 as the marker) or as an existing clsFuel passed in. Change
''' handlers set bChanges unless bLoading is set, and they recompute the derived unit-cost and
''' fuel-economy boxes. For new records, the odometer also suggests a trip distance. Saving runs
''' ValidateFuel and then SaveNewLogic or SaveLogic, which share bSaveError so that both the Save
''' button and the closing prompt can keep the form open on failure. The ChangesSaved, Deleted and
''' FuelID properties report what happened once the form has closed.
''' </summary>
Public Class frmFuel
    Inherits System.Windows.Forms.Form

#Region " Windows Form Designer generated code "

    ''' <summary>
    ''' Opens a blank entry for the given vehicle; currentFuel stays Nothing until SaveNewLogic
    ''' builds one.
    ''' </summary>
    Public Sub New(ByVal pVehID As Integer)
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()
        Me.Text = "Fuel [New]"
        currentVehID = pVehID
        ' Every handler tests for -1 to choose between creating and updating; it stays -1 until
        ' SaveNewLogic stores the new record's ID.
        currentFuelID = -1

        'Disable Delete and Undo buttons if new entry
        tbFuel.Buttons(2).Enabled = False
        tbFuel.Buttons(4).Enabled = False

        'Add any initialization after the InitializeComponent() call

        bLoading = False


    End Sub

    Public Sub New(ByVal pFuel As clsFuel)
        MyBase.New()
        'This call is required by the Windows Form Designer.
        InitializeComponent()
        bLoading = True
        Me.Text = "Fuel [Edit]"
        currentFuel = pFuel
        ' Copying both IDs from the record sends the save, undo and delete paths down their
        ' existing-record branches.
        currentVehID = currentFuel.vehID
        currentFuelID = currentFuel.fuelID
        'Add any initialization after the InitializeComponent() call
        LoadFuel()

        bLoading = False

    End Sub

    Private currentFuelID As Integer
    Private currentVehID As Integer
    ''' <summary>
    ''' The record being edited, and the source LoadFuel reads from again on Undo.
    ''' </summary>
    Private currentFuel As clsFuel

    ''' <summary>
    ''' Set True when validation or the save fails, and reset to False only by a passing
    ''' ValidateFuel; the Save button and the closing handler both read it to decide whether the
    ''' form may close.
    ''' </summary>
    Private bSaveError As Boolean = False
    Private bChangesSaved As Boolean = False
    Private bDeleted As Boolean = False
    ''' <summary>
    ''' Starts True so that change events raised while InitializeComponent builds the controls (it
    ''' runs after field initializers) do not set bChanges; each constructor clears it once set-up
    ''' is done.
    ''' </summary>
    Private bLoading As Boolean = True
    ''' <summary>
    ''' Set by every edit handler and cleared by a successful save, by Cancel or by LoadFuel; when
    ''' it is True at closing, the user is asked to save.
    ''' </summary>
    Private bChanges As Boolean = False

#End Region

#Region " Procedures "

    Private Sub LoadFuel()
        bLoading = True

        dtFuelDate.Value = currentFuel.fuelDate
        cboFuelStation.Text = currentFuel.fuelStation
        txtFuelTrip.Text = FormatNumber(currentFuel.fuelTrip, 2)
        txtFuelOdometer.Text = FormatNumber(currentFuel.fuelOdometer, 2)
        txtFuelCost.Text = Format(currentFuel.fuelCost, "Currency")
        txtFuelOctane.Text = currentFuel.fuelOctane
        txtFuelVolume.Text = FormatNumber(currentFuel.fuelVolume, 2)

        bLoading = False
        ' Filling the cost, volume and trip boxes calls CalcUnitCost and CalcFuelEconomy, which
        ' set bLoading back to False partway through this method, so later assignments can mark
        ' bChanges; clearing it here leaves the form unchanged after a load.
        bChanges = False

    End Sub

    Private Sub LoadVehInfo()
        ' currentVehID is narrowed to Short for the clsVehicle constructor, so an ID above 32767
        ' raises an OverflowException here.
        Dim cVeh As New clsVehicle(CType(currentVehID, Short))
        lblVehCommon.Text = cVeh.vehCommon & " (" & cVeh.vehYear & " " & cVeh.vehMake & " " & cVeh.vehModel & ")"
        lblVehOdometer.Text = "Odometer: " & FormatNumber(cVeh.CurrentOdometer, 2)
    End Sub

    ''' <summary>
    ''' Writes the boxes back into the existing currentFuel. If validation fails or the Try throws,
    ''' it returns with bChanges still set and bSaveError True, which callers read to keep the form
    ''' open.
    ''' </summary>
    Private Sub SaveLogic()
        'If validation fails, exit
        If Not ValidateFuel() Then Exit Sub

        'Try to save
        Try
            currentFuel.fuelDate = dtFuelDate.Value
            ' A conversion failure jumps to the Catch, and any fields already assigned above stay
            ' changed on currentFuel.
            currentFuel.fuelCost = CDec(txtFuelCost.Text)
            'NOTE: Cdb() -> Function to handle empty string
            currentFuel.fuelOctane = CInt(Cdb(txtFuelOctane.Text))
            currentFuel.fuelOdometer = CDbl(txtFuelOdometer.Text)
            currentFuel.fuelStation = cboFuelStation.Text
            currentFuel.fuelTrip = CDbl(txtFuelTrip.Text)
            currentFuel.fuelVolume = CDbl(txtFuelVolume.Text)
            bChangesSaved = True
        Catch
            MsgBox(CStr(Err.Number) & ": " & Err.Description, MsgBoxStyle.Critical)
            bSaveError = True
        End Try
        ' ValidateFuel reset bSaveError on success, so here it is True only if the Try failed.
        If Not bSaveError Then bChanges = False
    End Sub

    ''' <summary>
    ''' Builds a new clsFuel from the boxes. Its fuelID is copied to currentFuelID, so a later save
    ''' in this form updates that record instead of creating another, and FuelID returns it.
    ''' </summary>
    Private Sub SaveNewLogic()
        'NOTE: The typclsFuel structure is used to pass values to the constructor
        Dim typFuel As clsFuel.typclsFuel

        'If validation fails, exit
        If Not ValidateFuel() Then Exit Sub

        'Try to save and parse data
        Try
            typFuel.fuelDate = dtFuelDate.Value
            typFuel.fuelCost = CDec(txtFuelCost.Text)
            'NOTE: Cdb() -> Function to handle empty string
            typFuel.fuelOctane = CInt(Cdb(txtFuelOctane.Text))
            typFuel.fuelOdometer = CDbl(txtFuelOdometer.Text)
            typFuel.fuelStation = cboFuelStation.Text
            typFuel.fuelTrip = CDbl(txtFuelTrip.Text)
            typFuel.fuelVolume = CDbl(txtFuelVolume.Text)
            ' The vehicle ID comes from the constructor argument rather than a box, which ties the
            ' new record to the vehicle the form was opened for.
            typFuel.vehID = currentVehID

            'Use new object
            currentFuel = New clsFuel(typFuel)
            currentFuelID = currentFuel.fuelID
            bChangesSaved = True
        Catch
            MsgBox(CStr(Err.Number) & ": " & Err.Description, MsgBoxStyle.Critical)
            bSaveError = True
        End Try

        If Not bSaveError Then bChanges = False

    End Sub

    ''' <summary>
    ''' Checks each box on its own and gathers every message in s, so one dialog lists all problems
    ''' while the error provider marks failing boxes and clears boxes that now pass. Example: an
    ''' empty trip and a cost of "abc" give two message lines and return False. Trip, cost, odometer
    ''' and volume are required.
    ''' </summary>
    Private Function ValidateFuel() As Boolean
        Dim s As String = ""

        'Trip Validation ---------------------------------------
        If txtFuelTrip.Text = "" Then
            s &= "Trip distance is required." & ControlChars.CrLf
            errProv.SetError(txtFuelTrip, "Trip distance is required.")
        ElseIf Not IsNumeric(txtFuelTrip.Text) Then
            s &= "Trip distance must be a valid number." & ControlChars.CrLf
            errProv.SetError(txtFuelTrip, "Trip distance must be a valid number.")
        Else
            errProv.SetError(txtFuelTrip, "")
        End If
        'END Trip Validation -----------------------------------

        'Cost Validation ---------------------------------------
        If txtFuelCost.Text = "" Then
            s &= "Cost is required." & ControlChars.CrLf
            errProv.SetError(txtFuelCost, "Cost is required.")
        ElseIf Not IsNumeric(txtFuelCost.Text) Then
            s &= "Cost must be a valid number." & ControlChars.CrLf
            errProv.SetError(txtFuelCost, "Cost must be a valid number.")
        Else
            errProv.SetError(txtFuelCost, "")
        End If
        'END Cost Validation -----------------------------------

        'Odo Validation ----------------------------------------
        If txtFuelOdometer.Text = "" Then
            s &= "Odometer is required." & ControlChars.CrLf
            errProv.SetError(txtFuelOdometer, "Odometer is required.")
        ElseIf Not IsNumeric(txtFuelOdometer.Text) Then
            s &= "Odometer must be a valid number." & ControlChars.CrLf
            errProv.SetError(txtFuelOdometer, "Odometer must be a valid number.")
        Else
            errProv.SetError(txtFuelOdometer, "")
        End If
        'END Odo Validation ------------------------------------

        'Volume Validation -------------------------------------
        If txtFuelVolume.Text = "" Then
            s &= "Volume is required." & ControlChars.CrLf
            errProv.SetError(txtFuelVolume, "Volume is required.")
        ElseIf Not IsNumeric(txtFuelVolume.Text) Then
            s &= "Volume must be a valid number." & ControlChars.CrLf
            errProv.SetError(txtFuelVolume, "Volume must be a valid number.")
        Else
            errProv.SetError(txtFuelVolume, "")
        End If
        'END Volume Validation ---------------------------------

        'Octane Validation -------------------------------------
        If txtFuelOctane.Text <> "" And Not IsNumeric(txtFuelOctane.Text) Then
            s &= "Octane must be a valid number." & ControlChars.CrLf
            errProv.SetError(txtFuelOctane, "Octane must be a valid number.")
        Else
            errProv.SetError(txtFuelOctane, "")
        End If
        'END Octane Validation ---------------------------------

        'Do Remarks -- Not Required

        'Finalize Validation
        If s <> "" Then
            MsgBox(s, MsgBoxStyle.Exclamation)
            ' Setting the flag here, before any Try runs, is what keeps the form open when only
            ' validation fails.
            bSaveError = True
            Return False
        End If

        bSaveError = False
        Return True
    End Function

#End Region

#Region " Properties "

    Public ReadOnly Property ChangesSaved() As Boolean
        Get
            Return bChangesSaved
        End Get
    End Property

    ''' <summary>
    ''' Stays -1 until a new record has been saved; for an edit it is the record's own ID from the
    ''' start.
    ''' </summary>
    Public ReadOnly Property FuelID() As Integer
        Get
            Return currentFuelID
        End Get
    End Property

    Public ReadOnly Property Deleted() As Boolean
        Get
            Return bDeleted
        End Get
    End Property

#End Region

#Region " Events "

    ''' <summary>
    ''' The vehicle label and station list are filled on Load, after the constructor has already set
    ''' up the record.
    ''' </summary>
    Private Sub frmFuel_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        LoadVehInfo()
        LoadFuelStations(cboFuelStation)
    End Sub

    Private Sub tbFuel_ButtonClick(ByVal sender As Object, ByVal e As System.Windows.Forms.ToolBarButtonClickEventArgs) Handles tbFuel.ButtonClick
        Dim response As MsgBoxResult
        ' Buttons are told apart by their Tag string, not by their position on the toolbar.
        Select Case e.Button.Tag
            Case "SAVE"
                dtFuelDate.Focus()
                ' A -1 ID means nothing is stored yet, so the save creates a record; otherwise it
                ' updates currentFuel in place.
                If currentFuelID = -1 Then
                    SaveNewLogic()
                Else
                    SaveLogic()
                End If
                ' A successful save has already cleared bChanges, so the Closing handler does not
                ' ask again; on failure the form stays open for correction.
                If Not bSaveError Then
                    Me.Close()
                End If
            Case "UNDO"
                ' Undo reloads the boxes from currentFuel, so a new entry, which has no record
                ' yet, ignores it.
                If currentFuelID <> -1 Then
                    LoadFuel()
                End If
            Case "DELETE"
                If currentFuelID <> -1 Then
                    response = MsgBox("Delete this fuel item?", MsgBoxStyle.OKCancel Or MsgBoxStyle.Question)
                    ' Any answer other than Cancel, which means OK, deletes the record.
                    If response <> MsgBoxResult.Cancel Then
                        currentFuel.Delete()
                        bDeleted = True
                        ' After a delete, ChangesSaved reads False and Deleted reads True.
                        bChangesSaved = False
                        Me.Close()
                    End If
                End If
            Case "CANCEL"
                ' Clearing bChanges first stops frmFuel_Closing from asking to save, so the edits
                ' are dropped.
                bChanges = False
                Me.Close()
        End Select
    End Sub

    Private Sub txtFuelOdometer_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtFuelOdometer.TextChanged
        Dim b As Boolean = True
        If Not bLoading Then bChanges = True
        ' For new entries only, this suggests the trip as the odometer minus the vehicle's
        ' LastFillOdometer. The trip is overwritten only when it is empty or smaller than that
        ' distance, and a zero or negative distance or a non-numeric trip leaves it alone.
        ' Example: odometer 12500 and last fill 12180 give a trip of "320", because "#.##" drops
        ' zero decimals.
        If currentFuelID = -1 And txtFuelOdometer.Text <> "" And IsNumeric(txtFuelOdometer.Text) = b Then
            'Get last vehicle odo
            Dim cVeh As New clsVehicle(CType(currentVehID, Short))
            ' A clsVehicle is built on every qualifying keystroke in order to read its
            ' LastFillOdometer.
            Dim odo As Double = CDbl(txtFuelOdometer.Text) - cVeh.LastFillOdometer
            'Can't travel negative numbers
            If odo < 0 Then Exit Sub
            If odo > 0 And txtFuelTrip.Text = "" Then
                ' Writing the trip raises txtFuelTrip_TextChanged, which recomputes fuel economy.
                txtFuelTrip.Text = Format(odo, "#.##")
            ElseIf odo > 0 AndAlso IsNumeric(txtFuelTrip.Text) AndAlso odo > CDbl(txtFuelTrip.Text) Then
                txtFuelTrip.Text = Format(odo, "#.##")
            End If

        End If
    End Sub

    Private Sub txtFuelCost_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtFuelCost.TextChanged
        If Not bLoading Then bChanges = True
        CalcUnitCost()
    End Sub

    Private Sub txtFuelVolume_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtFuelVolume.TextChanged
        If Not bLoading Then bChanges = True
        CalcUnitCost()
        CalcFuelEconomy()
    End Sub

    ''' <summary>
    ''' Shows cost per unit of volume only when both boxes hold numbers, and otherwise leaves the
    ''' old value. Example: cost 45 and volume 30 give 1.5, shown in the locale's currency format.
    ''' </summary>
    Private Sub CalcUnitCost()
        Dim b As Boolean = True
        If txtFuelCost.Text <> "" And txtFuelVolume.Text <> "" And IsNumeric(txtFuelCost.Text) = b And IsNumeric(txtFuelVolume.Text) = b Then
            ' bLoading is forced back to False afterwards, whatever it was before, so calling this
            ' during LoadFuel ends the loading guard early.
            bLoading = True
            txtUnitCost.Text = FormatCurrency(CDbl(txtFuelCost.Text) / CDbl(txtFuelVolume.Text))
            bLoading = False
        End If
    End Sub

    ''' <summary>
    ''' Fuel economy is trip divided by volume, in whatever units the boxes hold, formatted "#.##":
    ''' trip 330 with volume 40 gives "8.25", and trip 320 with volume 40 gives "8".
    ''' </summary>
    Private Sub CalcFuelEconomy()
        Dim b As Boolean = True
        If txtFuelTrip.Text <> "" And txtFuelVolume.Text <> "" And IsNumeric(txtFuelTrip.Text) = b And IsNumeric(txtFuelVolume.Text) = b Then
            bLoading = True
            txtFuelEconomy.Text = Format(CDbl(txtFuelTrip.Text) / CDbl(txtFuelVolume.Text), "#.##")
            bLoading = False
        End If
    End Sub

    Private Sub txtFuelTrip_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtFuelTrip.TextChanged
        If Not bLoading Then bChanges = True
        CalcFuelEconomy()
    End Sub

    Private Sub dtFuelDate_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles dtFuelDate.ValueChanged
        If Not bLoading Then bChanges = True
    End Sub

    Private Sub txtFuelOctane_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtFuelOctane.TextChanged
        If Not bLoading Then bChanges = True
    End Sub

    Private Sub cboFuelStation_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboFuelStation.TextChanged
        If Not bLoading Then bChanges = True
    End Sub

    ''' <summary>
    ''' Runs for every close, including the toolbar's. Yes saves through the same path as the Save
    ''' button; No closes and drops the edits; Cancel keeps the form open.
    ''' </summary>
    Private Sub frmFuel_Closing(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles MyBase.Closing
        Dim b As Boolean = True
        If bChanges = b Then
            Dim result As MsgBoxResult = MsgBox("Save changes?", MsgBoxStyle.YesNoCancel + MsgBoxStyle.Question)
            If result = MsgBoxResult.Yes Then
                'Try to save using same logic a toolbar method
                If currentFuelID = -1 Then
                    SaveNewLogic()
                Else
                    SaveLogic()
                End If
                'If bSaveError is true, it means validation or save failed
                'and the user will not be allowed to leave without
                'correcting the problem or losing the changes.
                If bSaveError = b Then
                    e.Cancel = True
                End If
            ElseIf result = MsgBoxResult.Cancel Then
                e.Cancel = True
            End If
        End If
    End Sub

    ''' <summary>
    ''' The popup's two captions preview both conversion directions for the current trip, using
    ''' singular unit names when the value is exactly 1. It only appears for numeric text, which the
    ''' menu handlers rely on when they call CDbl.
    ''' </summary>
    Private Sub btnConvert_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnConvert.Click
        Dim b As Boolean = True
        If txtFuelTrip.Text <> "" AndAlso IsNumeric(txtFuelTrip.Text) = b Then
            Dim p As New Point(0, 0)
            'If value is 1 , change label
            If CDbl(txtFuelTrip.Text) <> 1 Then
                mnuConvertTrip.MenuItems(0).Text = txtFuelTrip.Text & " Kilometers -> " & Km2Mi(CDbl(txtFuelTrip.Text)) & " Miles"
                mnuConvertTrip.MenuItems(1).Text = txtFuelTrip.Text & " Miles -> " & Mi2Km(CDbl(txtFuelTrip.Text)) & " Kilometers"
            Else
                mnuConvertTrip.MenuItems(0).Text = txtFuelTrip.Text & " Kilometer -> " & Km2Mi(CDbl(txtFuelTrip.Text)) & " Mile"
                mnuConvertTrip.MenuItems(1).Text = txtFuelTrip.Text & " Mile -> " & Mi2Km(CDbl(txtFuelTrip.Text)) & " Kilometers"
            End If
            mnuConvertTrip.Show(btnConvert, p)
        End If
    End Sub

    Private Sub mnuMI2KM_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuMI2KM.Click
        ' Replacing the trip text fires txtFuelTrip_TextChanged, so fuel economy is recomputed and
        ' bChanges is set.
        txtFuelTrip.Text = Mi2Km(CDbl(txtFuelTrip.Text))
    End Sub

    Private Sub mnuKM2MI_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuKM2MI.Click
        txtFuelTrip.Text = Km2Mi(CDbl(txtFuelTrip.Text))
    End Sub

    Private Sub mnuKm2MiOdo_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuKm2MiOdo.Click
        ' Changing the odometer fires its TextChanged handler, so for a new entry the trip
        ' suggestion is worked out again from the converted value.
        txtFuelOdometer.Text = Km2Mi(CDbl(txtFuelOdometer.Text))
    End Sub

    Private Sub mnuMi2KmOdo_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuMi2KmOdo.Click
        txtFuelOdometer.Text = Mi2Km(CDbl(txtFuelOdometer.Text))
    End Sub

    ''' <summary>
    ''' Same popup pattern as btnConvert_Click, applied to the odometer box.
    ''' </summary>
    Private Sub btnConvertOdo_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnConvertOdo.Click
        Dim b As Boolean = True
        If txtFuelOdometer.Text <> "" AndAlso IsNumeric(txtFuelOdometer.Text) = b Then
            Dim p As New Point(0, 0)
            'If value is 1 , change label
            If CDbl(txtFuelOdometer.Text) <> 1 Then
                mnuConvertOdo.MenuItems(0).Text = txtFuelOdometer.Text & " Kilometers -> " & Km2Mi(CDbl(txtFuelOdometer.Text)) & " Miles"
                mnuConvertOdo.MenuItems(1).Text = txtFuelOdometer.Text & " Miles -> " & Mi2Km(CDbl(txtFuelOdometer.Text)) & " Kilometers"
            Else
                mnuConvertOdo.MenuItems(0).Text = txtFuelOdometer.Text & " Kilometer -> " & Km2Mi(CDbl(txtFuelOdometer.Text)) & " Miles"
                mnuConvertOdo.MenuItems(1).Text = txtFuelOdometer.Text & " Mile -> " & Mi2Km(CDbl(txtFuelOdometer.Text)) & " Kilometers"
            End If
            mnuConvertOdo.Show(btnConvertOdo, p)
        End If
    End Sub

    ''' <summary>
    ''' Same popup pattern again, offering litre and gallon conversions of the volume.
    ''' </summary>
    Private Sub btnConvertVol_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnConvertVol.Click
        Dim b As Boolean = True
        If txtFuelVolume.Text <> "" AndAlso IsNumeric(txtFuelVolume.Text) = b Then
            Dim p As New Point(0, 0)
            'If value is 1 , change label
            If CDbl(txtFuelVolume.Text) <> 1 Then
                mnuConvertVol.MenuItems(0).Text = txtFuelVolume.Text & " Liters -> " & L2G(CDbl(txtFuelVolume.Text)) & " Gallons"
                mnuConvertVol.MenuItems(1).Text = txtFuelVolume.Text & " Gallons -> " & G2L(CDbl(txtFuelVolume.Text)) & " Liters"
            Else
                mnuConvertVol.MenuItems(0).Text = txtFuelVolume.Text & " Liter -> " & L2G(CDbl(txtFuelVolume.Text)) & " Gallons"
                mnuConvertVol.MenuItems(1).Text = txtFuelVolume.Text & " Gallon -> " & G2L(CDbl(txtFuelVolume.Text)) & " Liters"
            End If
            mnuConvertVol.Show(btnConvertVol, p)
        End If
    End Sub

    Private Sub mnuL2G_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuL2G.Click
        ' The new volume text refreshes both unit cost and fuel economy through
        ' txtFuelVolume_TextChanged.
        txtFuelVolume.Text = L2G(CDbl(txtFuelVolume.Text))
    End Sub

    Private Sub mnuG2L_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuG2L.Click
        txtFuelVolume.Text = G2L(CDbl(txtFuelVolume.Text))
    End Sub

#End Region

End Class
