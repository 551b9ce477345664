Partial Class frmLoading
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

    Friend WithEvents lblCopyright As System.Windows.Forms.Label
    Friend WithEvents picImage As System.Windows.Forms.PictureBox
    Friend WithEvents btn As System.Windows.Forms.Button
    Friend WithEvents lblTitle As System.Windows.Forms.Label
    Friend WithEvents picVehMan As System.Windows.Forms.PictureBox
    Friend WithEvents lblVersion As System.Windows.Forms.Label
    Friend WithEvents lblAuthor As System.Windows.Forms.Label
    Friend WithEvents lblInfo As System.Windows.Forms.Label
    Friend WithEvents lnkWebSite As System.Windows.Forms.LinkLabel
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents Label1 As System.Windows.Forms.Label

    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.Panel1 = New System.Windows.Forms.Panel
        Me.picImage = New System.Windows.Forms.PictureBox
        Me.lblTitle = New System.Windows.Forms.Label
        Me.lblVersion = New System.Windows.Forms.Label
        Me.lblAuthor = New System.Windows.Forms.Label
        Me.lnkWebSite = New System.Windows.Forms.LinkLabel
        Me.lblInfo = New System.Windows.Forms.Label
        Me.picVehMan = New System.Windows.Forms.PictureBox
        Me.Label1 = New System.Windows.Forms.Label
        Me.lblCopyright = New System.Windows.Forms.Label
        Me.btn = New System.Windows.Forms.Button
        Me.Panel1.SuspendLayout()
        Me.SuspendLayout()
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.Color.White
        Me.Panel1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel1.Controls.AddRange(New System.Windows.Forms.Control() {Me.btn, Me.lblCopyright, Me.Label1, Me.picVehMan, Me.lblInfo, Me.lnkWebSite, Me.lblAuthor, Me.lblVersion, Me.lblTitle, Me.picImage})
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(394, 232)
        Me.Panel1.TabIndex = 0
        '
        'picImage
        '
        Me.picImage.Location = New System.Drawing.Point(8, 8)
        Me.picImage.Name = "picImage"
        Me.picImage.Size = New System.Drawing.Size(120, 120)
        Me.picImage.TabIndex = 0
        Me.picImage.TabStop = False
        '
        'lblTitle
        '
        Me.lblTitle.Font = New System.Drawing.Font("Arial", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTitle.ForeColor = System.Drawing.Color.CadetBlue
        Me.lblTitle.Location = New System.Drawing.Point(136, 8)
        Me.lblTitle.Name = "lblTitle"
        Me.lblTitle.Size = New System.Drawing.Size(248, 28)
        Me.lblTitle.TabIndex = 1
        Me.lblTitle.Text = "Vehicle Manager"
        '
        'lblVersion
        '
        Me.lblVersion.Location = New System.Drawing.Point(136, 40)
        Me.lblVersion.Name = "lblVersion"
        Me.lblVersion.Size = New System.Drawing.Size(248, 16)
        Me.lblVersion.TabIndex = 2
        Me.lblVersion.Text = "Version"
        '
        'lblAuthor
        '
        Me.lblAuthor.Location = New System.Drawing.Point(136, 58)
        Me.lblAuthor.Name = "lblAuthor"
        Me.lblAuthor.Size = New System.Drawing.Size(248, 16)
        Me.lblAuthor.TabIndex = 3
        Me.lblAuthor.Text = "Author"
        '
        'lnkWebSite
        '
        Me.lnkWebSite.Location = New System.Drawing.Point(136, 76)
        Me.lnkWebSite.Name = "lnkWebSite"
        Me.lnkWebSite.Size = New System.Drawing.Size(248, 16)
        Me.lnkWebSite.TabIndex = 4
        Me.lnkWebSite.TabStop = True
        Me.lnkWebSite.Text = "Web Site"
        '
        'lblInfo
        '
        Me.lblInfo.Location = New System.Drawing.Point(136, 98)
        Me.lblInfo.Name = "lblInfo"
        Me.lblInfo.Size = New System.Drawing.Size(248, 30)
        Me.lblInfo.TabIndex = 5
        Me.lblInfo.Text = "Maintenance, fuel, appointment and cost records for your vehicles."
        '
        'picVehMan
        '
        Me.picVehMan.Location = New System.Drawing.Point(8, 136)
        Me.picVehMan.Name = "picVehMan"
        Me.picVehMan.Size = New System.Drawing.Size(32, 32)
        Me.picVehMan.TabIndex = 6
        Me.picVehMan.TabStop = False
        '
        'Label1
        '
        Me.Label1.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(48, 144)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(336, 16)
        Me.Label1.TabIndex = 7
        Me.Label1.Text = "Loading, please wait..."
        '
        'lblCopyright
        '
        Me.lblCopyright.Location = New System.Drawing.Point(8, 176)
        Me.lblCopyright.Name = "lblCopyright"
        Me.lblCopyright.Size = New System.Drawing.Size(376, 16)
        Me.lblCopyright.TabIndex = 8
        Me.lblCopyright.Text = "Copyright"
        '
        'btn
        '
        Me.btn.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.btn.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btn.Location = New System.Drawing.Point(304, 198)
        Me.btn.Name = "btn"
        Me.btn.Size = New System.Drawing.Size(80, 23)
        Me.btn.TabIndex = 9
        Me.btn.Text = "OK"
        '
        'frmLoading
        '
        Me.AcceptButton = Me.btn
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.ClientSize = New System.Drawing.Size(394, 232)
        Me.Controls.AddRange(New System.Windows.Forms.Control() {Me.Panel1})
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Name = "frmLoading"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Loading Vehicle Manager"
        Me.TopMost = True
        Me.Panel1.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
End Class
