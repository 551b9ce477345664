Option Strict Off
Option Explicit On
''' <summary>
''' Collects column widths, visibility flags and style choices, then hands them to PrintListView one
''' page at a time.
''' </summary>
Public Class frmPrintVehicles
    Private lstVehicles As System.Windows.Forms.ListView
    Private nLastRow As Short = 0
    Private nPageNumber As Short = 1
    Private currentVehicle As clsVehicle

	Public Sub New(ByVal pLstVeh As ListView)
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()
        currentVehicle = New clsVehicle(GetRandomVehID)
        lstVehicles = pLstVeh
        ' This must follow InitializeComponent, which creates pageSetup and binds it to
        ' printListDoc. The user can still change the orientation in Page Setup.
        pageSetup.PageSettings.Landscape = True
        PreviewPrintButton(printPreview)
    End Sub

    Private Sub printListDoc_BeginPrint(ByVal sender As Object, ByVal e As System.Drawing.Printing.PrintEventArgs) Handles printListDoc.BeginPrint
        nPageNumber = 1
        nLastRow = 0
    End Sub

    Private Sub printListDoc_PrintPage(ByVal sender As Object, _
                                       ByVal e As System.Drawing.Printing.PrintPageEventArgs) _
                                       Handles printListDoc.PrintPage

        Try
            Call PrintVehicles(e)
        Catch ex As InvalidCastException
            MsgBox("Line height and column widths must be whole numbers.", MsgBoxStyle.Exclamation)
            e.HasMorePages = False
        End Try
    End Sub
    Private Sub PrintVehicles(ByVal e As System.Drawing.Printing.PrintPageEventArgs)

        ' Both arrays run from index 0 to 12. Slot 1 has no control on the form. It is held at
        ' width 0 and unchecked so that indexes 2 to 12 keep their positions.
        Dim propsToPrint(12) As Boolean
        Dim nColumnWidth(12) As Short

        ' Each box allows at most three characters, so a value such as 999 still fits in a Short.
        ' CShort throws on an empty box, and PrintPage then refuses the page with a message.
        Dim nLineHeight As Short = CShort(txtMntLineHeight.Text)
        Dim bColChecked As Boolean

        '-------------------------------------------------------------------
        ' Created on: 7/10/01
        ' Last Updated on: 7/10/01
        ' Desciption: Used as to implement all code for printing vehicles.
        '-------------------------------------------------------------------

        nColumnWidth(0) = CShort(txtVehCommon.Text)
        nColumnWidth(1) = 0
        nColumnWidth(2) = CShort(txtVehYear.Text)
        nColumnWidth(3) = CShort(txtVehMake.Text)
        nColumnWidth(4) = CShort(txtVehModel.Text)
        nColumnWidth(5) = CShort(txtVehVIN.Text)
        nColumnWidth(6) = CShort(txtVehPlate.Text)
        nColumnWidth(7) = CShort(txtVehOdometer.Text)
        nColumnWidth(8) = CShort(txtVehPurchaseDate.Text)
        nColumnWidth(9) = CShort(txtVehPurchasePrice.Text)
        nColumnWidth(10) = CShort(txtVehPurchaseDealer.Text)
        nColumnWidth(11) = CShort(txtVehOdometerStart.Text)
        nColumnWidth(12) = CShort(txtVehRegExp.Text)

        ' propsToPrint must follow same format as nColumnWidth()
        propsToPrint(0) = chkVehCommon.Checked
        propsToPrint(1) = False
        propsToPrint(2) = chkVehYear.Checked
        propsToPrint(3) = chkVehMake.Checked
        propsToPrint(4) = chkVehModel.Checked
        propsToPrint(5) = chkVehVIN.Checked
        propsToPrint(6) = chkVehPlate.Checked
        propsToPrint(7) = chkVehOdometer.Checked
        propsToPrint(8) = chkVehPurchaseDate.Checked
        propsToPrint(9) = chkVehPurchasePrice.Checked
        propsToPrint(10) = chkVehPurchaseDealer.Checked
        propsToPrint(11) = chkVehOdometerStart.Checked
        propsToPrint(12) = chkVehRegExp.Checked


        ' The returned value is kept in nLastRow and passed back on the next PrintPage call,
        ' carrying state from page to page. Colours and font are read from the two sample labels,
        ' which also store the chosen settings.
        nLastRow = PrintListView(lstVehicles, e, nPageNumber, pageSetup, nColumnWidth, propsToPrint, nLineHeight, _
                                 lblColor.BackColor, lblTextColor.ForeColor, lblTextColor.Font, chkDrawGrid.Checked, _
                                 False, False, currentVehicle, nLastRow)

        nPageNumber = nPageNumber + 1S

    End Sub

    Private Sub btnMntPreview_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) _
    Handles btnMntPreview.Click

        ' The preview dialog is bound to printListDoc, so preview and printing both run through
        ' PrintPage.
        printPreview.ShowDialog()

    End Sub

    Private Sub btnPgSetup_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPgSetup.Click

        pageSetup.ShowDialog()

    End Sub

    Private Sub btnColor_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnColor.Click

        '---------------------------------------
        'Date Last Updated: 3/8/01
        'Purpose: Allows user to select a color
        '         which will be used to act as
        '         a background color.
        '---------------------------------------

        Dim result As Short

        ' dlgColor is shared with the text colour button, so it opens on whichever colour was
        ' picked last.
        result = dlgColor.ShowDialog 'Modal version
        If result = DialogResult.Cancel Then Exit Sub  'Exit on cancel

        lblColor.BackColor = dlgColor.Color 'Set color

    End Sub

    Private Sub btnText_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnText.Click

        '---------------------------------------
        'Date Last Updated: 3/8/01
        'Purpose: Allows user to select a color
        '         which will be used to act as
        '         a foreground color.
        '---------------------------------------

        Dim result As Short

        result = dlgColor.ShowDialog 'Modal version
        If result = DialogResult.Cancel Then Exit Sub  'Exit on cancel

        lblTextColor.ForeColor = dlgColor.Color 'Set color

    End Sub
    Private Sub btnFont_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnFont.Click

        '---------------------------------------
        'Date Last Updated: 3/8/01
        'Purpose: Allows user to select a font
        '         which will be used as the font
        '         for displaying the text.
        '---------------------------------------

        Dim result As Short

        result = dlgFont.ShowDialog  'Display font dialog
        If result = DialogResult.Cancel Then Exit Sub  'Exit on cancel

        lblTextColor.Font = dlgFont.Font   'Set font for lblTextColor

    End Sub
    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click

        Me.Close()
    End Sub
End Class
