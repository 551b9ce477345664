Partial Class frmFinanceCalc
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
    Friend WithEvents txtPrice As VehManager.NET.clsCurrencyBox
    Friend WithEvents txtDown As VehManager.NET.clsCurrencyBox
    Friend WithEvents txtRate As VehManager.NET.clsNumberBox
    Friend WithEvents txtTerm As VehManager.NET.clsNumberBox
    Friend WithEvents txtPayment As System.Windows.Forms.TextBox
    Friend WithEvents txtTotal As System.Windows.Forms.TextBox
    Friend WithEvents txtInterest As System.Windows.Forms.TextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents btnCalculate As System.Windows.Forms.Button
    Friend WithEvents btnClose As System.Windows.Forms.Button
    Friend WithEvents errProv As System.Windows.Forms.ErrorProvider
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.txtPrice = New VehManager.NET.clsCurrencyBox()
        Me.txtDown = New VehManager.NET.clsCurrencyBox()
        Me.txtRate = New VehManager.NET.clsNumberBox()
        Me.txtTerm = New VehManager.NET.clsNumberBox()
        Me.txtPayment = New System.Windows.Forms.TextBox()
        Me.txtTotal = New System.Windows.Forms.TextBox()
        Me.txtInterest = New System.Windows.Forms.TextBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.btnCalculate = New System.Windows.Forms.Button()
        Me.btnClose = New System.Windows.Forms.Button()
        Me.errProv = New System.Windows.Forms.ErrorProvider()
        Me.SuspendLayout()
        '
        'txtPrice
        '
        Me.txtPrice.Location = New System.Drawing.Point(160, 8)
        Me.txtPrice.Name = "txtPrice"
        Me.txtPrice.Size = New System.Drawing.Size(96, 20)
        Me.txtPrice.TabIndex = 0
        Me.txtPrice.Text = ""
        '
        'txtDown
        '
        Me.txtDown.Location = New System.Drawing.Point(160, 32)
        Me.txtDown.Name = "txtDown"
        Me.txtDown.Size = New System.Drawing.Size(96, 20)
        Me.txtDown.TabIndex = 1
        Me.txtDown.Text = ""
        '
        'txtRate
        '
        Me.txtRate.Location = New System.Drawing.Point(160, 56)
        Me.txtRate.Name = "txtRate"
        Me.txtRate.Size = New System.Drawing.Size(96, 20)
        Me.txtRate.TabIndex = 2
        Me.txtRate.Text = ""
        '
        'txtTerm
        '
        Me.txtTerm.Location = New System.Drawing.Point(160, 80)
        Me.txtTerm.Name = "txtTerm"
        Me.txtTerm.Size = New System.Drawing.Size(96, 20)
        Me.txtTerm.TabIndex = 3
        Me.txtTerm.Text = ""
        '
        'txtPayment
        '
        Me.txtPayment.Location = New System.Drawing.Point(160, 120)
        Me.txtPayment.Name = "txtPayment"
        Me.txtPayment.ReadOnly = True
        Me.txtPayment.Size = New System.Drawing.Size(96, 20)
        Me.txtPayment.TabIndex = 6
        Me.txtPayment.TabStop = False
        Me.txtPayment.Text = ""
        '
        'txtTotal
        '
        Me.txtTotal.Location = New System.Drawing.Point(160, 144)
        Me.txtTotal.Name = "txtTotal"
        Me.txtTotal.ReadOnly = True
        Me.txtTotal.Size = New System.Drawing.Size(96, 20)
        Me.txtTotal.TabIndex = 7
        Me.txtTotal.TabStop = False
        Me.txtTotal.Text = ""
        '
        'txtInterest
        '
        Me.txtInterest.Location = New System.Drawing.Point(160, 168)
        Me.txtInterest.Name = "txtInterest"
        Me.txtInterest.ReadOnly = True
        Me.txtInterest.Size = New System.Drawing.Size(96, 20)
        Me.txtInterest.TabIndex = 8
        Me.txtInterest.TabStop = False
        Me.txtInterest.Text = ""
        '
        'Label1
        '
        Me.Label1.Location = New System.Drawing.Point(8, 11)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(144, 16)
        Me.Label1.TabIndex = 9
        Me.Label1.Text = "&Price"
        '
        'Label2
        '
        Me.Label2.Location = New System.Drawing.Point(8, 35)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(144, 16)
        Me.Label2.TabIndex = 10
        Me.Label2.Text = "&Down payment"
        '
        'Label3
        '
        Me.Label3.Location = New System.Drawing.Point(8, 59)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(144, 16)
        Me.Label3.TabIndex = 11
        Me.Label3.Text = "Annual &interest rate (%)"
        '
        'Label4
        '
        Me.Label4.Location = New System.Drawing.Point(8, 83)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(144, 16)
        Me.Label4.TabIndex = 12
        Me.Label4.Text = "&Term (months)"
        '
        'Label5
        '
        Me.Label5.Location = New System.Drawing.Point(8, 123)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(144, 16)
        Me.Label5.TabIndex = 13
        Me.Label5.Text = "Monthly payment"
        '
        'Label6
        '
        Me.Label6.Location = New System.Drawing.Point(8, 147)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(144, 16)
        Me.Label6.TabIndex = 14
        Me.Label6.Text = "Total paid"
        '
        'Label7
        '
        Me.Label7.Location = New System.Drawing.Point(8, 171)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(144, 16)
        Me.Label7.TabIndex = 15
        Me.Label7.Text = "Total interest"
        '
        'btnCalculate
        '
        Me.btnCalculate.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnCalculate.Location = New System.Drawing.Point(112, 200)
        Me.btnCalculate.Name = "btnCalculate"
        Me.btnCalculate.Size = New System.Drawing.Size(64, 24)
        Me.btnCalculate.TabIndex = 4
        Me.btnCalculate.Text = "C&alculate"
        '
        'btnClose
        '
        Me.btnClose.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnClose.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnClose.Location = New System.Drawing.Point(192, 200)
        Me.btnClose.Name = "btnClose"
        Me.btnClose.Size = New System.Drawing.Size(64, 24)
        Me.btnClose.TabIndex = 5
        Me.btnClose.Text = "&Close"
        '
        'errProv
        '
        Me.errProv.ContainerControl = Me
        '
        'frmFinanceCalc
        '
        Me.AcceptButton = Me.btnCalculate
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.CancelButton = Me.btnClose
        Me.ClientSize = New System.Drawing.Size(272, 232)
        Me.Controls.AddRange(New System.Windows.Forms.Control() {Me.txtPrice, Me.txtDown, Me.txtRate, Me.txtTerm, Me.txtPayment, Me.txtTotal, Me.txtInterest, Me.btnCalculate, Me.btnClose, Me.Label1, Me.Label2, Me.Label3, Me.Label4, Me.Label5, Me.Label6, Me.Label7})
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmFinanceCalc"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Finance Calculator"
        Me.ResumeLayout(False)

    End Sub

End Class
