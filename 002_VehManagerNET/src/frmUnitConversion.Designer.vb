Partial Class frmUnitConversion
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
   Friend WithEvents btnConvert As System.Windows.Forms.Button
   Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
   Friend WithEvents chkMnt As System.Windows.Forms.CheckBox
   Friend WithEvents chkFuel As System.Windows.Forms.CheckBox
   Friend WithEvents chkWarr As System.Windows.Forms.CheckBox
   Friend WithEvents chkVeh As System.Windows.Forms.CheckBox
   Friend WithEvents btnCancel As System.Windows.Forms.Button
   Friend WithEvents grpMiToKm As System.Windows.Forms.GroupBox
   Friend WithEvents rdoMiToKm As System.Windows.Forms.RadioButton
   Friend WithEvents rdoKmToMi As System.Windows.Forms.RadioButton
   Friend WithEvents chkMgr As System.Windows.Forms.CheckBox
   Friend WithEvents grpFuelVolume As System.Windows.Forms.GroupBox
   Friend WithEvents rdoLiToGal As System.Windows.Forms.RadioButton
   Friend WithEvents rdoGalToLi As System.Windows.Forms.RadioButton
   Friend WithEvents chkFuelVolume As System.Windows.Forms.CheckBox
   <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
      Me.grpMiToKm = New System.Windows.Forms.GroupBox
      Me.chkVeh = New System.Windows.Forms.CheckBox
      Me.chkMgr = New System.Windows.Forms.CheckBox
      Me.chkWarr = New System.Windows.Forms.CheckBox
      Me.chkFuel = New System.Windows.Forms.CheckBox
      Me.chkMnt = New System.Windows.Forms.CheckBox
      Me.rdoMiToKm = New System.Windows.Forms.RadioButton
      Me.rdoKmToMi = New System.Windows.Forms.RadioButton
      Me.btnConvert = New System.Windows.Forms.Button
      Me.btnCancel = New System.Windows.Forms.Button
      Me.chkFuelVolume = New System.Windows.Forms.CheckBox
      Me.grpFuelVolume = New System.Windows.Forms.GroupBox
      Me.rdoGalToLi = New System.Windows.Forms.RadioButton
      Me.rdoLiToGal = New System.Windows.Forms.RadioButton
      Me.GroupBox1 = New System.Windows.Forms.GroupBox
      Me.grpMiToKm.SuspendLayout()
      Me.grpFuelVolume.SuspendLayout()
      Me.GroupBox1.SuspendLayout()
      Me.SuspendLayout()
      '
      'grpMiToKm
      '
      Me.grpMiToKm.Controls.AddRange(New System.Windows.Forms.Control() {Me.chkVeh, Me.chkMgr, Me.chkWarr, Me.chkFuel, Me.chkMnt})
      Me.grpMiToKm.Location = New System.Drawing.Point(8, 48)
      Me.grpMiToKm.Name = "grpMiToKm"
      Me.grpMiToKm.Size = New System.Drawing.Size(384, 144)
      Me.grpMiToKm.TabIndex = 0
      Me.grpMiToKm.TabStop = False
      Me.grpMiToKm.Text = "Choose data to convert"
      '
      'chkVeh
      '
      Me.chkVeh.Location = New System.Drawing.Point(16, 120)
      Me.chkVeh.Name = "chkVeh"
      Me.chkVeh.Size = New System.Drawing.Size(200, 16)
      Me.chkVeh.TabIndex = 4
      Me.chkVeh.Text = "Vehicle (Odometer Start)"
      '
      'chkMgr
      '
      Me.chkMgr.Location = New System.Drawing.Point(16, 96)
      Me.chkMgr.Name = "chkMgr"
      Me.chkMgr.Size = New System.Drawing.Size(200, 16)
      Me.chkMgr.TabIndex = 3
      Me.chkMgr.Text = "Manager (Interval Distance)"
      '
      'chkWarr
      '
      Me.chkWarr.Location = New System.Drawing.Point(16, 72)
      Me.chkWarr.Name = "chkWarr"
      Me.chkWarr.Size = New System.Drawing.Size(360, 16)
      Me.chkWarr.TabIndex = 2
      Me.chkWarr.Text = "Warranty (Bumper to Bumper Dist, Drivetrain Dist, Emissions Dist)"
      '
      'chkFuel
      '
      Me.chkFuel.Location = New System.Drawing.Point(16, 48)
      Me.chkFuel.Name = "chkFuel"
      Me.chkFuel.Size = New System.Drawing.Size(200, 16)
      Me.chkFuel.TabIndex = 1
      Me.chkFuel.Text = "Fuel (Odometer, Trip)"
      '
      'chkMnt
      '
      Me.chkMnt.Location = New System.Drawing.Point(16, 24)
      Me.chkMnt.Name = "chkMnt"
      Me.chkMnt.Size = New System.Drawing.Size(200, 16)
      Me.chkMnt.TabIndex = 0
      Me.chkMnt.Text = "Maintenance (Odometer)"
      '
      'rdoMiToKm
      '
      Me.rdoMiToKm.Checked = True
      Me.rdoMiToKm.Location = New System.Drawing.Point(16, 16)
      Me.rdoMiToKm.Name = "rdoMiToKm"
      Me.rdoMiToKm.Size = New System.Drawing.Size(120, 16)
      Me.rdoMiToKm.TabIndex = 2
      Me.rdoMiToKm.TabStop = True
      Me.rdoMiToKm.Text = "Miles -> Kilometers"
      '
      'rdoKmToMi
      '
      Me.rdoKmToMi.Location = New System.Drawing.Point(208, 16)
      Me.rdoKmToMi.Name = "rdoKmToMi"
      Me.rdoKmToMi.Size = New System.Drawing.Size(120, 16)
      Me.rdoKmToMi.TabIndex = 3
      Me.rdoKmToMi.Text = "Kilometers -> Miles"
      '
      'btnConvert
      '
      Me.btnConvert.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
      Me.btnConvert.FlatStyle = System.Windows.Forms.FlatStyle.System
      Me.btnConvert.Location = New System.Drawing.Point(232, 280)
      Me.btnConvert.Name = "btnConvert"
      Me.btnConvert.Size = New System.Drawing.Size(72, 24)
      Me.btnConvert.TabIndex = 4
      Me.btnConvert.Text = "Con&vert"
      '
      'btnCancel
      '
      Me.btnCancel.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
      Me.btnCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
      Me.btnCancel.FlatStyle = System.Windows.Forms.FlatStyle.System
      Me.btnCancel.Location = New System.Drawing.Point(320, 280)
      Me.btnCancel.Name = "btnCancel"
      Me.btnCancel.Size = New System.Drawing.Size(72, 24)
      Me.btnCancel.TabIndex = 5
      Me.btnCancel.Text = "&Cancel"
      '
      'chkFuelVolume
      '
      Me.chkFuelVolume.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
      Me.chkFuelVolume.Location = New System.Drawing.Point(8, 216)
      Me.chkFuelVolume.Name = "chkFuelVolume"
      Me.chkFuelVolume.Size = New System.Drawing.Size(136, 16)
      Me.chkFuelVolume.TabIndex = 6
      Me.chkFuelVolume.Text = "Convert fuel volume"
      '
      'grpFuelVolume
      '
      Me.grpFuelVolume.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
      Me.grpFuelVolume.Controls.AddRange(New System.Windows.Forms.Control() {Me.rdoGalToLi, Me.rdoLiToGal})
      Me.grpFuelVolume.Enabled = False
      Me.grpFuelVolume.Location = New System.Drawing.Point(8, 232)
      Me.grpFuelVolume.Name = "grpFuelVolume"
      Me.grpFuelVolume.Size = New System.Drawing.Size(384, 40)
      Me.grpFuelVolume.TabIndex = 7
      Me.grpFuelVolume.TabStop = False
      '
      'rdoGalToLi
      '
      Me.rdoGalToLi.Checked = True
      Me.rdoGalToLi.Location = New System.Drawing.Point(16, 16)
      Me.rdoGalToLi.Name = "rdoGalToLi"
      Me.rdoGalToLi.Size = New System.Drawing.Size(136, 16)
      Me.rdoGalToLi.TabIndex = 1
      Me.rdoGalToLi.TabStop = True
      Me.rdoGalToLi.Text = "Gallons to Liters"
      '
      'rdoLiToGal
      '
      Me.rdoLiToGal.Location = New System.Drawing.Point(208, 16)
      Me.rdoLiToGal.Name = "rdoLiToGal"
      Me.rdoLiToGal.Size = New System.Drawing.Size(136, 16)
      Me.rdoLiToGal.TabIndex = 0
      Me.rdoLiToGal.Text = "Liters to Gallons"
      '
      'GroupBox1
      '
      Me.GroupBox1.Controls.AddRange(New System.Windows.Forms.Control() {Me.rdoMiToKm, Me.rdoKmToMi})
      Me.GroupBox1.Location = New System.Drawing.Point(8, 0)
      Me.GroupBox1.Name = "GroupBox1"
      Me.GroupBox1.Size = New System.Drawing.Size(384, 40)
      Me.GroupBox1.TabIndex = 8
      Me.GroupBox1.TabStop = False
      '
      'frmUnitConversion
      '
      Me.AcceptButton = Me.btnConvert
      Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
      Me.CancelButton = Me.btnCancel
      Me.ClientSize = New System.Drawing.Size(402, 312)
      Me.Controls.AddRange(New System.Windows.Forms.Control() {Me.GroupBox1, Me.grpFuelVolume, Me.chkFuelVolume, Me.btnCancel, Me.btnConvert, Me.grpMiToKm})
      Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
      Me.MaximizeBox = False
      Me.MinimizeBox = False
      Me.Name = "frmUnitConversion"
      Me.ShowInTaskbar = False
      Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
      Me.Text = "Unit Conversion"
      Me.grpMiToKm.ResumeLayout(False)
      Me.grpFuelVolume.ResumeLayout(False)
      Me.GroupBox1.ResumeLayout(False)
      Me.ResumeLayout(False)

   End Sub

End Class
