Partial Class frmPrintVehicles
    Inherits System.Windows.Forms.Form

    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not components Is Nothing Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents btnCancel As System.Windows.Forms.Button
    Friend WithEvents HelpProvider1 As System.Windows.Forms.HelpProvider
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents printListDoc As System.Drawing.Printing.PrintDocument
    Friend WithEvents chkVehOdometer As System.Windows.Forms.CheckBox
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Friend WithEvents chkVehPlate As System.Windows.Forms.CheckBox
    Friend WithEvents pageSetup As System.Windows.Forms.PageSetupDialog
    Friend WithEvents chkVehMake As System.Windows.Forms.CheckBox
    Friend WithEvents chkVehVIN As System.Windows.Forms.CheckBox
    Friend WithEvents btnMntPreview As System.Windows.Forms.Button
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents chkVehYear As System.Windows.Forms.CheckBox
    Friend WithEvents txtMntLineHeight As clsNumberOnlyText
    Friend WithEvents chkVehModel As System.Windows.Forms.CheckBox
    Friend WithEvents chkVehCommon As System.Windows.Forms.CheckBox
    Friend WithEvents chkVehPurchaseDate As System.Windows.Forms.CheckBox
    Friend WithEvents btnPgSetup As System.Windows.Forms.Button
    Friend WithEvents chkVehPurchasePrice As System.Windows.Forms.CheckBox
    Friend WithEvents btnText As System.Windows.Forms.Button
    Friend WithEvents chkVehPurchaseDealer As System.Windows.Forms.CheckBox
    Friend WithEvents printPreview As System.Windows.Forms.PrintPreviewDialog
    Friend WithEvents chkVehOdometerStart As System.Windows.Forms.CheckBox
    Friend WithEvents chkVehRegExp As System.Windows.Forms.CheckBox
    Friend WithEvents txtVehOdometer As clsNumberOnlyText
    Friend WithEvents txtVehPlate As clsNumberOnlyText
    Friend WithEvents chkDrawGrid As System.Windows.Forms.CheckBox
    Friend WithEvents txtVehMake As clsNumberOnlyText
    Friend WithEvents txtVehVIN As clsNumberOnlyText
    Friend WithEvents txtVehYear As clsNumberOnlyText
    Friend WithEvents txtVehModel As clsNumberOnlyText
    Friend WithEvents txtVehCommon As clsNumberOnlyText
    Friend WithEvents txtVehPurchaseDate As clsNumberOnlyText
    Friend WithEvents txtVehPurchasePrice As clsNumberOnlyText
    Friend WithEvents txtVehPurchaseDealer As clsNumberOnlyText
    Friend WithEvents lblTextColor As System.Windows.Forms.Label
    Friend WithEvents btnFont As System.Windows.Forms.Button
    Friend WithEvents txtVehOdometerStart As clsNumberOnlyText
    Friend WithEvents btnColor As System.Windows.Forms.Button
    Friend WithEvents txtVehRegExp As clsNumberOnlyText
    Friend WithEvents lblColor As System.Windows.Forms.Label
    Friend WithEvents dlgFont As System.Windows.Forms.FontDialog
    Friend WithEvents dlgColor As System.Windows.Forms.ColorDialog

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(frmPrintVehicles))
        Me.printListDoc = New System.Drawing.Printing.PrintDocument
        Me.dlgFont = New System.Windows.Forms.FontDialog
        Me.dlgColor = New System.Windows.Forms.ColorDialog
        Me.printPreview = New System.Windows.Forms.PrintPreviewDialog
        Me.pageSetup = New System.Windows.Forms.PageSetupDialog
        Me.btnCancel = New System.Windows.Forms.Button
        Me.GroupBox3 = New System.Windows.Forms.GroupBox
        Me.chkDrawGrid = New System.Windows.Forms.CheckBox
        Me.btnFont = New System.Windows.Forms.Button
        Me.btnText = New System.Windows.Forms.Button
        Me.lblTextColor = New System.Windows.Forms.Label
        Me.btnColor = New System.Windows.Forms.Button
        Me.lblColor = New System.Windows.Forms.Label
        Me.Label1 = New System.Windows.Forms.Label
        Me.txtMntLineHeight = New clsNumberOnlyText
        Me.btnPgSetup = New System.Windows.Forms.Button
        Me.btnMntPreview = New System.Windows.Forms.Button
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.txtVehRegExp = New clsNumberOnlyText
        Me.chkVehRegExp = New System.Windows.Forms.CheckBox
        Me.txtVehOdometerStart = New clsNumberOnlyText
        Me.chkVehOdometerStart = New System.Windows.Forms.CheckBox
        Me.txtVehPurchaseDealer = New clsNumberOnlyText
        Me.chkVehPurchaseDealer = New System.Windows.Forms.CheckBox
        Me.txtVehPurchasePrice = New clsNumberOnlyText
        Me.chkVehPurchasePrice = New System.Windows.Forms.CheckBox
        Me.txtVehPurchaseDate = New clsNumberOnlyText
        Me.chkVehPurchaseDate = New System.Windows.Forms.CheckBox
        Me.Label3 = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.txtVehOdometer = New clsNumberOnlyText
        Me.chkVehOdometer = New System.Windows.Forms.CheckBox
        Me.txtVehPlate = New clsNumberOnlyText
        Me.chkVehPlate = New System.Windows.Forms.CheckBox
        Me.txtVehMake = New clsNumberOnlyText
        Me.chkVehMake = New System.Windows.Forms.CheckBox
        Me.txtVehVIN = New clsNumberOnlyText
        Me.chkVehVIN = New System.Windows.Forms.CheckBox
        Me.txtVehYear = New clsNumberOnlyText
        Me.chkVehYear = New System.Windows.Forms.CheckBox
        Me.txtVehModel = New clsNumberOnlyText
        Me.chkVehModel = New System.Windows.Forms.CheckBox
        Me.txtVehCommon = New clsNumberOnlyText
        Me.chkVehCommon = New System.Windows.Forms.CheckBox
        Me.Label4 = New System.Windows.Forms.Label
        Me.HelpProvider1 = New System.Windows.Forms.HelpProvider
        Me.GroupBox3.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.SuspendLayout()
        '
        'printListDoc
        '
        Me.printListDoc.DocumentName = "List View"
        '
        'dlgFont
        '
        Me.dlgFont.Font = New System.Drawing.Font("Arial", 10.0!)
        '
        'dlgColor
        '
        Me.dlgColor.Color = System.Drawing.Color.DarkGray
        '
        'printPreview
        '
        Me.printPreview.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.printPreview.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.printPreview.ClientSize = New System.Drawing.Size(400, 300)
        Me.printPreview.Document = Me.printListDoc
        Me.printPreview.Enabled = True
        Me.printPreview.Icon = CType(resources.GetObject("printPreview.Icon"), System.Drawing.Icon)
        Me.printPreview.Location = New System.Drawing.Point(88, 18)
        Me.printPreview.MaximumSize = New System.Drawing.Size(0, 0)
        Me.printPreview.Name = "printPreview"
        Me.printPreview.Opacity = 1
        Me.printPreview.TransparencyKey = System.Drawing.Color.Empty
        Me.printPreview.Visible = False
        '
        'pageSetup
        '
        Me.pageSetup.Document = Me.printListDoc
        '
        'btnCancel
        '
        Me.btnCancel.Anchor = System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right
        Me.btnCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnCancel.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnCancel.Location = New System.Drawing.Point(280, 336)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(80, 24)
        Me.btnCancel.TabIndex = 98
        Me.btnCancel.Text = "&Cancel"
        '
        'GroupBox3
        '
        Me.GroupBox3.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox3.Controls.AddRange(New System.Windows.Forms.Control() {Me.chkDrawGrid, Me.btnFont, Me.btnText, Me.lblTextColor, Me.btnColor, Me.lblColor, Me.Label1, Me.txtMntLineHeight})
        Me.GroupBox3.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.GroupBox3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox3.Location = New System.Drawing.Point(208, 8)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(156, 216)
        Me.GroupBox3.TabIndex = 97
        Me.GroupBox3.TabStop = False
        Me.GroupBox3.Text = "Style"
        '
        'chkDrawGrid
        '
        Me.chkDrawGrid.Anchor = System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left
        Me.chkDrawGrid.Checked = True
        Me.chkDrawGrid.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkDrawGrid.Location = New System.Drawing.Point(8, 144)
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
        Me.Label1.Anchor = System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left
        Me.Label1.Location = New System.Drawing.Point(8, 172)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(64, 16)
        Me.Label1.TabIndex = 2
        Me.Label1.Text = "Line Height"
        '
        'txtMntLineHeight
        '
        Me.txtMntLineHeight.Anchor = System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left
        Me.txtMntLineHeight.Location = New System.Drawing.Point(8, 188)
        Me.txtMntLineHeight.MaxLength = 3
        Me.txtMntLineHeight.Name = "txtMntLineHeight"
        Me.txtMntLineHeight.Size = New System.Drawing.Size(64, 20)
        Me.txtMntLineHeight.TabIndex = 1
        Me.txtMntLineHeight.Text = "20"
        '
        'btnPgSetup
        '
        Me.btnPgSetup.Anchor = System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right
        Me.btnPgSetup.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnPgSetup.Location = New System.Drawing.Point(192, 304)
        Me.btnPgSetup.Name = "btnPgSetup"
        Me.btnPgSetup.Size = New System.Drawing.Size(80, 24)
        Me.btnPgSetup.TabIndex = 96
        Me.btnPgSetup.Text = "Page &Setup"
        '
        'btnMntPreview
        '
        Me.btnMntPreview.Anchor = System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right
        Me.btnMntPreview.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnMntPreview.Location = New System.Drawing.Point(280, 304)
        Me.btnMntPreview.Name = "btnMntPreview"
        Me.btnMntPreview.Size = New System.Drawing.Size(80, 24)
        Me.btnMntPreview.TabIndex = 95
        Me.btnMntPreview.Text = "Pre&view && Print"
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.AddRange(New System.Windows.Forms.Control() {Me.txtVehRegExp, Me.chkVehRegExp, Me.txtVehOdometerStart, Me.chkVehOdometerStart, Me.txtVehPurchaseDealer, Me.chkVehPurchaseDealer, Me.txtVehPurchasePrice, Me.chkVehPurchasePrice, Me.txtVehPurchaseDate, Me.chkVehPurchaseDate, Me.Label3, Me.Label2, Me.txtVehOdometer, Me.chkVehOdometer, Me.txtVehPlate, Me.chkVehPlate, Me.txtVehMake, Me.chkVehMake, Me.txtVehVIN, Me.chkVehVIN, Me.txtVehYear, Me.chkVehYear, Me.txtVehModel, Me.chkVehModel, Me.txtVehCommon, Me.chkVehCommon})
        Me.GroupBox1.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.GroupBox1.Location = New System.Drawing.Point(8, 8)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(180, 352)
        Me.GroupBox1.TabIndex = 99
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Columns"
        '
        'txtVehRegExp
        '
        Me.txtVehRegExp.Location = New System.Drawing.Point(112, 316)
        Me.txtVehRegExp.MaxLength = 3
        Me.txtVehRegExp.Name = "txtVehRegExp"
        Me.txtVehRegExp.Size = New System.Drawing.Size(56, 20)
        Me.txtVehRegExp.TabIndex = 28
        Me.txtVehRegExp.Text = "100"
        '
        'chkVehRegExp
        '
        Me.chkVehRegExp.Checked = True
        Me.chkVehRegExp.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkVehRegExp.Location = New System.Drawing.Point(8, 312)
        Me.chkVehRegExp.Name = "chkVehRegExp"
        Me.chkVehRegExp.Size = New System.Drawing.Size(88, 32)
        Me.chkVehRegExp.TabIndex = 27
        Me.chkVehRegExp.Text = "Registration Expiration"
        '
        'txtVehOdometerStart
        '
        Me.txtVehOdometerStart.Location = New System.Drawing.Point(112, 284)
        Me.txtVehOdometerStart.MaxLength = 3
        Me.txtVehOdometerStart.Name = "txtVehOdometerStart"
        Me.txtVehOdometerStart.Size = New System.Drawing.Size(56, 20)
        Me.txtVehOdometerStart.TabIndex = 26
        Me.txtVehOdometerStart.Text = "100"
        '
        'chkVehOdometerStart
        '
        Me.chkVehOdometerStart.Checked = True
        Me.chkVehOdometerStart.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkVehOdometerStart.Location = New System.Drawing.Point(8, 288)
        Me.chkVehOdometerStart.Name = "chkVehOdometerStart"
        Me.chkVehOdometerStart.Size = New System.Drawing.Size(100, 16)
        Me.chkVehOdometerStart.TabIndex = 25
        Me.chkVehOdometerStart.Text = "Odometer Start"
        '
        'txtVehPurchaseDealer
        '
        Me.txtVehPurchaseDealer.Location = New System.Drawing.Point(112, 260)
        Me.txtVehPurchaseDealer.MaxLength = 3
        Me.txtVehPurchaseDealer.Name = "txtVehPurchaseDealer"
        Me.txtVehPurchaseDealer.Size = New System.Drawing.Size(56, 20)
        Me.txtVehPurchaseDealer.TabIndex = 24
        Me.txtVehPurchaseDealer.Text = "120"
        '
        'chkVehPurchaseDealer
        '
        Me.chkVehPurchaseDealer.Checked = True
        Me.chkVehPurchaseDealer.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkVehPurchaseDealer.Location = New System.Drawing.Point(8, 264)
        Me.chkVehPurchaseDealer.Name = "chkVehPurchaseDealer"
        Me.chkVehPurchaseDealer.Size = New System.Drawing.Size(100, 16)
        Me.chkVehPurchaseDealer.TabIndex = 23
        Me.chkVehPurchaseDealer.Text = "Dealer"
        '
        'txtVehPurchasePrice
        '
        Me.txtVehPurchasePrice.Location = New System.Drawing.Point(112, 236)
        Me.txtVehPurchasePrice.MaxLength = 3
        Me.txtVehPurchasePrice.Name = "txtVehPurchasePrice"
        Me.txtVehPurchasePrice.Size = New System.Drawing.Size(56, 20)
        Me.txtVehPurchasePrice.TabIndex = 22
        Me.txtVehPurchasePrice.Text = "100"
        '
        'chkVehPurchasePrice
        '
        Me.chkVehPurchasePrice.Checked = True
        Me.chkVehPurchasePrice.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkVehPurchasePrice.Location = New System.Drawing.Point(8, 240)
        Me.chkVehPurchasePrice.Name = "chkVehPurchasePrice"
        Me.chkVehPurchasePrice.Size = New System.Drawing.Size(100, 16)
        Me.chkVehPurchasePrice.TabIndex = 21
        Me.chkVehPurchasePrice.Text = "Purchase Price"
        '
        'txtVehPurchaseDate
        '
        Me.txtVehPurchaseDate.Location = New System.Drawing.Point(112, 212)
        Me.txtVehPurchaseDate.MaxLength = 3
        Me.txtVehPurchaseDate.Name = "txtVehPurchaseDate"
        Me.txtVehPurchaseDate.Size = New System.Drawing.Size(56, 20)
        Me.txtVehPurchaseDate.TabIndex = 20
        Me.txtVehPurchaseDate.Text = "100"
        '
        'chkVehPurchaseDate
        '
        Me.chkVehPurchaseDate.Checked = True
        Me.chkVehPurchaseDate.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkVehPurchaseDate.Location = New System.Drawing.Point(8, 216)
        Me.chkVehPurchaseDate.Name = "chkVehPurchaseDate"
        Me.chkVehPurchaseDate.Size = New System.Drawing.Size(100, 16)
        Me.chkVehPurchaseDate.TabIndex = 19
        Me.chkVehPurchaseDate.Text = "Purchase Date"
        '
        'Label3
        '
        Me.Label3.Location = New System.Drawing.Point(8, 24)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(100, 16)
        Me.Label3.TabIndex = 18
        Me.Label3.Text = "Column"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'Label2
        '
        Me.Label2.Location = New System.Drawing.Point(108, 24)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(64, 16)
        Me.Label2.TabIndex = 17
        Me.Label2.Text = "Width"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'txtVehOdometer
        '
        Me.txtVehOdometer.Location = New System.Drawing.Point(112, 188)
        Me.txtVehOdometer.MaxLength = 3
        Me.txtVehOdometer.Name = "txtVehOdometer"
        Me.txtVehOdometer.Size = New System.Drawing.Size(56, 20)
        Me.txtVehOdometer.TabIndex = 16
        Me.txtVehOdometer.Text = "120"
        '
        'chkVehOdometer
        '
        Me.chkVehOdometer.Checked = True
        Me.chkVehOdometer.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkVehOdometer.Location = New System.Drawing.Point(8, 192)
        Me.chkVehOdometer.Name = "chkVehOdometer"
        Me.chkVehOdometer.Size = New System.Drawing.Size(100, 16)
        Me.chkVehOdometer.TabIndex = 15
        Me.chkVehOdometer.Text = "Odometer"
        '
        'txtVehPlate
        '
        Me.txtVehPlate.Location = New System.Drawing.Point(112, 164)
        Me.txtVehPlate.MaxLength = 3
        Me.txtVehPlate.Name = "txtVehPlate"
        Me.txtVehPlate.Size = New System.Drawing.Size(56, 20)
        Me.txtVehPlate.TabIndex = 14
        Me.txtVehPlate.Text = "70"
        '
        'chkVehPlate
        '
        Me.chkVehPlate.Checked = True
        Me.chkVehPlate.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkVehPlate.Location = New System.Drawing.Point(8, 168)
        Me.chkVehPlate.Name = "chkVehPlate"
        Me.chkVehPlate.Size = New System.Drawing.Size(100, 16)
        Me.chkVehPlate.TabIndex = 13
        Me.chkVehPlate.Text = "Plate"
        '
        'txtVehMake
        '
        Me.txtVehMake.Location = New System.Drawing.Point(112, 68)
        Me.txtVehMake.MaxLength = 3
        Me.txtVehMake.Name = "txtVehMake"
        Me.txtVehMake.Size = New System.Drawing.Size(56, 20)
        Me.txtVehMake.TabIndex = 12
        Me.txtVehMake.Text = "100"
        '
        'chkVehMake
        '
        Me.chkVehMake.Checked = True
        Me.chkVehMake.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkVehMake.Location = New System.Drawing.Point(8, 72)
        Me.chkVehMake.Name = "chkVehMake"
        Me.chkVehMake.Size = New System.Drawing.Size(100, 16)
        Me.chkVehMake.TabIndex = 11
        Me.chkVehMake.Text = "Make"
        '
        'txtVehVIN
        '
        Me.txtVehVIN.Location = New System.Drawing.Point(112, 140)
        Me.txtVehVIN.MaxLength = 3
        Me.txtVehVIN.Name = "txtVehVIN"
        Me.txtVehVIN.Size = New System.Drawing.Size(56, 20)
        Me.txtVehVIN.TabIndex = 10
        Me.txtVehVIN.Text = "150"
        '
        'chkVehVIN
        '
        Me.chkVehVIN.Checked = True
        Me.chkVehVIN.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkVehVIN.Location = New System.Drawing.Point(8, 144)
        Me.chkVehVIN.Name = "chkVehVIN"
        Me.chkVehVIN.Size = New System.Drawing.Size(100, 16)
        Me.chkVehVIN.TabIndex = 9
        Me.chkVehVIN.Text = "VIN"
        '
        'txtVehYear
        '
        Me.txtVehYear.Location = New System.Drawing.Point(112, 116)
        Me.txtVehYear.MaxLength = 3
        Me.txtVehYear.Name = "txtVehYear"
        Me.txtVehYear.Size = New System.Drawing.Size(56, 20)
        Me.txtVehYear.TabIndex = 8
        Me.txtVehYear.Text = "40"
        '
        'chkVehYear
        '
        Me.chkVehYear.Checked = True
        Me.chkVehYear.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkVehYear.Location = New System.Drawing.Point(8, 120)
        Me.chkVehYear.Name = "chkVehYear"
        Me.chkVehYear.Size = New System.Drawing.Size(100, 16)
        Me.chkVehYear.TabIndex = 7
        Me.chkVehYear.Text = "Year"
        '
        'txtVehModel
        '
        Me.txtVehModel.Location = New System.Drawing.Point(112, 92)
        Me.txtVehModel.MaxLength = 3
        Me.txtVehModel.Name = "txtVehModel"
        Me.txtVehModel.Size = New System.Drawing.Size(56, 20)
        Me.txtVehModel.TabIndex = 6
        Me.txtVehModel.Text = "100"
        '
        'chkVehModel
        '
        Me.chkVehModel.Checked = True
        Me.chkVehModel.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkVehModel.Location = New System.Drawing.Point(8, 96)
        Me.chkVehModel.Name = "chkVehModel"
        Me.chkVehModel.Size = New System.Drawing.Size(100, 16)
        Me.chkVehModel.TabIndex = 5
        Me.chkVehModel.Text = "Model"
        '
        'txtVehCommon
        '
        Me.txtVehCommon.Location = New System.Drawing.Point(112, 44)
        Me.txtVehCommon.MaxLength = 3
        Me.txtVehCommon.Name = "txtVehCommon"
        Me.txtVehCommon.Size = New System.Drawing.Size(56, 20)
        Me.txtVehCommon.TabIndex = 4
        Me.txtVehCommon.Text = "90"
        '
        'chkVehCommon
        '
        Me.chkVehCommon.Checked = True
        Me.chkVehCommon.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkVehCommon.Location = New System.Drawing.Point(8, 48)
        Me.chkVehCommon.Name = "chkVehCommon"
        Me.chkVehCommon.Size = New System.Drawing.Size(104, 16)
        Me.chkVehCommon.TabIndex = 3
        Me.chkVehCommon.Text = "Common Name"
        '
        'Label4
        '
        Me.Label4.Location = New System.Drawing.Point(200, 240)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(152, 48)
        Me.Label4.TabIndex = 100
        Me.Label4.Text = "*Note: All columns will not fit on a standard sheet of paper.  Some columns will " & _
            "need to be deselected or narrowed."
        '
        'HelpProvider1
        '
        Me.HelpProvider1.HelpNamespace = "VehManager.chm"
        '
        'frmPrintVehicles
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.ClientSize = New System.Drawing.Size(370, 368)
        Me.Controls.AddRange(New System.Windows.Forms.Control() {Me.Label4, Me.GroupBox1, Me.btnCancel, Me.GroupBox3, Me.btnPgSetup, Me.btnMntPreview})
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.HelpProvider1.SetHelpKeyword(Me, "Printing.htm")
        Me.HelpProvider1.SetHelpNavigator(Me, System.Windows.Forms.HelpNavigator.Topic)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmPrintVehicles"
        Me.HelpProvider1.SetShowHelp(Me, True)
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Print Vehicle List"
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox1.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
End Class
