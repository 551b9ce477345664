' Edits one vehicle in a Windows form. The ID constructor builds a clsVehicle, and LoadVehicle
' copies its properties into the controls. SaveLogic validates through ValidateVeh and then copies
' the control values back. Two flags are shared by the handlers: bLoading suppresses change
' tracking while code fills the controls, and bChanges records user edits so that closing asks
' whether to save. The toolbar sends Save, Undo and Cancel to SaveLogic, LoadVehicle or a plain
' close, and the Closing handler is the only code that can keep the form open.
#Region "  Option Statements  "
Option Explicit On 
#End Region

Imports System.ComponentModel

Public Class frmVehicleEdit

#Region "  Private Variables  "
    ''' <summary>
    ''' Set only by the ID constructor, so it stays Nothing after the parameterless one.
    ''' </summary>
    Private currentVehicle As clsVehicle
    ''' <summary>
    ''' Protected so derived forms can see it. It is set by the change handlers and cleared after a
    ''' load, a successful save or Cancel, and the Closing handler reads it to decide whether to
    ''' prompt.
    ''' </summary>
    Protected bChanges As Boolean = False
    ''' <summary>
    ''' Starts True so that change events raised while InitializeComponent and LoadVehicle fill the
    ''' controls are not counted as user edits.
    ''' </summary>
    Dim bLoading As Boolean = True
#End Region

