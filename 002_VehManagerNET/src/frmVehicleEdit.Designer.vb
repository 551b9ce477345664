<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmVehicleEdit
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents imgsToolbar As System.Windows.Forms.ImageList
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents tbtnSave As System.Windows.Forms.ToolBarButton
    Friend WithEvents tbtnSep1 As System.Windows.Forms.ToolBarButton
    Friend WithEvents tbtnUndo As System.Windows.Forms.ToolBarButton
    Friend WithEvents tbtnSep2 As System.Windows.Forms.ToolBarButton
    Friend WithEvents tbtnCancel As System.Windows.Forms.ToolBarButton
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents dtVehRegExpiration As System.Windows.Forms.DateTimePicker
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents dtVehPurchaseDate As System.Windows.Forms.DateTimePicker
    Friend WithEvents errVeh As System.Windows.Forms.ErrorProvider
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents grpPurchase As System.Windows.Forms.GroupBox
    Friend WithEvents picVehImage As System.Windows.Forms.PictureBox
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents cboVehYear As clsNumberOnlyCombo
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents txtVehOdometerStart As clsNumberBox
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents tbMain As System.Windows.Forms.ToolBar
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents HelpProvider1 As System.Windows.Forms.HelpProvider
    Friend WithEvents txtVehCommon As System.Windows.Forms.TextBox
    Friend WithEvents txtVehPlate As System.Windows.Forms.TextBox
    Friend WithEvents txtVehVIN As System.Windows.Forms.TextBox
    Friend WithEvents txtVehPurchaseDealer As System.Windows.Forms.TextBox
    Friend WithEvents cboVehMake As System.Windows.Forms.ComboBox
    Friend WithEvents cboVehModel As System.Windows.Forms.ComboBox
    Friend WithEvents txtVehPurchasePrice As clsCurrencyBox
    Friend WithEvents btnImageBrowse As System.Windows.Forms.Button
    Friend WithEvents btnRemove As System.Windows.Forms.Button
    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(frmVehicleEdit))
        Me.Label1 = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.Label3 = New System.Windows.Forms.Label
        Me.Label4 = New System.Windows.Forms.Label
        Me.Label5 = New System.Windows.Forms.Label
        Me.Label6 = New System.Windows.Forms.Label
        Me.Label7 = New System.Windows.Forms.Label
        Me.Label8 = New System.Windows.Forms.Label
        Me.Label9 = New System.Windows.Forms.Label
        Me.Label10 = New System.Windows.Forms.Label
        Me.Label11 = New System.Windows.Forms.Label
        Me.txtVehCommon = New System.Windows.Forms.TextBox
        Me.txtVehVIN = New System.Windows.Forms.TextBox
        Me.txtVehPlate = New System.Windows.Forms.TextBox
        Me.txtVehPurchaseDealer = New System.Windows.Forms.TextBox
        Me.txtVehPurchasePrice = New VehManager.NET.clsCurrencyBox
        Me.txtVehOdometerStart = New VehManager.NET.clsNumberBox
        Me.dtVehRegExpiration = New System.Windows.Forms.DateTimePicker
        Me.dtVehPurchaseDate = New System.Windows.Forms.DateTimePicker
        Me.tbMain = New System.Windows.Forms.ToolBar
        Me.tbtnSave = New System.Windows.Forms.ToolBarButton
        Me.tbtnSep1 = New System.Windows.Forms.ToolBarButton
        Me.tbtnUndo = New System.Windows.Forms.ToolBarButton
        Me.tbtnSep2 = New System.Windows.Forms.ToolBarButton
        Me.tbtnCancel = New System.Windows.Forms.ToolBarButton
        Me.imgsToolbar = New System.Windows.Forms.ImageList(Me.components)
        Me.errVeh = New System.Windows.Forms.ErrorProvider
        Me.grpPurchase = New System.Windows.Forms.GroupBox
        Me.Panel1 = New System.Windows.Forms.Panel
        Me.GroupBox2 = New System.Windows.Forms.GroupBox
        Me.btnRemove = New System.Windows.Forms.Button
        Me.Panel2 = New System.Windows.Forms.Panel
        Me.picVehImage = New System.Windows.Forms.PictureBox
        Me.btnImageBrowse = New System.Windows.Forms.Button
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.cboVehModel = New System.Windows.Forms.ComboBox
        Me.cboVehYear = New VehManager.NET.clsNumberOnlyCombo
        Me.cboVehMake = New System.Windows.Forms.ComboBox
        Me.HelpProvider1 = New System.Windows.Forms.HelpProvider
        Me.grpPurchase.SuspendLayout()
        Me.Panel1.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.Panel2.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.SuspendLayout()
        '
        'Label1
        '
        Me.Label1.Location = New System.Drawing.Point(8, 16)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(112, 16)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "* Common Name"
        '
        'Label2
        '
        Me.Label2.Location = New System.Drawing.Point(8, 64)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(88, 16)
        Me.Label2.TabIndex = 1
        Me.Label2.Text = "* Year"
        '
        'Label3
        '
        Me.Label3.Location = New System.Drawing.Point(8, 112)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(88, 16)
        Me.Label3.TabIndex = 2
        Me.Label3.Text = "* Make"
        '
        'Label4
        '
        Me.Label4.Location = New System.Drawing.Point(8, 256)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(88, 16)
        Me.Label4.TabIndex = 3
        Me.Label4.Text = "VIN"
        '
        'Label5
        '
        Me.Label5.Location = New System.Drawing.Point(8, 160)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(88, 16)
        Me.Label5.TabIndex = 4
        Me.Label5.Text = "* Model"
        '
        'Label6
        '
        Me.Label6.Location = New System.Drawing.Point(8, 128)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(88, 16)
        Me.Label6.TabIndex = 5
        Me.Label6.Text = "Price"
        '
        'Label7
        '
        Me.Label7.Location = New System.Drawing.Point(8, 80)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(88, 16)
        Me.Label7.TabIndex = 6
        Me.Label7.Text = "Dealer"
        '
        'Label8
        '
        Me.Label8.Location = New System.Drawing.Point(8, 32)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(88, 16)
        Me.Label8.TabIndex = 7
        Me.Label8.Text = "Date"
        '
        'Label9
        '
        Me.Label9.Location = New System.Drawing.Point(8, 208)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(88, 16)
        Me.Label9.TabIndex = 8
        Me.Label9.Text = "License Plate"
        '
        'Label10
        '
        Me.Label10.Location = New System.Drawing.Point(224, 256)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(120, 16)
        Me.Label10.TabIndex = 9
        Me.Label10.Text = "Registration Expiration"
        '
        'Label11
        '
        Me.Label11.Location = New System.Drawing.Point(8, 176)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(120, 16)
        Me.Label11.TabIndex = 10
        Me.Label11.Text = "* Odometer"
        '
        'txtVehCommon
        '
        Me.txtVehCommon.Location = New System.Drawing.Point(8, 32)
        Me.txtVehCommon.MaxLength = 50
        Me.txtVehCommon.Name = "txtVehCommon"
        Me.txtVehCommon.Size = New System.Drawing.Size(192, 20)
        Me.txtVehCommon.TabIndex = 0
        Me.txtVehCommon.Text = ""
        '
        'txtVehVIN
        '
        Me.txtVehVIN.Location = New System.Drawing.Point(8, 272)
        Me.txtVehVIN.MaxLength = 50
        Me.txtVehVIN.Name = "txtVehVIN"
        Me.txtVehVIN.Size = New System.Drawing.Size(192, 20)
        Me.txtVehVIN.TabIndex = 5
        Me.txtVehVIN.Text = ""
        '
        'txtVehPlate
        '
        Me.txtVehPlate.Location = New System.Drawing.Point(8, 224)
        Me.txtVehPlate.MaxLength = 50
        Me.txtVehPlate.Name = "txtVehPlate"
        Me.txtVehPlate.Size = New System.Drawing.Size(120, 20)
        Me.txtVehPlate.TabIndex = 4
        Me.txtVehPlate.Text = ""
        '
        'txtVehPurchaseDealer
        '
        Me.txtVehPurchaseDealer.Location = New System.Drawing.Point(8, 96)
        Me.txtVehPurchaseDealer.MaxLength = 50
        Me.txtVehPurchaseDealer.Name = "txtVehPurchaseDealer"
        Me.txtVehPurchaseDealer.Size = New System.Drawing.Size(152, 20)
        Me.txtVehPurchaseDealer.TabIndex = 1
        Me.txtVehPurchaseDealer.Text = ""
        '
        'txtVehPurchasePrice
        '
        Me.txtVehPurchasePrice.Location = New System.Drawing.Point(8, 144)
        Me.txtVehPurchasePrice.MaxLength = 20
        Me.txtVehPurchasePrice.Name = "txtVehPurchasePrice"
        Me.txtVehPurchasePrice.Size = New System.Drawing.Size(80, 20)
        Me.txtVehPurchasePrice.TabIndex = 2
        Me.txtVehPurchasePrice.Text = ""
        '
        'txtVehOdometerStart
        '
        Me.txtVehOdometerStart.Location = New System.Drawing.Point(8, 192)
        Me.txtVehOdometerStart.MaxLength = 15
        Me.txtVehOdometerStart.Name = "txtVehOdometerStart"
        Me.txtVehOdometerStart.Size = New System.Drawing.Size(80, 20)
        Me.txtVehOdometerStart.TabIndex = 3
        Me.txtVehOdometerStart.Text = ""
        '
        'dtVehRegExpiration
        '
        Me.dtVehRegExpiration.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.dtVehRegExpiration.Location = New System.Drawing.Point(224, 272)
        Me.dtVehRegExpiration.Name = "dtVehRegExpiration"
        Me.dtVehRegExpiration.Size = New System.Drawing.Size(136, 20)
        Me.dtVehRegExpiration.TabIndex = 6
        '
        'dtVehPurchaseDate
        '
        Me.dtVehPurchaseDate.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.dtVehPurchaseDate.Location = New System.Drawing.Point(8, 48)
        Me.dtVehPurchaseDate.Name = "dtVehPurchaseDate"
        Me.dtVehPurchaseDate.Size = New System.Drawing.Size(152, 20)
        Me.dtVehPurchaseDate.TabIndex = 0
        '
        'tbMain
        '
        Me.tbMain.Appearance = System.Windows.Forms.ToolBarAppearance.Flat
        Me.tbMain.Buttons.AddRange(New System.Windows.Forms.ToolBarButton() {Me.tbtnSave, Me.tbtnSep1, Me.tbtnUndo, Me.tbtnSep2, Me.tbtnCancel})
        Me.tbMain.DropDownArrows = True
        Me.tbMain.ImageList = Me.imgsToolbar
        Me.tbMain.Name = "tbMain"
        Me.tbMain.ShowToolTips = True
        Me.tbMain.Size = New System.Drawing.Size(410, 25)
        Me.tbMain.TabIndex = 22
        Me.tbMain.TextAlign = System.Windows.Forms.ToolBarTextAlign.Right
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
        Me.tbtnUndo.ToolTipText = "Undo Changes"
        '
        'tbtnSep2
        '
        Me.tbtnSep2.Style = System.Windows.Forms.ToolBarButtonStyle.Separator
        '
        'tbtnCancel
        '
        Me.tbtnCancel.ImageIndex = 3
        Me.tbtnCancel.Tag = "CANCEL"
        Me.tbtnCancel.Text = "&Cancel"
        Me.tbtnCancel.ToolTipText = "Close this form, losing all changes"
        '
        'imgsToolbar
        '
        Me.imgsToolbar.ColorDepth = System.Windows.Forms.ColorDepth.Depth8Bit
        Me.imgsToolbar.ImageSize = New System.Drawing.Size(16, 16)
        Me.imgsToolbar.ImageStream = CType(resources.GetObject("imgsToolbar.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.imgsToolbar.TransparentColor = System.Drawing.Color.Transparent
        '
        'grpPurchase
        '
        Me.grpPurchase.Controls.AddRange(New System.Windows.Forms.Control() {Me.txtVehPurchaseDealer, Me.dtVehPurchaseDate, Me.Label8, Me.txtVehPurchasePrice, Me.Label7, Me.txtVehOdometerStart, Me.Label11, Me.Label6})
        Me.grpPurchase.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.grpPurchase.Location = New System.Drawing.Point(216, 16)
        Me.grpPurchase.Name = "grpPurchase"
        Me.grpPurchase.Size = New System.Drawing.Size(168, 224)
        Me.grpPurchase.TabIndex = 23
        Me.grpPurchase.TabStop = False
        Me.grpPurchase.Text = "Purchase Information"
        '
        'Panel1
        '
        Me.Panel1.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Panel1.Controls.AddRange(New System.Windows.Forms.Control() {Me.GroupBox2, Me.GroupBox1})
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel1.Location = New System.Drawing.Point(0, 25)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(410, 311)
        Me.Panel1.TabIndex = 24
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.AddRange(New System.Windows.Forms.Control() {Me.btnRemove, Me.Panel2, Me.btnImageBrowse})
        Me.GroupBox2.Location = New System.Drawing.Point(416, 48)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(160, 192)
        Me.GroupBox2.TabIndex = 30
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Visible = False
        '
        'btnRemove
        '
        Me.btnRemove.Location = New System.Drawing.Point(8, 160)
        Me.btnRemove.Name = "btnRemove"
        Me.btnRemove.Size = New System.Drawing.Size(64, 24)
        Me.btnRemove.TabIndex = 26
        Me.btnRemove.Text = "&Remove"
        '
        'Panel2
        '
        Me.Panel2.AutoScroll = True
        Me.Panel2.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Panel2.Controls.AddRange(New System.Windows.Forms.Control() {Me.picVehImage})
        Me.Panel2.Location = New System.Drawing.Point(8, 16)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(144, 136)
        Me.Panel2.TabIndex = 0
        '
        'picVehImage
        '
        Me.picVehImage.Name = "picVehImage"
        Me.picVehImage.Size = New System.Drawing.Size(96, 72)
        Me.picVehImage.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picVehImage.TabIndex = 0
        Me.picVehImage.TabStop = False
        '
        'btnImageBrowse
        '
        Me.btnImageBrowse.Location = New System.Drawing.Point(88, 160)
        Me.btnImageBrowse.Name = "btnImageBrowse"
        Me.btnImageBrowse.Size = New System.Drawing.Size(64, 24)
        Me.btnImageBrowse.TabIndex = 25
        Me.btnImageBrowse.Text = "&Browse..."
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.AddRange(New System.Windows.Forms.Control() {Me.Label2, Me.txtVehCommon, Me.cboVehModel, Me.Label5, Me.grpPurchase, Me.Label3, Me.Label9, Me.Label1, Me.cboVehYear, Me.dtVehRegExpiration, Me.Label10, Me.cboVehMake, Me.Label4, Me.txtVehVIN, Me.txtVehPlate})
        Me.GroupBox1.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.GroupBox1.Location = New System.Drawing.Point(8, 0)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(392, 304)
        Me.GroupBox1.TabIndex = 29
        Me.GroupBox1.TabStop = False
        '
        'cboVehModel
        '
        Me.cboVehModel.Location = New System.Drawing.Point(8, 176)
        Me.cboVehModel.MaxLength = 50
        Me.cboVehModel.Name = "cboVehModel"
        Me.cboVehModel.Size = New System.Drawing.Size(120, 21)
        Me.cboVehModel.TabIndex = 3
        '
        'cboVehYear
        '
        Me.cboVehYear.Items.AddRange(New Object() {"2004", "2003", "2002", "2001", "2000", "1999", "1998", "1997", "1996", "1995", "1994", "1993", "1992", "1991", "1990", "1989", "1988", "1987", "1986", "1985", "1984", "1983", "1982", "1981", "1980"})
        Me.cboVehYear.Location = New System.Drawing.Point(8, 80)
        Me.cboVehYear.MaxLength = 4
        Me.cboVehYear.Name = "cboVehYear"
        Me.cboVehYear.Size = New System.Drawing.Size(72, 21)
        Me.cboVehYear.TabIndex = 1
        '
        'cboVehMake
        '
        Me.cboVehMake.Location = New System.Drawing.Point(8, 128)
        Me.cboVehMake.MaxLength = 50
        Me.cboVehMake.Name = "cboVehMake"
        Me.cboVehMake.Size = New System.Drawing.Size(120, 21)
        Me.cboVehMake.TabIndex = 2
        '
        'HelpProvider1
        '
        Me.HelpProvider1.HelpNamespace = "VehManager.chm"
        '
        'frmVehicleEdit
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.ClientSize = New System.Drawing.Size(410, 336)
        Me.Controls.AddRange(New System.Windows.Forms.Control() {Me.Panel1, Me.tbMain})
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.HelpProvider1.SetHelpKeyword(Me, "VehicleDetails.htm")
        Me.HelpProvider1.SetHelpNavigator(Me, System.Windows.Forms.HelpNavigator.Topic)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmVehicleEdit"
        Me.HelpProvider1.SetShowHelp(Me, True)
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "frmVehicleEdit"
        Me.grpPurchase.ResumeLayout(False)
        Me.Panel1.ResumeLayout(False)
        Me.GroupBox2.ResumeLayout(False)
        Me.Panel2.ResumeLayout(False)
        Me.GroupBox1.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

End Class
