''' <summary>
''' TextBox that discards typed characters other than digits, control characters and the period or
''' comma in sAllowedKeys, so decimals with either separator can be entered. Only keystrokes are
''' checked, so pasted text is not filtered.
''' </summary>
Public Class clsNumberBox
    Inherits System.Windows.Forms.TextBox

    Private sAllowedKeys As String = ".,"

    Public Sub New()

        MyBase.New()

    End Sub

    Private Sub HandleKeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Me.KeyPress
        If Not Char.IsDigit(e.KeyChar) And Not Char.IsControl(e.KeyChar) Then
            ' InStr is one-based and returns 0 when the character is absent.
            If InStr(sAllowedKeys, e.KeyChar) <= 0 Then
                e.Handled = True
            End If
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