#Region "  New Vehicle Creation  "
    ''' <summary>
    ''' Blank, for frmVehicleWizard: no vehicle is loaded, its SaveLogic inserts one.
    ''' </summary>
    Protected Sub New()
        MyBase.New()
        InitializeComponent()
        ' No LoadVehicle runs on this path to clear the flag, so it is cleared here; otherwise no
        ' edit would ever set bChanges.
        bLoading = False
    End Sub

    Sub New(ByVal pVehID As Integer)
        MyBase.New()

        'This call is required by the Win Form Designer.
        InitializeComponent()

        'Instantiate vehicle, load with ID information
        currentVehicle = New clsVehicle(CShort(pVehID))
        'Load vehicle
        Call LoadVehicle()
    End Sub

    ''' <summary>
    ''' Reads every field from currentVehicle, so it serves both the initial load and Undo, which
    ''' discards edits that were never saved.
    ''' </summary>
    Private Sub LoadVehicle()
        bLoading = True

        'Cursor to hour glass
        Me.Cursor = Cursors.WaitCursor

        'Set title text
        Me.Text = currentVehicle.vehCommon

        'Pass data
        txtVehCommon.Text = currentVehicle.vehCommon
        ' The make is assigned before the model. Its TextChanged handler refreshes cboVehModel's
        ' list, and that refresh happens before the model text is set.
        cboVehMake.Text = currentVehicle.vehMake
        cboVehModel.Text = currentVehicle.vehModel
        ' Shows two decimals, for example 12345.6 becomes 12,345.60 under a US culture. Save reads
        ' this text back through Cdb.
        txtVehOdometerStart.Text = FormatNumber(currentVehicle.vehOdometerStart, 2)
        txtVehPlate.Text = currentVehicle.vehPlate
        ' Read back with CDate on save, so the value round-trips through the current culture's
        ' date format.
        dtVehPurchaseDate.Value = currentVehicle.vehPurchaseDate
        txtVehPurchaseDealer.Text = currentVehicle.vehPurchaseDealer
        txtVehPurchasePrice.Text = FormatCurrency(currentVehicle.vehPurchasePrice)
        dtVehRegExpiration.Value = currentVehicle.vehRegExpiration
        txtVehVIN.Text = currentVehicle.vehVIN
        cboVehYear.Text = CStr(currentVehicle.vehYear)

        ' Runs after the text fields, once the form already shows the vehicle's data.
        Call LoadVehImage()

        'Cursor back to normal
        Me.Cursor = Cursors.Default

        ' The assignments above raised TextChanged and ValueChanged events while the flag was
        ' True, so bChanges is reset after the flag is lowered to leave the form clean.
        bLoading = False
        bChanges = False
    End Sub

    Private Sub tbMain_ButtonClick(ByVal sender As Object, ByVal e As System.Windows.Forms.ToolBarButtonClickEventArgs) Handles tbMain.ButtonClick
        ' Buttons are told apart by their Tag strings, so a button whose Tag matches no case does
        ' nothing.
        Select Case e.Button.Tag
            Case "SAVE"
                ' SaveLogic clears bChanges on success, so the Closing handler does not prompt a
                ' second time.
                If SaveLogic() = True Then Me.Close()
            Case "UNDO"
                Call LoadVehicle()
            Case "CANCEL"
                ' Cleared first so that closing discards edits without the save prompt.
                bChanges = False
                Me.Close()
        End Select
    End Sub

    ''' <summary>
    ''' Overridable so a derived form can replace what saving means. The result tells callers
    ''' whether the form may close.
    ''' </summary>
    Protected Overridable Function SaveLogic() As Boolean
        'Validations
        If ValidateVeh() = False Then Return False

        Me.Cursor = Cursors.WaitCursor
        Try
            'Set data
            currentVehicle.vehCommon = txtVehCommon.Text
            currentVehicle.vehMake = cboVehMake.Text
            currentVehicle.vehModel = cboVehModel.Text
            ' Any conversion that throws drops into the Catch. Properties assigned before the
            ' failing line keep their new values on currentVehicle.
            currentVehicle.vehOdometerStart = CDbl(Cdb(txtVehOdometerStart.Text))
            currentVehicle.vehPlate = txtVehPlate.Text
            currentVehicle.vehPurchaseDate = CDate(dtVehPurchaseDate.Text)
            currentVehicle.vehPurchaseDealer = txtVehPurchaseDealer.Text
            currentVehicle.vehPurchasePrice = CDec(Cdb(txtVehPurchasePrice.Text))
            currentVehicle.vehRegExpiration = dtVehRegExpiration.Value
            currentVehicle.vehVIN = txtVehVIN.Text
            currentVehicle.vehYear = CShort(Cdb(cboVehYear.Text))

            Me.Cursor = Cursors.Default
            bChanges = False
            Return True
        Catch
            Me.Cursor = Cursors.Default
            ' Inside a VB Catch, Err holds the number and description of the caught exception.
            MsgBox("Unable to save vehicle." & vbNewLine & _
                    CStr(Err.Number) & ": " & Err.Description, MsgBoxStyle.Critical)
            Return False
        End Try

    End Function

    ''' <summary>
    ''' Checks every rule, not just until the first failure. It sets or clears an error icon on each
    ''' control and then returns a single verdict.
    ''' </summary>
    Protected Function ValidateVeh() As Boolean
        '========================================================================================
        '  Procedure:		ValidateVeh		Created: 5/18/2003
        '	Purpose:		Validate posted values
        '========================================================================================
        Dim sError As String = ""

        '1.  Exist condition
        '2.  error message
        '3.  message box
        '4.  set error

        'Common Name
        If txtVehCommon.Text = "" Then
            sError = sError & "Common name is required." & vbNewLine
            errVeh.SetError(txtVehCommon, "Common name is required.")
        Else
            ' Only reached for a non-empty name. The current vehicle's ID is passed along with the
            ' name; a new vehicle passes -1, which checks every row.
            If VehicleNameExists(txtVehCommon.Text, If(currentVehicle Is Nothing, -1, currentVehicle.vehID)) = True Then
                sError = sError & "Another vehicle is already assigned this common name." & vbNewLine
                errVeh.SetError(txtVehCommon, "Common name must be unique.")
            Else
                errVeh.SetError(txtVehCommon, "")
            End If
        End If

        'Make
        If cboVehMake.Text = "" Then
            sError = sError & "Make is required." & vbNewLine
            errVeh.SetError(cboVehMake, "Make is required.")
        Else
            errVeh.SetError(cboVehMake, "")
        End If

        'Model
        If cboVehModel.Text = "" Then
            sError = sError & "Model is required." & vbNewLine
            errVeh.SetError(cboVehModel, "Model is required.")
        Else
            errVeh.SetError(cboVehModel, "")
        End If

        'Year
        If cboVehYear.Text = "" Then
            sError = sError & "Year is required." & vbNewLine
            errVeh.SetError(cboVehYear, "Year is required.")
        Else
            If Not IsNumeric(cboVehYear.Text) Then
                sError = sError & "Year must be numeric." & vbNewLine
                errVeh.SetError(cboVehYear, "Year must be numeric.")
            Else
                errVeh.SetError(cboVehYear, "")
            End If
        End If

        'Odometer
        If txtVehOdometerStart.Text = "" Then
            sError = sError & "Odometer at time of purchase is required." & vbNewLine
            errVeh.SetError(txtVehOdometerStart, "Odometer at time of purchase is required.")
        Else
            If Not IsNumeric(txtVehOdometerStart.Text) Then
                sError = sError & "Odometer at time of purchase must be a valid number." & vbNewLine
                errVeh.SetError(txtVehOdometerStart, "Odometer at time of purchase must be a valid number.")
            Else
                errVeh.SetError(txtVehOdometerStart, "")
            End If
        End If

        'Purchase Price
        If Not txtVehPurchasePrice.Text = "" And Not IsNumeric(txtVehPurchasePrice.Text) Then
            sError = sError & "Purchase price must be a valid number." & vbNewLine
            errVeh.SetError(txtVehPurchasePrice, "Purchase price must be a valid number.")
        Else
            errVeh.SetError(txtVehPurchasePrice, "")
        End If

        ' All collected messages appear in one box, one per line, and the caller stops the save.
        If sError <> "" Then
            MsgBox(sError, MsgBoxStyle.Exclamation)
            Return False
        Else
            Return True
        End If

    End Function

#End Region

#Region "  Closing Event  "
    ''' <summary>
    ''' Yes saves and stays open if the save fails. No lets the form close without saving. Cancel
    ''' always stays open.
    ''' </summary>
    Private Sub frmVehicleEdit_Closing(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles MyBase.Closing
        '========================================================================================
        '  Procedure:		frmVehicleEdit_Closing	Created: 5/18/2003
        '	Purpose:		Check if changes, if so ask to save them
        '========================================================================================
        If bChanges = True Then
            Select Case MsgBox("Save changes?", MsgBoxStyle.Question Or MsgBoxStyle.YesNoCancel)
                Case MsgBoxResult.Yes
                    'Try to save
                    If SaveLogic() = False Then
                        e.Cancel = True
                    End If
                Case MsgBoxResult.Cancel
                    'Do nothing
                    e.Cancel = True
            End Select
        End If
    End Sub
#End Region

#Region "  Changes Events  "
    Private Sub txtVehCommon_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtVehCommon.TextChanged
        If bLoading = True Then Exit Sub
        bChanges = True
    End Sub

    Private Sub cboVehYear_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboVehYear.TextChanged
        If bLoading = True Then Exit Sub
        bChanges = True
    End Sub

    Private Sub txtVehPlate_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtVehPlate.TextChanged
        If bLoading = True Then Exit Sub
        bChanges = True
    End Sub

    Private Sub txtVehVIN_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtVehVIN.TextChanged
        If bLoading = True Then Exit Sub
        bChanges = True
    End Sub

    Private Sub dtVehRegExpiration_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles dtVehRegExpiration.ValueChanged
        If bLoading = True Then Exit Sub
        bChanges = True
    End Sub

    Private Sub txtVehOdometerStart_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtVehOdometerStart.TextChanged
        If bLoading = True Then Exit Sub
        bChanges = True
    End Sub

    Private Sub txtVehPurchasePrice_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtVehPurchasePrice.TextChanged
        If bLoading = True Then Exit Sub
        bChanges = True
    End Sub

    Private Sub txtVehPurchaseDealer_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtVehPurchaseDealer.TextChanged
        If bLoading = True Then Exit Sub
        bChanges = True
    End Sub

    Private Sub dtVehPurchaseDate_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles dtVehPurchaseDate.ValueChanged
        If bLoading = True Then Exit Sub
        bChanges = True
    End Sub

    Private Sub btnImageBrowse_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnImageBrowse.Click
        '// Instantiate file dialog object and set initial properties
        Dim vVehImage As New System.Windows.Forms.OpenFileDialog
        ' The first filter entry combines all three extensions, so the dialog opens with every
        ' supported image visible.
        vVehImage.Filter = "All Supported Multimedia|*.bmp;*.gif;*.jpg|Bitmaps (*.bmp)|*.bmp|JPEG (*.jpg)|*.jpg|GIF (*.gif)|*.gif"
        '// Show as dialog
        If vVehImage.ShowDialog <> DialogResult.Cancel Then
            currentVehicle.Image = vVehImage.FileName
            Call LoadVehImage()
        End If
    End Sub

    Private Sub LoadVehImage()
        ' Cleared first so the picture box ends up empty when the vehicle has no image.
        picVehImage.Image = Nothing
        If Not IsNothing(currentVehicle.Image) Then
            picVehImage.Image = Image.FromStream(currentVehicle.Image)
        End If
    End Sub

    Private Sub cboVehMake_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboVehMake.TextChanged
        ' Unlike the other handlers, this one does not exit during loading. The model list is
        ' refreshed for every make change, including the one made by LoadVehicle.
        If bLoading = False Then bChanges = True
        Me.Cursor = Cursors.WaitCursor
        LoadModels(cboVehModel, cboVehMake.Text)
        Me.Cursor = Cursors.Default
    End Sub

    Private Sub cboVehModel_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboVehModel.TextChanged
        If bLoading = True Then Exit Sub
        bChanges = True
    End Sub
#End Region

#Region "  Load Routines  "
    Private Sub frmVehicleEdit_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.Cursor = Cursors.WaitCursor
        ' Load fires after the constructor, so the make list is filled after LoadVehicle has
        ' already set cboVehMake.Text.
        LoadMakes(cboVehMake)
        Me.Cursor = Cursors.Default
    End Sub
#End Region

#Region "  Vehicle Year Changes  "
    Private Sub cboVehYear_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboVehYear.SelectedIndexChanged
        If bLoading = True Then Exit Sub
        bChanges = True
    End Sub
#End Region

#Region "  Remove Click  "
    Private Sub btnRemove_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnRemove.Click
        currentVehicle.Image = Nothing
        ' Disposes the displayed bitmap before LoadVehImage replaces it with Nothing, releasing
        ' its resources instead of waiting for collection.
        If Not IsNothing(picVehImage.Image) Then picVehImage.Image.Dispose()
        Call LoadVehImage()
    End Sub
#End Region

End Class
