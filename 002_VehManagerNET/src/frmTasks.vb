''' <summary>
''' The task list (Tools › Tasks). frmTaskChoose shows the same list with OK to pick one task.
''' </summary>
Public Class frmTasks

    ''' <summary>
    ''' Set only by btnOK_Click from column 1 of the selected row. A caller reads it after an OK
    ''' result, and it stays 0 if nothing was picked.
    ''' </summary>
    Public TaskID As Integer
    Dim bCreateTaskColumns As Boolean = True
    ''' <summary>
    ''' -1 matches no column, so the first header click is never taken as a repeat of the last one.
    ''' </summary>
    Dim nLastSorted As Integer = -1
    Dim sLastSortedDir As String = "ASC"

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        ' Runs in the constructor, so frmTaskChoose, whose constructor calls this one, opens with
        ' the list already filled.
        Call LoadTasks(lstTasks, bCreateTaskColumns)
    End Sub

#Region " Buttons "
    Private Sub btnNew_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnNew.Click
        Dim f As New frmTaskEdit
        ' frmTaskEdit does not return the new id, so it is found by name.
        If f.ShowDialog() = DialogResult.OK Then Call ReloadTasks(GetTaskID(f.txtTskName.Text))
    End Sub

    Private Sub btnEdit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnEdit.Click
        If lstTasks.SelectedItems.Count = 0 Then Exit Sub
        Dim nID As Short = CShort(lstTasks.SelectedItems(0).SubItems(1).Text)
        Dim f As New frmTaskEdit(nID)
        ' Reloading rebuilds the rows, so the edited task is found again by its id and reselected.
        If f.ShowDialog() = DialogResult.OK Then Call ReloadTasks(nID)
    End Sub

    Private Sub btnDelete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDelete.Click
        If lstTasks.SelectedItems.Count = 0 Then Exit Sub
        Dim cTask As New clsTask(CInt(lstTasks.SelectedItems(0).SubItems(1).Text))
        If MsgBox("Delete the task """ & cTask.tskName & """?", MsgBoxStyle.YesNo + MsgBoxStyle.Question) <> MsgBoxResult.Yes Then Exit Sub
        If Not cTask.Delete() Then
            MsgBox("""" & (cTask.tskName) & """ can not be deleted.  In order for a task to be deleted it must not be used in the maintenance record for any vehicle.", MsgBoxStyle.OKOnly + MsgBoxStyle.Information)
        End If
        ' Runs even when Delete fails. After a successful delete the id matches no row, so nothing
        ' is selected.
        Call ReloadTasks(cTask.tskID)
    End Sub

    Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click
        If lstTasks.SelectedItems.Count = 0 Then Exit Sub
        TaskID = CInt(lstTasks.SelectedItems(0).SubItems(1).Text)
        Me.DialogResult = DialogResult.OK
    End Sub

    Private Sub lstTasks_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles lstTasks.DoubleClick
        ' frmTaskChoose makes btnOK visible, so a double-click there picks the task, while the
        ' plain list opens it for editing.
        If btnOK.Visible Then Call btnOK_Click(sender, e) Else Call btnEdit_Click(sender, e)
    End Sub
#End Region

#Region " List "
    Private Sub ReloadTasks(ByVal nTaskID As Long)
        Call LoadTasks(lstTasks, bCreateTaskColumns)
        For Each lvItem As ListViewItem In lstTasks.Items
            ' Ids are matched as text, so task 7 selects the row whose column 1 reads "7".
            If lvItem.SubItems(1).Text = CStr(nTaskID) Then
                lvItem.Selected = True
                lvItem.EnsureVisible()
            End If
        Next
    End Sub

    Private Sub lstTasks_ColumnClick(ByVal sender As Object, ByVal e As System.Windows.Forms.ColumnClickEventArgs) Handles lstTasks.ColumnClick
        Dim Sorter As New SorterClass(e.Column)
        ' Every column, ids included, is given the String column type, unlike the typed sorts on
        ' the vehicle lists.
        Sorter.sColType = "System.String"
        ' The same column again flips the direction; a new column starts ascending.
        If nLastSorted = e.Column And sLastSortedDir = "ASC" Then Sorter.sSortDir = "DESC"
        sLastSortedDir = Sorter.sSortDir
        nLastSorted = e.Column

        ' Assigning the sorter sorts the list once. Clearing it keeps that order but leaves later
        ' additions unsorted.
        Me.lstTasks.ListViewItemSorter = Sorter
        Me.lstTasks.ListViewItemSorter = Nothing
    End Sub
#End Region

End Class
