Option Strict On
Option Explicit On

Public Class frmPrintPage

    'Used to access the current selected vehicle object in the main form
    Private currentVehicle As clsVehicle

    ''' <summary>
    ''' clsVeh must not be Nothing, because Load reads its IDs.
    ''' </summary>
    Public Sub New(ByVal clsVeh As clsVehicle)
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call
        currentVehicle = clsVeh
        PreviewPrintButton(printPreview)

    End Sub

    'Show the print preview window containing the records
    Private Sub btnMntPreview_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnMntPreview.Click

        printPreview.ShowDialog()

    End Sub

    'Set the page settings before printing
    Private Sub btnPgSetup_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPgSetup.Click

        pageSetup.ShowDialog()

    End Sub

    'Obtain the color of the report grid
    Private Sub btnColor_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnColor.Click

        ' The grid and text colour buttons share one dialog, so each opens on the last colour
        ' picked.
        If dlgColor.ShowDialog = Windows.Forms.DialogResult.Cancel Then
            Exit Sub
        End If

        lblColor.BackColor = dlgColor.Color

    End Sub

    'Obtain the color used for printing the report
    Private Sub btnText_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnText.Click

        If dlgColor.ShowDialog = Windows.Forms.DialogResult.Cancel Then
            Exit Sub
        End If

        ' The printer reads the text colour and font from this label, not from the dialogs.
        lblTextColor.ForeColor = dlgColor.Color

    End Sub

    'Obtain the font used for printing the report
    Private Sub btnFont_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnFont.Click

        If dlgFont.ShowDialog = Windows.Forms.DialogResult.Cancel Then
            Exit Sub
        End If

        lblTextColor.Font = dlgFont.Font

    End Sub

    'Exit the print page form
    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click

        Me.Close()

    End Sub

    'Hook into this event so we can print the report using the various settings.
    Private Sub printListDoc_PrintPage(ByVal sender As System.Object, ByVal ev As System.Drawing.Printing.PrintPageEventArgs) Handles printListDoc.PrintPage

        Dim blnTrue As Boolean = True

        Try

            'See which type of report should be printed
            If rdoInsurance.Checked = blnTrue Then
                ' The line height is converted on every page. Empty text or a value too large for
                ' Short throws here and is handled by the Catch. MaxLength 3 caps typed input at
                ' 999.
                PrintInsurance(ev, pageSetup, CType(txtMntLineHeight.Text, Short), lblColor.BackColor, lblTextColor.ForeColor, lblTextColor.Font, chkVehInfo.Checked, chkVehDetails.Checked, currentVehicle)
            ElseIf rdoWarranty.Checked = blnTrue Then
                PrintWarranty(ev, pageSetup, CType(txtMntLineHeight.Text, Short), lblColor.BackColor, lblTextColor.ForeColor, lblTextColor.Font, chkVehInfo.Checked, chkVehDetails.Checked, currentVehicle)
            Else
                PrintStatistics(ev, pageSetup, CType(txtMntLineHeight.Text, Short), lblColor.BackColor, lblTextColor.ForeColor, lblTextColor.Font, chkVehInfo.Checked, chkVehDetails.Checked, currentVehicle)
            End If

        Catch
            MsgBox("An error has occurred while trying to print preview.  The error is: " & Err.Description, MsgBoxStyle.Critical)
            ' Closing the preview stops PrintPage from running again on the same bad settings.
            printPreview.Close()
        End Try

    End Sub

    'Initialize the options for the print dialog
    Private Sub frmPrintPage_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        'See if we can enable or disable the different options
        If currentVehicle.InsuranceID < 0 Then
            rdoInsurance.Enabled = False
        End If

        If currentVehicle.WarrantyID < 0 Then
            rdoWarranty.Enabled = False
        End If

        ' The caller's choice stays unless it was disabled above; Statistics is never disabled.
        If Not (rdoInsurance.Checked And rdoInsurance.Enabled Or rdoWarranty.Checked And rdoWarranty.Enabled) Then rdoStatistics.Checked = True
    End Sub
End Class
