''' <summary>
''' TextBox that lets through only digits, control characters and the characters in sAllowedKeys,
''' then formats the text as currency when focus leaves.
''' </summary>
Public Class clsCurrencyBox
Inherits TextBox

    ''' <summary>
    ''' Extra characters accepted besides digits; checked with InStr, so any character in this
    ''' string passes.
    ''' </summary>
    Private sAllowedKeys As String

    Public Sub New()
        ' Set allowed keys.
        sAllowedKeys = ".,"

        ' connect the events
        AddHandler Me.KeyPress, AddressOf HandleKeyPress
    End Sub

    ' This sub is called on every keypress and only passes the
    ' character if permitted.
    Private Sub HandleKeyPress(ByVal sender As System.Object,
            ByVal e As KeyPressEventArgs)
        ' If the KeyChar corresponds to a digit, a control 
        ' character or one of the allowed keys, then let it be 
        ' processed (don't set e.Hanlded to True).
        If Not Char.IsDigit(e.KeyChar) And
                Not Char.IsControl(e.KeyChar) AndAlso
                InStr(sAllowedKeys, e.KeyChar) <= 0 Then
            ' Kill the key (don't let the system see it).
            e.Handled = True
        End If

        ' Handle backspace
        If AscW(e.KeyChar.ToString) = 8 Then e.Handled = False
        'ctrl+a
        If AscW(e.KeyChar.ToString) = 1 Then e.Handled = False
        'ctrl+c
        If AscW(e.KeyChar.ToString) = 3 Then e.Handled = False
        'ctrl+v
        If AscW(e.KeyChar.ToString) = 22 Then e.Handled = False
        'ctrl+x
        If AscW(e.KeyChar.ToString) = 24 Then e.Handled = False
    End Sub 'HandleKeyPress

    Private Sub Me_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles MyBase.Validating
        If bClosingApp = True Then Exit Sub
        ' IsNumeric guards FormatCurrency, which raises on text that is not a number; empty or
        ' non-numeric text, including pasted text, is left as it stands.
        If Me.Text <> "" And IsNumeric(Me.Text) = True Then
            ' Formats under the current regional settings, e.g. 1234.5 becomes $1,234.50 where the
            ' currency is dollars.
            Me.Text = FormatCurrency(Me.Text)
        End If
    End Sub

End Class
