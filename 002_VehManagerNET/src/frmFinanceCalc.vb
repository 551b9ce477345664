''' <summary>
''' Loan payment for buying a vehicle: the price less the down payment, borrowed at the annual
''' rate for the term in months, gives the monthly payment (Pmt), the total paid with the down
''' payment and the interest. Nothing is stored.
''' </summary>
Public Class frmFinanceCalc

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

    End Sub

    Private Sub btnCalculate_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCalculate.Click
        Dim s As String
        Dim dPayment As Double

        s = CheckValue(txtPrice, "Price") & CheckValue(txtDown, "Down payment") & CheckValue(txtRate, "Interest rate") & CheckValue(txtTerm, "Term")
        If s = "" AndAlso CDbl(txtTerm.Text) < 1 Then
            s = "Term must be at least one month."
            errProv.SetError(txtTerm, s)
        End If
        If s <> "" Then
            MsgBox(s, MsgBoxStyle.Exclamation)
            txtPayment.Text = "" : txtTotal.Text = "" : txtInterest.Text = ""
            Exit Sub
        End If

        dPayment = Math.Round(Pmt(CDbl(txtRate.Text) / 1200, CDbl(txtTerm.Text), -(CDbl(txtPrice.Text) - CDbl(txtDown.Text))), 2)
        txtPayment.Text = FormatNumber(dPayment, 2)
        txtTotal.Text = FormatNumber(dPayment * CDbl(txtTerm.Text) + CDbl(txtDown.Text), 2)
        txtInterest.Text = FormatNumber(dPayment * CDbl(txtTerm.Text) + CDbl(txtDown.Text) - CDbl(txtPrice.Text), 2)

    End Sub

    ' Flags a box that is empty or not a number and returns its message line, or "".
    Private Function CheckValue(ByVal pBox As TextBox, ByVal pName As String) As String
        If pBox.Text = "" Then
            errProv.SetError(pBox, pName & " is required.")
        ElseIf Not IsNumeric(pBox.Text) Then
            errProv.SetError(pBox, pName & " must be a valid number.")
        Else
            errProv.SetError(pBox, "")
            Return ""
        End If
        Return errProv.GetError(pBox) & vbNewLine
    End Function

End Class
