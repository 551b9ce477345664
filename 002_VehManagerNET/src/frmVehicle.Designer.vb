#Region " Option Statements "

Option Strict On
Option Explicit On

#End Region

Partial Public Class frmVehicle
    Inherits System.Windows.Forms.Form

#Region " Component Designer generated code "

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(frmVehicle))
        Me.lstMaintenance = New System.Windows.Forms.ListView
        Me.mnuMaintenance = New System.Windows.Forms.ContextMenu
        Me.mnuEdit = New System.Windows.Forms.MenuItem
        Me.mnuNew = New System.Windows.Forms.MenuItem
        Me.mnuSep1 = New System.Windows.Forms.MenuItem
        Me.mnuDeleteMnt = New System.Windows.Forms.MenuItem
        Me.lstFuel = New System.Windows.Forms.ListView
        Me.mnuFuel = New System.Windows.Forms.ContextMenu
        Me.mnuFuelEdit = New System.Windows.Forms.MenuItem
        Me.mnuFuelNew = New System.Windows.Forms.MenuItem
        Me.mnuSepFuel1 = New System.Windows.Forms.MenuItem
        Me.mnuDeleteFuel = New System.Windows.Forms.MenuItem
        Me.tabVehicle = New System.Windows.Forms.TabControl
        Me.tpMaintenance = New System.Windows.Forms.TabPage
        Me.tpFuel = New System.Windows.Forms.TabPage
        Me.tpWarranty = New System.Windows.Forms.TabPage
        Me.GroupBox4 = New System.Windows.Forms.GroupBox
        Me.txtWarrMisc = New System.Windows.Forms.TextBox
        Me.GroupBox3 = New System.Windows.Forms.GroupBox
        Me.txtWarrEmisDist = New VehManager.NET.clsNumberBox
        Me.Label5 = New System.Windows.Forms.Label
        Me.txtWarrEmisYr = New VehManager.NET.clsNumberBox
        Me.Label6 = New System.Windows.Forms.Label
        Me.GroupBox2 = New System.Windows.Forms.GroupBox
        Me.txtWarrDriveDist = New VehManager.NET.clsNumberBox
        Me.Label3 = New System.Windows.Forms.Label
        Me.txtWarrDriveYr = New VehManager.NET.clsNumberBox
        Me.Label4 = New System.Windows.Forms.Label
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.txtWarrBumpDist = New VehManager.NET.clsNumberBox
        Me.Label2 = New System.Windows.Forms.Label
        Me.txtWarrBumpYr = New VehManager.NET.clsNumberBox
        Me.Label1 = New System.Windows.Forms.Label
        Me.tpInsurance = New System.Windows.Forms.TabPage
        Me.GroupBox9 = New System.Windows.Forms.GroupBox
        Me.txtInsCoverage = New System.Windows.Forms.TextBox
        Me.GroupBox8 = New System.Windows.Forms.GroupBox
        Me.txtInsCompany = New System.Windows.Forms.TextBox
        Me.txtInsPolicyNum = New System.Windows.Forms.TextBox
        Me.Label12 = New System.Windows.Forms.Label
        Me.Label11 = New System.Windows.Forms.Label
        Me.txtInsNamed = New System.Windows.Forms.TextBox
        Me.Label14 = New System.Windows.Forms.Label
        Me.GroupBox7 = New System.Windows.Forms.GroupBox
        Me.cboInsPaymentCycle = New System.Windows.Forms.ComboBox
        Me.txtInsPayment = New VehManager.NET.clsCurrencyBox
        Me.Label15 = New System.Windows.Forms.Label
        Me.Label16 = New System.Windows.Forms.Label
        Me.GroupBox6 = New System.Windows.Forms.GroupBox
        Me.dtInsEndDate = New System.Windows.Forms.DateTimePicker
        Me.dtInsStartDate = New System.Windows.Forms.DateTimePicker
        Me.Label9 = New System.Windows.Forms.Label
        Me.Label10 = New System.Windows.Forms.Label
        Me.GroupBox5 = New System.Windows.Forms.GroupBox
        Me.txtInsContactAddress = New System.Windows.Forms.TextBox
        Me.Label7 = New System.Windows.Forms.Label
        Me.txtInsContactPhone = New System.Windows.Forms.TextBox
        Me.Label8 = New System.Windows.Forms.Label
        Me.txtInsAgent = New System.Windows.Forms.TextBox
        Me.Label13 = New System.Windows.Forms.Label
        Me.tpTaskManager = New System.Windows.Forms.TabPage
        Me.lstManager = New System.Windows.Forms.ListView
        Me.mnuManager = New System.Windows.Forms.ContextMenu
        Me.mnuMngEdit = New System.Windows.Forms.MenuItem
        Me.mnuMngNew = New System.Windows.Forms.MenuItem
        Me.MenuItem3 = New System.Windows.Forms.MenuItem
        Me.mnuMngDelete = New System.Windows.Forms.MenuItem
        Me.imgMng = New System.Windows.Forms.ImageList(Me.components)
        Me.tpStatistics = New System.Windows.Forms.TabPage
        Me.GroupBox12 = New System.Windows.Forms.GroupBox
        Me.lblOperatingCost = New System.Windows.Forms.Label
        Me.lblOperatingCostLbl = New System.Windows.Forms.Label
        Me.GroupBox11 = New System.Windows.Forms.GroupBox
        Me.lblMntCostPerDist = New System.Windows.Forms.Label
        Me.lblMntCostPerDistLabel = New System.Windows.Forms.Label
        Me.lblMntTotalCost = New System.Windows.Forms.Label
        Me.Label23 = New System.Windows.Forms.Label
        Me.lblTotalMnt = New System.Windows.Forms.Label
        Me.Label22 = New System.Windows.Forms.Label
        Me.GroupBox10 = New System.Windows.Forms.GroupBox
        Me.lblFuelFillups = New System.Windows.Forms.Label
        Me.Label21 = New System.Windows.Forms.Label
        Me.lblFuelTotalCost = New System.Windows.Forms.Label
        Me.Label20 = New System.Windows.Forms.Label
        Me.lblFuelTotalVolume = New System.Windows.Forms.Label
        Me.Label19 = New System.Windows.Forms.Label
        Me.lblAvgCostDist = New System.Windows.Forms.Label
        Me.lblAvgCostDistLabel = New System.Windows.Forms.Label
        Me.lblAvgPricePerFuel = New System.Windows.Forms.Label
        Me.lblAvgPriceLabel = New System.Windows.Forms.Label
        Me.lblFuelEconomy = New System.Windows.Forms.Label
        Me.Label17 = New System.Windows.Forms.Label
        Me.tbVehicle = New System.Windows.Forms.ToolBar
        Me.tbtnNew = New System.Windows.Forms.ToolBarButton
        Me.tbtnSave = New System.Windows.Forms.ToolBarButton
        Me.tbtnSep1 = New System.Windows.Forms.ToolBarButton
        Me.tbtnPrint = New System.Windows.Forms.ToolBarButton
        Me.tbtnSep2 = New System.Windows.Forms.ToolBarButton
        Me.tbtnDelete = New System.Windows.Forms.ToolBarButton
        Me.tbtnDeleteVehicle = New System.Windows.Forms.ToolBarButton
        Me.tbtnSep4 = New System.Windows.Forms.ToolBarButton
        Me.tbtnUndo = New System.Windows.Forms.ToolBarButton
        Me.tbtnSep3 = New System.Windows.Forms.ToolBarButton
        Me.tbtnDetails = New System.Windows.Forms.ToolBarButton
        Me.tbtnSep5 = New System.Windows.Forms.ToolBarButton
        Me.tbtnNewEvent = New System.Windows.Forms.ToolBarButton
        Me.tbtnUnitConversion = New System.Windows.Forms.ToolBarButton
        Me.imgsToolbar = New System.Windows.Forms.ImageList(Me.components)
        Me.pnlVehInfo = New System.Windows.Forms.Panel
        Me.picThumb = New System.Windows.Forms.PictureBox
        Me.lblVehVIN = New System.Windows.Forms.Label
        Me.lblVehOdometer = New System.Windows.Forms.Label
        Me.lblVehCommon = New System.Windows.Forms.Label
        Me.errProv = New System.Windows.Forms.ErrorProvider
        Me.HelpProvider1 = New System.Windows.Forms.HelpProvider
        Me.tabVehicle.SuspendLayout()
        Me.tpMaintenance.SuspendLayout()
        Me.tpFuel.SuspendLayout()
        Me.tpWarranty.SuspendLayout()
        Me.GroupBox4.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.tpInsurance.SuspendLayout()
        Me.GroupBox9.SuspendLayout()
        Me.GroupBox8.SuspendLayout()
        Me.GroupBox7.SuspendLayout()
        Me.GroupBox6.SuspendLayout()
        Me.GroupBox5.SuspendLayout()
        Me.tpTaskManager.SuspendLayout()
        Me.tpStatistics.SuspendLayout()
        Me.GroupBox12.SuspendLayout()
        Me.GroupBox11.SuspendLayout()
        Me.GroupBox10.SuspendLayout()
        Me.pnlVehInfo.SuspendLayout()
        Me.SuspendLayout()
        '
        'lstMaintenance
        '
        Me.lstMaintenance.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.lstMaintenance.ContextMenu = Me.mnuMaintenance
        Me.lstMaintenance.FullRowSelect = True
        Me.lstMaintenance.GridLines = True
        Me.lstMaintenance.HideSelection = False
        Me.lstMaintenance.Location = New System.Drawing.Point(8, 8)
        Me.lstMaintenance.Name = "lstMaintenance"
        Me.lstMaintenance.Size = New System.Drawing.Size(628, 279)
        Me.lstMaintenance.TabIndex = 0
        Me.lstMaintenance.View = System.Windows.Forms.View.Details
        '
        'mnuMaintenance
        '
        Me.mnuMaintenance.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.mnuEdit, Me.mnuNew, Me.mnuSep1, Me.mnuDeleteMnt})
        '
        'mnuEdit
        '
        Me.mnuEdit.DefaultItem = True
        Me.mnuEdit.Index = 0
        Me.mnuEdit.Text = "&Edit Selected"
        '
        'mnuNew
        '
        Me.mnuNew.Index = 1
        Me.mnuNew.Shortcut = System.Windows.Forms.Shortcut.CtrlN
        Me.mnuNew.Text = "&New"
        '
        'mnuSep1
        '
        Me.mnuSep1.Index = 2
        Me.mnuSep1.Text = "-"
        '
        'mnuDeleteMnt
        '
        Me.mnuDeleteMnt.Index = 3
        Me.mnuDeleteMnt.Text = "&Delete Selected Record(s)"
        '
        'lstFuel
        '
        Me.lstFuel.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.lstFuel.ContextMenu = Me.mnuFuel
        Me.lstFuel.FullRowSelect = True
        Me.lstFuel.GridLines = True
        Me.lstFuel.HideSelection = False
        Me.lstFuel.Location = New System.Drawing.Point(8, 8)
        Me.lstFuel.Name = "lstFuel"
        Me.lstFuel.Size = New System.Drawing.Size(628, 279)
        Me.lstFuel.TabIndex = 1
        Me.lstFuel.View = System.Windows.Forms.View.Details
        '
        'mnuFuel
        '
        Me.mnuFuel.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.mnuFuelEdit, Me.mnuFuelNew, Me.mnuSepFuel1, Me.mnuDeleteFuel})
        '
        'mnuFuelEdit
        '
        Me.mnuFuelEdit.DefaultItem = True
        Me.mnuFuelEdit.Index = 0
        Me.mnuFuelEdit.Text = "&Edit Selected"
        '
        'mnuFuelNew
        '
        Me.mnuFuelNew.Index = 1
        Me.mnuFuelNew.Shortcut = System.Windows.Forms.Shortcut.CtrlN
        Me.mnuFuelNew.Text = "&New"
        '
        'mnuSepFuel1
        '
        Me.mnuSepFuel1.Index = 2
        Me.mnuSepFuel1.Text = "-"
        '
        'mnuDeleteFuel
        '
        Me.mnuDeleteFuel.Index = 3
        Me.mnuDeleteFuel.Text = "&Delete Selected Record(s)"
        '
        'tabVehicle
        '
        Me.tabVehicle.Appearance = System.Windows.Forms.TabAppearance.FlatButtons
        Me.tabVehicle.Controls.AddRange(New System.Windows.Forms.Control() {Me.tpMaintenance, Me.tpFuel, Me.tpWarranty, Me.tpInsurance, Me.tpTaskManager, Me.tpStatistics})
        Me.tabVehicle.Dock = System.Windows.Forms.DockStyle.Fill
        Me.tabVehicle.HotTrack = True
        Me.tabVehicle.Location = New System.Drawing.Point(0, 80)
        Me.tabVehicle.Name = "tabVehicle"
        Me.tabVehicle.SelectedIndex = 0
        Me.tabVehicle.Size = New System.Drawing.Size(656, 326)
        Me.tabVehicle.SizeMode = System.Windows.Forms.TabSizeMode.Fixed
        Me.tabVehicle.TabIndex = 5
        '
        'tpMaintenance
        '
        Me.tpMaintenance.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.tpMaintenance.Controls.AddRange(New System.Windows.Forms.Control() {Me.lstMaintenance})
        Me.tpMaintenance.Location = New System.Drawing.Point(4, 25)
        Me.tpMaintenance.Name = "tpMaintenance"
        Me.tpMaintenance.Size = New System.Drawing.Size(648, 297)
        Me.tpMaintenance.TabIndex = 0
        Me.tpMaintenance.Text = "Maintenance"
        '
        'tpFuel
        '
        Me.tpFuel.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.tpFuel.Controls.AddRange(New System.Windows.Forms.Control() {Me.lstFuel})
        Me.tpFuel.Location = New System.Drawing.Point(4, 25)
        Me.tpFuel.Name = "tpFuel"
        Me.tpFuel.Size = New System.Drawing.Size(648, 297)
        Me.tpFuel.TabIndex = 1
        Me.tpFuel.Text = "Fuel"
        '
        'tpWarranty
        '
        Me.tpWarranty.AutoScroll = True
        Me.tpWarranty.BackColor = System.Drawing.SystemColors.Window
        Me.tpWarranty.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.tpWarranty.Controls.AddRange(New System.Windows.Forms.Control() {Me.GroupBox4, Me.GroupBox3, Me.GroupBox2, Me.GroupBox1})
        Me.tpWarranty.Location = New System.Drawing.Point(4, 25)
        Me.tpWarranty.Name = "tpWarranty"
        Me.tpWarranty.Size = New System.Drawing.Size(648, 297)
        Me.tpWarranty.TabIndex = 2
        Me.tpWarranty.Text = "Warranty"
        '
        'GroupBox4
        '
        Me.GroupBox4.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.GroupBox4.Controls.AddRange(New System.Windows.Forms.Control() {Me.txtWarrMisc})
        Me.GroupBox4.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.GroupBox4.Location = New System.Drawing.Point(8, 96)
        Me.GroupBox4.Name = "GroupBox4"
        Me.GroupBox4.Size = New System.Drawing.Size(628, 184)
        Me.GroupBox4.TabIndex = 3
        Me.GroupBox4.TabStop = False
        Me.GroupBox4.Text = "Notes"
        '
        'txtWarrMisc
        '
        Me.txtWarrMisc.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.txtWarrMisc.Location = New System.Drawing.Point(8, 16)
        Me.txtWarrMisc.Multiline = True
        Me.txtWarrMisc.Name = "txtWarrMisc"
        Me.txtWarrMisc.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtWarrMisc.Size = New System.Drawing.Size(612, 160)
        Me.txtWarrMisc.TabIndex = 0
        Me.txtWarrMisc.Text = ""
        '
        'GroupBox3
        '
        Me.GroupBox3.Controls.AddRange(New System.Windows.Forms.Control() {Me.txtWarrEmisDist, Me.Label5, Me.txtWarrEmisYr, Me.Label6})
        Me.GroupBox3.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.GroupBox3.Location = New System.Drawing.Point(204, 16)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(192, 72)
        Me.GroupBox3.TabIndex = 1
        Me.GroupBox3.TabStop = False
        Me.GroupBox3.Text = "Emissions"
        '
        'txtWarrEmisDist
        '
        Me.txtWarrEmisDist.Location = New System.Drawing.Point(96, 44)
        Me.txtWarrEmisDist.MaxLength = 10
        Me.txtWarrEmisDist.Name = "txtWarrEmisDist"
        Me.txtWarrEmisDist.Size = New System.Drawing.Size(80, 20)
        Me.txtWarrEmisDist.TabIndex = 1
        Me.txtWarrEmisDist.Text = ""
        '
        'Label5
        '
        Me.Label5.Location = New System.Drawing.Point(96, 28)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(80, 16)
        Me.Label5.TabIndex = 2
        Me.Label5.Text = "Distance"
        '
        'txtWarrEmisYr
        '
        Me.txtWarrEmisYr.Location = New System.Drawing.Point(8, 44)
        Me.txtWarrEmisYr.MaxLength = 4
        Me.txtWarrEmisYr.Name = "txtWarrEmisYr"
        Me.txtWarrEmisYr.Size = New System.Drawing.Size(68, 20)
        Me.txtWarrEmisYr.TabIndex = 0
        Me.txtWarrEmisYr.Text = ""
        '
        'Label6
        '
        Me.Label6.Location = New System.Drawing.Point(8, 28)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(72, 16)
        Me.Label6.TabIndex = 0
        Me.Label6.Text = "Time (Years)"
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.AddRange(New System.Windows.Forms.Control() {Me.txtWarrDriveDist, Me.Label3, Me.txtWarrDriveYr, Me.Label4})
        Me.GroupBox2.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.GroupBox2.Location = New System.Drawing.Point(400, 16)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(192, 72)
        Me.GroupBox2.TabIndex = 2
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "Drivetrain"
        '
        'txtWarrDriveDist
        '
        Me.txtWarrDriveDist.Location = New System.Drawing.Point(96, 44)
        Me.txtWarrDriveDist.MaxLength = 10
        Me.txtWarrDriveDist.Name = "txtWarrDriveDist"
        Me.txtWarrDriveDist.Size = New System.Drawing.Size(80, 20)
        Me.txtWarrDriveDist.TabIndex = 1
        Me.txtWarrDriveDist.Text = ""
        '
        'Label3
        '
        Me.Label3.Location = New System.Drawing.Point(96, 28)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(80, 16)
        Me.Label3.TabIndex = 2
        Me.Label3.Text = "Distance"
        '
        'txtWarrDriveYr
        '
        Me.txtWarrDriveYr.Location = New System.Drawing.Point(8, 44)
        Me.txtWarrDriveYr.MaxLength = 4
        Me.txtWarrDriveYr.Name = "txtWarrDriveYr"
        Me.txtWarrDriveYr.Size = New System.Drawing.Size(68, 20)
        Me.txtWarrDriveYr.TabIndex = 0
        Me.txtWarrDriveYr.Text = ""
        '
        'Label4
        '
        Me.Label4.Location = New System.Drawing.Point(8, 28)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(72, 16)
        Me.Label4.TabIndex = 0
        Me.Label4.Text = "Time (Years)"
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.AddRange(New System.Windows.Forms.Control() {Me.txtWarrBumpDist, Me.Label2, Me.txtWarrBumpYr, Me.Label1})
        Me.GroupBox1.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.GroupBox1.Location = New System.Drawing.Point(8, 16)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(192, 72)
        Me.GroupBox1.TabIndex = 0
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Bumper to Bumper"
        '
        'txtWarrBumpDist
        '
        Me.txtWarrBumpDist.Location = New System.Drawing.Point(96, 44)
        Me.txtWarrBumpDist.MaxLength = 10
        Me.txtWarrBumpDist.Name = "txtWarrBumpDist"
        Me.txtWarrBumpDist.Size = New System.Drawing.Size(80, 20)
        Me.txtWarrBumpDist.TabIndex = 1
        Me.txtWarrBumpDist.Text = ""
        '
        'Label2
        '
        Me.Label2.Location = New System.Drawing.Point(96, 28)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(80, 16)
        Me.Label2.TabIndex = 2
        Me.Label2.Text = "Distance"
        '
        'txtWarrBumpYr
        '
        Me.txtWarrBumpYr.Location = New System.Drawing.Point(8, 44)
        Me.txtWarrBumpYr.MaxLength = 4
        Me.txtWarrBumpYr.Name = "txtWarrBumpYr"
        Me.txtWarrBumpYr.Size = New System.Drawing.Size(68, 20)
        Me.txtWarrBumpYr.TabIndex = 0
        Me.txtWarrBumpYr.Text = ""
        '
        'Label1
        '
        Me.Label1.Location = New System.Drawing.Point(8, 28)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(72, 16)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "Time (Years)"
        '
        'tpInsurance
        '
        Me.tpInsurance.AutoScroll = True
        Me.tpInsurance.BackColor = System.Drawing.SystemColors.Window
        Me.tpInsurance.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.tpInsurance.Controls.AddRange(New System.Windows.Forms.Control() {Me.GroupBox9, Me.GroupBox8, Me.GroupBox7, Me.GroupBox6, Me.GroupBox5})
        Me.tpInsurance.Location = New System.Drawing.Point(4, 25)
        Me.tpInsurance.Name = "tpInsurance"
        Me.tpInsurance.Size = New System.Drawing.Size(648, 297)
        Me.tpInsurance.TabIndex = 3
        Me.tpInsurance.Text = "Insurance"
        '
        'GroupBox9
        '
        Me.GroupBox9.Controls.AddRange(New System.Windows.Forms.Control() {Me.txtInsCoverage})
        Me.GroupBox9.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.GroupBox9.Location = New System.Drawing.Point(560, 4)
        Me.GroupBox9.Name = "GroupBox9"
        Me.GroupBox9.Size = New System.Drawing.Size(252, 264)
        Me.GroupBox9.TabIndex = 4
        Me.GroupBox9.TabStop = False
        Me.GroupBox9.Text = "Coverage Details"
        '
        'txtInsCoverage
        '
        Me.txtInsCoverage.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.txtInsCoverage.Location = New System.Drawing.Point(8, 20)
        Me.txtInsCoverage.MaxLength = 64000
        Me.txtInsCoverage.Multiline = True
        Me.txtInsCoverage.Name = "txtInsCoverage"
        Me.txtInsCoverage.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtInsCoverage.Size = New System.Drawing.Size(236, 236)
        Me.txtInsCoverage.TabIndex = 0
        Me.txtInsCoverage.Text = ""
        '
        'GroupBox8
        '
        Me.GroupBox8.Controls.AddRange(New System.Windows.Forms.Control() {Me.txtInsCompany, Me.txtInsPolicyNum, Me.Label12, Me.Label11, Me.txtInsNamed, Me.Label14})
        Me.GroupBox8.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.GroupBox8.Location = New System.Drawing.Point(8, 4)
        Me.GroupBox8.Name = "GroupBox8"
        Me.GroupBox8.Size = New System.Drawing.Size(252, 180)
        Me.GroupBox8.TabIndex = 0
        Me.GroupBox8.TabStop = False
        '
        'txtInsCompany
        '
        Me.txtInsCompany.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtInsCompany.Location = New System.Drawing.Point(8, 76)
        Me.txtInsCompany.MaxLength = 50
        Me.txtInsCompany.Name = "txtInsCompany"
        Me.txtInsCompany.Size = New System.Drawing.Size(228, 20)
        Me.txtInsCompany.TabIndex = 1
        Me.txtInsCompany.Text = ""
        '
        'txtInsPolicyNum
        '
        Me.txtInsPolicyNum.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtInsPolicyNum.Location = New System.Drawing.Point(8, 32)
        Me.txtInsPolicyNum.MaxLength = 50
        Me.txtInsPolicyNum.Name = "txtInsPolicyNum"
        Me.txtInsPolicyNum.Size = New System.Drawing.Size(228, 20)
        Me.txtInsPolicyNum.TabIndex = 0
        Me.txtInsPolicyNum.Text = ""
        '
        'Label12
        '
        Me.Label12.Location = New System.Drawing.Point(8, 60)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(128, 16)
        Me.Label12.TabIndex = 8
        Me.Label12.Text = "Insurance Company"
        '
        'Label11
        '
        Me.Label11.Location = New System.Drawing.Point(8, 16)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(84, 16)
        Me.Label11.TabIndex = 6
        Me.Label11.Text = "Policy Number"
        '
        'txtInsNamed
        '
        Me.txtInsNamed.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.txtInsNamed.Location = New System.Drawing.Point(8, 120)
        Me.txtInsNamed.MaxLength = 75
        Me.txtInsNamed.Multiline = True
        Me.txtInsNamed.Name = "txtInsNamed"
        Me.txtInsNamed.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtInsNamed.Size = New System.Drawing.Size(236, 52)
        Me.txtInsNamed.TabIndex = 2
        Me.txtInsNamed.Text = ""
        '
        'Label14
        '
        Me.Label14.Location = New System.Drawing.Point(8, 104)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(84, 16)
        Me.Label14.TabIndex = 12
        Me.Label14.Text = "Named Insured"
        '
        'GroupBox7
        '
        Me.GroupBox7.Controls.AddRange(New System.Windows.Forms.Control() {Me.cboInsPaymentCycle, Me.txtInsPayment, Me.Label15, Me.Label16})
        Me.GroupBox7.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.GroupBox7.Location = New System.Drawing.Point(280, 4)
        Me.GroupBox7.Name = "GroupBox7"
        Me.GroupBox7.Size = New System.Drawing.Size(260, 72)
        Me.GroupBox7.TabIndex = 2
        Me.GroupBox7.TabStop = False
        Me.GroupBox7.Text = "Payment"
        '
        'cboInsPaymentCycle
        '
        Me.cboInsPaymentCycle.Items.AddRange(New Object() {"Annually", "BiAnnually", "Quarterly", "Monthly", "Weekly"})
        Me.cboInsPaymentCycle.Location = New System.Drawing.Point(148, 40)
        Me.cboInsPaymentCycle.Name = "cboInsPaymentCycle"
        Me.cboInsPaymentCycle.Size = New System.Drawing.Size(104, 21)
        Me.cboInsPaymentCycle.TabIndex = 1
        '
        'txtInsPayment
        '
        Me.txtInsPayment.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtInsPayment.Location = New System.Drawing.Point(8, 40)
        Me.txtInsPayment.MaxLength = 20
        Me.txtInsPayment.Name = "txtInsPayment"
        Me.txtInsPayment.Size = New System.Drawing.Size(120, 20)
        Me.txtInsPayment.TabIndex = 0
        Me.txtInsPayment.Text = ""
        '
        'Label15
        '
        Me.Label15.Location = New System.Drawing.Point(148, 24)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(84, 16)
        Me.Label15.TabIndex = 15
        Me.Label15.Text = "Cycle"
        '
        'Label16
        '
        Me.Label16.Location = New System.Drawing.Point(8, 24)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(48, 16)
        Me.Label16.TabIndex = 16
        Me.Label16.Text = "Amount"
        '
        'GroupBox6
        '
        Me.GroupBox6.Controls.AddRange(New System.Windows.Forms.Control() {Me.dtInsEndDate, Me.dtInsStartDate, Me.Label9, Me.Label10})
        Me.GroupBox6.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.GroupBox6.Location = New System.Drawing.Point(8, 196)
        Me.GroupBox6.Name = "GroupBox6"
        Me.GroupBox6.Size = New System.Drawing.Size(252, 72)
        Me.GroupBox6.TabIndex = 1
        Me.GroupBox6.TabStop = False
        Me.GroupBox6.Text = "Effective Dates"
        '
        'dtInsEndDate
        '
        Me.dtInsEndDate.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.dtInsEndDate.Location = New System.Drawing.Point(132, 44)
        Me.dtInsEndDate.Name = "dtInsEndDate"
        Me.dtInsEndDate.Size = New System.Drawing.Size(112, 20)
        Me.dtInsEndDate.TabIndex = 1
        '
        'dtInsStartDate
        '
        Me.dtInsStartDate.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.dtInsStartDate.Location = New System.Drawing.Point(8, 44)
        Me.dtInsStartDate.Name = "dtInsStartDate"
        Me.dtInsStartDate.Size = New System.Drawing.Size(112, 20)
        Me.dtInsStartDate.TabIndex = 0
        '
        'Label9
        '
        Me.Label9.Location = New System.Drawing.Point(132, 28)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(80, 16)
        Me.Label9.TabIndex = 2
        Me.Label9.Text = "End"
        '
        'Label10
        '
        Me.Label10.Location = New System.Drawing.Point(8, 28)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(72, 16)
        Me.Label10.TabIndex = 0
        Me.Label10.Text = "Start"
        '
        'GroupBox5
        '
        Me.GroupBox5.Controls.AddRange(New System.Windows.Forms.Control() {Me.txtInsContactAddress, Me.Label7, Me.txtInsContactPhone, Me.Label8, Me.txtInsAgent, Me.Label13})
        Me.GroupBox5.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.GroupBox5.Location = New System.Drawing.Point(280, 84)
        Me.GroupBox5.Name = "GroupBox5"
        Me.GroupBox5.Size = New System.Drawing.Size(260, 184)
        Me.GroupBox5.TabIndex = 3
        Me.GroupBox5.TabStop = False
        Me.GroupBox5.Text = "Contact Information"
        '
        'txtInsContactAddress
        '
        Me.txtInsContactAddress.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.txtInsContactAddress.Location = New System.Drawing.Point(8, 124)
        Me.txtInsContactAddress.MaxLength = 255
        Me.txtInsContactAddress.Multiline = True
        Me.txtInsContactAddress.Name = "txtInsContactAddress"
        Me.txtInsContactAddress.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtInsContactAddress.Size = New System.Drawing.Size(244, 52)
        Me.txtInsContactAddress.TabIndex = 2
        Me.txtInsContactAddress.Text = ""
        '
        'Label7
        '
        Me.Label7.Location = New System.Drawing.Point(8, 108)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(80, 16)
        Me.Label7.TabIndex = 2
        Me.Label7.Text = "Address"
        '
        'txtInsContactPhone
        '
        Me.txtInsContactPhone.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtInsContactPhone.Location = New System.Drawing.Point(8, 80)
        Me.txtInsContactPhone.MaxLength = 50
        Me.txtInsContactPhone.Name = "txtInsContactPhone"
        Me.txtInsContactPhone.Size = New System.Drawing.Size(244, 20)
        Me.txtInsContactPhone.TabIndex = 1
        Me.txtInsContactPhone.Text = ""
        '
        'Label8
        '
        Me.Label8.Location = New System.Drawing.Point(8, 64)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(72, 16)
        Me.Label8.TabIndex = 0
        Me.Label8.Text = "Phone"
        '
        'txtInsAgent
        '
        Me.txtInsAgent.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtInsAgent.Location = New System.Drawing.Point(8, 36)
        Me.txtInsAgent.MaxLength = 50
        Me.txtInsAgent.Name = "txtInsAgent"
        Me.txtInsAgent.Size = New System.Drawing.Size(188, 20)
        Me.txtInsAgent.TabIndex = 0
        Me.txtInsAgent.Text = ""
        '
        'Label13
        '
        Me.Label13.Location = New System.Drawing.Point(8, 20)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(108, 16)
        Me.Label13.TabIndex = 10
        Me.Label13.Text = "Agent"
        '
        'tpTaskManager
        '
        Me.tpTaskManager.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.tpTaskManager.Controls.AddRange(New System.Windows.Forms.Control() {Me.lstManager})
        Me.tpTaskManager.Location = New System.Drawing.Point(4, 25)
        Me.tpTaskManager.Name = "tpTaskManager"
        Me.tpTaskManager.Size = New System.Drawing.Size(648, 297)
        Me.tpTaskManager.TabIndex = 4
        Me.tpTaskManager.Text = "Task Manager"
        '
        'lstManager
        '
        Me.lstManager.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.lstManager.ContextMenu = Me.mnuManager
        Me.lstManager.FullRowSelect = True
        Me.lstManager.GridLines = True
        Me.lstManager.HideSelection = False
        Me.lstManager.LargeImageList = Me.imgMng
        Me.lstManager.Location = New System.Drawing.Point(8, 7)
        Me.lstManager.Name = "lstManager"
        Me.lstManager.Size = New System.Drawing.Size(628, 279)
        Me.lstManager.SmallImageList = Me.imgMng
        Me.lstManager.TabIndex = 1
        Me.lstManager.View = System.Windows.Forms.View.Details
        '
        'mnuManager
        '
        Me.mnuManager.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.mnuMngEdit, Me.mnuMngNew, Me.MenuItem3, Me.mnuMngDelete})
        '
        'mnuMngEdit
        '
        Me.mnuMngEdit.DefaultItem = True
        Me.mnuMngEdit.Index = 0
        Me.mnuMngEdit.Text = "&Edit Selected"
        '
        'mnuMngNew
        '
        Me.mnuMngNew.Index = 1
        Me.mnuMngNew.Shortcut = System.Windows.Forms.Shortcut.CtrlN
        Me.mnuMngNew.Text = "&New"
        '
        'MenuItem3
        '
        Me.MenuItem3.Index = 2
        Me.MenuItem3.Text = "-"
        '
        'mnuMngDelete
        '
        Me.mnuMngDelete.Index = 3
        Me.mnuMngDelete.Text = "&Delete Selected Record(s)"
        '
        'imgMng
        '
        Me.imgMng.ColorDepth = System.Windows.Forms.ColorDepth.Depth8Bit
        Me.imgMng.ImageSize = New System.Drawing.Size(16, 16)
        Me.imgMng.ImageStream = CType(resources.GetObject("imgMng.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.imgMng.TransparentColor = System.Drawing.Color.Transparent
        '
        'tpStatistics
        '
        Me.tpStatistics.AutoScroll = True
        Me.tpStatistics.BackColor = System.Drawing.SystemColors.Window
        Me.tpStatistics.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.tpStatistics.Controls.AddRange(New System.Windows.Forms.Control() {Me.GroupBox12, Me.GroupBox11, Me.GroupBox10})
        Me.tpStatistics.Location = New System.Drawing.Point(4, 25)
        Me.tpStatistics.Name = "tpStatistics"
        Me.tpStatistics.Size = New System.Drawing.Size(648, 297)
        Me.tpStatistics.TabIndex = 5
        Me.tpStatistics.Text = "Statistics"
        '
        'GroupBox12
        '
        Me.GroupBox12.Controls.AddRange(New System.Windows.Forms.Control() {Me.lblOperatingCost, Me.lblOperatingCostLbl})
        Me.GroupBox12.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.GroupBox12.Location = New System.Drawing.Point(264, 144)
        Me.GroupBox12.Name = "GroupBox12"
        Me.GroupBox12.Size = New System.Drawing.Size(240, 56)
        Me.GroupBox12.TabIndex = 3
        Me.GroupBox12.TabStop = False
        Me.GroupBox12.Text = "General Statistics"
        '
        'lblOperatingCost
        '
        Me.lblOperatingCost.Location = New System.Drawing.Point(160, 24)
        Me.lblOperatingCost.Name = "lblOperatingCost"
        Me.lblOperatingCost.Size = New System.Drawing.Size(72, 16)
        Me.lblOperatingCost.TabIndex = 13
        Me.lblOperatingCost.Text = "$1.00"
        Me.lblOperatingCost.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblOperatingCostLbl
        '
        Me.lblOperatingCostLbl.Location = New System.Drawing.Point(16, 24)
        Me.lblOperatingCostLbl.Name = "lblOperatingCostLbl"
        Me.lblOperatingCostLbl.Size = New System.Drawing.Size(144, 16)
        Me.lblOperatingCostLbl.TabIndex = 12
        Me.lblOperatingCostLbl.Text = "Operating Cost per:"
        '
        'GroupBox11
        '
        Me.GroupBox11.Controls.AddRange(New System.Windows.Forms.Control() {Me.lblMntCostPerDist, Me.lblMntCostPerDistLabel, Me.lblMntTotalCost, Me.Label23, Me.lblTotalMnt, Me.Label22})
        Me.GroupBox11.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.GroupBox11.Location = New System.Drawing.Point(264, 8)
        Me.GroupBox11.Name = "GroupBox11"
        Me.GroupBox11.Size = New System.Drawing.Size(240, 104)
        Me.GroupBox11.TabIndex = 2
        Me.GroupBox11.TabStop = False
        Me.GroupBox11.Text = "Maintenance Statistics"
        '
        'lblMntCostPerDist
        '
        Me.lblMntCostPerDist.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.lblMntCostPerDist.Location = New System.Drawing.Point(128, 56)
        Me.lblMntCostPerDist.Name = "lblMntCostPerDist"
        Me.lblMntCostPerDist.Size = New System.Drawing.Size(104, 16)
        Me.lblMntCostPerDist.TabIndex = 15
        Me.lblMntCostPerDist.Text = "$1.00"
        Me.lblMntCostPerDist.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblMntCostPerDistLabel
        '
        Me.lblMntCostPerDistLabel.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.lblMntCostPerDistLabel.Location = New System.Drawing.Point(16, 56)
        Me.lblMntCostPerDistLabel.Name = "lblMntCostPerDistLabel"
        Me.lblMntCostPerDistLabel.Size = New System.Drawing.Size(104, 16)
        Me.lblMntCostPerDistLabel.TabIndex = 14
        Me.lblMntCostPerDistLabel.Text = "Cost per:"
        '
        'lblMntTotalCost
        '
        Me.lblMntTotalCost.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.lblMntTotalCost.Location = New System.Drawing.Point(104, 32)
        Me.lblMntTotalCost.Name = "lblMntTotalCost"
        Me.lblMntTotalCost.Size = New System.Drawing.Size(128, 16)
        Me.lblMntTotalCost.TabIndex = 13
        Me.lblMntTotalCost.Text = "$1.00"
        Me.lblMntTotalCost.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label23
        '
        Me.Label23.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Label23.Location = New System.Drawing.Point(16, 32)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(76, 16)
        Me.Label23.TabIndex = 12
        Me.Label23.Text = "Total Cost:"
        '
        'lblTotalMnt
        '
        Me.lblTotalMnt.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.lblTotalMnt.Location = New System.Drawing.Point(160, 80)
        Me.lblTotalMnt.Name = "lblTotalMnt"
        Me.lblTotalMnt.Size = New System.Drawing.Size(72, 16)
        Me.lblTotalMnt.TabIndex = 11
        Me.lblTotalMnt.Text = "0.0"
        Me.lblTotalMnt.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label22
        '
        Me.Label22.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Label22.Location = New System.Drawing.Point(16, 80)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(152, 16)
        Me.Label22.TabIndex = 10
        Me.Label22.Text = "Number of Tasks Performed:"
        '
        'GroupBox10
        '
        Me.GroupBox10.Controls.AddRange(New System.Windows.Forms.Control() {Me.lblFuelFillups, Me.Label21, Me.lblFuelTotalCost, Me.Label20, Me.lblFuelTotalVolume, Me.Label19, Me.lblAvgCostDist, Me.lblAvgCostDistLabel, Me.lblAvgPricePerFuel, Me.lblAvgPriceLabel, Me.lblFuelEconomy, Me.Label17})
        Me.GroupBox10.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.GroupBox10.Location = New System.Drawing.Point(8, 8)
        Me.GroupBox10.Name = "GroupBox10"
        Me.GroupBox10.Size = New System.Drawing.Size(240, 192)
        Me.GroupBox10.TabIndex = 1
        Me.GroupBox10.TabStop = False
        Me.GroupBox10.Text = "Fuel Statistics"
        '
        'lblFuelFillups
        '
        Me.lblFuelFillups.Location = New System.Drawing.Point(128, 160)
        Me.lblFuelFillups.Name = "lblFuelFillups"
        Me.lblFuelFillups.Size = New System.Drawing.Size(104, 16)
        Me.lblFuelFillups.TabIndex = 11
        Me.lblFuelFillups.Text = "0.0"
        Me.lblFuelFillups.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label21
        '
        Me.Label21.Location = New System.Drawing.Point(16, 160)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(104, 13)
        Me.Label21.TabIndex = 10
        Me.Label21.Text = "Number of Fill-ups:"
        '
        'lblFuelTotalCost
        '
        Me.lblFuelTotalCost.Location = New System.Drawing.Point(104, 136)
        Me.lblFuelTotalCost.Name = "lblFuelTotalCost"
        Me.lblFuelTotalCost.Size = New System.Drawing.Size(128, 16)
        Me.lblFuelTotalCost.TabIndex = 9
        Me.lblFuelTotalCost.Text = "$1.00"
        Me.lblFuelTotalCost.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label20
        '
        Me.Label20.Location = New System.Drawing.Point(16, 136)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(75, 13)
        Me.Label20.TabIndex = 8
        Me.Label20.Text = "Total Cost:"
        '
        'lblFuelTotalVolume
        '
        Me.lblFuelTotalVolume.Location = New System.Drawing.Point(104, 112)
        Me.lblFuelTotalVolume.Name = "lblFuelTotalVolume"
        Me.lblFuelTotalVolume.Size = New System.Drawing.Size(128, 16)
        Me.lblFuelTotalVolume.TabIndex = 7
        Me.lblFuelTotalVolume.Text = "0.0"
        Me.lblFuelTotalVolume.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label19
        '
        Me.Label19.Location = New System.Drawing.Point(16, 112)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(75, 13)
        Me.Label19.TabIndex = 6
        Me.Label19.Text = "Total Volume:"
        '
        'lblAvgCostDist
        '
        Me.lblAvgCostDist.Location = New System.Drawing.Point(160, 80)
        Me.lblAvgCostDist.Name = "lblAvgCostDist"
        Me.lblAvgCostDist.Size = New System.Drawing.Size(72, 16)
        Me.lblAvgCostDist.TabIndex = 5
        Me.lblAvgCostDist.Text = "$1.00"
        Me.lblAvgCostDist.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblAvgCostDistLabel
        '
        Me.lblAvgCostDistLabel.AutoSize = True
        Me.lblAvgCostDistLabel.Location = New System.Drawing.Point(16, 80)
        Me.lblAvgCostDistLabel.Name = "lblAvgCostDistLabel"
        Me.lblAvgCostDistLabel.Size = New System.Drawing.Size(75, 13)
        Me.lblAvgCostDistLabel.TabIndex = 4
        Me.lblAvgCostDistLabel.Text = "Average Price"
        '
        'lblAvgPricePerFuel
        '
        Me.lblAvgPricePerFuel.Location = New System.Drawing.Point(160, 56)
        Me.lblAvgPricePerFuel.Name = "lblAvgPricePerFuel"
        Me.lblAvgPricePerFuel.Size = New System.Drawing.Size(72, 16)
        Me.lblAvgPricePerFuel.TabIndex = 3
        Me.lblAvgPricePerFuel.Text = "$1.00"
        Me.lblAvgPricePerFuel.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblAvgPriceLabel
        '
        Me.lblAvgPriceLabel.AutoSize = True
        Me.lblAvgPriceLabel.Location = New System.Drawing.Point(16, 56)
        Me.lblAvgPriceLabel.Name = "lblAvgPriceLabel"
        Me.lblAvgPriceLabel.Size = New System.Drawing.Size(75, 13)
        Me.lblAvgPriceLabel.TabIndex = 2
        Me.lblAvgPriceLabel.Text = "Average Price"
        '
        'lblFuelEconomy
        '
        Me.lblFuelEconomy.Location = New System.Drawing.Point(104, 32)
        Me.lblFuelEconomy.Name = "lblFuelEconomy"
        Me.lblFuelEconomy.Size = New System.Drawing.Size(128, 16)
        Me.lblFuelEconomy.TabIndex = 1
        Me.lblFuelEconomy.Text = "0.0 MPG"
        Me.lblFuelEconomy.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label17
        '
        Me.Label17.Location = New System.Drawing.Point(16, 32)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(80, 16)
        Me.Label17.TabIndex = 0
        Me.Label17.Text = "Fuel Economy:"
        '
        'tbVehicle
        '
        Me.tbVehicle.Appearance = System.Windows.Forms.ToolBarAppearance.Flat
        Me.tbVehicle.Buttons.AddRange(New System.Windows.Forms.ToolBarButton() {Me.tbtnNew, Me.tbtnSave, Me.tbtnSep1, Me.tbtnPrint, Me.tbtnSep2, Me.tbtnDelete, Me.tbtnDeleteVehicle, Me.tbtnSep4, Me.tbtnUndo, Me.tbtnSep3, Me.tbtnDetails, Me.tbtnSep5, Me.tbtnNewEvent, Me.tbtnUnitConversion})
        Me.tbVehicle.DropDownArrows = True
        Me.tbVehicle.ImageList = Me.imgsToolbar
        Me.tbVehicle.Name = "tbVehicle"
        Me.tbVehicle.ShowToolTips = True
        Me.tbVehicle.Size = New System.Drawing.Size(656, 25)
        Me.tbVehicle.TabIndex = 6
        '
        'tbtnNew
        '
        Me.tbtnNew.ImageIndex = 0
        Me.tbtnNew.Tag = "NEW"
        '
        'tbtnSave
        '
        Me.tbtnSave.ImageIndex = 2
        Me.tbtnSave.Tag = "SAVE"
        Me.tbtnSave.ToolTipText = "Save Changes"
        '
        'tbtnSep1
        '
        Me.tbtnSep1.Style = System.Windows.Forms.ToolBarButtonStyle.Separator
        '
        'tbtnPrint
        '
        Me.tbtnPrint.ImageIndex = 8
        Me.tbtnPrint.Tag = "PRINT"
        '
        'tbtnSep2
        '
        Me.tbtnSep2.Style = System.Windows.Forms.ToolBarButtonStyle.Separator
        '
        'tbtnDelete
        '
        Me.tbtnDelete.ImageIndex = 3
        Me.tbtnDelete.Tag = "DELETE"
        Me.tbtnDelete.ToolTipText = "Delete Selected Maintenance Item(s)"
        '
        'tbtnDeleteVehicle
        '
        Me.tbtnDeleteVehicle.ImageIndex = 9
        Me.tbtnDeleteVehicle.Tag = "DELETEVEH"
        Me.tbtnDeleteVehicle.ToolTipText = "Permanently delete this vehicle"
        '
        'tbtnSep4
        '
        Me.tbtnSep4.Style = System.Windows.Forms.ToolBarButtonStyle.Separator
        '
        'tbtnUndo
        '
        Me.tbtnUndo.Enabled = False
        Me.tbtnUndo.ImageIndex = 7
        Me.tbtnUndo.Tag = "UNDO"
        Me.tbtnUndo.ToolTipText = "Undo"
        '
        'tbtnSep3
        '
        Me.tbtnSep3.Style = System.Windows.Forms.ToolBarButtonStyle.Separator
        '
        'tbtnDetails
        '
        Me.tbtnDetails.ImageIndex = 5
        Me.tbtnDetails.Tag = "DETAILS"
        Me.tbtnDetails.ToolTipText = "View Vehicle Details"
        '
        'tbtnSep5
        '
        Me.tbtnSep5.Style = System.Windows.Forms.ToolBarButtonStyle.Separator
        '
        'tbtnNewEvent
        '
        Me.tbtnNewEvent.ImageIndex = 10
        Me.tbtnNewEvent.Tag = "NEWEVENT"
        Me.tbtnNewEvent.ToolTipText = "Add new appointment"
        '
        'tbtnUnitConversion
        '
        Me.tbtnUnitConversion.ImageIndex = 6
        Me.tbtnUnitConversion.Tag = "CONVERT"
        Me.tbtnUnitConversion.ToolTipText = "Convert this Vehicle's units"
        Me.tbtnUnitConversion.Visible = False
        '
        'imgsToolbar
        '
        Me.imgsToolbar.ColorDepth = System.Windows.Forms.ColorDepth.Depth8Bit
        Me.imgsToolbar.ImageSize = New System.Drawing.Size(16, 16)
        Me.imgsToolbar.ImageStream = CType(resources.GetObject("imgsToolbar.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.imgsToolbar.TransparentColor = System.Drawing.Color.Transparent
        '
        'pnlVehInfo
        '
        Me.pnlVehInfo.AutoScroll = True
        Me.pnlVehInfo.BackColor = System.Drawing.Color.CadetBlue
        Me.pnlVehInfo.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.pnlVehInfo.Controls.AddRange(New System.Windows.Forms.Control() {Me.picThumb, Me.lblVehVIN, Me.lblVehOdometer, Me.lblVehCommon})
        Me.pnlVehInfo.Dock = System.Windows.Forms.DockStyle.Top
        Me.pnlVehInfo.Location = New System.Drawing.Point(0, 25)
        Me.pnlVehInfo.Name = "pnlVehInfo"
        Me.pnlVehInfo.Size = New System.Drawing.Size(656, 55)
        Me.pnlVehInfo.TabIndex = 7
        '
        'picThumb
        '
        Me.picThumb.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.picThumb.Location = New System.Drawing.Point(608, 4)
        Me.picThumb.Name = "picThumb"
        Me.picThumb.Size = New System.Drawing.Size(40, 44)
        Me.picThumb.TabIndex = 5
        Me.picThumb.TabStop = False
        '
        'lblVehVIN
        '
        Me.lblVehVIN.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblVehVIN.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblVehVIN.ForeColor = System.Drawing.Color.White
        Me.lblVehVIN.Location = New System.Drawing.Point(288, 32)
        Me.lblVehVIN.Name = "lblVehVIN"
        Me.lblVehVIN.Size = New System.Drawing.Size(316, 15)
        Me.lblVehVIN.TabIndex = 2
        Me.lblVehVIN.Text = "VIN"
        '
        'lblVehOdometer
        '
        Me.lblVehOdometer.AutoSize = True
        Me.lblVehOdometer.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblVehOdometer.ForeColor = System.Drawing.Color.White
        Me.lblVehOdometer.Location = New System.Drawing.Point(8, 32)
        Me.lblVehOdometer.Name = "lblVehOdometer"
        Me.lblVehOdometer.Size = New System.Drawing.Size(63, 14)
        Me.lblVehOdometer.TabIndex = 1
        Me.lblVehOdometer.Text = "Odometer"
        '
        'lblVehCommon
        '
        Me.lblVehCommon.AutoSize = True
        Me.lblVehCommon.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblVehCommon.ForeColor = System.Drawing.Color.White
        Me.lblVehCommon.Location = New System.Drawing.Point(8, 8)
        Me.lblVehCommon.Name = "lblVehCommon"
        Me.lblVehCommon.Size = New System.Drawing.Size(99, 18)
        Me.lblVehCommon.TabIndex = 0
        Me.lblVehCommon.Text = "vehCommon"
        '
        'errProv
        '
        Me.errProv.DataMember = Nothing
        '
        'HelpProvider1
        '
        Me.HelpProvider1.HelpNamespace = "VehManager.chm"
        '
        'frmVehicle
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.ClientSize = New System.Drawing.Size(656, 406)
        Me.Controls.AddRange(New System.Windows.Forms.Control() {Me.tabVehicle, Me.pnlVehInfo, Me.tbVehicle})
        Me.HelpProvider1.SetHelpKeyword(Me, "VehicleWindow.htm")
        Me.HelpProvider1.SetHelpNavigator(Me, System.Windows.Forms.HelpNavigator.Topic)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MinimumSize = New System.Drawing.Size(580, 420)
        Me.Name = "frmVehicle"
        Me.HelpProvider1.SetShowHelp(Me, True)
        Me.Text = "Vehicle"
        Me.tabVehicle.ResumeLayout(False)
        Me.tpMaintenance.ResumeLayout(False)
        Me.tpFuel.ResumeLayout(False)
        Me.tpWarranty.ResumeLayout(False)
        Me.GroupBox4.ResumeLayout(False)
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox1.ResumeLayout(False)
        Me.tpInsurance.ResumeLayout(False)
        Me.GroupBox9.ResumeLayout(False)
        Me.GroupBox8.ResumeLayout(False)
        Me.GroupBox7.ResumeLayout(False)
        Me.GroupBox6.ResumeLayout(False)
        Me.GroupBox5.ResumeLayout(False)
        Me.tpTaskManager.ResumeLayout(False)
        Me.tpStatistics.ResumeLayout(False)
        Me.GroupBox12.ResumeLayout(False)
        Me.GroupBox11.ResumeLayout(False)
        Me.GroupBox10.ResumeLayout(False)
        Me.pnlVehInfo.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

#End Region

End Class
