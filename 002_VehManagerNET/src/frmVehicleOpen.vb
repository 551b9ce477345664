Partial Public Class frmVehicleOpen

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call

    End Sub

#Region " Variables Declarations "
    'Do we need to create the vehicle's columns
    Dim bCreateVehColumns As Boolean = True

    'Handle the selection and sorting
    Private arrSelectedVehicles As System.Collections.ArrayList = New System.Collections.ArrayList
    ''' <summary>
    ''' Sort state is the last clicked column and its direction. It starts at column 0 ascending, so
    ''' a first click on column 0 sorts it descending.
    ''' </summary>
    Private sLastSortedDir As String = "ASC"
    Private nLastSorted As Integer = 0
#End Region

#Region " Window Event Procedures "
    Private Sub frmVehicleOpen_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.Cursor = Cursors.WaitCursor

        Call LoadVehicles(Me.lstVehicles, bCreateVehColumns)

        If GetVehCount() < 1 Then
            Me.btnPrint.Enabled = False
        End If

        Me.Cursor = Cursors.Default
    End Sub

    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Holds the primary key text from column 1 of each vehicle chosen on Open, already-open
    ''' vehicles left out. It stays empty when the dialog is cancelled.
    ''' </summary>
    Public ReadOnly Property SelectedVehicles() As System.Collections.ArrayList
        Get
            Return arrSelectedVehicles
        End Get
    End Property

    Private Sub btnOpen_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOpen.Click, mnuOpen.Click
        Call OpenLogic()
    End Sub

    ''' <summary>
    ''' With nothing selected this returns and the dialog stays open. Otherwise the dialog closes
    ''' even when every selected vehicle was already open and skipped. Column 1 must hold an integer
    ''' key or CInt throws.
    ''' </summary>
    Private Sub OpenLogic()
        Dim bTrue As Boolean = True
        Dim li As ListViewItem

        'Make sure they selected an item
        If Me.lstVehicles.SelectedItems.Count < 1 Then Exit Sub

        'Loop through each selected vehicle
        For Each li In Me.lstVehicles.SelectedItems

            'if the vehicle is already open, don't let it open again
            If bagOpenVehicles.Exists(CInt(li.SubItems(1).Text)) = bTrue Then
                MsgBox(li.SubItems(0).Text & " is already open.", _
                       MsgBoxStyle.OkOnly + _
                       MsgBoxStyle.Information)
            Else
                'Add the vehicle PK to an arraylist
                arrSelectedVehicles.Add(li.SubItems(1).Text)
            End If

        Next

        Me.Close()
    End Sub

    Private Sub lstVehicles_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles lstVehicles.DoubleClick
        Call OpenLogic()
    End Sub
#End Region

#Region " Menu Procedures "
    Private Sub mnuLarge_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuLarge.Click
        Me.lstVehicles.View = View.LargeIcon
    End Sub

    Private Sub mnuSmall_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuSmall.Click
        Me.lstVehicles.View = View.SmallIcon
    End Sub

    Private Sub mnuList_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuList.Click
        Me.lstVehicles.View = View.List
    End Sub

    Private Sub mnuDetails_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuDetails.Click
        Me.lstVehicles.View = View.Details
    End Sub

    Private Sub mnuDelete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuDelete.Click
        Dim bTrue As Boolean = True
        Dim vh As clsVehicle, li As ListViewItem
        Dim nResult As MsgBoxResult

        'Make sure they have somethig selected
        If Me.lstVehicles.SelectedItems.Count < 1 Then Exit Sub

        'Confirm they want to remove all
        nResult = MsgBox("Delete all selected vehicles?", _
                           MsgBoxStyle.YesNo + MsgBoxStyle.Question)

        ' The list is reloaded whether or not the user confirmed. Open vehicles are reported and
        ' kept, and the others are deleted one at a time.
        Me.Cursor = Cursors.WaitCursor

        'If they said Yes
        If nResult = MsgBoxResult.Yes Then

            'Loop through the list box
            For Each li In Me.lstVehicles.SelectedItems

                'if the vehicle is open, don't let it be deleted
                If bagOpenVehicles.Exists(CInt(li.SubItems(1).Text)) = bTrue Then
                    MsgBox(li.SubItems(0).Text & " is open, it cannot be deleted from here.", _
                                MsgBoxStyle.OkOnly + MsgBoxStyle.Information)
                Else
                    'Delete the selected item
                    vh = New clsVehicle(CInt(li.SubItems(1).Text))
                    vh.Delete()
                End If

            Next

        End If

        'repopulate the list
        Call LoadVehicles(Me.lstVehicles, bCreateVehColumns)

        Me.Cursor = Cursors.Default
    End Sub
#End Region

#Region " Handle Sorting "
    ''' <summary>
    ''' Assigning ListViewItemSorter sorts the items at once. Clearing it right after keeps that
    ''' order without re-sorting items added later, as by a reload.
    ''' </summary>
    Private Sub lstVehicles_ColumnClick(ByVal sender As Object, ByVal e As System.Windows.Forms.ColumnClickEventArgs) Handles lstVehicles.ColumnClick
        Me.Cursor = Cursors.WaitCursor

        'Instantiate the sorter
        Dim Sorter As New SorterClass(e.Column)

        'set the column type
        Select Case e.Column
            ' These indexes must match the column order LoadVehicles creates. Moving a column
            ' means updating this map.
            Case 8, 12             'date
                Sorter.sColType = "System.DateTime"
            Case 1, 2      'integer 
                Sorter.sColType = "System.Int16"
            Case 7, 11             'numeric
                Sorter.sColType = "System.Decimal"
            Case 9             'float
                Sorter.sColType = "System.Currency"
            Case 0, 3, 4, 5, 6, 10  'char
                Sorter.sColType = "System.String"
            Case Else         'string
                Sorter.sColType = "System.String"
        End Select

        ' Clicking the same column flips the direction and a new column starts ascending. Example:
        ' column 3 gives ASC, 3 again DESC, 3 again ASC, then column 5 ASC.
        If nLastSorted = e.Column Then
            If sLastSortedDir = "ASC" Then
                Sorter.sSortDir = "DESC"
            Else
                Sorter.sSortDir = "ASC"
            End If
        Else
            Sorter.sSortDir = "ASC"
        End If

        sLastSortedDir = Sorter.sSortDir
        nLastSorted = e.Column

        'assign the listview sorter
        Me.lstVehicles.ListViewItemSorter = Sorter

        'remove the listview sorter
        Me.lstVehicles.ListViewItemSorter = Nothing

        Me.Cursor = Cursors.Default
    End Sub
#End Region

    Private Sub btnPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPrint.Click
        Dim frmPrint As frmPrintVehicles

        frmPrint = New frmPrintVehicles(Me.lstVehicles)
        frmPrint.ShowDialog()
        frmPrint.Dispose()
    End Sub
End Class
