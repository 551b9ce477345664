Partial Class frmPrinting
    Inherits System.Windows.Forms.Form

#Region " Windows Form Designer generated code "

    'Form overrides dispose to clean up the component list.
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(frmPrinting))
        Me.tabLists = New System.Windows.Forms.TabControl
        Me.tpMaintenance = New System.Windows.Forms.TabPage
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.Label3 = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.txtMntNotesWidth = New VehManager.NET.clsNumberOnlyText
        Me.chkMntNotes = New System.Windows.Forms.CheckBox
        Me.txtMntWarrantyWidth = New VehManager.NET.clsNumberOnlyText
        Me.chkMntWarranty = New System.Windows.Forms.CheckBox
        Me.txtMntMntWidth = New VehManager.NET.clsNumberOnlyText
        Me.chkMntMnt = New System.Windows.Forms.CheckBox
        Me.txtMntCostWidth = New VehManager.NET.clsNumberOnlyText
        Me.chkMntCost = New System.Windows.Forms.CheckBox
        Me.txtMntOdometerWidth = New VehManager.NET.clsNumberOnlyText
        Me.chkMntOdometer = New System.Windows.Forms.CheckBox
        Me.txtMntDoneByWidth = New VehManager.NET.clsNumberOnlyText
        Me.chkMntDoneBy = New System.Windows.Forms.CheckBox
        Me.txtMntDateWidth = New VehManager.NET.clsNumberOnlyText
        Me.chkMntDate = New System.Windows.Forms.CheckBox
        Me.tpFuel = New System.Windows.Forms.TabPage
        Me.GroupBox2 = New System.Windows.Forms.GroupBox
        Me.txtFuelStationWidth = New VehManager.NET.clsNumberOnlyText
        Me.chkFuelStation = New System.Windows.Forms.CheckBox
        Me.txtFuelEconomyWidth = New VehManager.NET.clsNumberOnlyText
        Me.chkFuelEconomy = New System.Windows.Forms.CheckBox
        Me.Label4 = New System.Windows.Forms.Label
        Me.Label5 = New System.Windows.Forms.Label
        Me.txtFuelTripWidth = New VehManager.NET.clsNumberOnlyText
        Me.chkFuelTrip = New System.Windows.Forms.CheckBox
        Me.txtFuelOdometerWidth = New VehManager.NET.clsNumberOnlyText
        Me.chkFuelOdometer = New System.Windows.Forms.CheckBox
        Me.txtFuelVolumeWidth = New VehManager.NET.clsNumberOnlyText
        Me.chkFuelVolume = New System.Windows.Forms.CheckBox
        Me.txtFuelOctaneWidth = New VehManager.NET.clsNumberOnlyText
        Me.chkFuelOctane = New System.Windows.Forms.CheckBox
        Me.txtFuelUnitCostWidth = New VehManager.NET.clsNumberOnlyText
        Me.chkFuelUnitCost = New System.Windows.Forms.CheckBox
        Me.txtFuelTotalCostWidth = New VehManager.NET.clsNumberOnlyText
        Me.chkFuelTotalCost = New System.Windows.Forms.CheckBox
        Me.txtFuelDateWidth = New VehManager.NET.clsNumberOnlyText
        Me.chkFuelDate = New System.Windows.Forms.CheckBox
        Me.tpManager = New System.Windows.Forms.TabPage
        Me.GroupBox4 = New System.Windows.Forms.GroupBox
        Me.Label7 = New System.Windows.Forms.Label
        Me.Label8 = New System.Windows.Forms.Label
        Me.txtMgrNextOdomWidth = New VehManager.NET.clsNumberOnlyText
        Me.chkMgrNextOdom = New System.Windows.Forms.CheckBox
        Me.txtMgrNextDateWidth = New VehManager.NET.clsNumberOnlyText
        Me.chkMgrNextDate = New System.Windows.Forms.CheckBox
        Me.txtMgrDistIntWidth = New VehManager.NET.clsNumberOnlyText
        Me.chkMgrDistInt = New System.Windows.Forms.CheckBox
        Me.txtMgrLastOdomWidth = New VehManager.NET.clsNumberOnlyText
        Me.chkMgrLastOdom = New System.Windows.Forms.CheckBox
        Me.txtMgrLastDateWidth = New VehManager.NET.clsNumberOnlyText
        Me.chkMgrLastDate = New System.Windows.Forms.CheckBox
        Me.txtMgrTimeIntWidth = New VehManager.NET.clsNumberOnlyText
        Me.chkMgrTimeInt = New System.Windows.Forms.CheckBox
        Me.txtMgrTaskWidth = New VehManager.NET.clsNumberOnlyText
        Me.chkMgrTask = New System.Windows.Forms.CheckBox
        Me.GroupBox3 = New System.Windows.Forms.GroupBox
        Me.chkVehDetails = New System.Windows.Forms.CheckBox
        Me.chkVehInfo = New System.Windows.Forms.CheckBox
        Me.chkDrawGrid = New System.Windows.Forms.CheckBox
        Me.btnFont = New System.Windows.Forms.Button
        Me.btnText = New System.Windows.Forms.Button
        Me.lblTextColor = New System.Windows.Forms.Label
        Me.btnColor = New System.Windows.Forms.Button
        Me.lblColor = New System.Windows.Forms.Label
        Me.Label1 = New System.Windows.Forms.Label
        Me.txtMntLineHeight = New VehManager.NET.clsNumberOnlyText
        Me.btnPgSetup = New System.Windows.Forms.Button
        Me.btnMntPreview = New System.Windows.Forms.Button
        Me.printPreview = New System.Windows.Forms.PrintPreviewDialog
        Me.printListDoc = New System.Drawing.Printing.PrintDocument
        Me.pageSetup = New System.Windows.Forms.PageSetupDialog
        Me.printDialog = New System.Windows.Forms.PrintDialog
        Me.dlgColor = New System.Windows.Forms.ColorDialog
        Me.dlgFont = New System.Windows.Forms.FontDialog
        Me.btnCancel = New System.Windows.Forms.Button
        Me.Label6 = New System.Windows.Forms.Label
        Me.HelpProvider1 = New System.Windows.Forms.HelpProvider
        Me.tabLists.SuspendLayout()
        Me.tpMaintenance.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.tpFuel.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.tpManager.SuspendLayout()
        Me.GroupBox4.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        Me.SuspendLayout()
        '
        'tabLists
        '
        Me.tabLists.Controls.AddRange(New System.Windows.Forms.Control() {Me.tpMaintenance, Me.tpFuel, Me.tpManager})
        Me.tabLists.Location = New System.Drawing.Point(0, 20)
        Me.tabLists.Multiline = True
        Me.tabLists.Name = "tabLists"
        Me.tabLists.SelectedIndex = 0
        Me.tabLists.Size = New System.Drawing.Size(204, 292)
        Me.tabLists.TabIndex = 0
        '
        'tpMaintenance
        '
        Me.tpMaintenance.Controls.AddRange(New System.Windows.Forms.Control() {Me.GroupBox1})
        Me.tpMaintenance.Location = New System.Drawing.Point(4, 22)
        Me.tpMaintenance.Name = "tpMaintenance"
        Me.tpMaintenance.Size = New System.Drawing.Size(196, 266)
        Me.tpMaintenance.TabIndex = 0
        Me.tpMaintenance.Text = "Maintenance"
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.AddRange(New System.Windows.Forms.Control() {Me.Label3, Me.Label2, Me.txtMntNotesWidth, Me.chkMntNotes, Me.txtMntWarrantyWidth, Me.chkMntWarranty, Me.txtMntMntWidth, Me.chkMntMnt, Me.txtMntCostWidth, Me.chkMntCost, Me.txtMntOdometerWidth, Me.chkMntOdometer, Me.txtMntDoneByWidth, Me.chkMntDoneBy, Me.txtMntDateWidth, Me.chkMntDate})
        Me.GroupBox1.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.GroupBox1.Location = New System.Drawing.Point(8, 8)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(180, 208)
        Me.GroupBox1.TabIndex = 4
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Columns"
        '
        'Label3
        '
        Me.Label3.Location = New System.Drawing.Point(8, 20)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(100, 16)
        Me.Label3.TabIndex = 18
        Me.Label3.Text = "Column"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'Label2
        '
        Me.Label2.Location = New System.Drawing.Point(108, 20)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(64, 16)
        Me.Label2.TabIndex = 17
        Me.Label2.Text = "Width"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'txtMntNotesWidth
        '
        Me.txtMntNotesWidth.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.txtMntNotesWidth.Location = New System.Drawing.Point(108, 180)
        Me.txtMntNotesWidth.MaxLength = 3
        Me.txtMntNotesWidth.Name = "txtMntNotesWidth"
        Me.txtMntNotesWidth.Size = New System.Drawing.Size(64, 20)
        Me.txtMntNotesWidth.TabIndex = 16
        Me.txtMntNotesWidth.Text = "250"
        '
        'chkMntNotes
        '
        Me.chkMntNotes.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.chkMntNotes.Checked = True
        Me.chkMntNotes.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkMntNotes.Location = New System.Drawing.Point(8, 184)
        Me.chkMntNotes.Name = "chkMntNotes"
        Me.chkMntNotes.Size = New System.Drawing.Size(100, 16)
        Me.chkMntNotes.TabIndex = 15
        Me.chkMntNotes.Text = "Notes"
        '
        'txtMntWarrantyWidth
        '
        Me.txtMntWarrantyWidth.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.txtMntWarrantyWidth.Location = New System.Drawing.Point(108, 156)
        Me.txtMntWarrantyWidth.MaxLength = 3
        Me.txtMntWarrantyWidth.Name = "txtMntWarrantyWidth"
        Me.txtMntWarrantyWidth.Size = New System.Drawing.Size(64, 20)
        Me.txtMntWarrantyWidth.TabIndex = 14
        Me.txtMntWarrantyWidth.Text = "75"
        '
        'chkMntWarranty
        '
        Me.chkMntWarranty.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.chkMntWarranty.Checked = True
        Me.chkMntWarranty.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkMntWarranty.Location = New System.Drawing.Point(8, 160)
        Me.chkMntWarranty.Name = "chkMntWarranty"
        Me.chkMntWarranty.Size = New System.Drawing.Size(100, 16)
        Me.chkMntWarranty.TabIndex = 13
        Me.chkMntWarranty.Text = "Warranty Work"
        '
        'txtMntMntWidth
        '
        Me.txtMntMntWidth.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.txtMntMntWidth.Location = New System.Drawing.Point(108, 60)
        Me.txtMntMntWidth.MaxLength = 3
        Me.txtMntMntWidth.Name = "txtMntMntWidth"
        Me.txtMntMntWidth.Size = New System.Drawing.Size(64, 20)
        Me.txtMntMntWidth.TabIndex = 12
        Me.txtMntMntWidth.Text = "150"
        '
        'chkMntMnt
        '
        Me.chkMntMnt.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.chkMntMnt.Checked = True
        Me.chkMntMnt.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkMntMnt.Location = New System.Drawing.Point(8, 64)
        Me.chkMntMnt.Name = "chkMntMnt"
        Me.chkMntMnt.Size = New System.Drawing.Size(100, 16)
        Me.chkMntMnt.TabIndex = 11
        Me.chkMntMnt.Text = "Maintenance"
        '
        'txtMntCostWidth
        '
        Me.txtMntCostWidth.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.txtMntCostWidth.Location = New System.Drawing.Point(108, 132)
        Me.txtMntCostWidth.MaxLength = 3
        Me.txtMntCostWidth.Name = "txtMntCostWidth"
        Me.txtMntCostWidth.Size = New System.Drawing.Size(64, 20)
        Me.txtMntCostWidth.TabIndex = 10
        Me.txtMntCostWidth.Text = "75"
        '
        'chkMntCost
        '
        Me.chkMntCost.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.chkMntCost.Checked = True
        Me.chkMntCost.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkMntCost.Location = New System.Drawing.Point(8, 136)
        Me.chkMntCost.Name = "chkMntCost"
        Me.chkMntCost.Size = New System.Drawing.Size(100, 16)
        Me.chkMntCost.TabIndex = 9
        Me.chkMntCost.Text = "Cost"
        '
        'txtMntOdometerWidth
        '
        Me.txtMntOdometerWidth.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.txtMntOdometerWidth.Location = New System.Drawing.Point(108, 108)
        Me.txtMntOdometerWidth.MaxLength = 3
        Me.txtMntOdometerWidth.Name = "txtMntOdometerWidth"
        Me.txtMntOdometerWidth.Size = New System.Drawing.Size(64, 20)
        Me.txtMntOdometerWidth.TabIndex = 8
        Me.txtMntOdometerWidth.Text = "85"
        '
        'chkMntOdometer
        '
        Me.chkMntOdometer.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.chkMntOdometer.Checked = True
        Me.chkMntOdometer.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkMntOdometer.Location = New System.Drawing.Point(8, 112)
        Me.chkMntOdometer.Name = "chkMntOdometer"
        Me.chkMntOdometer.Size = New System.Drawing.Size(100, 16)
        Me.chkMntOdometer.TabIndex = 7
        Me.chkMntOdometer.Text = "Odometer"
        '
        'txtMntDoneByWidth
        '
        Me.txtMntDoneByWidth.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.txtMntDoneByWidth.Location = New System.Drawing.Point(108, 84)
        Me.txtMntDoneByWidth.MaxLength = 3
        Me.txtMntDoneByWidth.Name = "txtMntDoneByWidth"
        Me.txtMntDoneByWidth.Size = New System.Drawing.Size(64, 20)
        Me.txtMntDoneByWidth.TabIndex = 6
        Me.txtMntDoneByWidth.Text = "120"
        '
        'chkMntDoneBy
        '
        Me.chkMntDoneBy.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.chkMntDoneBy.Checked = True
        Me.chkMntDoneBy.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkMntDoneBy.Location = New System.Drawing.Point(8, 88)
        Me.chkMntDoneBy.Name = "chkMntDoneBy"
        Me.chkMntDoneBy.Size = New System.Drawing.Size(100, 16)
        Me.chkMntDoneBy.TabIndex = 5
        Me.chkMntDoneBy.Text = "Done By"
        '
        'txtMntDateWidth
        '
        Me.txtMntDateWidth.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.txtMntDateWidth.Location = New System.Drawing.Point(108, 36)
        Me.txtMntDateWidth.MaxLength = 3
        Me.txtMntDateWidth.Name = "txtMntDateWidth"
        Me.txtMntDateWidth.Size = New System.Drawing.Size(64, 20)
        Me.txtMntDateWidth.TabIndex = 4
        Me.txtMntDateWidth.Text = "90"
        '
        'chkMntDate
        '
        Me.chkMntDate.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.chkMntDate.Checked = True
        Me.chkMntDate.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkMntDate.Location = New System.Drawing.Point(8, 40)
        Me.chkMntDate.Name = "chkMntDate"
        Me.chkMntDate.Size = New System.Drawing.Size(100, 16)
        Me.chkMntDate.TabIndex = 3
        Me.chkMntDate.Text = "Date"
        '
        'tpFuel
        '
        Me.tpFuel.Controls.AddRange(New System.Windows.Forms.Control() {Me.GroupBox2})
        Me.tpFuel.Location = New System.Drawing.Point(4, 22)
        Me.tpFuel.Name = "tpFuel"
        Me.tpFuel.Size = New System.Drawing.Size(196, 266)
        Me.tpFuel.TabIndex = 1
        Me.tpFuel.Text = "Fuel"
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.AddRange(New System.Windows.Forms.Control() {Me.txtFuelStationWidth, Me.chkFuelStation, Me.txtFuelEconomyWidth, Me.chkFuelEconomy, Me.Label4, Me.Label5, Me.txtFuelTripWidth, Me.chkFuelTrip, Me.txtFuelOdometerWidth, Me.chkFuelOdometer, Me.txtFuelVolumeWidth, Me.chkFuelVolume, Me.txtFuelOctaneWidth, Me.chkFuelOctane, Me.txtFuelUnitCostWidth, Me.chkFuelUnitCost, Me.txtFuelTotalCostWidth, Me.chkFuelTotalCost, Me.txtFuelDateWidth, Me.chkFuelDate})
        Me.GroupBox2.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.GroupBox2.Location = New System.Drawing.Point(8, 8)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(180, 252)
        Me.GroupBox2.TabIndex = 5
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "Columns"
        '
        'txtFuelStationWidth
        '
        Me.txtFuelStationWidth.Location = New System.Drawing.Point(108, 228)
        Me.txtFuelStationWidth.MaxLength = 3
        Me.txtFuelStationWidth.Name = "txtFuelStationWidth"
        Me.txtFuelStationWidth.Size = New System.Drawing.Size(64, 20)
        Me.txtFuelStationWidth.TabIndex = 22
        Me.txtFuelStationWidth.Text = "220"
        '
        'chkFuelStation
        '
        Me.chkFuelStation.Checked = True
        Me.chkFuelStation.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkFuelStation.Location = New System.Drawing.Point(8, 232)
        Me.chkFuelStation.Name = "chkFuelStation"
        Me.chkFuelStation.Size = New System.Drawing.Size(100, 16)
        Me.chkFuelStation.TabIndex = 21
        Me.chkFuelStation.Text = "Station"
        '
        'txtFuelEconomyWidth
        '
        Me.txtFuelEconomyWidth.Location = New System.Drawing.Point(108, 204)
        Me.txtFuelEconomyWidth.MaxLength = 3
        Me.txtFuelEconomyWidth.Name = "txtFuelEconomyWidth"
        Me.txtFuelEconomyWidth.Size = New System.Drawing.Size(64, 20)
        Me.txtFuelEconomyWidth.TabIndex = 20
        Me.txtFuelEconomyWidth.Text = "95"
        '
        'chkFuelEconomy
        '
        Me.chkFuelEconomy.Checked = True
        Me.chkFuelEconomy.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkFuelEconomy.Location = New System.Drawing.Point(8, 208)
        Me.chkFuelEconomy.Name = "chkFuelEconomy"
        Me.chkFuelEconomy.Size = New System.Drawing.Size(100, 16)
        Me.chkFuelEconomy.TabIndex = 19
        Me.chkFuelEconomy.Text = "Fuel Economy"
        '
        'Label4
        '
        Me.Label4.Location = New System.Drawing.Point(8, 20)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(100, 16)
        Me.Label4.TabIndex = 18
        Me.Label4.Text = "Column"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'Label5
        '
        Me.Label5.Location = New System.Drawing.Point(108, 20)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(64, 16)
        Me.Label5.TabIndex = 17
        Me.Label5.Text = "Width"
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'txtFuelTripWidth
        '
        Me.txtFuelTripWidth.Location = New System.Drawing.Point(108, 180)
        Me.txtFuelTripWidth.MaxLength = 3
        Me.txtFuelTripWidth.Name = "txtFuelTripWidth"
        Me.txtFuelTripWidth.Size = New System.Drawing.Size(64, 20)
        Me.txtFuelTripWidth.TabIndex = 16
        Me.txtFuelTripWidth.Text = "65"
        '
        'chkFuelTrip
        '
        Me.chkFuelTrip.Checked = True
        Me.chkFuelTrip.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkFuelTrip.Location = New System.Drawing.Point(8, 184)
        Me.chkFuelTrip.Name = "chkFuelTrip"
        Me.chkFuelTrip.Size = New System.Drawing.Size(100, 16)
        Me.chkFuelTrip.TabIndex = 15
        Me.chkFuelTrip.Text = "Trip"
        '
        'txtFuelOdometerWidth
        '
        Me.txtFuelOdometerWidth.Location = New System.Drawing.Point(108, 156)
        Me.txtFuelOdometerWidth.MaxLength = 3
        Me.txtFuelOdometerWidth.Name = "txtFuelOdometerWidth"
        Me.txtFuelOdometerWidth.Size = New System.Drawing.Size(64, 20)
        Me.txtFuelOdometerWidth.TabIndex = 14
        Me.txtFuelOdometerWidth.Text = "75"
        '
        'chkFuelOdometer
        '
        Me.chkFuelOdometer.Checked = True
        Me.chkFuelOdometer.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkFuelOdometer.Location = New System.Drawing.Point(8, 160)
        Me.chkFuelOdometer.Name = "chkFuelOdometer"
        Me.chkFuelOdometer.Size = New System.Drawing.Size(100, 16)
        Me.chkFuelOdometer.TabIndex = 13
        Me.chkFuelOdometer.Text = "Odometer"
        '
        'txtFuelVolumeWidth
        '
        Me.txtFuelVolumeWidth.Location = New System.Drawing.Point(108, 60)
        Me.txtFuelVolumeWidth.MaxLength = 3
        Me.txtFuelVolumeWidth.Name = "txtFuelVolumeWidth"
        Me.txtFuelVolumeWidth.Size = New System.Drawing.Size(64, 20)
        Me.txtFuelVolumeWidth.TabIndex = 12
        Me.txtFuelVolumeWidth.Text = "120"
        '
        'chkFuelVolume
        '
        Me.chkFuelVolume.Checked = True
        Me.chkFuelVolume.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkFuelVolume.Location = New System.Drawing.Point(8, 64)
        Me.chkFuelVolume.Name = "chkFuelVolume"
        Me.chkFuelVolume.Size = New System.Drawing.Size(100, 16)
        Me.chkFuelVolume.TabIndex = 11
        Me.chkFuelVolume.Text = "Volume"
        '
        'txtFuelOctaneWidth
        '
        Me.txtFuelOctaneWidth.Location = New System.Drawing.Point(108, 132)
        Me.txtFuelOctaneWidth.MaxLength = 3
        Me.txtFuelOctaneWidth.Name = "txtFuelOctaneWidth"
        Me.txtFuelOctaneWidth.Size = New System.Drawing.Size(64, 20)
        Me.txtFuelOctaneWidth.TabIndex = 10
        Me.txtFuelOctaneWidth.Text = "70"
        '
        'chkFuelOctane
        '
        Me.chkFuelOctane.Checked = True
        Me.chkFuelOctane.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkFuelOctane.Location = New System.Drawing.Point(8, 136)
        Me.chkFuelOctane.Name = "chkFuelOctane"
        Me.chkFuelOctane.Size = New System.Drawing.Size(100, 16)
        Me.chkFuelOctane.TabIndex = 9
        Me.chkFuelOctane.Text = "Octane"
        '
        'txtFuelUnitCostWidth
        '
        Me.txtFuelUnitCostWidth.Location = New System.Drawing.Point(108, 108)
        Me.txtFuelUnitCostWidth.MaxLength = 3
        Me.txtFuelUnitCostWidth.Name = "txtFuelUnitCostWidth"
        Me.txtFuelUnitCostWidth.Size = New System.Drawing.Size(64, 20)
        Me.txtFuelUnitCostWidth.TabIndex = 8
        Me.txtFuelUnitCostWidth.Text = "85"
        '
        'chkFuelUnitCost
        '
        Me.chkFuelUnitCost.Checked = True
        Me.chkFuelUnitCost.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkFuelUnitCost.Location = New System.Drawing.Point(8, 112)
        Me.chkFuelUnitCost.Name = "chkFuelUnitCost"
        Me.chkFuelUnitCost.Size = New System.Drawing.Size(100, 16)
        Me.chkFuelUnitCost.TabIndex = 7
        Me.chkFuelUnitCost.Text = "Unit Cost"
        '
        'txtFuelTotalCostWidth
        '
        Me.txtFuelTotalCostWidth.Location = New System.Drawing.Point(108, 84)
        Me.txtFuelTotalCostWidth.MaxLength = 3
        Me.txtFuelTotalCostWidth.Name = "txtFuelTotalCostWidth"
        Me.txtFuelTotalCostWidth.Size = New System.Drawing.Size(64, 20)
        Me.txtFuelTotalCostWidth.TabIndex = 6
        Me.txtFuelTotalCostWidth.Text = "80"
        '
        'chkFuelTotalCost
        '
        Me.chkFuelTotalCost.Checked = True
        Me.chkFuelTotalCost.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkFuelTotalCost.Location = New System.Drawing.Point(8, 88)
        Me.chkFuelTotalCost.Name = "chkFuelTotalCost"
        Me.chkFuelTotalCost.Size = New System.Drawing.Size(100, 16)
        Me.chkFuelTotalCost.TabIndex = 5
        Me.chkFuelTotalCost.Text = "Total Cost"
        '
        'txtFuelDateWidth
        '
        Me.txtFuelDateWidth.Location = New System.Drawing.Point(108, 36)
        Me.txtFuelDateWidth.MaxLength = 3
        Me.txtFuelDateWidth.Name = "txtFuelDateWidth"
        Me.txtFuelDateWidth.Size = New System.Drawing.Size(64, 20)
        Me.txtFuelDateWidth.TabIndex = 4
        Me.txtFuelDateWidth.Text = "90"
        '
        'chkFuelDate
        '
        Me.chkFuelDate.Checked = True
        Me.chkFuelDate.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkFuelDate.Location = New System.Drawing.Point(8, 40)
        Me.chkFuelDate.Name = "chkFuelDate"
        Me.chkFuelDate.Size = New System.Drawing.Size(100, 16)
        Me.chkFuelDate.TabIndex = 3
        Me.chkFuelDate.Text = "Date"
        '
        'tpManager
        '
        Me.tpManager.Controls.AddRange(New System.Windows.Forms.Control() {Me.GroupBox4})
        Me.tpManager.Location = New System.Drawing.Point(4, 22)
        Me.tpManager.Name = "tpManager"
        Me.tpManager.Size = New System.Drawing.Size(196, 266)
        Me.tpManager.TabIndex = 2
        Me.tpManager.Text = "Task Manager"
        '
        'GroupBox4
        '
        Me.GroupBox4.Controls.AddRange(New System.Windows.Forms.Control() {Me.Label7, Me.Label8, Me.txtMgrNextOdomWidth, Me.chkMgrNextOdom, Me.txtMgrNextDateWidth, Me.chkMgrNextDate, Me.txtMgrDistIntWidth, Me.chkMgrDistInt, Me.txtMgrLastOdomWidth, Me.chkMgrLastOdom, Me.txtMgrLastDateWidth, Me.chkMgrLastDate, Me.txtMgrTimeIntWidth, Me.chkMgrTimeInt, Me.txtMgrTaskWidth, Me.chkMgrTask})
        Me.GroupBox4.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.GroupBox4.Location = New System.Drawing.Point(8, 8)
        Me.GroupBox4.Name = "GroupBox4"
        Me.GroupBox4.Size = New System.Drawing.Size(180, 208)
        Me.GroupBox4.TabIndex = 5
        Me.GroupBox4.TabStop = False
        Me.GroupBox4.Text = "Columns"
        '
        'Label7
        '
        Me.Label7.Location = New System.Drawing.Point(8, 20)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(100, 16)
        Me.Label7.TabIndex = 18
        Me.Label7.Text = "Column"
        Me.Label7.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'Label8
        '
        Me.Label8.Location = New System.Drawing.Point(120, 20)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(52, 16)
        Me.Label8.TabIndex = 17
        Me.Label8.Text = "Width"
        Me.Label8.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'txtMgrNextOdomWidth
        '
        Me.txtMgrNextOdomWidth.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.txtMgrNextOdomWidth.Location = New System.Drawing.Point(120, 180)
        Me.txtMgrNextOdomWidth.MaxLength = 3
        Me.txtMgrNextOdomWidth.Name = "txtMgrNextOdomWidth"
        Me.txtMgrNextOdomWidth.Size = New System.Drawing.Size(52, 20)
        Me.txtMgrNextOdomWidth.TabIndex = 16
        Me.txtMgrNextOdomWidth.Text = "105"
        '
        'chkMgrNextOdom
        '
        Me.chkMgrNextOdom.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.chkMgrNextOdom.Checked = True
        Me.chkMgrNextOdom.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkMgrNextOdom.Location = New System.Drawing.Point(8, 184)
        Me.chkMgrNextOdom.Name = "chkMgrNextOdom"
        Me.chkMgrNextOdom.Size = New System.Drawing.Size(100, 16)
        Me.chkMgrNextOdom.TabIndex = 15
        Me.chkMgrNextOdom.Text = "Next Odometer"
        '
        'txtMgrNextDateWidth
        '
        Me.txtMgrNextDateWidth.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.txtMgrNextDateWidth.Location = New System.Drawing.Point(120, 156)
        Me.txtMgrNextDateWidth.MaxLength = 3
        Me.txtMgrNextDateWidth.Name = "txtMgrNextDateWidth"
        Me.txtMgrNextDateWidth.Size = New System.Drawing.Size(52, 20)
        Me.txtMgrNextDateWidth.TabIndex = 14
        Me.txtMgrNextDateWidth.Text = "90"
        '
        'chkMgrNextDate
        '
        Me.chkMgrNextDate.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.chkMgrNextDate.Checked = True
        Me.chkMgrNextDate.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkMgrNextDate.Location = New System.Drawing.Point(8, 160)
        Me.chkMgrNextDate.Name = "chkMgrNextDate"
        Me.chkMgrNextDate.Size = New System.Drawing.Size(100, 16)
        Me.chkMgrNextDate.TabIndex = 13
        Me.chkMgrNextDate.Text = "Next Date"
        '
        'txtMgrDistIntWidth
        '
        Me.txtMgrDistIntWidth.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.txtMgrDistIntWidth.Location = New System.Drawing.Point(120, 60)
        Me.txtMgrDistIntWidth.MaxLength = 3
        Me.txtMgrDistIntWidth.Name = "txtMgrDistIntWidth"
        Me.txtMgrDistIntWidth.Size = New System.Drawing.Size(52, 20)
        Me.txtMgrDistIntWidth.TabIndex = 12
        Me.txtMgrDistIntWidth.Text = "120"
        '
        'chkMgrDistInt
        '
        Me.chkMgrDistInt.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.chkMgrDistInt.Checked = True
        Me.chkMgrDistInt.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkMgrDistInt.Location = New System.Drawing.Point(8, 64)
        Me.chkMgrDistInt.Name = "chkMgrDistInt"
        Me.chkMgrDistInt.Size = New System.Drawing.Size(112, 16)
        Me.chkMgrDistInt.TabIndex = 11
        Me.chkMgrDistInt.Text = "Distance Interval"
        '
        'txtMgrLastOdomWidth
        '
        Me.txtMgrLastOdomWidth.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.txtMgrLastOdomWidth.Location = New System.Drawing.Point(120, 132)
        Me.txtMgrLastOdomWidth.MaxLength = 3
        Me.txtMgrLastOdomWidth.Name = "txtMgrLastOdomWidth"
        Me.txtMgrLastOdomWidth.Size = New System.Drawing.Size(52, 20)
        Me.txtMgrLastOdomWidth.TabIndex = 10
        Me.txtMgrLastOdomWidth.Text = "105"
        '
        'chkMgrLastOdom
        '
        Me.chkMgrLastOdom.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.chkMgrLastOdom.Checked = True
        Me.chkMgrLastOdom.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkMgrLastOdom.Location = New System.Drawing.Point(8, 136)
        Me.chkMgrLastOdom.Name = "chkMgrLastOdom"
        Me.chkMgrLastOdom.Size = New System.Drawing.Size(100, 16)
        Me.chkMgrLastOdom.TabIndex = 9
        Me.chkMgrLastOdom.Text = "Last Odometer"
        '
        'txtMgrLastDateWidth
        '
        Me.txtMgrLastDateWidth.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.txtMgrLastDateWidth.Location = New System.Drawing.Point(120, 108)
        Me.txtMgrLastDateWidth.MaxLength = 3
        Me.txtMgrLastDateWidth.Name = "txtMgrLastDateWidth"
        Me.txtMgrLastDateWidth.Size = New System.Drawing.Size(52, 20)
        Me.txtMgrLastDateWidth.TabIndex = 8
        Me.txtMgrLastDateWidth.Text = "90"
        '
        'chkMgrLastDate
        '
        Me.chkMgrLastDate.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.chkMgrLastDate.Checked = True
        Me.chkMgrLastDate.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkMgrLastDate.Location = New System.Drawing.Point(8, 112)
        Me.chkMgrLastDate.Name = "chkMgrLastDate"
        Me.chkMgrLastDate.Size = New System.Drawing.Size(100, 16)
        Me.chkMgrLastDate.TabIndex = 7
        Me.chkMgrLastDate.Text = "Last Date"
        '
        'txtMgrTimeIntWidth
        '
        Me.txtMgrTimeIntWidth.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.txtMgrTimeIntWidth.Location = New System.Drawing.Point(120, 84)
        Me.txtMgrTimeIntWidth.MaxLength = 3
        Me.txtMgrTimeIntWidth.Name = "txtMgrTimeIntWidth"
        Me.txtMgrTimeIntWidth.Size = New System.Drawing.Size(52, 20)
        Me.txtMgrTimeIntWidth.TabIndex = 6
        Me.txtMgrTimeIntWidth.Text = "120"
        '
        'chkMgrTimeInt
        '
        Me.chkMgrTimeInt.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.chkMgrTimeInt.Checked = True
        Me.chkMgrTimeInt.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkMgrTimeInt.Location = New System.Drawing.Point(8, 88)
        Me.chkMgrTimeInt.Name = "chkMgrTimeInt"
        Me.chkMgrTimeInt.Size = New System.Drawing.Size(100, 16)
        Me.chkMgrTimeInt.TabIndex = 5
        Me.chkMgrTimeInt.Text = "Time Interval"
        '
        'txtMgrTaskWidth
        '
        Me.txtMgrTaskWidth.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.txtMgrTaskWidth.Location = New System.Drawing.Point(120, 36)
        Me.txtMgrTaskWidth.MaxLength = 3
        Me.txtMgrTaskWidth.Name = "txtMgrTaskWidth"
        Me.txtMgrTaskWidth.Size = New System.Drawing.Size(52, 20)
        Me.txtMgrTaskWidth.TabIndex = 4
        Me.txtMgrTaskWidth.Text = "200"
        '
        'chkMgrTask
        '
        Me.chkMgrTask.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.chkMgrTask.Checked = True
        Me.chkMgrTask.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkMgrTask.Location = New System.Drawing.Point(8, 40)
        Me.chkMgrTask.Name = "chkMgrTask"
        Me.chkMgrTask.Size = New System.Drawing.Size(100, 16)
        Me.chkMgrTask.TabIndex = 3
        Me.chkMgrTask.Text = "Task"
        '
        'GroupBox3
        '
        Me.GroupBox3.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox3.Controls.AddRange(New System.Windows.Forms.Control() {Me.chkVehDetails, Me.chkVehInfo, Me.chkDrawGrid, Me.btnFont, Me.btnText, Me.lblTextColor, Me.btnColor, Me.lblColor, Me.Label1, Me.txtMntLineHeight})
        Me.GroupBox3.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.GroupBox3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox3.Location = New System.Drawing.Point(216, 0)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(156, 212)
        Me.GroupBox3.TabIndex = 93
        Me.GroupBox3.TabStop = False
        Me.GroupBox3.Text = "Style"
        '
        'chkVehDetails
        '
        Me.chkVehDetails.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.chkVehDetails.Checked = True
        Me.chkVehDetails.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkVehDetails.Location = New System.Drawing.Point(4, 148)
        Me.chkVehDetails.Name = "chkVehDetails"
        Me.chkVehDetails.Size = New System.Drawing.Size(120, 16)
        Me.chkVehDetails.TabIndex = 102
        Me.chkVehDetails.Text = "Vehicle Details"
        '
        'chkVehInfo
        '
        Me.chkVehInfo.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.chkVehInfo.Checked = True
        Me.chkVehInfo.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkVehInfo.Location = New System.Drawing.Point(4, 128)
        Me.chkVehInfo.Name = "chkVehInfo"
        Me.chkVehInfo.Size = New System.Drawing.Size(120, 16)
        Me.chkVehInfo.TabIndex = 101
        Me.chkVehInfo.Text = "Vehicle Information"
        '
        'chkDrawGrid
        '
        Me.chkDrawGrid.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.chkDrawGrid.Checked = True
        Me.chkDrawGrid.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkDrawGrid.Location = New System.Drawing.Point(4, 108)
        Me.chkDrawGrid.Name = "chkDrawGrid"
        Me.chkDrawGrid.Size = New System.Drawing.Size(76, 16)
        Me.chkDrawGrid.TabIndex = 100
        Me.chkDrawGrid.Text = "Grid"
        '
        'btnFont
        '
        Me.btnFont.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnFont.Location = New System.Drawing.Point(80, 72)
        Me.btnFont.Name = "btnFont"
        Me.btnFont.Size = New System.Drawing.Size(68, 20)
        Me.btnFont.TabIndex = 99
        Me.btnFont.Text = "&Text Font"
        '
        'btnText
        '
        Me.btnText.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnText.Location = New System.Drawing.Point(80, 48)
        Me.btnText.Name = "btnText"
        Me.btnText.Size = New System.Drawing.Size(68, 20)
        Me.btnText.TabIndex = 98
        Me.btnText.Text = "&Text Color"
        '
        'lblTextColor
        '
        Me.lblTextColor.BackColor = System.Drawing.Color.White
        Me.lblTextColor.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblTextColor.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTextColor.Location = New System.Drawing.Point(80, 16)
        Me.lblTextColor.Name = "lblTextColor"
        Me.lblTextColor.Size = New System.Drawing.Size(68, 24)
        Me.lblTextColor.TabIndex = 97
        Me.lblTextColor.Text = "Text Font"
        '
        'btnColor
        '
        Me.btnColor.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnColor.Location = New System.Drawing.Point(8, 48)
        Me.btnColor.Name = "btnColor"
        Me.btnColor.Size = New System.Drawing.Size(64, 20)
        Me.btnColor.TabIndex = 96
        Me.btnColor.Text = "&Grid Color"
        '
        'lblColor
        '
        Me.lblColor.BackColor = System.Drawing.Color.DarkGray
        Me.lblColor.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblColor.Location = New System.Drawing.Point(8, 16)
        Me.lblColor.Name = "lblColor"
        Me.lblColor.Size = New System.Drawing.Size(64, 24)
        Me.lblColor.TabIndex = 95
        '
        'Label1
        '
        Me.Label1.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Label1.Location = New System.Drawing.Point(8, 168)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(64, 16)
        Me.Label1.TabIndex = 2
        Me.Label1.Text = "Line Height"
        '
        'txtMntLineHeight
        '
        Me.txtMntLineHeight.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.txtMntLineHeight.Location = New System.Drawing.Point(8, 184)
        Me.txtMntLineHeight.MaxLength = 3
        Me.txtMntLineHeight.Name = "txtMntLineHeight"
        Me.txtMntLineHeight.Size = New System.Drawing.Size(64, 20)
        Me.txtMntLineHeight.TabIndex = 1
        Me.txtMntLineHeight.Text = "20"
        '
        'btnPgSetup
        '
        Me.btnPgSetup.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnPgSetup.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnPgSetup.Location = New System.Drawing.Point(208, 248)
        Me.btnPgSetup.Name = "btnPgSetup"
        Me.btnPgSetup.Size = New System.Drawing.Size(80, 24)
        Me.btnPgSetup.TabIndex = 5
        Me.btnPgSetup.Text = "Page &Setup"
        '
        'btnMntPreview
        '
        Me.btnMntPreview.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnMntPreview.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnMntPreview.Location = New System.Drawing.Point(292, 248)
        Me.btnMntPreview.Name = "btnMntPreview"
        Me.btnMntPreview.Size = New System.Drawing.Size(80, 24)
        Me.btnMntPreview.TabIndex = 0
        Me.btnMntPreview.Text = "Pre&view && Print"
        '
        'printPreview
        '
        Me.printPreview.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.printPreview.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.printPreview.ClientSize = New System.Drawing.Size(400, 300)
        Me.printPreview.Document = Me.printListDoc
        Me.printPreview.Enabled = True
        Me.printPreview.Icon = CType(resources.GetObject("printPreview.Icon"), System.Drawing.Icon)
        Me.printPreview.Location = New System.Drawing.Point(541, 16)
        Me.printPreview.MaximumSize = New System.Drawing.Size(0, 0)
        Me.printPreview.Name = "printPreview"
        Me.printPreview.Opacity = 1
        Me.printPreview.TransparencyKey = System.Drawing.Color.Empty
        Me.printPreview.Visible = False
        '
        'printListDoc
        '
        Me.printListDoc.DocumentName = "List View"
        '
        'pageSetup
        '
        Me.pageSetup.Document = Me.printListDoc
        '
        'printDialog
        '
        Me.printDialog.AllowPrintToFile = False
        Me.printDialog.Document = Me.printListDoc
        '
        'dlgColor
        '
        Me.dlgColor.Color = System.Drawing.Color.DarkGray
        '
        'dlgFont
        '
        Me.dlgFont.Font = New System.Drawing.Font("Arial", 10.0!)
        '
        'btnCancel
        '
        Me.btnCancel.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnCancel.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnCancel.Location = New System.Drawing.Point(292, 284)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(80, 24)
        Me.btnCancel.TabIndex = 94
        Me.btnCancel.Text = "&Cancel"
        '
        'Label6
        '
        Me.Label6.BackColor = System.Drawing.SystemColors.Window
        Me.Label6.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label6.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(204, 16)
        Me.Label6.TabIndex = 95
        Me.Label6.Text = "Choose List to Print"
        Me.Label6.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'HelpProvider1
        '
        Me.HelpProvider1.HelpNamespace = "VehManager.chm"
        '
        'frmPrinting
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.CancelButton = Me.btnCancel
        Me.ClientSize = New System.Drawing.Size(378, 316)
        Me.Controls.AddRange(New System.Windows.Forms.Control() {Me.Label6, Me.btnCancel, Me.tabLists, Me.GroupBox3, Me.btnPgSetup, Me.btnMntPreview})
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.HelpProvider1.SetHelpKeyword(Me, "Printing.htm")
        Me.HelpProvider1.SetHelpNavigator(Me, System.Windows.Forms.HelpNavigator.Topic)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmPrinting"
        Me.HelpProvider1.SetShowHelp(Me, True)
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Printing"
        Me.tabLists.ResumeLayout(False)
        Me.tpMaintenance.ResumeLayout(False)
        Me.GroupBox1.ResumeLayout(False)
        Me.tpFuel.ResumeLayout(False)
        Me.GroupBox2.ResumeLayout(False)
        Me.tpManager.ResumeLayout(False)
        Me.GroupBox4.ResumeLayout(False)
        Me.GroupBox3.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

