Partial Class frmEvent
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
    Friend WithEvents cboVehicle As System.Windows.Forms.ComboBox
    Friend WithEvents dtEventDate As System.Windows.Forms.DateTimePicker
    Friend WithEvents dtEndDate As System.Windows.Forms.DateTimePicker
    Friend WithEvents lblWeeks As System.Windows.Forms.Label
    Friend WithEvents rdoMonthly As System.Windows.Forms.RadioButton
    Friend WithEvents txtEventName As System.Windows.Forms.ComboBox
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents txtEventComments As System.Windows.Forms.TextBox
    Friend WithEvents chkEventReminder As System.Windows.Forms.CheckBox
    Friend WithEvents grpRecurrence As System.Windows.Forms.GroupBox
    Friend WithEvents lbl As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents btnOk As System.Windows.Forms.Button
    Friend WithEvents btnCancel As System.Windows.Forms.Button
    Friend WithEvents txtRemindMinutes As VehManager.NET.clsNumberOnlyText
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents imgLst As System.Windows.Forms.ImageList
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents txtRemindHours As VehManager.NET.clsNumberOnlyText
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents ErrorProvider1 As System.Windows.Forms.ErrorProvider
    Friend WithEvents HelpProvider1 As System.Windows.Forms.HelpProvider
    Friend WithEvents txtRemindDays As VehManager.NET.clsNumberOnlyText
    Friend WithEvents grpReminder As System.Windows.Forms.GroupBox
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents txtWeeks As VehManager.NET.clsNumberOnlyText
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents rdoWeekDays As System.Windows.Forms.RadioButton
    Friend WithEvents rdoOnce As System.Windows.Forms.RadioButton
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents rdoWeekly As System.Windows.Forms.RadioButton
    Friend WithEvents rdoDaily As System.Windows.Forms.RadioButton
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(frmEvent))
        Me.dtEventDate = New System.Windows.Forms.DateTimePicker()
        Me.cboVehicle = New System.Windows.Forms.ComboBox()
        Me.txtEventComments = New System.Windows.Forms.TextBox()
        Me.lbl = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.txtEventName = New System.Windows.Forms.ComboBox()
        Me.imgLst = New System.Windows.Forms.ImageList(Me.components)
        Me.btnOk = New System.Windows.Forms.Button()
        Me.btnCancel = New System.Windows.Forms.Button()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.ErrorProvider1 = New System.Windows.Forms.ErrorProvider()
        Me.HelpProvider1 = New System.Windows.Forms.HelpProvider()
        Me.grpReminder = New System.Windows.Forms.GroupBox()
        Me.txtRemindMinutes = New VehManager.NET.clsNumberOnlyText()
        Me.txtRemindHours = New VehManager.NET.clsNumberOnlyText()
        Me.txtRemindDays = New VehManager.NET.clsNumberOnlyText()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.chkEventReminder = New System.Windows.Forms.CheckBox()
        Me.grpRecurrence = New System.Windows.Forms.GroupBox()
        Me.txtWeeks = New VehManager.NET.clsNumberOnlyText()
        Me.rdoWeekDays = New System.Windows.Forms.RadioButton()
        Me.lblWeeks = New System.Windows.Forms.Label()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.dtEndDate = New System.Windows.Forms.DateTimePicker()
        Me.rdoMonthly = New System.Windows.Forms.RadioButton()
        Me.rdoWeekly = New System.Windows.Forms.RadioButton()
        Me.rdoDaily = New System.Windows.Forms.RadioButton()
        Me.rdoOnce = New System.Windows.Forms.RadioButton()
        Me.GroupBox1.SuspendLayout()
        Me.grpReminder.SuspendLayout()
        Me.grpRecurrence.SuspendLayout()
        Me.SuspendLayout()
        '
        'dtEventDate
        '
        Me.dtEventDate.CustomFormat = "MMM dd, yyyy h:mm tt"
        Me.dtEventDate.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtEventDate.Location = New System.Drawing.Point(8, 80)
        Me.dtEventDate.Name = "dtEventDate"
        Me.dtEventDate.Size = New System.Drawing.Size(152, 20)
        Me.dtEventDate.TabIndex = 1
        '
        'cboVehicle
        '
        Me.cboVehicle.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboVehicle.Location = New System.Drawing.Point(8, 128)
        Me.cboVehicle.Name = "cboVehicle"
        Me.cboVehicle.Size = New System.Drawing.Size(248, 21)
        Me.cboVehicle.TabIndex = 2
        '
        'txtEventComments
        '
        Me.txtEventComments.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtEventComments.Location = New System.Drawing.Point(8, 176)
        Me.txtEventComments.MaxLength = 64000
        Me.txtEventComments.Multiline = True
        Me.txtEventComments.Name = "txtEventComments"
        Me.txtEventComments.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtEventComments.Size = New System.Drawing.Size(256, 160)
        Me.txtEventComments.TabIndex = 4
        Me.txtEventComments.Text = ""
        '
        'lbl
        '
        Me.lbl.Location = New System.Drawing.Point(8, 16)
        Me.lbl.Name = "lbl"
        Me.lbl.Size = New System.Drawing.Size(80, 16)
        Me.lbl.TabIndex = 5
        Me.lbl.Text = "* Name:"
        '
        'Label1
        '
        Me.Label1.Location = New System.Drawing.Point(8, 64)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(80, 16)
        Me.Label1.TabIndex = 6
        Me.Label1.Text = "* Date:"
        '
        'Label2
        '
        Me.Label2.Location = New System.Drawing.Point(8, 112)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(80, 16)
        Me.Label2.TabIndex = 7
        Me.Label2.Text = "* Vehicle:"
        '
        'Label4
        '
        Me.Label4.Anchor = System.Windows.Forms.AnchorStyles.Bottom
        Me.Label4.Location = New System.Drawing.Point(8, 160)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(80, 16)
        Me.Label4.TabIndex = 9
        Me.Label4.Text = "Comments:"
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.AddRange(New System.Windows.Forms.Control() {Me.txtEventName, Me.cboVehicle, Me.lbl, Me.Label2, Me.txtEventComments, Me.dtEventDate, Me.Label1, Me.Label4})
        Me.GroupBox1.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.GroupBox1.Location = New System.Drawing.Point(8, 0)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(272, 344)
        Me.GroupBox1.TabIndex = 10
        Me.GroupBox1.TabStop = False
        '
        'txtEventName
        '
        Me.txtEventName.Location = New System.Drawing.Point(8, 32)
        Me.txtEventName.MaxLength = 50
        Me.txtEventName.Name = "txtEventName"
        Me.txtEventName.Size = New System.Drawing.Size(248, 21)
        Me.txtEventName.TabIndex = 10
        '
        'imgLst
        '
        Me.imgLst.ColorDepth = System.Windows.Forms.ColorDepth.Depth8Bit
        Me.imgLst.ImageSize = New System.Drawing.Size(16, 16)
        Me.imgLst.ImageStream = CType(resources.GetObject("imgLst.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.imgLst.TransparentColor = System.Drawing.Color.Transparent
        '
        'btnOk
        '
        Me.btnOk.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnOk.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnOk.Location = New System.Drawing.Point(304, 320)
        Me.btnOk.Name = "btnOk"
        Me.btnOk.TabIndex = 11
        Me.btnOk.Text = "&Ok"
        '
        'btnCancel
        '
        Me.btnCancel.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnCancel.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnCancel.Location = New System.Drawing.Point(392, 320)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.TabIndex = 12
        Me.btnCancel.Text = "&Cancel"
        '
        'Label5
        '
        Me.Label5.Location = New System.Drawing.Point(8, 160)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(56, 16)
        Me.Label5.TabIndex = 7
        Me.Label5.Text = "End Date:"
        '
        'Label8
        '
        Me.Label8.Location = New System.Drawing.Point(120, 48)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(48, 16)
        Me.Label8.TabIndex = 6
        Me.Label8.Text = "Minutes"
        '
        'Label7
        '
        Me.Label7.Location = New System.Drawing.Point(64, 48)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(40, 16)
        Me.Label7.TabIndex = 5
        Me.Label7.Text = "Hours"
        '
        'Label6
        '
        Me.Label6.Location = New System.Drawing.Point(8, 48)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(40, 16)
        Me.Label6.TabIndex = 4
        Me.Label6.Text = "Days"
        '
        'ErrorProvider1
        '
        Me.ErrorProvider1.DataMember = Nothing
        '
        'HelpProvider1
        '
        Me.HelpProvider1.HelpNamespace = "VehManager.chm"
        '
        'grpReminder
        '
        Me.grpReminder.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.grpReminder.Controls.AddRange(New System.Windows.Forms.Control() {Me.txtRemindMinutes, Me.txtRemindHours, Me.txtRemindDays, Me.Label9, Me.Label10, Me.Label11, Me.chkEventReminder})
        Me.grpReminder.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.grpReminder.Location = New System.Drawing.Point(288, 216)
        Me.grpReminder.Name = "grpReminder"
        Me.grpReminder.Size = New System.Drawing.Size(176, 96)
        Me.grpReminder.TabIndex = 15
        Me.grpReminder.TabStop = False
        Me.grpReminder.Text = "Reminder"
        '
        'txtRemindMinutes
        '
        Me.txtRemindMinutes.Location = New System.Drawing.Point(120, 64)
        Me.txtRemindMinutes.MaxLength = 2
        Me.txtRemindMinutes.Name = "txtRemindMinutes"
        Me.txtRemindMinutes.Size = New System.Drawing.Size(48, 20)
        Me.txtRemindMinutes.TabIndex = 14
        Me.txtRemindMinutes.Text = ""
        '
        'txtRemindHours
        '
        Me.txtRemindHours.Location = New System.Drawing.Point(64, 64)
        Me.txtRemindHours.MaxLength = 2
        Me.txtRemindHours.Name = "txtRemindHours"
        Me.txtRemindHours.Size = New System.Drawing.Size(40, 20)
        Me.txtRemindHours.TabIndex = 13
        Me.txtRemindHours.Text = ""
        '
        'txtRemindDays
        '
        Me.txtRemindDays.Location = New System.Drawing.Point(8, 64)
        Me.txtRemindDays.MaxLength = 2
        Me.txtRemindDays.Name = "txtRemindDays"
        Me.txtRemindDays.Size = New System.Drawing.Size(40, 20)
        Me.txtRemindDays.TabIndex = 12
        Me.txtRemindDays.Text = ""
        '
        'Label9
        '
        Me.Label9.Location = New System.Drawing.Point(120, 48)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(48, 16)
        Me.Label9.TabIndex = 6
        Me.Label9.Text = "Minutes"
        '
        'Label10
        '
        Me.Label10.Location = New System.Drawing.Point(64, 48)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(40, 16)
        Me.Label10.TabIndex = 5
        Me.Label10.Text = "Hours"
        '
        'Label11
        '
        Me.Label11.Location = New System.Drawing.Point(8, 48)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(40, 16)
        Me.Label11.TabIndex = 4
        Me.Label11.Text = "Days"
        '
        'chkEventReminder
        '
        Me.chkEventReminder.Location = New System.Drawing.Point(8, 24)
        Me.chkEventReminder.Name = "chkEventReminder"
        Me.chkEventReminder.Size = New System.Drawing.Size(112, 16)
        Me.chkEventReminder.TabIndex = 0
        Me.chkEventReminder.Text = "Show Reminder"
        '
        'grpRecurrence
        '
        Me.grpRecurrence.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.grpRecurrence.Controls.AddRange(New System.Windows.Forms.Control() {Me.txtWeeks, Me.rdoWeekDays, Me.lblWeeks, Me.Label12, Me.dtEndDate, Me.rdoMonthly, Me.rdoWeekly, Me.rdoDaily, Me.rdoOnce})
        Me.grpRecurrence.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.grpRecurrence.Location = New System.Drawing.Point(288, 0)
        Me.grpRecurrence.Name = "grpRecurrence"
        Me.grpRecurrence.Size = New System.Drawing.Size(176, 208)
        Me.grpRecurrence.TabIndex = 14
        Me.grpRecurrence.TabStop = False
        Me.grpRecurrence.Text = "Recurrence"
        '
        'txtWeeks
        '
        Me.txtWeeks.Enabled = False
        Me.txtWeeks.Location = New System.Drawing.Point(56, 120)
        Me.txtWeeks.MaxLength = 2
        Me.txtWeeks.Name = "txtWeeks"
        Me.txtWeeks.Size = New System.Drawing.Size(24, 20)
        Me.txtWeeks.TabIndex = 11
        Me.txtWeeks.Text = ""
        '
        'rdoWeekDays
        '
        Me.rdoWeekDays.Location = New System.Drawing.Point(8, 72)
        Me.rdoWeekDays.Name = "rdoWeekDays"
        Me.rdoWeekDays.Size = New System.Drawing.Size(80, 16)
        Me.rdoWeekDays.TabIndex = 10
        Me.rdoWeekDays.Text = "Weekdays"
        '
        'lblWeeks
        '
        Me.lblWeeks.Location = New System.Drawing.Point(82, 120)
        Me.lblWeeks.Name = "lblWeeks"
        Me.lblWeeks.Size = New System.Drawing.Size(70, 32)
        Me.lblWeeks.TabIndex = 8
        Me.lblWeeks.Text = "week(s) on Wednesday"
        '
        'Label12
        '
        Me.Label12.Location = New System.Drawing.Point(8, 160)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(56, 16)
        Me.Label12.TabIndex = 7
        Me.Label12.Text = "End Date:"
        '
        'dtEndDate
        '
        Me.dtEndDate.CustomFormat = "MMM dd, yyyy"
        Me.dtEndDate.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtEndDate.Location = New System.Drawing.Point(8, 176)
        Me.dtEndDate.Name = "dtEndDate"
        Me.dtEndDate.Size = New System.Drawing.Size(96, 20)
        Me.dtEndDate.TabIndex = 4
        '
        'rdoMonthly
        '
        Me.rdoMonthly.Location = New System.Drawing.Point(8, 96)
        Me.rdoMonthly.Name = "rdoMonthly"
        Me.rdoMonthly.Size = New System.Drawing.Size(152, 16)
        Me.rdoMonthly.TabIndex = 3
        Me.rdoMonthly.Text = "Monthly on the (15th)"
        '
        'rdoWeekly
        '
        Me.rdoWeekly.Location = New System.Drawing.Point(8, 120)
        Me.rdoWeekly.Name = "rdoWeekly"
        Me.rdoWeekly.Size = New System.Drawing.Size(52, 16)
        Me.rdoWeekly.TabIndex = 2
        Me.rdoWeekly.Text = "Every"
        '
        'rdoDaily
        '
        Me.rdoDaily.Location = New System.Drawing.Point(8, 48)
        Me.rdoDaily.Name = "rdoDaily"
        Me.rdoDaily.Size = New System.Drawing.Size(48, 16)
        Me.rdoDaily.TabIndex = 1
        Me.rdoDaily.Text = "Daily"
        '
        'rdoOnce
        '
        Me.rdoOnce.Checked = True
        Me.rdoOnce.Location = New System.Drawing.Point(8, 24)
        Me.rdoOnce.Name = "rdoOnce"
        Me.rdoOnce.Size = New System.Drawing.Size(88, 16)
        Me.rdoOnce.TabIndex = 0
        Me.rdoOnce.TabStop = True
        Me.rdoOnce.Text = "Once"
        '
        'frmEvent
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.ClientSize = New System.Drawing.Size(474, 352)
        Me.Controls.AddRange(New System.Windows.Forms.Control() {Me.grpReminder, Me.grpRecurrence, Me.btnCancel, Me.btnOk, Me.GroupBox1})
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.HelpProvider1.SetHelpKeyword(Me, "Appointments.htm")
        Me.HelpProvider1.SetHelpNavigator(Me, System.Windows.Forms.HelpNavigator.Topic)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmEvent"
        Me.HelpProvider1.SetShowHelp(Me, True)
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Appointment"
        Me.GroupBox1.ResumeLayout(False)
        Me.grpReminder.ResumeLayout(False)
        Me.grpRecurrence.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
End Class
