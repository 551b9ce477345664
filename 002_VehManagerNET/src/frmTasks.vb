Public Class frmTasks
    Inherits System.Windows.Forms.Form
End Class
