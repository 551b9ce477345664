#Region " Imports "

Option Explicit On 

Imports System.Drawing
Imports System.Resources

#End Region

Partial Public Class frmVehicle
    Inherits System.Windows.Forms.Form

#Region " Windows Form Designer Declarations "

#End Region

End Class
