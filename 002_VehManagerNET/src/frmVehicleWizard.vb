''' <summary>
''' A new vehicle: frmVehicleEdit's fields, checks and picture box, with Save inserting the row.
''' ShowDialog returns OK only once the vehicle is created, with its id in NewVehicleID.
''' </summary>
Public Class frmVehicleWizard
    Inherits frmVehicleEdit

    Public NewVehicleID As Integer
    Dim sImageFile As String = ""

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()
    End Sub

    Protected Overrides Function SaveLogic() As Boolean
        Dim typVeh As clsVehicle.typclsVehicle
        Dim cVeh As clsVehicle

        'Validations
        If ValidateVeh() = False Then Return False

        Me.Cursor = Cursors.WaitCursor
        Try
            typVeh.vehCommon = txtVehCommon.Text
            typVeh.vehMake = cboVehMake.Text
            typVeh.vehModel = cboVehModel.Text
            typVeh.vehYear = CShort(Cdb(cboVehYear.Text))
            typVeh.vehVIN = txtVehVIN.Text
            typVeh.vehPlate = txtVehPlate.Text
            typVeh.vehPurchaseDate = dtVehPurchaseDate.Value
            typVeh.vehPurchasePrice = CDec(Cdb(txtVehPurchasePrice.Text))
            typVeh.vehPurchaseDealer = txtVehPurchaseDealer.Text
            typVeh.vehOdometerStart = CDbl(Cdb(txtVehOdometerStart.Text))
            typVeh.vehRegExpiration = dtVehRegExpiration.Value

            cVeh = New clsVehicle(typVeh)
            NewVehicleID = cVeh.vehID
            bChanges = False
            Me.DialogResult = DialogResult.OK
            'the picture can only be stored once the row exists
            If sImageFile <> "" Then cVeh.Image = sImageFile

            Me.Cursor = Cursors.Default
            Return True
        Catch
            Me.Cursor = Cursors.Default
            MsgBox("Unable to save vehicle." & vbNewLine & _
                    CStr(Err.Number) & ": " & Err.Description, MsgBoxStyle.Critical)
            Return False
        End Try
    End Function

    Private Sub btnPicture_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnPicture.Click
        Dim vVehImage As New System.Windows.Forms.OpenFileDialog
        vVehImage.Filter = "All Supported Multimedia|*.bmp;*.gif;*.jpg|Bitmaps (*.bmp)|*.bmp|JPEG (*.jpg)|*.jpg|GIF (*.gif)|*.gif"
        If vVehImage.ShowDialog <> DialogResult.Cancel Then
            sImageFile = vVehImage.FileName
            picVehImage.Image = Image.FromFile(sImageFile)
        End If
    End Sub

End Class
