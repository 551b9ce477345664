''' <summary>
''' A dialog that creates or edits one task's name and description. The constructor stores the task
''' ID, with -1 meaning a new task, and fills the text boxes through LoadTask. Toolbar buttons then
''' drive validation and saving, reloading, deletion or cancelling. Each toolbar path that closes
''' the form sets DialogResult first, to OK after a save or successful delete and to Cancel
''' otherwise.
''' </summary>
Public Class frmTaskEdit

    Public Sub New(Optional ByVal pTaskID As Long = -1)
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call

        nCurrentTaskID = pTaskID
        ' The -1 default is the new-task sentinel used throughout, and the title shows which mode
        ' the dialog is in.
        If nCurrentTaskID = -1 Then
            Me.Text = "Task Editor - [New]"
        Else
            Me.Text = "Task Editor - [Edit]"
        End If

        ' LoadTask reads nCurrentTaskID, so it must run after the ID is assigned.
        Call LoadTask()

    End Sub

#Region " Menus "
    Private Sub tbMnt_ButtonClick(ByVal sender As Object, ByVal e As System.Windows.Forms.ToolBarButtonClickEventArgs) Handles tbMnt.ButtonClick
        ' Buttons are told apart by their Tag string, and a tag matching no case does nothing.
        Select Case e.Button.Tag
            Case "SAVE"
                ' A failed validation returns before saving, leaving the form open with the typed
                ' text intact.
                If ValidateForm() = False Then Exit Sub
                SaveLogic()
                Me.DialogResult = DialogResult.OK
                Me.Close()
            Case "UNDO"
                ' Undo discards edits by re-reading the stored task, or by blanking the boxes for
                ' a new task.
                LoadTask()
            Case "DELETE"
                DeleteLogic()
            Case "CANCEL"
                Me.DialogResult = DialogResult.Cancel
                Me.Close()

        End Select

    End Sub

    Private Sub SaveLogic()
        Dim cNewTask As clsTask
        Dim typTsk As clsTask.typclsTask

        ' A new task is built from a filled structure, while an existing one is loaded by ID and
        ' then has its properties assigned.
        If nCurrentTaskID = -1 Then
            'Adding a new task
            typTsk.tskName = Me.txtTskName.Text
            typTsk.tskDesc = Me.txtTskDesc.Text
            cNewTask = New clsTask(typTsk)

        Else
            'Updating
            Dim cTask As New clsTask(nCurrentTaskID)
            cTask.tskName = Me.txtTskName.Text
            cTask.tskDesc = Me.txtTskDesc.Text

        End If

    End Sub

#End Region

#Region " Control Events "
    Private Function ValidateForm() As Boolean
        ValidateForm = True
        ' An empty name is rejected before the duplicate check is ever run.
        If Me.txtTskName.Text = "" Then
            MsgBox("A task name is required.", MsgBoxStyle.OKOnly + MsgBoxStyle.Exclamation)
            ValidateForm = False
            Exit Function
        End If

        'Check to see if the task name already exists.
        If modPublicRoutines.TaskExists(Me.txtTskName.Text, nCurrentTaskID) Then
            MsgBox("The '" & Me.txtTskName.Text & "' task already exists.  Please enter another task name.", MsgBoxStyle.OKOnly + MsgBoxStyle.Exclamation)
            ValidateForm = False
            Exit Function
        End If

    End Function

#End Region

#Region " Form Level Routines "
    Private Sub LoadTask()
        'If the nTaskID is -1 then it's a new task.

        If nCurrentTaskID = -1 Then
            Me.txtTskName.Text = ""
            Me.txtTskDesc.Text = ""
        Else
            Dim cTask As New clsTask(nCurrentTaskID)

            Me.txtTskName.Text = cTask.tskName
            Me.txtTskDesc.Text = cTask.tskDesc

        End If
    End Sub

    Private Sub DeleteLogic()
        Dim msres As MsgBoxResult

        msres = MsgBox("Delete the current task?", MsgBoxStyle.YesNo + MsgBoxStyle.Question)
        If msres = MsgBoxResult.Yes Then
            ' A task that was never saved has no record, so confirming the delete just cancels the
            ' dialog.
            If nCurrentTaskID = -1 Then
                'New task; go ahead and cancel out of the form
                Me.DialogResult = DialogResult.Cancel
                Me.Close()
            Else
                Dim cTask As New clsTask(nCurrentTaskID)
                ' When Delete returns False the form stays open.
                If Not cTask.Delete() Then
                    MsgBox("""" & (cTask.tskName) & """ can not be deleted.  In order for a task to be deleted it must not be used in the maintenance record for any vehicle.", MsgBoxStyle.OKOnly + MsgBoxStyle.Information)
                Else
                    Me.DialogResult = DialogResult.OK
                    Me.Close()
                End If
            End If
        End If


    End Sub


#End Region

#Region " Form Level Variables "
    ''' <summary>
    ''' Set once in the constructor and -1 for a new task.
    ''' </summary>
    Private nCurrentTaskID As Long
#End Region


End Class
