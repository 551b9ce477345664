Partial Class frmAbout
    Inherits System.Windows.Forms.Form

#Region " Windows Form Designer generated code "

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

    Friend WithEvents lnkWebSite As System.Windows.Forms.LinkLabel
    Friend WithEvents picImage As System.Windows.Forms.PictureBox
    Friend WithEvents lblTitle As System.Windows.Forms.Label
    Friend WithEvents lblVersion As System.Windows.Forms.Label
    Friend WithEvents lblAuthor As System.Windows.Forms.Label
    Friend WithEvents lblInfo As System.Windows.Forms.Label
    Friend WithEvents HelpProvider1 As System.Windows.Forms.HelpProvider
    Friend WithEvents lblCopyright As System.Windows.Forms.Label
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
#End Region

    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.Panel1 = New System.Windows.Forms.Panel
        Me.picImage = New System.Windows.Forms.PictureBox
        Me.lblTitle = New System.Windows.Forms.Label
        Me.lblVersion = New System.Windows.Forms.Label
        Me.lblAuthor = New System.Windows.Forms.Label
        Me.lnkWebSite = New System.Windows.Forms.LinkLabel
        Me.lblInfo = New System.Windows.Forms.Label
        Me.lblCopyright = New System.Windows.Forms.Label
        Me.HelpProvider1 = New System.Windows.Forms.HelpProvider
        Me.Panel1.SuspendLayout()
        Me.SuspendLayout()
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.Color.White
        Me.Panel1.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Panel1.Controls.AddRange(New System.Windows.Forms.Control() {Me.lblTitle, Me.picImage})
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(354, 72)
        Me.Panel1.TabIndex = 0
        '
        'picImage
        '
        Me.picImage.Location = New System.Drawing.Point(8, 8)
        Me.picImage.Name = "picImage"
        Me.picImage.Size = New System.Drawing.Size(52, 52)
        Me.picImage.TabIndex = 0
        Me.picImage.TabStop = False
        '
        'lblTitle
        '
        Me.lblTitle.Font = New System.Drawing.Font("Arial", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTitle.ForeColor = System.Drawing.Color.CadetBlue
        Me.lblTitle.Location = New System.Drawing.Point(72, 20)
        Me.lblTitle.Name = "lblTitle"
        Me.lblTitle.Size = New System.Drawing.Size(272, 28)
        Me.lblTitle.TabIndex = 1
        Me.lblTitle.Text = "Vehicle Manager"
        '
        'lblVersion
        '
        Me.lblVersion.Location = New System.Drawing.Point(8, 80)
        Me.lblVersion.Name = "lblVersion"
        Me.lblVersion.Size = New System.Drawing.Size(336, 16)
        Me.lblVersion.TabIndex = 1
        Me.lblVersion.Text = "Version"
        '
        'lblAuthor
        '
        Me.lblAuthor.Location = New System.Drawing.Point(8, 98)
        Me.lblAuthor.Name = "lblAuthor"
        Me.lblAuthor.Size = New System.Drawing.Size(336, 16)
        Me.lblAuthor.TabIndex = 2
        Me.lblAuthor.Text = "Author"
        '
        'lnkWebSite
        '
        Me.lnkWebSite.Location = New System.Drawing.Point(8, 116)
        Me.lnkWebSite.Name = "lnkWebSite"
        Me.lnkWebSite.Size = New System.Drawing.Size(336, 16)
        Me.lnkWebSite.TabIndex = 3
        Me.lnkWebSite.TabStop = True
        Me.lnkWebSite.Text = "Web Site"
        '
        'lblInfo
        '
        Me.lblInfo.Location = New System.Drawing.Point(8, 140)
        Me.lblInfo.Name = "lblInfo"
        Me.lblInfo.Size = New System.Drawing.Size(336, 30)
        Me.lblInfo.TabIndex = 4
        Me.lblInfo.Text = "Maintenance, fuel, appointment and cost records for your vehicles."
        '
        'lblCopyright
        '
        Me.lblCopyright.Location = New System.Drawing.Point(8, 176)
        Me.lblCopyright.Name = "lblCopyright"
        Me.lblCopyright.Size = New System.Drawing.Size(336, 16)
        Me.lblCopyright.TabIndex = 5
        Me.lblCopyright.Text = "Copyright"
        '
        'HelpProvider1
        '
        Me.HelpProvider1.HelpNamespace = "VehManager.chm"
        '
        'frmAbout
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.ClientSize = New System.Drawing.Size(354, 202)
        Me.Controls.AddRange(New System.Windows.Forms.Control() {Me.lblCopyright, Me.lblInfo, Me.lnkWebSite, Me.lblAuthor, Me.lblVersion, Me.Panel1})
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmAbout"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "About Vehicle Manager"
        Me.Panel1.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
End Class
