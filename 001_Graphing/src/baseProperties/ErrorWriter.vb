' Writes an error message in red Courier New text on a white 400 by 100 bitmap. When drawing
' throws, the pie collection's Draw returns this image in place of a chart.
Option Strict On
Imports System.Drawing
Imports System.Drawing.Imaging
Imports System.Drawing.Drawing2D
Imports System.Math

Namespace baseProperties
	Friend Class ErrorWriter
        Public Function WriteErrorToBitmap(ByVal ErrorMsg As String) As System.Drawing.Bitmap
            Dim bMap As New Bitmap(400, 100, Imaging.PixelFormat.Format32bppPArgb)
            Dim bGrfx As Graphics = Graphics.FromImage(bMap)
            Dim bBrush As New SolidBrush(Color.Red)

            bGrfx.Clear(Color.White)
            Dim eFont As New Font("courier New", 12, FontStyle.Regular)
            ' Drawing at a point rather than in a rectangle means the text doesn't wrap, so
            ' anything beyond the bitmap's edges is cut off.
            bGrfx.DrawString(ErrorMsg, eFont, bBrush, 0, 0)
            eFont.Dispose()

            bGrfx.Dispose()
            bBrush.Dispose()

            Return bMap
        End Function
	End Class
End Namespace
