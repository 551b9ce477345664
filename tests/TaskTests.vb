Imports VehManager.NET

''' <summary>
''' Exercises the task picker and the task list window against a fresh database. SavingTask types a
''' name into whichever frmTaskEdit the given action opens and presses Save, so New and Edit run
''' without a person. NewTask writes a task straight through clsTask for tests that need rows
''' already present.
''' </summary>
Public Class TaskTests
    ' Runs pAction while the frmTaskEdit it opens is filled with sName and saved.
    Private Sub SavingTask(ByVal sName As String, ByVal pAction As Action)
        FormDriver.AnsweringWith(Function(f)
                                     ' Any other form is passed over by returning False.
                                     If Not TypeOf f Is frmTaskEdit Then Return False
                                     Ctl(f, "txtTskName").Text = sName
                                     Run(f, "tbMnt_ButtonClick", Nothing, New ToolBarButtonClickEventArgs(Ctl(f, "tbtnSave")))
                                     Return True
                                 End Function, pAction)
    End Sub

    Private Function NewTask(ByVal sName As String) As Integer
        Dim typTsk As clsTask.typclsTask
        typTsk.tskName = sName
        typTsk.tskDesc = ""
        Return New clsTask(typTsk).tskID
    End Function

    <Fact>
    Public Sub NewAndEditShowInTheListAndChooseReturnsTheTask()
        TestDb.FreshDatabase()
        Dim f As New frmTaskChoose
        f.Show()
        Dim lst As ListView = Ctl(f, "lstTasks")
        SavingTask("Oil change", Sub() Run(f, "btnNew_Click", Nothing, EventArgs.Empty))
        ' After New saves, the new task is the selected row, which the following Edit then
        ' renames.
        Assert.Equal("Oil change", lst.SelectedItems(0).Text)
        SavingTask("Oil and filter", Sub() Run(f, "btnEdit_Click", Nothing, EventArgs.Empty))
        Assert.Equal("Oil and filter", lst.SelectedItems(0).Text)
        Run(f, "btnOK_Click", Nothing, EventArgs.Empty)
        Assert.Equal(DialogResult.OK, f.DialogResult)
        ' OK hands back the ID of the renamed task, which is looked up by its new name.
        Assert.Equal(GetTaskID("Oil and filter"), f.TaskID)
    End Sub

    <Fact>
    Public Sub DeleteRefusesATaskInUse()
        TestDb.FreshDatabase()
        Dim typMnt As clsMaintenance.typclsMaintenance
        typMnt.vehID = MaintenanceTests.NewVehicle("Daily")
        typMnt.tskID = NewTask("Oil change")
        typMnt.mntDate = Today
        ' This maintenance record uses the oil-change task, which makes that task impossible to
        ' delete.
        Dim cMnt As New clsMaintenance(typMnt)
        NewTask("Wax")

        Dim f As New frmTasks
        f.Show()
        Dim lst As ListView = Ctl(f, "lstTasks")
        lst.Items(0).Selected = True
        Answering(Sub() Run(f, "btnDelete_Click", Nothing, EventArgs.Empty), DialogResult.Yes)
        ' The second message, after the Yes confirmation, explains why the task in use is kept.
        Assert.Contains("must not be used in the maintenance record", Seen(1))
        lst.Items(1).Selected = True
        ' Wax is used by no record, so it is deleted and only the oil-change task remains in the
        ' list.
        Answering(Sub() Run(f, "btnDelete_Click", Nothing, EventArgs.Empty), DialogResult.Yes)
        Assert.Equal("Oil change", String.Join("|", lst.Items.Cast(Of ListViewItem).Select(Function(i) i.Text)))
    End Sub
End Class
