Option Strict Off
Option Explicit On
Partial Public Class frmVehicle
    Inherits System.Windows.Forms.Form
#Region " Windows Form Designer generated code "

	''' <summary>
	''' WithEvents lets handler methods bind to these controls through Handles clauses. Assigning a
	''' new object to one of these fields moves those handlers from the old object to the new one.
	''' </summary>
	Friend WithEvents Label23 As System.Windows.Forms.Label
	''' <summary>
	''' Friend access lets any code in the same assembly read these controls or assign new ones to
	''' them, not just this form.
	''' </summary>
	Friend WithEvents Label22 As System.Windows.Forms.Label
	''' <summary>
	''' A GroupBox acts as a container: controls in its Controls collection move, hide and disable
	''' along with it.
	''' </summary>
	Friend WithEvents GroupBox12 As System.Windows.Forms.GroupBox
	''' <summary>
	''' A Label only displays its Text, which is a String. Under Option Strict Off, assigning a
	''' number to Text converts it implicitly using the current culture's format.
	''' </summary>
	Friend WithEvents lblTotalMnt As System.Windows.Forms.Label
    Friend WithEvents GroupBox11 As System.Windows.Forms.GroupBox
	Friend WithEvents Label12 As System.Windows.Forms.Label
	Friend WithEvents tbtnUnitConversion As System.Windows.Forms.ToolBarButton
	''' <summary>
	''' A ToolBarButton draws as a divider only when its Style is ToolBarButtonStyle.Separator. The
	''' field type alone does not make it one.
	''' </summary>
	Friend WithEvents tbtnSep4 As System.Windows.Forms.ToolBarButton
    Friend WithEvents Label21 As System.Windows.Forms.Label
    Friend WithEvents lblFuelFillups As System.Windows.Forms.Label
	Friend WithEvents lblOperatingCost As System.Windows.Forms.Label
	Friend WithEvents Label20 As System.Windows.Forms.Label
	Friend WithEvents lblOperatingCostLbl As System.Windows.Forms.Label
	Friend WithEvents Label11 As System.Windows.Forms.Label
	Friend WithEvents lblFuelTotalCost As System.Windows.Forms.Label
	Friend WithEvents Label10 As System.Windows.Forms.Label
	Friend WithEvents Label19 As System.Windows.Forms.Label
	Friend WithEvents Label9 As System.Windows.Forms.Label
	Friend WithEvents lblFuelTotalVolume As System.Windows.Forms.Label
	Friend WithEvents lblAvgCostDist As System.Windows.Forms.Label
	Friend WithEvents lblMntCostPerDist As System.Windows.Forms.Label
	''' <summary>
	''' A HelpProvider attaches help to individual controls through SetHelpString or SetHelpKeyword.
	''' Pressing F1 while such a control has focus shows that help.
	''' </summary>
	Friend WithEvents HelpProvider1 As System.Windows.Forms.HelpProvider
    Friend WithEvents lblMntCostPerDistLabel As System.Windows.Forms.Label
	Friend WithEvents tbtnDeleteVehicle As System.Windows.Forms.ToolBarButton
    Friend WithEvents lblAvgCostDistLabel As System.Windows.Forms.Label
    Friend WithEvents lblAvgPricePerFuel As System.Windows.Forms.Label
	Friend WithEvents Label8 As System.Windows.Forms.Label
	Friend WithEvents lblAvgPriceLabel As System.Windows.Forms.Label
	Friend WithEvents Label7 As System.Windows.Forms.Label
	Friend WithEvents tbtnNewEvent As System.Windows.Forms.ToolBarButton
	Friend WithEvents lblFuelEconomy As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
	Friend WithEvents GroupBox10 As System.Windows.Forms.GroupBox
    Friend WithEvents Label17 As System.Windows.Forms.Label
	Friend WithEvents Label5 As System.Windows.Forms.Label
	Friend WithEvents txtInsCoverage As System.Windows.Forms.TextBox
	Friend WithEvents tbtnSep5 As System.Windows.Forms.ToolBarButton
	Friend WithEvents GroupBox9 As System.Windows.Forms.GroupBox
	''' <summary>
	''' A TabPage appears only while it is in the TabControl's TabPages collection. Removing it from
	''' that collection hides it but does not dispose it.
	''' </summary>
	Friend WithEvents tpStatistics As System.Windows.Forms.TabPage
    Friend WithEvents lblVehOdometer As System.Windows.Forms.Label
    ''' <summary>
    ''' A MenuItem raises its own Click event, unlike toolbar buttons. It appears in a context menu
    ''' only after being added to that ContextMenu's MenuItems.
    ''' </summary>
    Friend WithEvents mnuMngDelete As System.Windows.Forms.MenuItem
	Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents lblVehCommon As System.Windows.Forms.Label
    Friend WithEvents mnuMngNew As System.Windows.Forms.MenuItem
	Friend WithEvents Label2 As System.Windows.Forms.Label
	Friend WithEvents tbtnSave As System.Windows.Forms.ToolBarButton
	Friend WithEvents mnuMngEdit As System.Windows.Forms.MenuItem
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents MenuItem3 As System.Windows.Forms.MenuItem
    ''' <summary>
    ''' A ContextMenu opens on right-click only for a control whose ContextMenu property refers to
    ''' it. One ContextMenu can serve several controls, and its SourceControl tells which one opened
    ''' it.
    ''' </summary>
    Friend WithEvents mnuManager As System.Windows.Forms.ContextMenu
    ''' <summary>
    ''' SelectedItems can be empty, for example after a click on blank space. Code reading
    ''' SelectedItems(0) must first check that Count is above zero, or it throws
    ''' ArgumentOutOfRangeException.
    ''' </summary>
    Friend WithEvents lstManager As System.Windows.Forms.ListView
	''' <summary>
	''' Assigning a new Image to a PictureBox does not dispose the previous one. Any image loaded
	''' from a file stays in memory until it is disposed explicitly.
	''' </summary>
	Friend WithEvents picThumb As System.Windows.Forms.PictureBox
	Friend WithEvents GroupBox8 As System.Windows.Forms.GroupBox
    Friend WithEvents tbtnSep1 As System.Windows.Forms.ToolBarButton
	Friend WithEvents GroupBox7 As System.Windows.Forms.GroupBox
	Friend WithEvents Label16 As System.Windows.Forms.Label
	Friend WithEvents tbtnUndo As System.Windows.Forms.ToolBarButton
	Friend WithEvents tbtnSep2 As System.Windows.Forms.ToolBarButton
    ''' <summary>
    ''' The declared type is clsCurrencyBox rather than TextBox, so any handler bound to this field
    ''' sees the members and events of that class.
    ''' </summary>
    Friend WithEvents txtInsPayment As clsCurrencyBox
	Friend WithEvents Label15 As System.Windows.Forms.Label
	''' <summary>
	''' SelectedIndex is -1 while no entry is chosen. Code that indexes Items with it must handle
	''' that case.
	''' </summary>
	Friend WithEvents cboInsPaymentCycle As System.Windows.Forms.ComboBox
	''' <summary>
	''' ListView items name their picture by ImageIndex or ImageKey within this ImageList. An index
	''' past the last image shows no picture and raises no error.
	''' </summary>
	Friend WithEvents imgMng As System.Windows.Forms.ImageList
	Friend WithEvents Label14 As System.Windows.Forms.Label
	Friend WithEvents txtInsNamed As System.Windows.Forms.TextBox
	Friend WithEvents Label13 As System.Windows.Forms.Label
	Friend WithEvents txtInsAgent As System.Windows.Forms.TextBox
	Friend WithEvents txtInsCompany As System.Windows.Forms.TextBox
	Friend WithEvents txtInsPolicyNum As System.Windows.Forms.TextBox
	''' <summary>
	''' A DateTimePicker's Value always holds a date, even if the user never changed it. No field
	''' here requires the end date to fall after dtInsStartDate.
	''' </summary>
	Friend WithEvents dtInsEndDate As System.Windows.Forms.DateTimePicker
	Friend WithEvents dtInsStartDate As System.Windows.Forms.DateTimePicker
	Friend WithEvents Label3 As System.Windows.Forms.Label
	Friend WithEvents txtInsContactPhone As System.Windows.Forms.TextBox
	Friend WithEvents txtInsContactAddress As System.Windows.Forms.TextBox
	Friend WithEvents GroupBox6 As System.Windows.Forms.GroupBox
	Friend WithEvents GroupBox5 As System.Windows.Forms.GroupBox
	Friend WithEvents txtWarrMisc As System.Windows.Forms.TextBox
	Friend WithEvents txtWarrEmisYr As clsNumberBox
	Friend WithEvents txtWarrEmisDist As clsNumberBox
	Friend WithEvents tbtnDelete As System.Windows.Forms.ToolBarButton
	Friend WithEvents txtWarrDriveYr As clsNumberBox
	Friend WithEvents txtWarrDriveDist As clsNumberBox
	Friend WithEvents tbtnSep3 As System.Windows.Forms.ToolBarButton
	Friend WithEvents txtWarrBumpDist As clsNumberBox
	Friend WithEvents txtWarrBumpYr As clsNumberBox
	Friend WithEvents tpTaskManager As System.Windows.Forms.TabPage
	Friend WithEvents tpInsurance As System.Windows.Forms.TabPage
	Friend WithEvents tpWarranty As System.Windows.Forms.TabPage
	Friend WithEvents mnuSepFuel1 As System.Windows.Forms.MenuItem
	Friend WithEvents mnuDeleteMnt As System.Windows.Forms.MenuItem
	Friend WithEvents GroupBox4 As System.Windows.Forms.GroupBox
	Friend WithEvents mnuDeleteFuel As System.Windows.Forms.MenuItem
	''' <summary>
	''' ToolBarButton raises no Click event of its own, so clicks on every tbtn button arrive
	''' through this ToolBar's ButtonClick event, which passes the pressed button.
	''' </summary>
	Friend WithEvents tbVehicle As System.Windows.Forms.ToolBar
	Friend WithEvents tbtnDetails As System.Windows.Forms.ToolBarButton
	Friend WithEvents mnuFuelNew As System.Windows.Forms.MenuItem
    Friend WithEvents tpMaintenance As System.Windows.Forms.TabPage
	Friend WithEvents mnuFuelEdit As System.Windows.Forms.MenuItem
	Friend WithEvents mnuSep1 As System.Windows.Forms.MenuItem
    ''' <summary>
    ''' Items added to this menu's MenuItems show in the order they were added. A MenuItem whose
    ''' Text is "-" is drawn as a separator line.
    ''' </summary>
    Friend WithEvents mnuFuel As System.Windows.Forms.ContextMenu
	Friend WithEvents mnuNew As System.Windows.Forms.MenuItem
	''' <summary>
	''' An ErrorProvider keeps showing its icon beside a control until SetError is called again for
	''' that control with an empty message.
	''' </summary>
	Friend WithEvents errProv As System.Windows.Forms.ErrorProvider
	''' <summary>
	''' SelectedIndexChanged fires each time the user switches tabs and also when code sets
	''' SelectedIndex or SelectedTab. A handler that loads a page's data therefore runs on both
	''' paths.
	''' </summary>
	Friend WithEvents tabVehicle As System.Windows.Forms.TabControl
	Friend WithEvents mnuEdit As System.Windows.Forms.MenuItem
	Friend WithEvents mnuMaintenance As System.Windows.Forms.ContextMenu
	Friend WithEvents lblVehVIN As System.Windows.Forms.Label
	Friend WithEvents pnlVehInfo As System.Windows.Forms.Panel
	Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
	''' <summary>
	''' When View is Details, each ListViewItem's SubItems fill the columns left to right. A
	''' SubItems index with no matching column is never shown.
	''' </summary>
	Friend WithEvents lstFuel As System.Windows.Forms.ListView
	Friend WithEvents lstMaintenance As System.Windows.Forms.ListView
	Friend WithEvents tbtnNew As System.Windows.Forms.ToolBarButton
	''' <summary>
	''' A ToolBar shows button images only when its ImageList property refers to this list. Each
	''' ToolBarButton's ImageIndex then picks one entry.
	''' </summary>
	Friend WithEvents imgsToolbar As System.Windows.Forms.ImageList
	Friend WithEvents tbtnPrint As System.Windows.Forms.ToolBarButton
	Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
	Friend WithEvents tpFuel As System.Windows.Forms.TabPage
    ''' <summary>
    ''' Label text does not wrap to grow the control unless AutoSize is set. A long formatted total
    ''' can be clipped by the label's fixed width.
    ''' </summary>
    Friend WithEvents lblMntTotalCost As System.Windows.Forms.Label
#End Region

    ''' <summary>
    ''' currentVehicle is Nothing until assigned, so reading its members before then throws a
    ''' NullReferenceException. nCurrentVehId starts at 0.
    ''' </summary>
    Private currentVehicle As clsVehicle
    ''' <summary>
    ''' Integer fields start at 0. No code here keeps this value in step with currentVehicle, so the
    ''' two agree only if both are set together.
    ''' </summary>
    Private nCurrentVehId As Integer

    ''' <summary>
    ''' InitializeComponent assigns components; Dispose still checks it for Nothing first.
    ''' </summary>
    Private components As System.ComponentModel.IContainer
End Class
