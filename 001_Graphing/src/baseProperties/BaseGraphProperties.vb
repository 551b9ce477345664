' Settings shared by the bar, pie and time-line charts: size, key display, background colour and
' title.
Option Strict On
Imports System.Drawing

Namespace baseProperties
	Public MustInherit Class BaseGraphProperties
        ''' <summary>
        ''' Derived chart settings declare their own Width and Height, which hide these two fields.
        ''' </summary>
        Public Width As Single = 200
        Public Height As Single = 200
        Public DisplayKey As Boolean = False
        Public bgColor As Color = Color.White

        Public Title As String = ""
        Public TitleColor As Color = Color.Black
        Public TitleFontName As String = "Ariel"
        Public TitleFontSize As Integer = 10
        Public TitleFontStyle As FontStyle = FontStyle.Regular
	End Class
End Namespace
