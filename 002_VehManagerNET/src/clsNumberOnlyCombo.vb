''' <summary>
''' ComboBox that discards typed characters other than digits and control characters such as
''' backspace and Ctrl+A, C, V or X. No separator or sign is allowed, so only whole non-negative
''' numbers can be typed, though pasted text is not checked.
''' </summary>
Public Class clsNumberOnlyCombo
    Inherits System.Windows.Forms.ComboBox

    Public Sub New()

        MyBase.New()

    End Sub

    Private Sub HandleKeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Me.KeyPress
        If Not Char.IsDigit(e.KeyChar) And Not Char.IsControl(e.KeyChar) Then
            e.Handled = True
        End If
        If AscW(e.KeyChar.ToString) = 8 Then
            e.Handled = False
        End If
        If AscW(e.KeyChar.ToString) = 1 Then
            e.Handled = False ' ctrl a
        End If
        If AscW(e.KeyChar.ToString) = 3 Then
            e.Handled = False ' ctrl c
        End If
        If AscW(e.KeyChar.ToString) = 22 Then
            e.Handled = False ' ctrl v
        End If
        If AscW(e.KeyChar.ToString) = 24 Then
            e.Handled = False ' ctrl x
        End If
    End Sub

End Class
