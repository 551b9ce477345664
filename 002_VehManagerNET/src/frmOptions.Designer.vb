Partial Class frmOptions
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
    Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(frmOptions))
    Me.btnOk = New System.Windows.Forms.Button
    Me.btnCancel = New System.Windows.Forms.Button
    Me.tabOptions = New System.Windows.Forms.TabControl
    Me.tpMisc = New System.Windows.Forms.TabPage
    Me.chkColorRow = New System.Windows.Forms.CheckBox
    Me.GroupBox2 = New System.Windows.Forms.GroupBox
    Me.Label3 = New System.Windows.Forms.Label
    Me.txtWarningDistance = New clsNumberOnlyText
    Me.Label2 = New System.Windows.Forms.Label
    Me.txtWarningDays = New clsNumberOnlyText
    Me.tpUnits = New System.Windows.Forms.TabPage
    Me.txtFuelEconomy = New System.Windows.Forms.TextBox
    Me.Label5 = New System.Windows.Forms.Label
    Me.txtFuelVolumeUnit = New System.Windows.Forms.TextBox
    Me.Label4 = New System.Windows.Forms.Label
    Me.txtUnitOfMeasure = New System.Windows.Forms.TextBox
    Me.Label1 = New System.Windows.Forms.Label
    Me.tpAppearance = New System.Windows.Forms.TabPage
    Me.GroupBox1 = New System.Windows.Forms.GroupBox
    Me.tabExample = New System.Windows.Forms.TabControl
    Me.TabPage1 = New System.Windows.Forms.TabPage
    Me.TabPage2 = New System.Windows.Forms.TabPage
    Me.TabPage3 = New System.Windows.Forms.TabPage
    Me.rdoFlatButtons = New System.Windows.Forms.RadioButton
    Me.rdoButtons = New System.Windows.Forms.RadioButton
    Me.rdoNormal = New System.Windows.Forms.RadioButton
    Me.tpGeneral = New System.Windows.Forms.TabPage
    Me.chkAutoRefreshLists = New System.Windows.Forms.CheckBox
    Me.HelpProvider1 = New System.Windows.Forms.HelpProvider
    Me.tabOptions.SuspendLayout()
    Me.tpMisc.SuspendLayout()
    Me.GroupBox2.SuspendLayout()
    Me.tpUnits.SuspendLayout()
    Me.tpAppearance.SuspendLayout()
    Me.GroupBox1.SuspendLayout()
    Me.tabExample.SuspendLayout()
    Me.tpGeneral.SuspendLayout()
    Me.SuspendLayout()
    '
    'btnOk
    '
    Me.btnOk.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
    Me.btnOk.FlatStyle = System.Windows.Forms.FlatStyle.System
    Me.btnOk.Location = New System.Drawing.Point(206, 190)
    Me.btnOk.Name = "btnOk"
    Me.btnOk.Size = New System.Drawing.Size(64, 24)
    Me.btnOk.TabIndex = 4
    Me.btnOk.Text = "&Ok"
    '
    'btnCancel
    '
    Me.btnCancel.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
    Me.btnCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
    Me.btnCancel.FlatStyle = System.Windows.Forms.FlatStyle.System
    Me.btnCancel.Location = New System.Drawing.Point(278, 190)
    Me.btnCancel.Name = "btnCancel"
    Me.btnCancel.Size = New System.Drawing.Size(64, 24)
    Me.btnCancel.TabIndex = 3
    Me.btnCancel.Text = "&Cancel"
    '
    'tabOptions
    '
    Me.tabOptions.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
          Or System.Windows.Forms.AnchorStyles.Left) _
          Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
    Me.tabOptions.Controls.AddRange(New System.Windows.Forms.Control() {Me.tpMisc, Me.tpUnits, Me.tpAppearance, Me.tpGeneral})
    Me.tabOptions.Location = New System.Drawing.Point(8, 8)
    Me.tabOptions.Name = "tabOptions"
    Me.tabOptions.SelectedIndex = 0
    Me.tabOptions.Size = New System.Drawing.Size(336, 176)
    Me.tabOptions.TabIndex = 5
    '
    'tpMisc
    '
    Me.tpMisc.Controls.AddRange(New System.Windows.Forms.Control() {Me.chkColorRow, Me.GroupBox2})
    Me.tpMisc.Location = New System.Drawing.Point(4, 22)
    Me.tpMisc.Name = "tpMisc"
    Me.tpMisc.Size = New System.Drawing.Size(328, 150)
    Me.tpMisc.TabIndex = 0
    Me.tpMisc.Text = "Task Manager"
    '
    'chkColorRow
    '
    Me.chkColorRow.Location = New System.Drawing.Point(8, 104)
    Me.chkColorRow.Name = "chkColorRow"
    Me.chkColorRow.Size = New System.Drawing.Size(280, 32)
    Me.chkColorRow.TabIndex = 4
    Me.chkColorRow.Text = "Color the entire manager row for past due and upcoming tasks (Red and Blue)"
    '
    'GroupBox2
    '
    Me.GroupBox2.Controls.AddRange(New System.Windows.Forms.Control() {Me.Label3, Me.txtWarningDistance, Me.Label2, Me.txtWarningDays})
    Me.GroupBox2.FlatStyle = System.Windows.Forms.FlatStyle.System
    Me.GroupBox2.Location = New System.Drawing.Point(8, 8)
    Me.GroupBox2.Name = "GroupBox2"
    Me.GroupBox2.Size = New System.Drawing.Size(312, 80)
    Me.GroupBox2.TabIndex = 3
    Me.GroupBox2.TabStop = False
    Me.GroupBox2.Text = "Warning Levels"
    '
    'Label3
    '
    Me.Label3.Location = New System.Drawing.Point(128, 32)
    Me.Label3.Name = "Label3"
    Me.Label3.Size = New System.Drawing.Size(80, 16)
    Me.Label3.TabIndex = 3
    Me.Label3.Text = "Distance"
    '
    'txtWarningDistance
    '
    Me.txtWarningDistance.Location = New System.Drawing.Point(128, 48)
    Me.txtWarningDistance.Name = "txtWarningDistance"
    Me.txtWarningDistance.Size = New System.Drawing.Size(80, 20)
    Me.txtWarningDistance.TabIndex = 2
    Me.txtWarningDistance.Text = ""
    '
    'Label2
    '
    Me.Label2.Location = New System.Drawing.Point(8, 32)
    Me.Label2.Name = "Label2"
    Me.Label2.Size = New System.Drawing.Size(80, 16)
    Me.Label2.TabIndex = 1
    Me.Label2.Text = "Days"
    '
    'txtWarningDays
    '
    Me.txtWarningDays.Location = New System.Drawing.Point(8, 48)
    Me.txtWarningDays.Name = "txtWarningDays"
    Me.txtWarningDays.Size = New System.Drawing.Size(80, 20)
    Me.txtWarningDays.TabIndex = 0
    Me.txtWarningDays.Text = ""
    '
    'tpUnits
    '
    Me.tpUnits.Controls.AddRange(New System.Windows.Forms.Control() {Me.txtFuelEconomy, Me.Label5, Me.txtFuelVolumeUnit, Me.Label4, Me.txtUnitOfMeasure, Me.Label1})
    Me.tpUnits.Location = New System.Drawing.Point(4, 22)
    Me.tpUnits.Name = "tpUnits"
    Me.tpUnits.Size = New System.Drawing.Size(328, 150)
    Me.tpUnits.TabIndex = 1
    Me.tpUnits.Text = "Units"
    '
    'txtFuelEconomy
    '
    Me.txtFuelEconomy.Location = New System.Drawing.Point(200, 40)
    Me.txtFuelEconomy.MaxLength = 30
    Me.txtFuelEconomy.Name = "txtFuelEconomy"
    Me.txtFuelEconomy.Size = New System.Drawing.Size(88, 20)
    Me.txtFuelEconomy.TabIndex = 5
    Me.txtFuelEconomy.Text = ""
    '
    'Label5
    '
    Me.Label5.Location = New System.Drawing.Point(200, 24)
    Me.Label5.Name = "Label5"
    Me.Label5.Size = New System.Drawing.Size(88, 16)
    Me.Label5.TabIndex = 4
    Me.Label5.Text = "Fuel Economy"
    '
    'txtFuelVolumeUnit
    '
    Me.txtFuelVolumeUnit.Location = New System.Drawing.Point(8, 96)
    Me.txtFuelVolumeUnit.MaxLength = 30
    Me.txtFuelVolumeUnit.Name = "txtFuelVolumeUnit"
    Me.txtFuelVolumeUnit.Size = New System.Drawing.Size(152, 20)
    Me.txtFuelVolumeUnit.TabIndex = 3
    Me.txtFuelVolumeUnit.Text = ""
    '
    'Label4
    '
    Me.Label4.Location = New System.Drawing.Point(8, 80)
    Me.Label4.Name = "Label4"
    Me.Label4.Size = New System.Drawing.Size(88, 16)
    Me.Label4.TabIndex = 2
    Me.Label4.Text = "Fuel Volume"
    '
    'txtUnitOfMeasure
    '
    Me.txtUnitOfMeasure.Location = New System.Drawing.Point(8, 40)
    Me.txtUnitOfMeasure.MaxLength = 30
    Me.txtUnitOfMeasure.Name = "txtUnitOfMeasure"
    Me.txtUnitOfMeasure.Size = New System.Drawing.Size(152, 20)
    Me.txtUnitOfMeasure.TabIndex = 1
    Me.txtUnitOfMeasure.Text = ""
    '
    'Label1
    '
    Me.Label1.Location = New System.Drawing.Point(8, 24)
    Me.Label1.Name = "Label1"
    Me.Label1.Size = New System.Drawing.Size(88, 16)
    Me.Label1.TabIndex = 0
    Me.Label1.Text = "Distance"
    '
    'tpAppearance
    '
    Me.tpAppearance.Controls.AddRange(New System.Windows.Forms.Control() {Me.GroupBox1})
    Me.tpAppearance.Location = New System.Drawing.Point(4, 22)
    Me.tpAppearance.Name = "tpAppearance"
    Me.tpAppearance.Size = New System.Drawing.Size(328, 150)
    Me.tpAppearance.TabIndex = 2
    Me.tpAppearance.Text = "Appearance"
    '
    'GroupBox1
    '
    Me.GroupBox1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
          Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
    Me.GroupBox1.Controls.AddRange(New System.Windows.Forms.Control() {Me.tabExample, Me.rdoFlatButtons, Me.rdoButtons, Me.rdoNormal})
    Me.GroupBox1.FlatStyle = System.Windows.Forms.FlatStyle.System
    Me.GroupBox1.Location = New System.Drawing.Point(8, 16)
    Me.GroupBox1.Name = "GroupBox1"
    Me.GroupBox1.Size = New System.Drawing.Size(312, 104)
    Me.GroupBox1.TabIndex = 3
    Me.GroupBox1.TabStop = False
    Me.GroupBox1.Text = "Vehicle Tab Style"
    '
    'tabExample
    '
    Me.tabExample.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
          Or System.Windows.Forms.AnchorStyles.Left) _
          Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
    Me.tabExample.Controls.AddRange(New System.Windows.Forms.Control() {Me.TabPage1, Me.TabPage2, Me.TabPage3})
    Me.tabExample.HotTrack = True
    Me.tabExample.Location = New System.Drawing.Point(112, 16)
    Me.tabExample.Name = "tabExample"
    Me.tabExample.SelectedIndex = 0
    Me.tabExample.Size = New System.Drawing.Size(192, 80)
    Me.tabExample.TabIndex = 4
    '
    'TabPage1
    '
    Me.TabPage1.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
    Me.TabPage1.Location = New System.Drawing.Point(4, 22)
    Me.TabPage1.Name = "TabPage1"
    Me.TabPage1.Size = New System.Drawing.Size(184, 54)
    Me.TabPage1.TabIndex = 0
    Me.TabPage1.Text = "Maintenance"
    '
    'TabPage2
    '
    Me.TabPage2.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
    Me.TabPage2.Location = New System.Drawing.Point(4, 22)
    Me.TabPage2.Name = "TabPage2"
    Me.TabPage2.Size = New System.Drawing.Size(184, 54)
    Me.TabPage2.TabIndex = 1
    Me.TabPage2.Text = "Fuel"
    Me.TabPage2.Visible = False
    '
    'TabPage3
    '
    Me.TabPage3.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
    Me.TabPage3.Location = New System.Drawing.Point(4, 22)
    Me.TabPage3.Name = "TabPage3"
    Me.TabPage3.Size = New System.Drawing.Size(184, 54)
    Me.TabPage3.TabIndex = 2
    Me.TabPage3.Text = "Insurance"
    Me.TabPage3.Visible = False
    '
    'rdoFlatButtons
    '
    Me.rdoFlatButtons.Location = New System.Drawing.Point(16, 72)
    Me.rdoFlatButtons.Name = "rdoFlatButtons"
    Me.rdoFlatButtons.Size = New System.Drawing.Size(88, 16)
    Me.rdoFlatButtons.TabIndex = 3
    Me.rdoFlatButtons.Text = "Flat Buttons"
    '
    'rdoButtons
    '
    Me.rdoButtons.Location = New System.Drawing.Point(16, 48)
    Me.rdoButtons.Name = "rdoButtons"
    Me.rdoButtons.Size = New System.Drawing.Size(80, 16)
    Me.rdoButtons.TabIndex = 2
    Me.rdoButtons.Text = "Buttons"
    '
    'rdoNormal
    '
    Me.rdoNormal.Location = New System.Drawing.Point(16, 24)
    Me.rdoNormal.Name = "rdoNormal"
    Me.rdoNormal.Size = New System.Drawing.Size(80, 16)
    Me.rdoNormal.TabIndex = 1
    Me.rdoNormal.Text = "Normal"
    '
    'tpGeneral
    '
    Me.tpGeneral.Controls.AddRange(New System.Windows.Forms.Control() {Me.chkAutoRefreshLists})
    Me.tpGeneral.Location = New System.Drawing.Point(4, 22)
    Me.tpGeneral.Name = "tpGeneral"
    Me.tpGeneral.Size = New System.Drawing.Size(328, 150)
    Me.tpGeneral.TabIndex = 3
    Me.tpGeneral.Text = "General"
    '
    'chkAutoRefreshLists
    '
    Me.chkAutoRefreshLists.Location = New System.Drawing.Point(8, 16)
    Me.chkAutoRefreshLists.Name = "chkAutoRefreshLists"
    Me.chkAutoRefreshLists.Size = New System.Drawing.Size(280, 16)
    Me.chkAutoRefreshLists.TabIndex = 5
    Me.chkAutoRefreshLists.Text = "Automatically refresh lists on main page"
    '
    'HelpProvider1
    '
    Me.HelpProvider1.HelpNamespace = "VehManager.chm"
    '
    'frmOptions
    '
    Me.AcceptButton = Me.btnOk
    Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
    Me.CancelButton = Me.btnCancel
    Me.ClientSize = New System.Drawing.Size(354, 224)
    Me.Controls.AddRange(New System.Windows.Forms.Control() {Me.tabOptions, Me.btnOk, Me.btnCancel})
    Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
    Me.HelpProvider1.SetHelpKeyword(Me, "Options.htm")
    Me.HelpProvider1.SetHelpNavigator(Me, System.Windows.Forms.HelpNavigator.Topic)
    Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
    Me.MaximizeBox = False
    Me.MinimizeBox = False
    Me.Name = "frmOptions"
    Me.HelpProvider1.SetShowHelp(Me, True)
    Me.ShowInTaskbar = False
    Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
    Me.Text = "Options"
    Me.tabOptions.ResumeLayout(False)
    Me.tpMisc.ResumeLayout(False)
    Me.GroupBox2.ResumeLayout(False)
    Me.tpUnits.ResumeLayout(False)
    Me.tpAppearance.ResumeLayout(False)
    Me.GroupBox1.ResumeLayout(False)
    Me.tabExample.ResumeLayout(False)
    Me.tpGeneral.ResumeLayout(False)
    Me.ResumeLayout(False)

  End Sub

  Friend WithEvents HelpProvider1 As System.Windows.Forms.HelpProvider
  Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
  Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
  Friend WithEvents Label5 As System.Windows.Forms.Label
  Friend WithEvents btnCancel As System.Windows.Forms.Button
  Friend WithEvents txtFuelEconomy As System.Windows.Forms.TextBox
  Friend WithEvents tabOptions As System.Windows.Forms.TabControl
  Friend WithEvents tpMisc As System.Windows.Forms.TabPage
  Friend WithEvents btnOk As System.Windows.Forms.Button
  Friend WithEvents tpUnits As System.Windows.Forms.TabPage
  Friend WithEvents txtUnitOfMeasure As System.Windows.Forms.TextBox
  Friend WithEvents tpAppearance As System.Windows.Forms.TabPage
  Friend WithEvents Label4 As System.Windows.Forms.Label
  Friend WithEvents txtWarningDays As VehManager.NET.clsNumberOnlyText
  Friend WithEvents txtWarningDistance As VehManager.NET.clsNumberOnlyText
  Friend WithEvents tabExample As System.Windows.Forms.TabControl
  Friend WithEvents Label2 As System.Windows.Forms.Label
  Friend WithEvents TabPage1 As System.Windows.Forms.TabPage
  Friend WithEvents TabPage2 As System.Windows.Forms.TabPage
  Friend WithEvents TabPage3 As System.Windows.Forms.TabPage
  Friend WithEvents Label1 As System.Windows.Forms.Label
  Friend WithEvents rdoFlatButtons As System.Windows.Forms.RadioButton
  Friend WithEvents rdoButtons As System.Windows.Forms.RadioButton
  Friend WithEvents Label3 As System.Windows.Forms.Label
  Friend WithEvents rdoNormal As System.Windows.Forms.RadioButton
  Friend WithEvents txtFuelVolumeUnit As System.Windows.Forms.TextBox
  Friend WithEvents chkColorRow As System.Windows.Forms.CheckBox
  Friend WithEvents chkAutoRefreshLists As System.Windows.Forms.CheckBox
  Friend WithEvents tpGeneral As System.Windows.Forms.TabPage
End Class
