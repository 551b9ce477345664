Public Class frmFinanceCalc
    Inherits System.Windows.Forms.Form
End Class
