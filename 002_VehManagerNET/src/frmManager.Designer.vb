Partial Class frmManager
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

    Friend WithEvents tbMain As System.Windows.Forms.ToolBar
    Friend WithEvents tbtnCancel As System.Windows.Forms.ToolBarButton
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents txtLastDate As System.Windows.Forms.TextBox
    Friend WithEvents txtLastOdometer As System.Windows.Forms.TextBox
    Friend WithEvents tbtnSep3 As System.Windows.Forms.ToolBarButton
    Friend WithEvents txtNextOdometer As System.Windows.Forms.TextBox
    Friend WithEvents txtNextDate As System.Windows.Forms.TextBox
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Friend WithEvents tbtnDelete As System.Windows.Forms.ToolBarButton
    Friend WithEvents txtMgrIntervalDist As VehManager.NET.clsNumberBox
    Friend WithEvents lblDistanceLabel As System.Windows.Forms.Label
    Friend WithEvents txtMgrIntervalTime As VehManager.NET.clsNumberBox
    Friend WithEvents tbtnSep2 As System.Windows.Forms.ToolBarButton
    Friend WithEvents cboMgrTimeType As System.Windows.Forms.ComboBox
    Friend WithEvents tbtnUndo As System.Windows.Forms.ToolBarButton
    Friend WithEvents tbtnSep1 As System.Windows.Forms.ToolBarButton
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents tbtnSave As System.Windows.Forms.ToolBarButton
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents lblVehCommon As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents HelpProvider1 As System.Windows.Forms.HelpProvider
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents imgsToolbar As System.Windows.Forms.ImageList
    Friend WithEvents lblVehOdometer As System.Windows.Forms.Label
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents Panel1 As System.Windows.Forms.Panel

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(frmManager))
        Me.Panel1 = New System.Windows.Forms.Panel
        Me.lblVehOdometer = New System.Windows.Forms.Label
        Me.lblVehCommon = New System.Windows.Forms.Label
        Me.imgsToolbar = New System.Windows.Forms.ImageList(Me.components)
        Me.tbMain = New System.Windows.Forms.ToolBar
        Me.tbtnSave = New System.Windows.Forms.ToolBarButton
        Me.tbtnSep1 = New System.Windows.Forms.ToolBarButton
        Me.tbtnUndo = New System.Windows.Forms.ToolBarButton
        Me.tbtnSep3 = New System.Windows.Forms.ToolBarButton
        Me.tbtnDelete = New System.Windows.Forms.ToolBarButton
        Me.tbtnSep2 = New System.Windows.Forms.ToolBarButton
        Me.tbtnCancel = New System.Windows.Forms.ToolBarButton
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.Label2 = New System.Windows.Forms.Label
        Me.txtLastOdometer = New System.Windows.Forms.TextBox
        Me.Label1 = New System.Windows.Forms.Label
        Me.txtLastDate = New System.Windows.Forms.TextBox
        Me.GroupBox2 = New System.Windows.Forms.GroupBox
        Me.Label3 = New System.Windows.Forms.Label
        Me.txtNextOdometer = New System.Windows.Forms.TextBox
        Me.Label4 = New System.Windows.Forms.Label
        Me.txtNextDate = New System.Windows.Forms.TextBox
        Me.GroupBox3 = New System.Windows.Forms.GroupBox
        Me.cboMgrTimeType = New System.Windows.Forms.ComboBox
        Me.txtMgrIntervalTime = New VehManager.NET.clsNumberBox
        Me.Label6 = New System.Windows.Forms.Label
        Me.lblDistanceLabel = New System.Windows.Forms.Label
        Me.txtMgrIntervalDist = New VehManager.NET.clsNumberBox
        Me.Label5 = New System.Windows.Forms.Label
        Me.HelpProvider1 = New System.Windows.Forms.HelpProvider
        Me.Panel1.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        Me.SuspendLayout()
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.Color.CadetBlue
        Me.Panel1.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Panel1.Controls.AddRange(New System.Windows.Forms.Control() {Me.lblVehOdometer, Me.lblVehCommon})
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel1.Location = New System.Drawing.Point(0, 25)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(346, 47)
        Me.Panel1.TabIndex = 17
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
        'tbMain
        '
        Me.tbMain.Appearance = System.Windows.Forms.ToolBarAppearance.Flat
        Me.tbMain.Buttons.AddRange(New System.Windows.Forms.ToolBarButton() {Me.tbtnSave, Me.tbtnSep1, Me.tbtnUndo, Me.tbtnSep3, Me.tbtnDelete, Me.tbtnSep2, Me.tbtnCancel})
        Me.tbMain.DropDownArrows = True
        Me.tbMain.ImageList = Me.imgsToolbar
        Me.tbMain.Name = "tbMain"
        Me.tbMain.ShowToolTips = True
        Me.tbMain.Size = New System.Drawing.Size(346, 25)
        Me.tbMain.TabIndex = 18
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
        Me.tbtnUndo.ToolTipText = "Undo all Changes"
        '
        'tbtnSep3
        '
        Me.tbtnSep3.Style = System.Windows.Forms.ToolBarButtonStyle.Separator
        '
        'tbtnDelete
        '
        Me.tbtnDelete.ImageIndex = 1
        Me.tbtnDelete.Tag = "DELETE"
        Me.tbtnDelete.ToolTipText = "Stop managing this task"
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
        'GroupBox1
        '
        Me.GroupBox1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox1.Controls.AddRange(New System.Windows.Forms.Control() {Me.Label2, Me.txtLastOdometer, Me.Label1, Me.txtLastDate})
        Me.GroupBox1.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.GroupBox1.Location = New System.Drawing.Point(8, 80)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(330, 72)
        Me.GroupBox1.TabIndex = 19
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Last Performed"
        '
        'Label2
        '
        Me.Label2.Location = New System.Drawing.Point(184, 24)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(72, 16)
        Me.Label2.TabIndex = 3
        Me.Label2.Text = "Odometer"
        '
        'txtLastOdometer
        '
        Me.txtLastOdometer.Location = New System.Drawing.Point(184, 40)
        Me.txtLastOdometer.Name = "txtLastOdometer"
        Me.txtLastOdometer.ReadOnly = True
        Me.txtLastOdometer.Size = New System.Drawing.Size(136, 20)
        Me.txtLastOdometer.TabIndex = 2
        Me.txtLastOdometer.Text = ""
        '
        'Label1
        '
        Me.Label1.Location = New System.Drawing.Point(8, 24)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(72, 16)
        Me.Label1.TabIndex = 1
        Me.Label1.Text = "Date"
        '
        'txtLastDate
        '
        Me.txtLastDate.Location = New System.Drawing.Point(8, 40)
        Me.txtLastDate.Name = "txtLastDate"
        Me.txtLastDate.ReadOnly = True
        Me.txtLastDate.Size = New System.Drawing.Size(152, 20)
        Me.txtLastDate.TabIndex = 0
        Me.txtLastDate.Text = ""
        '
        'GroupBox2
        '
        Me.GroupBox2.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox2.Controls.AddRange(New System.Windows.Forms.Control() {Me.Label3, Me.txtNextOdometer, Me.Label4, Me.txtNextDate})
        Me.GroupBox2.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.GroupBox2.Location = New System.Drawing.Point(8, 160)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(330, 72)
        Me.GroupBox2.TabIndex = 20
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "Next Due"
        '
        'Label3
        '
        Me.Label3.Location = New System.Drawing.Point(184, 24)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(72, 16)
        Me.Label3.TabIndex = 7
        Me.Label3.Text = "Odometer"
        '
        'txtNextOdometer
        '
        Me.txtNextOdometer.Location = New System.Drawing.Point(184, 40)
        Me.txtNextOdometer.Name = "txtNextOdometer"
        Me.txtNextOdometer.ReadOnly = True
        Me.txtNextOdometer.Size = New System.Drawing.Size(136, 20)
        Me.txtNextOdometer.TabIndex = 6
        Me.txtNextOdometer.Text = ""
        '
        'Label4
        '
        Me.Label4.Location = New System.Drawing.Point(8, 24)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(72, 16)
        Me.Label4.TabIndex = 5
        Me.Label4.Text = "Date"
        '
        'txtNextDate
        '
        Me.txtNextDate.Location = New System.Drawing.Point(8, 40)
        Me.txtNextDate.Name = "txtNextDate"
        Me.txtNextDate.ReadOnly = True
        Me.txtNextDate.Size = New System.Drawing.Size(152, 20)
        Me.txtNextDate.TabIndex = 4
        Me.txtNextDate.Text = ""
        '
        'GroupBox3
        '
        Me.GroupBox3.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox3.Controls.AddRange(New System.Windows.Forms.Control() {Me.cboMgrTimeType, Me.txtMgrIntervalTime, Me.Label6, Me.lblDistanceLabel, Me.txtMgrIntervalDist, Me.Label5})
        Me.GroupBox3.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.GroupBox3.Location = New System.Drawing.Point(8, 240)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(330, 80)
        Me.GroupBox3.TabIndex = 21
        Me.GroupBox3.TabStop = False
        Me.GroupBox3.Text = "Settings"
        '
        'cboMgrTimeType
        '
        Me.cboMgrTimeType.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboMgrTimeType.Items.AddRange(New Object() {"Day(s)", "Week(s)", "Month(s)", "Year(s)"})
        Me.cboMgrTimeType.Location = New System.Drawing.Point(192, 52)
        Me.cboMgrTimeType.Name = "cboMgrTimeType"
        Me.cboMgrTimeType.Size = New System.Drawing.Size(80, 21)
        Me.cboMgrTimeType.TabIndex = 11
        '
        'txtMgrIntervalTime
        '
        Me.txtMgrIntervalTime.Location = New System.Drawing.Point(112, 52)
        Me.txtMgrIntervalTime.MaxLength = 5
        Me.txtMgrIntervalTime.Name = "txtMgrIntervalTime"
        Me.txtMgrIntervalTime.Size = New System.Drawing.Size(64, 20)
        Me.txtMgrIntervalTime.TabIndex = 10
        Me.txtMgrIntervalTime.Text = ""
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(56, 56)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(45, 13)
        Me.Label6.TabIndex = 9
        Me.Label6.Text = "or every"
        '
        'lblDistanceLabel
        '
        Me.lblDistanceLabel.AutoSize = True
        Me.lblDistanceLabel.Location = New System.Drawing.Point(232, 24)
        Me.lblDistanceLabel.Name = "lblDistanceLabel"
        Me.lblDistanceLabel.Size = New System.Drawing.Size(31, 13)
        Me.lblDistanceLabel.TabIndex = 8
        Me.lblDistanceLabel.Text = "miles"
        '
        'txtMgrIntervalDist
        '
        Me.txtMgrIntervalDist.Location = New System.Drawing.Point(160, 20)
        Me.txtMgrIntervalDist.MaxLength = 10
        Me.txtMgrIntervalDist.Name = "txtMgrIntervalDist"
        Me.txtMgrIntervalDist.Size = New System.Drawing.Size(64, 20)
        Me.txtMgrIntervalDist.TabIndex = 7
        Me.txtMgrIntervalDist.Text = ""
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(56, 24)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(99, 13)
        Me.Label5.TabIndex = 0
        Me.Label5.Text = "Perform task every"
        '
        'HelpProvider1
        '
        Me.HelpProvider1.HelpNamespace = "VehManager.chm"
        '
        'frmManager
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.ClientSize = New System.Drawing.Size(346, 328)
        Me.Controls.AddRange(New System.Windows.Forms.Control() {Me.GroupBox3, Me.GroupBox2, Me.GroupBox1, Me.Panel1, Me.tbMain})
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.HelpProvider1.SetHelpKeyword(Me, "TaskManager.htm")
        Me.HelpProvider1.SetHelpNavigator(Me, System.Windows.Forms.HelpNavigator.Topic)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmManager"
        Me.HelpProvider1.SetShowHelp(Me, True)
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Manager"
        Me.Panel1.ResumeLayout(False)
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox3.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

End Class
