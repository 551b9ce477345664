' Fields common to every chart entry: a numeric value held as text, a key label and a font style.
Option Strict On
Imports System.Drawing

Namespace baseProperties

    Public MustInherit Class BaseChunk
        Public Value As String = "0"
        Public KeyName As String = ""
        Public FontStyle As FontStyle = FontStyle.Regular
    End Class

End Namespace
