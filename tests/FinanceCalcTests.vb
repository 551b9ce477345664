''' <summary>
''' These tests drive frmFinanceCalc through Calculate, which fills the price, down payment, rate
''' and term and then runs the Calculate handler with its boxes answered. With 20000 and 2000 down,
''' 18000 is financed at 0.5% a month for 60 months, giving 347.99 a month. That payment times 60 is
''' 20879.40, and adding the 2000 down makes the 22,879.40 total, which is 2,879.40 over the price.
''' At 0% the payment is 18000 / 60 = 300.00. Bad input must raise exactly one box, clear the
''' earlier payment and set an error only on the failing fields.
''' </summary>
Public Class FinanceCalcTests
    Private Sub Calculate(ByVal f As VehManager.NET.frmFinanceCalc, ByVal ParamArray pValues() As String)
        Ctl(f, "txtPrice").Text = pValues(0) : Ctl(f, "txtDown").Text = pValues(1)
        Ctl(f, "txtRate").Text = pValues(2) : Ctl(f, "txtTerm").Text = pValues(3)
        Answering(Sub() Run(f, "btnCalculate_Click", Nothing, EventArgs.Empty))
    End Sub

    <Fact>
    Public Sub PaymentAndTotalsFromPriceDownRateAndTerm()
        Dim f As New VehManager.NET.frmFinanceCalc
        Calculate(f, "20000", "2000", "6", "60")
        Assert.Equal("347.99", Ctl(f, "txtPayment").Text)
        Assert.Equal("22,879.40", Ctl(f, "txtTotal").Text)
        Assert.Equal("2,879.40", Ctl(f, "txtInterest").Text)
        Calculate(f, "20000", "2000", "0", "60")
        Assert.Equal("300.00", Ctl(f, "txtPayment").Text)
        Assert.Equal("0.00", Ctl(f, "txtInterest").Text)
    End Sub

    <Fact>
    Public Sub EmptyOrNonNumericFieldIsFlaggedAndNothingComputed()
        Dim f As New VehManager.NET.frmFinanceCalc
        Calculate(f, "20000", "2000", "6", "60")
        Calculate(f, "20000", "", "6", "6o")
        Assert.Equal(1, Seen.Count)
        Assert.Equal("", Ctl(f, "txtPayment").Text)
        Assert.Equal("Down payment is required.", Ctl(f, "errProv").GetError(Ctl(f, "txtDown")))
        Assert.Equal("Term must be a valid number.", Ctl(f, "errProv").GetError(Ctl(f, "txtTerm")))
        Assert.Equal("", Ctl(f, "errProv").GetError(Ctl(f, "txtPrice")))
    End Sub
End Class
