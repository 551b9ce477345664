Public Class frmVehicleWizard
    Inherits System.Windows.Forms.Form
    Public NewVehicleID As Integer
End Class
