Public Class frmTaskChoose
    Inherits System.Windows.Forms.Form
    Public TaskID As Integer
End Class
