Partial Public Class frmVehicleWizard

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    Friend WithEvents btnPicture As System.Windows.Forms.Button
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.btnPicture = New System.Windows.Forms.Button
        Me.GroupBox2.SuspendLayout()
        Me.SuspendLayout()
        '
        'tbtnUndo
        '
        Me.tbtnUndo.Visible = False
        '
        'btnPicture
        '
        Me.btnPicture.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnPicture.Location = New System.Drawing.Point(88, 160)
        Me.btnPicture.Name = "btnPicture"
        Me.btnPicture.Size = New System.Drawing.Size(64, 24)
        Me.btnPicture.TabIndex = 27
        Me.btnPicture.Text = "&Browse..."
        '
        'picVehImage
        '
        Me.picVehImage.Dock = System.Windows.Forms.DockStyle.Fill
        Me.picVehImage.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.AddRange(New System.Windows.Forms.Control() {Me.btnPicture})
        Me.GroupBox2.Text = "Picture"
        Me.GroupBox2.Visible = True
        Me.btnImageBrowse.Visible = False
        Me.btnRemove.Visible = False
        '
        'frmVehicleWizard
        '
        Me.ClientSize = New System.Drawing.Size(584, 336)
        Me.Name = "frmVehicleWizard"
        Me.Text = "New Vehicle"
        Me.GroupBox2.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

End Class
