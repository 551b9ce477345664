Partial Public Class frmPrinting

    ''' <summary>
    ''' These lists are the caller's own. This form only reads them for printing.
    ''' </summary>
    Private lstMaintenance As System.Windows.Forms.ListView
    Private lstFuel As System.Windows.Forms.ListView
    Private lstManager As System.Windows.Forms.ListView
    ''' <summary>
    ''' These carry state across PrintPage calls, so each new page continues the same list from the
    ''' row where the previous page stopped.
    ''' </summary>
    Private nLastRow As Short = 0
    Private nPageNumber As Short = 1
    Private currentVehicle As clsVehicle

    Public Sub New(ByVal clsVeh As clsVehicle, ByVal pLstMnt As ListView, ByVal pLstFuel As ListView, ByVal pLstMgr As ListView)
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call
        Me.currentVehicle = clsVeh
        Me.lstMaintenance = pLstMnt
        Me.lstFuel = pLstFuel
        Me.lstManager = pLstMgr
        ' This must come after InitializeComponent, which creates pageSetup. Its settings are
        ' bound to printListDoc, so pages default to landscape.
        Me.pageSetup.PageSettings.Landscape = True
        PreviewPrintButton(printPreview)

    End Sub

#Region "Printing"
    Private Sub printListDoc_BeginPrint(ByVal sender As Object, ByVal e As System.Drawing.Printing.PrintEventArgs) Handles printListDoc.BeginPrint
        nPageNumber = 1
        nLastRow = 0
    End Sub
    Private Sub printListDoc_PrintPage( _
            ByVal sender As Object, _
            ByVal e As System.Drawing.Printing.PrintPageEventArgs) Handles printListDoc.PrintPage
        ' The tab captions "Maintenance", "Fuel" and "Task Manager" set in the designer must match
        ' these strings exactly, or a page prints nothing.
        Dim tabText As String = tabLists.SelectedTab.Text
        'Print maintenance, fuel, or task manager
        Try
            If tabText = "Maintenance" Then
                PrintMaintenance(e)
            ElseIf tabText = "Fuel" Then
                PrintFuel(e)
            ElseIf tabText = "Task Manager" Then
                PrintManager(e)
            End If
        Catch ex As InvalidCastException
            MsgBox("Line height and column widths must be whole numbers.", MsgBoxStyle.Exclamation)
            e.HasMorePages = False
        End Try
    End Sub
    Private Sub PrintMaintenance(ByVal e As System.Drawing.Printing.PrintPageEventArgs)
        'Get line height and column widths
        Dim propsToPrint As Boolean() 'This holds what columns to print
        Dim lineHeight As Short
        Dim widths As Short()
        ' All three lists share the one line height box. Its MaxLength of 3 keeps the text to
        ' three characters, so a numeric value fits in a Short. Empty text makes CShort throw, and
        ' PrintPage then refuses the page with a message.
        lineHeight = CShort(txtMntLineHeight.Text)
        'Column order: date, icon, maintenance, done by, odometer
        'cost, warranty, notes, nextdate
        ReDim widths(8)
        ' Each slot matches a list-view column by position. A slot for a column the user cannot
        ' choose gets width 0 and False in propsToPrint, so the two arrays must stay the same
        ' length and in the same order.
        widths(0) = CShort(txtMntDateWidth.Text)
        widths(1) = 0 'no icon
        widths(2) = CShort(txtMntMntWidth.Text)
        widths(3) = CShort(txtMntDoneByWidth.Text)
        widths(4) = CShort(txtMntOdometerWidth.Text)
        widths(5) = CShort(txtMntCostWidth.Text)
        widths(6) = CShort(txtMntWarrantyWidth.Text)
        widths(7) = CShort(txtMntNotesWidth.Text)
        widths(8) = 0 'No next date

        'There are no extra columns, we can look at the checkboxes to find propsToPrint
        ReDim propsToPrint(8)
        propsToPrint(0) = chkMntDate.Checked
        propsToPrint(1) = False 'icon column not present
        propsToPrint(2) = chkMntMnt.Checked
        propsToPrint(3) = chkMntDoneBy.Checked
        propsToPrint(4) = chkMntOdometer.Checked
        propsToPrint(5) = chkMntCost.Checked
        propsToPrint(6) = chkMntWarranty.Checked
        propsToPrint(7) = chkMntNotes.Checked
        propsToPrint(8) = False 'No next date column


        'Print maintenance    
        nLastRow = PrintListView(lstMaintenance, e, nPageNumber, _
                        pageSetup, widths, propsToPrint, lineHeight, _
                        lblColor.BackColor, lblTextColor.ForeColor, _
                        lblTextColor.Font, chkDrawGrid.Checked, chkVehInfo.Checked, _
                        chkVehDetails.Checked, currentVehicle, nLastRow)
        ' Runs once per page, after PrintListView has used the current number.
        nPageNumber += 1
    End Sub
    Private Sub PrintFuel(ByVal e As System.Drawing.Printing.PrintPageEventArgs)
        'Get line height and column widths
        Dim propsToPrint As Boolean() 'This holds what columns to print
        Dim lineHeight As Short
        Dim widths As Short()
        lineHeight = CShort(txtMntLineHeight.Text)
        'Column order: date, icon, volume, total cost, unit cost(total cost/volume)
        'octane, odometer, total trip (Difference on odometers), economy (trip/volume)
        'station
        ReDim widths(10)
        ' Fuel has 11 slots, from 0 to 10. The last one is never printed.
        widths(0) = CShort(txtFuelDateWidth.Text)
        widths(1) = 0 'no icon
        widths(2) = CShort(txtFuelVolumeWidth.Text)
        widths(3) = CShort(txtFuelTotalCostWidth.Text)
        widths(4) = CShort(txtFuelUnitCostWidth.Text)
        widths(5) = CShort(txtFuelOctaneWidth.Text)
        widths(6) = CShort(txtFuelOdometerWidth.Text)
        widths(7) = CShort(txtFuelTripWidth.Text)
        widths(8) = CShort(txtFuelEconomyWidth.Text)
        widths(9) = CShort(txtFuelStationWidth.Text)
        widths(10) = 0

        'There are no extra columns, we can look at the checkboxes to find propsToPrint
        ReDim propsToPrint(10)
        propsToPrint(0) = chkFuelDate.Checked
        propsToPrint(1) = False 'icon column not present
        propsToPrint(2) = chkFuelVolume.Checked
        propsToPrint(3) = chkFuelTotalCost.Checked
        propsToPrint(4) = chkFuelUnitCost.Checked
        propsToPrint(5) = chkFuelOctane.Checked
        propsToPrint(6) = chkFuelOdometer.Checked
        propsToPrint(7) = chkFuelTrip.Checked
        propsToPrint(8) = chkFuelEconomy.Checked
        propsToPrint(9) = chkFuelStation.Checked
        propsToPrint(10) = False

        'Print fuel   
        nLastRow = PrintListView(lstFuel, e, nPageNumber, _
                        pageSetup, widths, propsToPrint, lineHeight, _
                        lblColor.BackColor, lblTextColor.ForeColor, _
                        lblTextColor.Font, chkDrawGrid.Checked, chkVehInfo.Checked, _
                        chkVehDetails.Checked, currentVehicle, nLastRow)
        nPageNumber += 1
    End Sub
    Private Sub PrintManager(ByVal e As System.Drawing.Printing.PrintPageEventArgs)
        'Get line height and column widths
        Dim propsToPrint As Boolean() 'This holds what columns to print
        Dim lineHeight As Short
        Dim widths As Short()
        lineHeight = CShort(txtMntLineHeight.Text)
        'Column order: task, icon, interval type, distance interval, time interval, lastdate, lastodometer
        'nextdate, nextodometer
        ReDim widths(8)
        widths(0) = CShort(txtMgrTaskWidth.Text)
        widths(1) = 0 'no icon
        ' The interval type column is never offered, so it always gets width 0.
        widths(2) = 0 'no interval type
        widths(3) = CShort(txtMgrDistIntWidth.Text)
        widths(4) = CShort(txtMgrTimeIntWidth.Text)
        widths(5) = CShort(txtMgrLastDateWidth.Text)
        widths(6) = CShort(txtMgrLastOdomWidth.Text)
        widths(7) = CShort(txtMgrNextDateWidth.Text)
        widths(8) = CShort(txtMgrNextOdomWidth.Text)

        'There are no extra columns, we can look at the checkboxes to find propsToPrint
        ReDim propsToPrint(8)
        propsToPrint(0) = chkMgrTask.Checked
        propsToPrint(1) = False 'icon column not present
        propsToPrint(2) = False 'No interval column
        propsToPrint(3) = chkMgrDistInt.Checked
        propsToPrint(4) = chkMgrTimeInt.Checked
        propsToPrint(5) = chkMgrLastDate.Checked
        propsToPrint(6) = chkMgrLastOdom.Checked
        propsToPrint(7) = chkMgrNextDate.Checked
        propsToPrint(8) = chkMgrNextOdom.Checked

        'Print task manager   
        nLastRow = PrintListView(lstManager, e, nPageNumber, _
                        pageSetup, widths, propsToPrint, lineHeight, _
                        lblColor.BackColor, lblTextColor.ForeColor, _
                        lblTextColor.Font, chkDrawGrid.Checked, chkVehInfo.Checked, _
                        chkVehDetails.Checked, currentVehicle, nLastRow)
        nPageNumber += 1
    End Sub
#End Region
    Private Sub btnMntPreview_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnMntPreview.Click
        ' The preview is bound to printListDoc, so showing it runs PrintPage for the tab selected
        ' at that moment.
        printPreview.ShowDialog()
    End Sub

    Private Sub btnPgSetup_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPgSetup.Click
        pageSetup.ShowDialog()
    End Sub

    Private Sub btnColor_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnColor.Click
        Dim nResult As DialogResult = dlgColor.ShowDialog()
        ' Cancel keeps the current colour. PrintPage reads the grid colour from lblColor, and the
        ' text colour and font from lblTextColor.
        If nResult <> DialogResult.Cancel Then lblColor.BackColor = dlgColor.Color
    End Sub

    Private Sub btnText_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnText.Click
        ' dlgColor is shared with the grid colour button, so it opens on whichever colour was
        ' picked last.
        Dim nResult As DialogResult = dlgColor.ShowDialog()
        If nResult <> DialogResult.Cancel Then lblTextColor.ForeColor = dlgColor.Color
    End Sub

    Private Sub btnFont_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnFont.Click
        Dim nResult As DialogResult = dlgFont.ShowDialog()
        If nResult <> DialogResult.Cancel Then lblTextColor.Font = dlgFont.Font
    End Sub

    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        Me.Close()
    End Sub
End Class
