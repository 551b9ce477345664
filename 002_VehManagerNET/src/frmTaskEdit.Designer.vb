Partial Class frmTaskEdit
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
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents imgsToolbar As System.Windows.Forms.ImageList
    Friend WithEvents HelpProvider1 As System.Windows.Forms.HelpProvider
    Friend WithEvents tbtnSave As System.Windows.Forms.ToolBarButton
    Friend WithEvents txtTskName As System.Windows.Forms.TextBox
    Friend WithEvents tbtnSep1 As System.Windows.Forms.ToolBarButton
    Friend WithEvents tbtnUndo As System.Windows.Forms.ToolBarButton
    Friend WithEvents tbtnSep2 As System.Windows.Forms.ToolBarButton
    Friend WithEvents tbtnDelete As System.Windows.Forms.ToolBarButton
    Friend WithEvents tbMnt As System.Windows.Forms.ToolBar
    Friend WithEvents txtTskDesc As System.Windows.Forms.TextBox
    Friend WithEvents tbtnSep3 As System.Windows.Forms.ToolBarButton
    Friend WithEvents tbtnCancel As System.Windows.Forms.ToolBarButton
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(frmTaskEdit))
        Me.txtTskName = New System.Windows.Forms.TextBox
        Me.txtTskDesc = New System.Windows.Forms.TextBox
        Me.Label1 = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.imgsToolbar = New System.Windows.Forms.ImageList(Me.components)
        Me.tbMnt = New System.Windows.Forms.ToolBar
        Me.tbtnSave = New System.Windows.Forms.ToolBarButton
        Me.tbtnSep1 = New System.Windows.Forms.ToolBarButton
        Me.tbtnUndo = New System.Windows.Forms.ToolBarButton
        Me.tbtnSep2 = New System.Windows.Forms.ToolBarButton
        Me.tbtnDelete = New System.Windows.Forms.ToolBarButton
        Me.tbtnSep3 = New System.Windows.Forms.ToolBarButton
        Me.tbtnCancel = New System.Windows.Forms.ToolBarButton
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.HelpProvider1 = New System.Windows.Forms.HelpProvider
        Me.GroupBox1.SuspendLayout()
        Me.SuspendLayout()
        '
        'txtTskName
        '
        Me.txtTskName.Anchor = ((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right)
        Me.txtTskName.Location = New System.Drawing.Point(8, 32)
        Me.txtTskName.MaxLength = 50
        Me.txtTskName.Name = "txtTskName"
        Me.txtTskName.Size = New System.Drawing.Size(272, 20)
        Me.txtTskName.TabIndex = 0
        Me.txtTskName.Text = ""
        '
        'txtTskDesc
        '
        Me.txtTskDesc.Anchor = (((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right)
        Me.txtTskDesc.Location = New System.Drawing.Point(8, 80)
        Me.txtTskDesc.MaxLength = 50000
        Me.txtTskDesc.Multiline = True
        Me.txtTskDesc.Name = "txtTskDesc"
        Me.txtTskDesc.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtTskDesc.Size = New System.Drawing.Size(272, 136)
        Me.txtTskDesc.TabIndex = 1
        Me.txtTskDesc.Text = ""
        '
        'Label1
        '
        Me.Label1.Location = New System.Drawing.Point(8, 16)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(104, 16)
        Me.Label1.TabIndex = 2
        Me.Label1.Text = "Task Name"
        '
        'Label2
        '
        Me.Label2.Location = New System.Drawing.Point(8, 64)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(104, 16)
        Me.Label2.TabIndex = 3
        Me.Label2.Text = "Task Description"
        '
        'imgsToolbar
        '
        Me.imgsToolbar.ColorDepth = System.Windows.Forms.ColorDepth.Depth8Bit
        Me.imgsToolbar.ImageSize = New System.Drawing.Size(16, 16)
        Me.imgsToolbar.ImageStream = CType(resources.GetObject("imgsToolbar.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.imgsToolbar.TransparentColor = System.Drawing.Color.Transparent
        '
        'tbMnt
        '
        Me.tbMnt.Appearance = System.Windows.Forms.ToolBarAppearance.Flat
        Me.tbMnt.Buttons.AddRange(New System.Windows.Forms.ToolBarButton() {Me.tbtnSave, Me.tbtnSep1, Me.tbtnUndo, Me.tbtnSep2, Me.tbtnDelete, Me.tbtnSep3, Me.tbtnCancel})
        Me.tbMnt.DropDownArrows = True
        Me.tbMnt.ImageList = Me.imgsToolbar
        Me.tbMnt.Name = "tbMnt"
        Me.tbMnt.ShowToolTips = True
        Me.tbMnt.Size = New System.Drawing.Size(306, 25)
        Me.tbMnt.TabIndex = 18
        Me.tbMnt.TextAlign = System.Windows.Forms.ToolBarTextAlign.Right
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
        'tbtnSep2
        '
        Me.tbtnSep2.Style = System.Windows.Forms.ToolBarButtonStyle.Separator
        '
        'tbtnDelete
        '
        Me.tbtnDelete.ImageIndex = 1
        Me.tbtnDelete.Tag = "DELETE"
        Me.tbtnDelete.ToolTipText = "Delete this task"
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
        'GroupBox1
        '
        Me.GroupBox1.Anchor = (((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right)
        Me.GroupBox1.Controls.AddRange(New System.Windows.Forms.Control() {Me.Label2, Me.txtTskName, Me.txtTskDesc, Me.Label1})
        Me.GroupBox1.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.GroupBox1.Location = New System.Drawing.Point(8, 24)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(288, 224)
        Me.GroupBox1.TabIndex = 19
        Me.GroupBox1.TabStop = False
        '
        'HelpProvider1
        '
        Me.HelpProvider1.HelpNamespace = "VehManager.chm"
        '
        'frmTaskEdit
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.ClientSize = New System.Drawing.Size(306, 256)
        Me.Controls.AddRange(New System.Windows.Forms.Control() {Me.GroupBox1, Me.tbMnt})
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.HelpProvider1.SetHelpKeyword(Me, "TaskManager.htm")
        Me.HelpProvider1.SetHelpNavigator(Me, System.Windows.Forms.HelpNavigator.Topic)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmTaskEdit"
        Me.HelpProvider1.SetShowHelp(Me, True)
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Task Editor"
        Me.GroupBox1.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

End Class