#End Region

    Friend WithEvents chkMgrNextDate As System.Windows.Forms.CheckBox
    Friend WithEvents txtMgrDistIntWidth As clsNumberOnlyText
    Friend WithEvents txtMgrNextDateWidth As clsNumberOnlyText
    Friend WithEvents txtMgrLastOdomWidth As clsNumberOnlyText
    Friend WithEvents txtMgrLastDateWidth As clsNumberOnlyText
    Friend WithEvents txtMgrTimeIntWidth As clsNumberOnlyText
    Friend WithEvents chkMgrNextOdom As System.Windows.Forms.CheckBox
    Friend WithEvents txtMgrTaskWidth As clsNumberOnlyText
    Friend WithEvents txtMgrNextOdomWidth As clsNumberOnlyText
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents chkMgrLastDate As System.Windows.Forms.CheckBox
    Friend WithEvents chkMgrLastOdom As System.Windows.Forms.CheckBox
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents chkMgrTimeInt As System.Windows.Forms.CheckBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents btnCancel As System.Windows.Forms.Button
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents chkMgrDistInt As System.Windows.Forms.CheckBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents chkMgrTask As System.Windows.Forms.CheckBox
    Friend WithEvents HelpProvider1 As System.Windows.Forms.HelpProvider
    Friend WithEvents txtFuelTotalCostWidth As clsNumberOnlyText
    Friend WithEvents printPreview As System.Windows.Forms.PrintPreviewDialog
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents printListDoc As System.Drawing.Printing.PrintDocument
    Friend WithEvents printDialog As System.Windows.Forms.PrintDialog
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents txtFuelUnitCostWidth As clsNumberOnlyText
    Friend WithEvents txtFuelStationWidth As clsNumberOnlyText
    Friend WithEvents txtFuelOctaneWidth As clsNumberOnlyText
    Friend WithEvents pageSetup As System.Windows.Forms.PageSetupDialog
    Friend WithEvents tpMaintenance As System.Windows.Forms.TabPage
    Friend WithEvents txtFuelVolumeWidth As clsNumberOnlyText
    Friend WithEvents btnMntPreview As System.Windows.Forms.Button
    Friend WithEvents txtMntLineHeight As clsNumberOnlyText
    Friend WithEvents chkMntDate As System.Windows.Forms.CheckBox
    Friend WithEvents txtMntDateWidth As clsNumberOnlyText
    Friend WithEvents txtFuelOdometerWidth As clsNumberOnlyText
    Friend WithEvents txtMntDoneByWidth As clsNumberOnlyText
    Friend WithEvents chkMntDoneBy As System.Windows.Forms.CheckBox
    Friend WithEvents chkFuelStation As System.Windows.Forms.CheckBox
    Friend WithEvents txtMntOdometerWidth As clsNumberOnlyText
    Friend WithEvents chkMntOdometer As System.Windows.Forms.CheckBox
    Friend WithEvents GroupBox4 As System.Windows.Forms.GroupBox
    Friend WithEvents chkMntCost As System.Windows.Forms.CheckBox
    Friend WithEvents txtMntMntWidth As clsNumberOnlyText
    Friend WithEvents chkMntMnt As System.Windows.Forms.CheckBox
    Friend WithEvents chkMntWarranty As System.Windows.Forms.CheckBox
    Friend WithEvents chkVehDetails As System.Windows.Forms.CheckBox
    Friend WithEvents chkMntNotes As System.Windows.Forms.CheckBox
    Friend WithEvents txtMntNotesWidth As clsNumberOnlyText
    Friend WithEvents txtMntWarrantyWidth As clsNumberOnlyText
    Friend WithEvents chkVehInfo As System.Windows.Forms.CheckBox
    Friend WithEvents txtMntCostWidth As clsNumberOnlyText
    Friend WithEvents btnPgSetup As System.Windows.Forms.Button
    Friend WithEvents btnText As System.Windows.Forms.Button
    Friend WithEvents chkDrawGrid As System.Windows.Forms.CheckBox
    Friend WithEvents lblTextColor As System.Windows.Forms.Label
    Friend WithEvents btnColor As System.Windows.Forms.Button
    Friend WithEvents chkFuelUnitCost As System.Windows.Forms.CheckBox
    Friend WithEvents lblColor As System.Windows.Forms.Label
    Friend WithEvents dlgColor As System.Windows.Forms.ColorDialog
    Friend WithEvents dlgFont As System.Windows.Forms.FontDialog
    Friend WithEvents btnFont As System.Windows.Forms.Button
    Friend WithEvents tabLists As System.Windows.Forms.TabControl
    Friend WithEvents tpFuel As System.Windows.Forms.TabPage
    Friend WithEvents tpManager As System.Windows.Forms.TabPage
    Friend WithEvents chkFuelVolume As System.Windows.Forms.CheckBox
    Friend WithEvents chkFuelEconomy As System.Windows.Forms.CheckBox
    Friend WithEvents chkFuelDate As System.Windows.Forms.CheckBox
    Friend WithEvents chkFuelTotalCost As System.Windows.Forms.CheckBox
    Friend WithEvents chkFuelOctane As System.Windows.Forms.CheckBox
    Friend WithEvents chkFuelOdometer As System.Windows.Forms.CheckBox
    Friend WithEvents txtFuelEconomyWidth As clsNumberOnlyText
    Friend WithEvents chkFuelTrip As System.Windows.Forms.CheckBox
    Friend WithEvents txtFuelTripWidth As clsNumberOnlyText
    Friend WithEvents txtFuelDateWidth As clsNumberOnlyText

End Class
