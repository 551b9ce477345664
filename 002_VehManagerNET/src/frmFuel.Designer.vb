<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmFuel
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

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(frmFuel))
        Me.txtFuelOdometer = New VehManager.NET.clsNumberBox
        Me.txtFuelCost = New VehManager.NET.clsCurrencyBox
        Me.cboFuelStation = New System.Windows.Forms.ComboBox
        Me.dtFuelDate = New System.Windows.Forms.DateTimePicker
        Me.Label6 = New System.Windows.Forms.Label
        Me.Label5 = New System.Windows.Forms.Label
        Me.Label4 = New System.Windows.Forms.Label
        Me.Label3 = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.Label1 = New System.Windows.Forms.Label
        Me.txtFuelTrip = New VehManager.NET.clsNumberBox
        Me.txtFuelOctane = New VehManager.NET.clsNumberBox
        Me.txtFuelVolume = New VehManager.NET.clsNumberBox
        Me.Label8 = New System.Windows.Forms.Label
        Me.Panel1 = New System.Windows.Forms.Panel
        Me.lblVehOdometer = New System.Windows.Forms.Label
        Me.lblVehCommon = New System.Windows.Forms.Label
        Me.imgsToolbar = New System.Windows.Forms.ImageList(Me.components)
        Me.tbFuel = New System.Windows.Forms.ToolBar
        Me.tbtnSave = New System.Windows.Forms.ToolBarButton
        Me.tbtnSep1 = New System.Windows.Forms.ToolBarButton
        Me.tbtnUndo = New System.Windows.Forms.ToolBarButton
        Me.tbtnSep2 = New System.Windows.Forms.ToolBarButton
        Me.tbtnDelete = New System.Windows.Forms.ToolBarButton
        Me.tbtnSep3 = New System.Windows.Forms.ToolBarButton
        Me.tbtnCancel = New System.Windows.Forms.ToolBarButton
        Me.errProv = New System.Windows.Forms.ErrorProvider
        Me.Label7 = New System.Windows.Forms.Label
        Me.txtUnitCost = New System.Windows.Forms.TextBox
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.txtFuelEconomy = New System.Windows.Forms.TextBox
        Me.btnConvert = New System.Windows.Forms.Button
        Me.btnConvertOdo = New System.Windows.Forms.Button
        Me.btnConvertVol = New System.Windows.Forms.Button
        Me.Panel2 = New System.Windows.Forms.Panel
        Me.Label9 = New System.Windows.Forms.Label
        Me.mnuConvertTrip = New System.Windows.Forms.ContextMenu
        Me.mnuKM2MI = New System.Windows.Forms.MenuItem
        Me.mnuMI2KM = New System.Windows.Forms.MenuItem
        Me.mnuConvertOdo = New System.Windows.Forms.ContextMenu
        Me.mnuKm2MiOdo = New System.Windows.Forms.MenuItem
        Me.mnuMi2KmOdo = New System.Windows.Forms.MenuItem
        Me.mnuConvertVol = New System.Windows.Forms.ContextMenu
        Me.mnuL2G = New System.Windows.Forms.MenuItem
        Me.mnuG2L = New System.Windows.Forms.MenuItem
        Me.HelpProvider1 = New System.Windows.Forms.HelpProvider
        Me.Panel1.SuspendLayout()
        Me.Panel2.SuspendLayout()
        Me.SuspendLayout()
        '
        'txtFuelOdometer
        '
        Me.txtFuelOdometer.Location = New System.Drawing.Point(8, 168)
        Me.txtFuelOdometer.MaxLength = 20
        Me.txtFuelOdometer.Name = "txtFuelOdometer"
        Me.txtFuelOdometer.Size = New System.Drawing.Size(104, 20)
        Me.txtFuelOdometer.TabIndex = 8
        Me.txtFuelOdometer.Text = ""
        '
        'txtFuelCost
        '
        Me.txtFuelCost.Location = New System.Drawing.Point(136, 72)
        Me.txtFuelCost.MaxLength = 14
        Me.txtFuelCost.Name = "txtFuelCost"
        Me.txtFuelCost.Size = New System.Drawing.Size(80, 20)
        Me.txtFuelCost.TabIndex = 4
        Me.txtFuelCost.Text = ""
        '
        'cboFuelStation
        '
        Me.cboFuelStation.Location = New System.Drawing.Point(112, 120)
        Me.cboFuelStation.MaxLength = 50
        Me.cboFuelStation.Name = "cboFuelStation"
        Me.cboFuelStation.Size = New System.Drawing.Size(200, 21)
        Me.cboFuelStation.TabIndex = 7
        '
        'dtFuelDate
        '
        Me.dtFuelDate.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.dtFuelDate.Location = New System.Drawing.Point(8, 24)
        Me.dtFuelDate.Name = "dtFuelDate"
        Me.dtFuelDate.Size = New System.Drawing.Size(136, 20)
        Me.dtFuelDate.TabIndex = 0
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(8, 8)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(28, 13)
        Me.Label6.TabIndex = 21
        Me.Label6.Text = "Date"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(8, 104)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(41, 13)
        Me.Label5.TabIndex = 20
        Me.Label5.Text = "Octane"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(136, 152)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(24, 13)
        Me.Label4.TabIndex = 19
        Me.Label4.Text = "Trip"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(136, 56)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(27, 13)
        Me.Label3.TabIndex = 18
        Me.Label3.Text = "Cost"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(8, 152)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(55, 13)
        Me.Label2.TabIndex = 17
        Me.Label2.Text = "Odometer"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(112, 104)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(40, 13)
        Me.Label1.TabIndex = 16
        Me.Label1.Text = "Station"
        '
        'txtFuelTrip
        '
        Me.txtFuelTrip.Location = New System.Drawing.Point(136, 168)
        Me.txtFuelTrip.MaxLength = 20
        Me.txtFuelTrip.Name = "txtFuelTrip"
        Me.txtFuelTrip.Size = New System.Drawing.Size(80, 20)
        Me.txtFuelTrip.TabIndex = 11
        Me.txtFuelTrip.Text = ""
        '
        'txtFuelOctane
        '
        Me.txtFuelOctane.Location = New System.Drawing.Point(8, 120)
        Me.txtFuelOctane.MaxLength = 6
        Me.txtFuelOctane.Name = "txtFuelOctane"
        Me.txtFuelOctane.Size = New System.Drawing.Size(80, 20)
        Me.txtFuelOctane.TabIndex = 6
        Me.txtFuelOctane.Text = ""
        '
        'txtFuelVolume
        '
        Me.txtFuelVolume.Location = New System.Drawing.Point(8, 72)
        Me.txtFuelVolume.MaxLength = 10
        Me.txtFuelVolume.Name = "txtFuelVolume"
        Me.txtFuelVolume.Size = New System.Drawing.Size(104, 20)
        Me.txtFuelVolume.TabIndex = 1
        Me.txtFuelVolume.Text = ""
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(8, 56)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(43, 13)
        Me.Label8.TabIndex = 34
        Me.Label8.Text = "Volume"
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.Color.CadetBlue
        Me.Panel1.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Panel1.Controls.AddRange(New System.Windows.Forms.Control() {Me.lblVehOdometer, Me.lblVehCommon})
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel1.Location = New System.Drawing.Point(0, 25)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(322, 47)
        Me.Panel1.TabIndex = 36
        '
        'lblVehOdometer
        '
        Me.lblVehOdometer.AutoSize = True
        Me.lblVehOdometer.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblVehOdometer.ForeColor = System.Drawing.Color.White
        Me.lblVehOdometer.Location = New System.Drawing.Point(8, 28)
        Me.lblVehOdometer.Name = "lblVehOdometer"
        Me.lblVehOdometer.Size = New System.Drawing.Size(63, 14)
        Me.lblVehOdometer.TabIndex = 3
        Me.lblVehOdometer.Text = "Odometer"
        '
        'lblVehCommon
        '
        Me.lblVehCommon.AutoSize = True
        Me.lblVehCommon.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblVehCommon.ForeColor = System.Drawing.Color.White
        Me.lblVehCommon.Location = New System.Drawing.Point(8, 4)
        Me.lblVehCommon.Name = "lblVehCommon"
        Me.lblVehCommon.Size = New System.Drawing.Size(99, 18)
        Me.lblVehCommon.TabIndex = 2
        Me.lblVehCommon.Text = "vehCommon"
        '
        'imgsToolbar
        '
        Me.imgsToolbar.ColorDepth = System.Windows.Forms.ColorDepth.Depth8Bit
        Me.imgsToolbar.ImageSize = New System.Drawing.Size(16, 16)
        Me.imgsToolbar.ImageStream = CType(resources.GetObject("imgsToolbar.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.imgsToolbar.TransparentColor = System.Drawing.Color.Transparent
        '
        'tbFuel
        '
        Me.tbFuel.Appearance = System.Windows.Forms.ToolBarAppearance.Flat
        Me.tbFuel.Buttons.AddRange(New System.Windows.Forms.ToolBarButton() {Me.tbtnSave, Me.tbtnSep1, Me.tbtnUndo, Me.tbtnSep2, Me.tbtnDelete, Me.tbtnSep3, Me.tbtnCancel})
        Me.tbFuel.DropDownArrows = True
        Me.tbFuel.ImageList = Me.imgsToolbar
        Me.tbFuel.Name = "tbFuel"
        Me.tbFuel.ShowToolTips = True
        Me.tbFuel.Size = New System.Drawing.Size(322, 25)
        Me.tbFuel.TabIndex = 37
        Me.tbFuel.TextAlign = System.Windows.Forms.ToolBarTextAlign.Right
        '
        'tbtnSave
        '
        Me.tbtnSave.ImageIndex = 0
        Me.tbtnSave.Tag = "SAVE"
        Me.tbtnSave.Text = "&Save and Close"
        Me.tbtnSave.ToolTipText = "Save and Close"
        '
        'tbtnSep1
        '
        Me.tbtnSep1.Style = System.Windows.Forms.ToolBarButtonStyle.Separator
        '
        'tbtnUndo
        '
        Me.tbtnUndo.ImageIndex = 2
        Me.tbtnUndo.Tag = "UNDO"
        Me.tbtnUndo.ToolTipText = "Undo all changes"
        '
        'tbtnSep2
        '
        Me.tbtnSep2.Style = System.Windows.Forms.ToolBarButtonStyle.Separator
        '
        'tbtnDelete
        '
        Me.tbtnDelete.ImageIndex = 1
        Me.tbtnDelete.Tag = "DELETE"
        Me.tbtnDelete.ToolTipText = "Delete this fuel item"
        '
        'tbtnSep3
        '
        Me.tbtnSep3.Style = System.Windows.Forms.ToolBarButtonStyle.Separator
        '
        'tbtnCancel
        '
        Me.tbtnCancel.ImageIndex = 3
        Me.tbtnCancel.Tag = "CANCEL"
        Me.tbtnCancel.Text = "&Cancel"
        Me.tbtnCancel.ToolTipText = "Close this form, losing all changes"
        '
        'errProv
        '
        Me.errProv.DataMember = Nothing
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(240, 56)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(51, 13)
        Me.Label7.TabIndex = 38
        Me.Label7.Text = "Unit Cost"
        '
        'txtUnitCost
        '
        Me.txtUnitCost.Location = New System.Drawing.Point(240, 72)
        Me.txtUnitCost.Name = "txtUnitCost"
        Me.txtUnitCost.ReadOnly = True
        Me.txtUnitCost.Size = New System.Drawing.Size(72, 20)
        Me.txtUnitCost.TabIndex = 5
        Me.txtUnitCost.TabStop = False
        Me.txtUnitCost.Text = ""
        Me.ToolTip1.SetToolTip(Me.txtUnitCost, "Calculated as Cost/Volume")
        '
        'txtFuelEconomy
        '
        Me.txtFuelEconomy.Location = New System.Drawing.Point(240, 168)
        Me.txtFuelEconomy.Name = "txtFuelEconomy"
        Me.txtFuelEconomy.ReadOnly = True
        Me.txtFuelEconomy.Size = New System.Drawing.Size(72, 20)
        Me.txtFuelEconomy.TabIndex = 14
        Me.txtFuelEconomy.TabStop = False
        Me.txtFuelEconomy.Text = ""
        Me.ToolTip1.SetToolTip(Me.txtFuelEconomy, "Calculated as Cost/Volume")
        '
        'btnConvert
        '
        Me.btnConvert.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnConvert.Location = New System.Drawing.Point(184, 150)
        Me.btnConvert.Name = "btnConvert"
        Me.btnConvert.Size = New System.Drawing.Size(32, 18)
        Me.btnConvert.TabIndex = 41
        Me.btnConvert.Text = "->"
        Me.ToolTip1.SetToolTip(Me.btnConvert, "View conversion options for this value")
        '
        'btnConvertOdo
        '
        Me.btnConvertOdo.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnConvertOdo.Location = New System.Drawing.Point(80, 150)
        Me.btnConvertOdo.Name = "btnConvertOdo"
        Me.btnConvertOdo.Size = New System.Drawing.Size(32, 18)
        Me.btnConvertOdo.TabIndex = 42
        Me.btnConvertOdo.Text = "->"
        Me.ToolTip1.SetToolTip(Me.btnConvertOdo, "View conversion options for this value")
        '
        'btnConvertVol
        '
        Me.btnConvertVol.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnConvertVol.Location = New System.Drawing.Point(80, 54)
        Me.btnConvertVol.Name = "btnConvertVol"
        Me.btnConvertVol.Size = New System.Drawing.Size(32, 18)
        Me.btnConvertVol.TabIndex = 43
        Me.btnConvertVol.Text = "->"
        Me.ToolTip1.SetToolTip(Me.btnConvertVol, "View conversion options for this value")
        '
        'Panel2
        '
        Me.Panel2.BackColor = System.Drawing.SystemColors.Control
        Me.Panel2.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Panel2.Controls.AddRange(New System.Windows.Forms.Control() {Me.btnConvertVol, Me.btnConvertOdo, Me.btnConvert, Me.Label9, Me.txtFuelEconomy, Me.txtFuelOdometer, Me.dtFuelDate, Me.Label2, Me.txtFuelOctane, Me.Label3, Me.Label1, Me.txtFuelVolume, Me.txtFuelCost, Me.cboFuelStation, Me.Label6, Me.Label4, Me.Label7, Me.Label8, Me.txtUnitCost, Me.Label5, Me.txtFuelTrip})
        Me.Panel2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel2.Location = New System.Drawing.Point(0, 72)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(322, 208)
        Me.Panel2.TabIndex = 40
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Location = New System.Drawing.Point(240, 152)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(77, 13)
        Me.Label9.TabIndex = 40
        Me.Label9.Text = "Fuel Economy"
        '
        'mnuConvertTrip
        '
        Me.mnuConvertTrip.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.mnuKM2MI, Me.mnuMI2KM})
        '
        'mnuKM2MI
        '
        Me.mnuKM2MI.Index = 0
        Me.mnuKM2MI.Text = "Kilometer(s) -> Mile(s)"
        '
        'mnuMI2KM
        '
        Me.mnuMI2KM.Index = 1
        Me.mnuMI2KM.Text = "Mile(s) -> Kilometer(s)"
        '
        'mnuConvertOdo
        '
        Me.mnuConvertOdo.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.mnuKm2MiOdo, Me.mnuMi2KmOdo})
        '
        'mnuKm2MiOdo
        '
        Me.mnuKm2MiOdo.Index = 0
        Me.mnuKm2MiOdo.Text = "Kilometer(s) -> Mile(s)"
        '
        'mnuMi2KmOdo
        '
        Me.mnuMi2KmOdo.Index = 1
        Me.mnuMi2KmOdo.Text = "Mile(s) -> Kilometer(s)"
        '
        'mnuConvertVol
        '
        Me.mnuConvertVol.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.mnuL2G, Me.mnuG2L})
        '
        'mnuL2G
        '
        Me.mnuL2G.Index = 0
        Me.mnuL2G.Text = "Liter(s) -> Gallon(s)"
        '
        'mnuG2L
        '
        Me.mnuG2L.Index = 1
        Me.mnuG2L.Text = "Gallon(s) -> Liter(s)"
        '
        'HelpProvider1
        '
        Me.HelpProvider1.HelpNamespace = "VehManager.chm"
        '
        'frmFuel
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.ClientSize = New System.Drawing.Size(322, 280)
        Me.Controls.AddRange(New System.Windows.Forms.Control() {Me.Panel2, Me.Panel1, Me.tbFuel})
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.HelpProvider1.SetHelpKeyword(Me, "Fuel.htm")
        Me.HelpProvider1.SetHelpNavigator(Me, System.Windows.Forms.HelpNavigator.[Topic])
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmFuel"
        Me.HelpProvider1.SetShowHelp(Me, True)
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "frmFuel"
        Me.Panel1.ResumeLayout(False)
        Me.Panel2.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents imgsToolbar As System.Windows.Forms.ImageList
    Friend WithEvents tbFuel As System.Windows.Forms.ToolBar
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents lblVehOdometer As System.Windows.Forms.Label
    Friend WithEvents lblVehCommon As System.Windows.Forms.Label
    Friend WithEvents tbtnSave As System.Windows.Forms.ToolBarButton
    Friend WithEvents tbtnSep1 As System.Windows.Forms.ToolBarButton
    Friend WithEvents tbtnUndo As System.Windows.Forms.ToolBarButton
    Friend WithEvents tbtnSep2 As System.Windows.Forms.ToolBarButton
    Friend WithEvents tbtnDelete As System.Windows.Forms.ToolBarButton
    Friend WithEvents tbtnSep3 As System.Windows.Forms.ToolBarButton
    Friend WithEvents tbtnCancel As System.Windows.Forms.ToolBarButton
    Friend WithEvents errProv As System.Windows.Forms.ErrorProvider
    Friend WithEvents txtFuelOdometer As VehManager.NET.clsNumberBox
    Friend WithEvents txtFuelCost As VehManager.NET.clsCurrencyBox
    Friend WithEvents cboFuelStation As System.Windows.Forms.ComboBox
    Friend WithEvents txtFuelTrip As VehManager.NET.clsNumberBox
    Friend WithEvents txtFuelOctane As VehManager.NET.clsNumberBox
    Friend WithEvents txtFuelVolume As VehManager.NET.clsNumberBox
    Friend WithEvents dtFuelDate As System.Windows.Forms.DateTimePicker
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents txtUnitCost As System.Windows.Forms.TextBox
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents txtFuelEconomy As System.Windows.Forms.TextBox
    Friend WithEvents mnuConvertTrip As System.Windows.Forms.ContextMenu
    Friend WithEvents mnuKM2MI As System.Windows.Forms.MenuItem
    Friend WithEvents HelpProvider1 As System.Windows.Forms.HelpProvider
    Friend WithEvents mnuMI2KM As System.Windows.Forms.MenuItem
    Friend WithEvents btnConvert As System.Windows.Forms.Button
    Friend WithEvents mnuConvertOdo As System.Windows.Forms.ContextMenu
    Friend WithEvents mnuKm2MiOdo As System.Windows.Forms.MenuItem
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents mnuMi2KmOdo As System.Windows.Forms.MenuItem
    Friend WithEvents btnConvertOdo As System.Windows.Forms.Button
    Friend WithEvents mnuConvertVol As System.Windows.Forms.ContextMenu
    Friend WithEvents mnuL2G As System.Windows.Forms.MenuItem
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents mnuG2L As System.Windows.Forms.MenuItem
    Friend WithEvents btnConvertVol As System.Windows.Forms.Button
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label

End Class
