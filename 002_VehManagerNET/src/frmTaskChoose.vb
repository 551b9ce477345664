''' <summary>
''' Picks one task from frmTasks' list: OK returns it as TaskID, Cancel returns no task.
''' </summary>
Public Class frmTaskChoose
    Inherits frmTasks

    Public Sub New()
        MyBase.New()

        btnOK.Visible = True
        btnCancel.Text = "&Cancel"
        Me.AcceptButton = btnOK
        Me.Text = "Choose a Task"
    End Sub

End Class
