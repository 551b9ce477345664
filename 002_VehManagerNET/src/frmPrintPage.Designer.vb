Partial Class frmPrintPage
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

    Friend WithEvents txtMntLineHeight As VehManager.NET.clsNumberOnlyText
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Friend WithEvents btnMntPreview As System.Windows.Forms.Button
    Friend WithEvents btnCancel As System.Windows.Forms.Button
    Friend WithEvents btnPgSetup As System.Windows.Forms.Button
    Friend WithEvents btnText As System.Windows.Forms.Button
    Friend WithEvents pageSetup As System.Windows.Forms.PageSetupDialog
    Friend WithEvents lblTextColor As System.Windows.Forms.Label
    Friend WithEvents btnColor As System.Windows.Forms.Button
    Friend WithEvents lblColor As System.Windows.Forms.Label
    Friend WithEvents printListDoc As System.Drawing.Printing.PrintDocument
    Friend WithEvents HelpProvider1 As System.Windows.Forms.HelpProvider
    Friend WithEvents dlgColor As System.Windows.Forms.ColorDialog
    Friend WithEvents dlgFont As System.Windows.Forms.FontDialog
    Friend WithEvents btnFont As System.Windows.Forms.Button
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents printDialog As System.Windows.Forms.PrintDialog
    Friend WithEvents rdoInsurance As System.Windows.Forms.RadioButton
    Friend WithEvents rdoWarranty As System.Windows.Forms.RadioButton
    Friend WithEvents rdoStatistics As System.Windows.Forms.RadioButton
    Friend WithEvents printPreview As System.Windows.Forms.PrintPreviewDialog
    Friend WithEvents chkVehInfo As System.Windows.Forms.CheckBox
    Friend WithEvents chkVehDetails As System.Windows.Forms.CheckBox

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(frmPrintPage))
        Me.btnCancel = New System.Windows.Forms.Button
        Me.GroupBox3 = New System.Windows.Forms.GroupBox
        Me.chkVehDetails = New System.Windows.Forms.CheckBox
        Me.chkVehInfo = New System.Windows.Forms.CheckBox
        Me.btnFont = New System.Windows.Forms.Button
        Me.btnText = New System.Windows.Forms.Button
        Me.lblTextColor = New System.Windows.Forms.Label
        Me.btnColor = New System.Windows.Forms.Button
        Me.lblColor = New System.Windows.Forms.Label
        Me.Label1 = New System.Windows.Forms.Label
        Me.txtMntLineHeight = New VehManager.NET.clsNumberOnlyText
        Me.btnPgSetup = New System.Windows.Forms.Button
        Me.btnMntPreview = New System.Windows.Forms.Button
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.rdoStatistics = New System.Windows.Forms.RadioButton
        Me.rdoWarranty = New System.Windows.Forms.RadioButton
        Me.rdoInsurance = New System.Windows.Forms.RadioButton
        Me.pageSetup = New System.Windows.Forms.PageSetupDialog
        Me.printListDoc = New System.Drawing.Printing.PrintDocument
        Me.dlgFont = New System.Windows.Forms.FontDialog
        Me.printDialog = New System.Windows.Forms.PrintDialog
        Me.dlgColor = New System.Windows.Forms.ColorDialog
        Me.printPreview = New System.Windows.Forms.PrintPreviewDialog
        Me.HelpProvider1 = New System.Windows.Forms.HelpProvider
        Me.GroupBox3.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.SuspendLayout()
        '
        'btnCancel
        '
        Me.btnCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnCancel.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnCancel.Location = New System.Drawing.Point(96, 192)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(80, 24)
        Me.btnCancel.TabIndex = 98
        Me.btnCancel.Text = "&Cancel"
        '
        'GroupBox3
        '
        Me.GroupBox3.Controls.AddRange(New System.Windows.Forms.Control() {Me.chkVehDetails, Me.chkVehInfo, Me.btnFont, Me.btnText, Me.lblTextColor, Me.btnColor, Me.lblColor, Me.Label1, Me.txtMntLineHeight})
        Me.GroupBox3.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.GroupBox3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox3.Location = New System.Drawing.Point(184, 8)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(156, 216)
        Me.GroupBox3.TabIndex = 97
        Me.GroupBox3.TabStop = False
        Me.GroupBox3.Text = "Style"
        '
        'chkVehDetails
        '
        Me.chkVehDetails.Anchor = (System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left)
        Me.chkVehDetails.Checked = True
        Me.chkVehDetails.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkVehDetails.Location = New System.Drawing.Point(4, 152)
        Me.chkVehDetails.Name = "chkVehDetails"
        Me.chkVehDetails.Size = New System.Drawing.Size(120, 16)
        Me.chkVehDetails.TabIndex = 102
        Me.chkVehDetails.Text = "Vehicle Details"
        '
        'chkVehInfo
        '
        Me.chkVehInfo.Anchor = (System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left)
        Me.chkVehInfo.Checked = True
        Me.chkVehInfo.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkVehInfo.Location = New System.Drawing.Point(4, 132)
        Me.chkVehInfo.Name = "chkVehInfo"
        Me.chkVehInfo.Size = New System.Drawing.Size(120, 16)
        Me.chkVehInfo.TabIndex = 101
        Me.chkVehInfo.Text = "Vehicle Information"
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
        Me.Label1.Anchor = (System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left)
        Me.Label1.Location = New System.Drawing.Point(8, 172)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(64, 16)
        Me.Label1.TabIndex = 2
        Me.Label1.Text = "Line Height"
        '
        'txtMntLineHeight
        '
        Me.txtMntLineHeight.Anchor = (System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left)
        Me.txtMntLineHeight.Location = New System.Drawing.Point(8, 188)
        Me.txtMntLineHeight.MaxLength = 3
        Me.txtMntLineHeight.Name = "txtMntLineHeight"
        Me.txtMntLineHeight.Size = New System.Drawing.Size(64, 20)
        Me.txtMntLineHeight.TabIndex = 1
        Me.txtMntLineHeight.Text = "20"
        '
        'btnPgSetup
        '
        Me.btnPgSetup.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnPgSetup.Location = New System.Drawing.Point(8, 160)
        Me.btnPgSetup.Name = "btnPgSetup"
        Me.btnPgSetup.Size = New System.Drawing.Size(80, 24)
        Me.btnPgSetup.TabIndex = 96
        Me.btnPgSetup.Text = "Page &Setup"
        '
        'btnMntPreview
        '
        Me.btnMntPreview.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnMntPreview.Location = New System.Drawing.Point(96, 160)
        Me.btnMntPreview.Name = "btnMntPreview"
        Me.btnMntPreview.Size = New System.Drawing.Size(80, 24)
        Me.btnMntPreview.TabIndex = 95
        Me.btnMntPreview.Text = "Pre&view && Print"
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.AddRange(New System.Windows.Forms.Control() {Me.rdoStatistics, Me.rdoWarranty, Me.rdoInsurance})
        Me.GroupBox1.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.GroupBox1.Location = New System.Drawing.Point(8, 8)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(168, 96)
        Me.GroupBox1.TabIndex = 99
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Choose Data to Print"
        '
        'rdoStatistics
        '
        Me.rdoStatistics.Checked = True
        Me.rdoStatistics.Location = New System.Drawing.Point(16, 72)
        Me.rdoStatistics.Name = "rdoStatistics"
        Me.rdoStatistics.Size = New System.Drawing.Size(96, 16)
        Me.rdoStatistics.TabIndex = 102
        Me.rdoStatistics.TabStop = True
        Me.rdoStatistics.Text = "Statistics"
        '
        'rdoWarranty
        '
        Me.rdoWarranty.Location = New System.Drawing.Point(16, 48)
        Me.rdoWarranty.Name = "rdoWarranty"
        Me.rdoWarranty.Size = New System.Drawing.Size(96, 16)
        Me.rdoWarranty.TabIndex = 101
        Me.rdoWarranty.Text = "Warranty"
        '
        'rdoInsurance
        '
        Me.rdoInsurance.Location = New System.Drawing.Point(16, 24)
        Me.rdoInsurance.Name = "rdoInsurance"
        Me.rdoInsurance.Size = New System.Drawing.Size(96, 16)
        Me.rdoInsurance.TabIndex = 100
        Me.rdoInsurance.Text = "Insurance"
        '
        'pageSetup
        '
        Me.pageSetup.Document = Me.printListDoc
        '
        'printListDoc
        '
        Me.printListDoc.DocumentName = "List View"
        '
        'dlgFont
        '
        Me.dlgFont.Font = New System.Drawing.Font("Arial", 10.0!)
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
        'printPreview
        '
        Me.printPreview.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.printPreview.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.printPreview.ClientSize = New System.Drawing.Size(400, 300)
        Me.printPreview.Document = Me.printListDoc
        Me.printPreview.Enabled = True
        Me.printPreview.Icon = CType(resources.GetObject("printPreview.Icon"), System.Drawing.Icon)
        Me.printPreview.Location = New System.Drawing.Point(312, 40)
        Me.printPreview.MaximumSize = New System.Drawing.Size(0, 0)
        Me.printPreview.Name = "printPreview"
        Me.printPreview.Opacity = 1
        Me.printPreview.TransparencyKey = System.Drawing.Color.Empty
        Me.printPreview.Visible = False
        '
        'HelpProvider1
        '
        Me.HelpProvider1.HelpNamespace = "VehManager.chm"
        '
        'frmPrintPage
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.CancelButton = Me.btnCancel
        Me.ClientSize = New System.Drawing.Size(344, 230)
        Me.Controls.AddRange(New System.Windows.Forms.Control() {Me.GroupBox1, Me.btnCancel, Me.GroupBox3, Me.btnPgSetup, Me.btnMntPreview})
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.HelpProvider1.SetHelpKeyword(Me, "Printing.htm")
        Me.HelpProvider1.SetHelpNavigator(Me, System.Windows.Forms.HelpNavigator.Topic)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmPrintPage"
        Me.HelpProvider1.SetShowHelp(Me, True)
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Printing"
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox1.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

End Class
