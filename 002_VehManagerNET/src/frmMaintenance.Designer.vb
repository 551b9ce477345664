<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> Partial Class frmMaintenance
	Inherits System.Windows.Forms.Form

	'Form overrides dispose to clean up the component list.
	Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
		If disposing Then
			If Not (components Is Nothing) Then
				components.Dispose()
			End If
		End If
		MyBase.Dispose(disposing)
	End Sub

    Private components As System.ComponentModel.IContainer

    Friend WithEvents tbtnSep3 As System.Windows.Forms.ToolBarButton
    Friend WithEvents imgsToolbar As System.Windows.Forms.ImageList
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents tbMnt As System.Windows.Forms.ToolBar
    Friend WithEvents dtMntDate As System.Windows.Forms.DateTimePicker
    Friend WithEvents cboMntMaintenance As System.Windows.Forms.ComboBox
    Friend WithEvents cboMntDoneBy As System.Windows.Forms.ComboBox
    Friend WithEvents txtMntCost As VehManager.NET.clsCurrencyBox
    Friend WithEvents txtMntOdometer As VehManager.NET.clsNumberBox
    Friend WithEvents txtMntMisc As System.Windows.Forms.TextBox
    Friend WithEvents chkMntWarrantyWork As System.Windows.Forms.CheckBox
    Friend WithEvents mnuConvert As System.Windows.Forms.ContextMenu
    Friend WithEvents btnEditTask As System.Windows.Forms.Button
    Friend WithEvents HelpProvider1 As System.Windows.Forms.HelpProvider
    Friend WithEvents lblVehOdometer As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents lblVehCommon As System.Windows.Forms.Label
    Friend WithEvents tbtnSave As System.Windows.Forms.ToolBarButton
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents tbtnSep1 As System.Windows.Forms.ToolBarButton
    Friend WithEvents tbtnUndo As System.Windows.Forms.ToolBarButton
    Friend WithEvents tbtnSep2 As System.Windows.Forms.ToolBarButton
    Friend WithEvents btnConvert As System.Windows.Forms.Button
    Friend WithEvents tbtnDelete As System.Windows.Forms.ToolBarButton
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents tbtnCancel As System.Windows.Forms.ToolBarButton
    Friend WithEvents mnuMI2KM As System.Windows.Forms.MenuItem
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents errProv As System.Windows.Forms.ErrorProvider
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents mnuKM2MI As System.Windows.Forms.MenuItem
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
    End Sub
End Class
