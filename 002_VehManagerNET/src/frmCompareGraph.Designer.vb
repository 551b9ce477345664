Partial Class frmCompareGraph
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
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(frmCompareGraph))
        Me.picGraph = New System.Windows.Forms.PictureBox
        Me.rdoFuelEconomy = New System.Windows.Forms.RadioButton
        Me.rdoFuelAvgCost = New System.Windows.Forms.RadioButton
        Me.pbLoad = New System.Windows.Forms.ProgressBar
        Me.rdoAvgTravCost = New System.Windows.Forms.RadioButton
        Me.rdoFuelTotVolume = New System.Windows.Forms.RadioButton
        Me.rdoFuelTotalCost = New System.Windows.Forms.RadioButton
        Me.rdoTotalMntCost = New System.Windows.Forms.RadioButton
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.tbGraph = New System.Windows.Forms.ToolBar
        Me.tbtnPrint = New System.Windows.Forms.ToolBarButton
        Me.tbtnSep = New System.Windows.Forms.ToolBarButton
        Me.tbtnPrintSetup = New System.Windows.Forms.ToolBarButton
        Me.imgsToolbar = New System.Windows.Forms.ImageList(Me.components)
        Me.printPreview = New System.Windows.Forms.PrintPreviewDialog
        Me.printListDoc = New System.Drawing.Printing.PrintDocument
        Me.pgSetup = New System.Windows.Forms.PageSetupDialog
        Me.GroupBox2 = New System.Windows.Forms.GroupBox
        Me.chkKeyLoc = New System.Windows.Forms.CheckBox
        Me.chkVert = New System.Windows.Forms.CheckBox
        Me.HelpProvider1 = New System.Windows.Forms.HelpProvider
        Me.GroupBox1.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.SuspendLayout()
        '
        'picGraph
        '
        Me.picGraph.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.picGraph.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.picGraph.Location = New System.Drawing.Point(8, 32)
        Me.picGraph.Name = "picGraph"
        Me.picGraph.Size = New System.Drawing.Size(472, 216)
        Me.picGraph.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.picGraph.TabIndex = 0
        Me.picGraph.TabStop = False
        '
        'rdoFuelEconomy
        '
        Me.rdoFuelEconomy.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.rdoFuelEconomy.Checked = True
        Me.rdoFuelEconomy.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.rdoFuelEconomy.Location = New System.Drawing.Point(8, 16)
        Me.rdoFuelEconomy.Name = "rdoFuelEconomy"
        Me.rdoFuelEconomy.Size = New System.Drawing.Size(96, 16)
        Me.rdoFuelEconomy.TabIndex = 1
        Me.rdoFuelEconomy.TabStop = True
        Me.rdoFuelEconomy.Text = "Fuel Economy"
        '
        'rdoFuelAvgCost
        '
        Me.rdoFuelAvgCost.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.rdoFuelAvgCost.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.rdoFuelAvgCost.Location = New System.Drawing.Point(128, 40)
        Me.rdoFuelAvgCost.Name = "rdoFuelAvgCost"
        Me.rdoFuelAvgCost.Size = New System.Drawing.Size(176, 16)
        Me.rdoFuelAvgCost.TabIndex = 2
        Me.rdoFuelAvgCost.Text = "Avg Fuel Cost"
        '
        'pbLoad
        '
        Me.pbLoad.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.pbLoad.Location = New System.Drawing.Point(0, 366)
        Me.pbLoad.Name = "pbLoad"
        Me.pbLoad.Size = New System.Drawing.Size(488, 16)
        Me.pbLoad.TabIndex = 3
        '
        'rdoAvgTravCost
        '
        Me.rdoAvgTravCost.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.rdoAvgTravCost.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.rdoAvgTravCost.Location = New System.Drawing.Point(128, 16)
        Me.rdoAvgTravCost.Name = "rdoAvgTravCost"
        Me.rdoAvgTravCost.Size = New System.Drawing.Size(184, 16)
        Me.rdoAvgTravCost.TabIndex = 4
        Me.rdoAvgTravCost.Text = "Avg Trav Cost"
        '
        'rdoFuelTotVolume
        '
        Me.rdoFuelTotVolume.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.rdoFuelTotVolume.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.rdoFuelTotVolume.Location = New System.Drawing.Point(8, 40)
        Me.rdoFuelTotVolume.Name = "rdoFuelTotVolume"
        Me.rdoFuelTotVolume.Size = New System.Drawing.Size(120, 16)
        Me.rdoFuelTotVolume.TabIndex = 5
        Me.rdoFuelTotVolume.Text = "Total Fuel Volume"
        '
        'rdoFuelTotalCost
        '
        Me.rdoFuelTotalCost.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.rdoFuelTotalCost.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.rdoFuelTotalCost.Location = New System.Drawing.Point(312, 16)
        Me.rdoFuelTotalCost.Name = "rdoFuelTotalCost"
        Me.rdoFuelTotalCost.Size = New System.Drawing.Size(104, 16)
        Me.rdoFuelTotalCost.TabIndex = 6
        Me.rdoFuelTotalCost.Text = "Total Fuel Cost"
        '
        'rdoTotalMntCost
        '
        Me.rdoTotalMntCost.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.rdoTotalMntCost.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.rdoTotalMntCost.Location = New System.Drawing.Point(312, 40)
        Me.rdoTotalMntCost.Name = "rdoTotalMntCost"
        Me.rdoTotalMntCost.Size = New System.Drawing.Size(142, 16)
        Me.rdoTotalMntCost.TabIndex = 7
        Me.rdoTotalMntCost.Text = "Total Maintenance Cost"
        '
        'GroupBox1
        '
        Me.GroupBox1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox1.Controls.AddRange(New System.Windows.Forms.Control() {Me.rdoAvgTravCost, Me.rdoTotalMntCost, Me.rdoFuelAvgCost, Me.rdoFuelTotVolume, Me.rdoFuelEconomy, Me.rdoFuelTotalCost})
        Me.GroupBox1.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.GroupBox1.Location = New System.Drawing.Point(8, 296)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(472, 64)
        Me.GroupBox1.TabIndex = 8
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Data Type"
        '
        'tbGraph
        '
        Me.tbGraph.Appearance = System.Windows.Forms.ToolBarAppearance.Flat
        Me.tbGraph.Buttons.AddRange(New System.Windows.Forms.ToolBarButton() {Me.tbtnPrint, Me.tbtnSep, Me.tbtnPrintSetup})
        Me.tbGraph.DropDownArrows = True
        Me.tbGraph.ImageList = Me.imgsToolbar
        Me.tbGraph.Name = "tbGraph"
        Me.tbGraph.ShowToolTips = True
        Me.tbGraph.Size = New System.Drawing.Size(488, 25)
        Me.tbGraph.TabIndex = 9
        '
        'tbtnPrint
        '
        Me.tbtnPrint.ImageIndex = 1
        Me.tbtnPrint.Tag = "PRINT"
        Me.tbtnPrint.ToolTipText = "Print Preview"
        '
        'tbtnSep
        '
        Me.tbtnSep.Style = System.Windows.Forms.ToolBarButtonStyle.Separator
        '
        'tbtnPrintSetup
        '
        Me.tbtnPrintSetup.ImageIndex = 3
        Me.tbtnPrintSetup.Tag = "SETUP"
        Me.tbtnPrintSetup.ToolTipText = "Page Setup"
        '
        'imgsToolbar
        '
        Me.imgsToolbar.ColorDepth = System.Windows.Forms.ColorDepth.Depth8Bit
        Me.imgsToolbar.ImageSize = New System.Drawing.Size(16, 16)
        Me.imgsToolbar.ImageStream = CType(resources.GetObject("imgsToolbar.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.imgsToolbar.TransparentColor = System.Drawing.Color.Transparent
        '
        'printPreview
        '
        Me.printPreview.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.printPreview.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.printPreview.ClientSize = New System.Drawing.Size(400, 300)
        Me.printPreview.Document = Me.printListDoc
        Me.printPreview.Enabled = True
        Me.printPreview.Icon = CType(resources.GetObject("printPreview.Icon"), System.Drawing.Icon)
        Me.printPreview.Location = New System.Drawing.Point(22, 11)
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
        'pgSetup
        '
        Me.pgSetup.Document = Me.printListDoc
        '
        'GroupBox2
        '
        Me.GroupBox2.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox2.Controls.AddRange(New System.Windows.Forms.Control() {Me.chkKeyLoc, Me.chkVert})
        Me.GroupBox2.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.GroupBox2.Location = New System.Drawing.Point(8, 248)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(472, 40)
        Me.GroupBox2.TabIndex = 10
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "Settings"
        '
        'chkKeyLoc
        '
        Me.chkKeyLoc.Checked = True
        Me.chkKeyLoc.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkKeyLoc.Location = New System.Drawing.Point(184, 16)
        Me.chkKeyLoc.Name = "chkKeyLoc"
        Me.chkKeyLoc.Size = New System.Drawing.Size(128, 16)
        Me.chkKeyLoc.TabIndex = 1
        Me.chkKeyLoc.Text = "Key Location: Right"
        '
        'chkVert
        '
        Me.chkVert.Checked = True
        Me.chkVert.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkVert.Location = New System.Drawing.Point(56, 16)
        Me.chkVert.Name = "chkVert"
        Me.chkVert.Size = New System.Drawing.Size(104, 16)
        Me.chkVert.TabIndex = 0
        Me.chkVert.Text = "Vertical Bars"
        '
        'HelpProvider1
        '
        Me.HelpProvider1.HelpNamespace = "VehManager.chm"
        '
        'frmCompareGraph
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.AutoScroll = True
        Me.ClientSize = New System.Drawing.Size(488, 382)
        Me.Controls.AddRange(New System.Windows.Forms.Control() {Me.GroupBox2, Me.tbGraph, Me.GroupBox1, Me.pbLoad, Me.picGraph})
        Me.HelpProvider1.SetHelpKeyword(Me, "VehicleComparison.htm")
        Me.HelpProvider1.SetHelpNavigator(Me, System.Windows.Forms.HelpNavigator.Topic)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MinimizeBox = False
        Me.MinimumSize = New System.Drawing.Size(480, 376)
        Me.Name = "frmCompareGraph"
        Me.HelpProvider1.SetShowHelp(Me, True)
        Me.ShowInTaskbar = False
        Me.SizeGripStyle = System.Windows.Forms.SizeGripStyle.Show
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Comparison Graph"
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox2.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents HelpProvider1 As System.Windows.Forms.HelpProvider
    Friend WithEvents chkKeyLoc As System.Windows.Forms.CheckBox
    Friend WithEvents chkVert As System.Windows.Forms.CheckBox
    Friend WithEvents rdoFuelAvgCost As System.Windows.Forms.RadioButton
    Friend WithEvents rdoAvgTravCost As System.Windows.Forms.RadioButton
    Friend WithEvents printPreview As System.Windows.Forms.PrintPreviewDialog
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents picGraph As System.Windows.Forms.PictureBox
    Friend WithEvents rdoFuelEconomy As System.Windows.Forms.RadioButton
    Friend WithEvents pbLoad As System.Windows.Forms.ProgressBar
    Friend WithEvents tbtnPrintSetup As System.Windows.Forms.ToolBarButton
    Friend WithEvents rdoFuelTotVolume As System.Windows.Forms.RadioButton
    Friend WithEvents rdoFuelTotalCost As System.Windows.Forms.RadioButton
    Friend WithEvents rdoTotalMntCost As System.Windows.Forms.RadioButton
    Friend WithEvents tbtnSep As System.Windows.Forms.ToolBarButton
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents tbGraph As System.Windows.Forms.ToolBar
    Friend WithEvents imgsToolbar As System.Windows.Forms.ImageList
    Friend WithEvents pgSetup As System.Windows.Forms.PageSetupDialog
    Friend WithEvents tbtnPrint As System.Windows.Forms.ToolBarButton
    Friend WithEvents printListDoc As System.Drawing.Printing.PrintDocument
End Class
