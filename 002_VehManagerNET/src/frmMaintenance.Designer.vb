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
        Me.components = New System.ComponentModel.Container
        Me.dtMntDate = New System.Windows.Forms.DateTimePicker
        Me.cboMntMaintenance = New System.Windows.Forms.ComboBox
        Me.cboMntDoneBy = New System.Windows.Forms.ComboBox
        Me.txtMntOdometer = New VehManager.NET.clsNumberBox
        Me.txtMntCost = New VehManager.NET.clsCurrencyBox
        Me.chkMntWarrantyWork = New System.Windows.Forms.CheckBox
        Me.txtMntMisc = New System.Windows.Forms.TextBox
        Me.Label1 = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.Label3 = New System.Windows.Forms.Label
        Me.Label4 = New System.Windows.Forms.Label
        Me.Label5 = New System.Windows.Forms.Label
        Me.Label6 = New System.Windows.Forms.Label
        Me.Panel1 = New System.Windows.Forms.Panel
        Me.lblVehOdometer = New System.Windows.Forms.Label
        Me.lblVehCommon = New System.Windows.Forms.Label
        Me.tbMnt = New System.Windows.Forms.ToolBar
        Me.tbtnSave = New System.Windows.Forms.ToolBarButton
        Me.tbtnSep1 = New System.Windows.Forms.ToolBarButton
        Me.tbtnUndo = New System.Windows.Forms.ToolBarButton
        Me.tbtnSep2 = New System.Windows.Forms.ToolBarButton
        Me.tbtnDelete = New System.Windows.Forms.ToolBarButton
        Me.tbtnSep3 = New System.Windows.Forms.ToolBarButton
        Me.tbtnCancel = New System.Windows.Forms.ToolBarButton
        Me.errProv = New System.Windows.Forms.ErrorProvider
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.btnConvert = New System.Windows.Forms.Button
        Me.btnEditTask = New System.Windows.Forms.Button
        Me.Panel2 = New System.Windows.Forms.Panel
        Me.mnuConvert = New System.Windows.Forms.ContextMenu
        Me.mnuKM2MI = New System.Windows.Forms.MenuItem
        Me.mnuMI2KM = New System.Windows.Forms.MenuItem
        Me.HelpProvider1 = New System.Windows.Forms.HelpProvider
        Me.Panel1.SuspendLayout()
        Me.Panel2.SuspendLayout()
        Me.SuspendLayout()
        '
        'dtMntDate
        '
        Me.dtMntDate.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.dtMntDate.Location = New System.Drawing.Point(8, 24)
        Me.dtMntDate.Name = "dtMntDate"
        Me.dtMntDate.Size = New System.Drawing.Size(136, 20)
        Me.dtMntDate.TabIndex = 0
        '
        'cboMntMaintenance
        '
        Me.cboMntMaintenance.Location = New System.Drawing.Point(8, 72)
        Me.cboMntMaintenance.MaxLength = 50
        Me.cboMntMaintenance.Name = "cboMntMaintenance"
        Me.cboMntMaintenance.Size = New System.Drawing.Size(192, 21)
        Me.cboMntMaintenance.TabIndex = 1
        '
        'cboMntDoneBy
        '
        Me.cboMntDoneBy.Location = New System.Drawing.Point(8, 120)
        Me.cboMntDoneBy.MaxLength = 50
        Me.cboMntDoneBy.Name = "cboMntDoneBy"
        Me.cboMntDoneBy.Size = New System.Drawing.Size(192, 21)
        Me.cboMntDoneBy.TabIndex = 3
        '
        'txtMntOdometer
        '
        Me.txtMntOdometer.Location = New System.Drawing.Point(8, 168)
        Me.txtMntOdometer.MaxLength = 20
        Me.txtMntOdometer.Name = "txtMntOdometer"
        Me.txtMntOdometer.Size = New System.Drawing.Size(104, 20)
        Me.txtMntOdometer.TabIndex = 4
        Me.txtMntOdometer.Text = ""
        '
        'txtMntCost
        '
        Me.txtMntCost.Location = New System.Drawing.Point(136, 168)
        Me.txtMntCost.MaxLength = 14
        Me.txtMntCost.Name = "txtMntCost"
        Me.txtMntCost.Size = New System.Drawing.Size(72, 20)
        Me.txtMntCost.TabIndex = 5
        Me.txtMntCost.Text = ""
        '
        'chkMntWarrantyWork
        '
        Me.chkMntWarrantyWork.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.chkMntWarrantyWork.Location = New System.Drawing.Point(232, 168)
        Me.chkMntWarrantyWork.Name = "chkMntWarrantyWork"
        Me.chkMntWarrantyWork.Size = New System.Drawing.Size(88, 20)
        Me.chkMntWarrantyWork.TabIndex = 6
        Me.chkMntWarrantyWork.Text = "Warranty Work"
        '
        'txtMntMisc
        '
        Me.txtMntMisc.Location = New System.Drawing.Point(8, 216)
        Me.txtMntMisc.Multiline = True
        Me.txtMntMisc.Name = "txtMntMisc"
        Me.txtMntMisc.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtMntMisc.Size = New System.Drawing.Size(304, 72)
        Me.txtMntMisc.TabIndex = 7
        Me.txtMntMisc.Text = ""
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(8, 8)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(28, 13)
        Me.Label1.TabIndex = 11
        Me.Label1.Text = "Date"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(8, 56)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(68, 13)
        Me.Label2.TabIndex = 12
        Me.Label2.Text = "Maintenance"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(8, 104)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(45, 13)
        Me.Label3.TabIndex = 13
        Me.Label3.Text = "Done By"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(8, 152)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(55, 13)
        Me.Label4.TabIndex = 14
        Me.Label4.Text = "Odometer"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(136, 152)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(27, 13)
        Me.Label5.TabIndex = 15
        Me.Label5.Text = "Cost"
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(8, 200)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(34, 13)
        Me.Label6.TabIndex = 16
        Me.Label6.Text = "Notes"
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
        'tbMnt
        '
        Me.tbMnt.Appearance = System.Windows.Forms.ToolBarAppearance.Flat
        Me.tbMnt.Buttons.AddRange(New System.Windows.Forms.ToolBarButton() {Me.tbtnSave, Me.tbtnSep1, Me.tbtnUndo, Me.tbtnSep2, Me.tbtnDelete, Me.tbtnSep3, Me.tbtnCancel})
        Me.tbMnt.DropDownArrows = True
        Me.tbMnt.Name = "tbMnt"
        Me.tbMnt.ShowToolTips = True
        Me.tbMnt.Size = New System.Drawing.Size(322, 25)
        Me.tbMnt.TabIndex = 37
        Me.tbMnt.TextAlign = System.Windows.Forms.ToolBarTextAlign.Right
        '
        'tbtnSave
        '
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
        Me.tbtnUndo.Tag = "UNDO"
        Me.tbtnUndo.Text = "&Undo"
        Me.tbtnUndo.ToolTipText = "Undo all changes"
        '
        'tbtnSep2
        '
        Me.tbtnSep2.Style = System.Windows.Forms.ToolBarButtonStyle.Separator
        '
        'tbtnDelete
        '
        Me.tbtnDelete.Tag = "DELETE"
        Me.tbtnDelete.Text = "&Delete"
        Me.tbtnDelete.ToolTipText = "Delete this maintenance item"
        '
        'tbtnSep3
        '
        Me.tbtnSep3.Style = System.Windows.Forms.ToolBarButtonStyle.Separator
        '
        'tbtnCancel
        '
        Me.tbtnCancel.Tag = "CANCEL"
        Me.tbtnCancel.Text = "&Cancel"
        Me.tbtnCancel.ToolTipText = "Close this form, losing all changes"
        '
        'errProv
        '
        Me.errProv.DataMember = Nothing
        '
        'btnConvert
        '
        Me.btnConvert.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnConvert.Location = New System.Drawing.Point(80, 150)
        Me.btnConvert.Name = "btnConvert"
        Me.btnConvert.Size = New System.Drawing.Size(32, 18)
        Me.btnConvert.TabIndex = 8
        Me.btnConvert.Text = "->"
        Me.ToolTip1.SetToolTip(Me.btnConvert, "View conversion options for this value")
        '
        'btnEditTask
        '
        Me.btnEditTask.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnEditTask.Location = New System.Drawing.Point(232, 71)
        Me.btnEditTask.Name = "btnEditTask"
        Me.btnEditTask.Size = New System.Drawing.Size(80, 23)
        Me.btnEditTask.TabIndex = 2
        Me.btnEditTask.Text = "&Edit Task..."
        Me.ToolTip1.SetToolTip(Me.btnEditTask, "Edit the selected task")
        '
        'Panel2
        '
        Me.Panel2.BackColor = System.Drawing.SystemColors.Control
        Me.Panel2.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Panel2.Controls.AddRange(New System.Windows.Forms.Control() {Me.btnConvert, Me.btnEditTask, Me.dtMntDate, Me.cboMntMaintenance, Me.cboMntDoneBy, Me.txtMntOdometer, Me.txtMntCost, Me.chkMntWarrantyWork, Me.txtMntMisc, Me.Label1, Me.Label2, Me.Label3, Me.Label4, Me.Label5, Me.Label6})
        Me.Panel2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel2.Location = New System.Drawing.Point(0, 72)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(322, 300)
        Me.Panel2.TabIndex = 40
        '
        'mnuConvert
        '
        Me.mnuConvert.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.mnuKM2MI, Me.mnuMI2KM})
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
        'HelpProvider1
        '
        Me.HelpProvider1.HelpNamespace = "VehManager.chm"
        '
        'frmMaintenance
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.ClientSize = New System.Drawing.Size(322, 372)
        Me.Controls.AddRange(New System.Windows.Forms.Control() {Me.Panel2, Me.Panel1, Me.tbMnt})
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.HelpProvider1.SetHelpKeyword(Me, "Maintenance.htm")
        Me.HelpProvider1.SetHelpNavigator(Me, System.Windows.Forms.HelpNavigator.[Topic])
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmMaintenance"
        Me.HelpProvider1.SetShowHelp(Me, True)
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "frmMaintenance"
        Me.Panel1.ResumeLayout(False)
        Me.Panel2.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
End Class
