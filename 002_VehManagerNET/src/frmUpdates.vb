Public Class frmUpdates
    Inherits System.Windows.Forms.Form
End Class
