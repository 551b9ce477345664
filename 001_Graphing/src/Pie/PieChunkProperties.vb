Option Strict On
Imports System.Drawing
Imports System.Drawing.Drawing2D
Imports System.Math

Namespace Pie
    ''' <summary>
    ''' Pie settings. Width and Height here hide the base fields, so a new pie is 100 by 100.
    ''' </summary>
    Public Class ChartBaseProperties
        Inherits baseProperties.BaseGraphProperties
#Region "Properties"
        Public Width As Single = 100
        Public Height As Single = 100
        Public BoxAroundPie As Boolean = False
        Public BoxAroundKey As Boolean = False
        Public OutlinePie As Boolean = True
        Public OutlinePiePieces As Boolean = True

        Public KeyLocation As baseProperties.Location = baseProperties.Location.Right

        Public KeyFontSize As Integer = 8
        Public KeyFontName As String = "Ariel"

        Public shadow As Boolean = False
#End Region
    End Class

	Public Class PieChunkProperties
        Inherits baseProperties.BaseChunk
#Region "Properties"
        Public Color As Color = color.Black
        Public Percent As Integer = 0
#End Region

        'these variables are only used internally.
        Private parentClass As PieChunkCollection

        ''' <summary>
        ''' CallingClass must be a PieChunkCollection or Nothing, or the CType cast throws. Add
        ''' needs a parent.
        ''' </summary>
        Public Sub New(Optional ByVal CallingClass As Object = Nothing)
            parentClass = CType(CallingClass, PieChunkCollection)
        End Sub

        Public Sub Add()
            parentClass.Add()
        End Sub

	End Class

	Public Class PieChunkCollection

        Private localBase As New ChartBaseProperties
        'variables for array of charts. 
        Private pcArray() As PieChunkProperties
        Private lCount As Integer = 0
        ''' <summary>
        ''' Pending piece. Callers fill its fields and call its Add, which stores it and replaces it
        ''' with a fresh one.
        ''' </summary>
        Public PiePiece As New PieChunkProperties(Me)

        Public Property ChartBaseProperties() As ChartBaseProperties
            Get
                Return localBase
            End Get
            Set(ByVal Value As ChartBaseProperties)
                localBase = Value
            End Set
        End Property

        Public ReadOnly Property PieChunkArray() As PieChunkProperties()
            Get
                If Not pcArray Is Nothing AndAlso pcArray.Length > 0 Then
                    Return pcArray
                End If
                Return Nothing
            End Get
        End Property

        Public ReadOnly Property Count() As Integer
            Get
                Return lCount
            End Get
        End Property

        ''' <summary>
        ''' Stores the pending piece by reference. A new one is then created so later edits do not
        ''' reach the stored piece.
        ''' </summary>
        Friend Function Add() As Integer
            Add(PiePiece)
            PiePiece = New PieChunkProperties(Me)
        End Function

        ''' <summary>
        ''' Each call grows the array by one with ReDim Preserve. Count and the return value are
        ''' the number of pieces, for example 3 after three adds.
        ''' </summary>
        Friend Function Add(ByVal pieChunk As PieChunkProperties) As Integer
            Dim i As Integer
            If pcArray Is Nothing Then
                i = 0
            Else
                i = pcArray.Length
            End If

            ReDim Preserve pcArray(i)

            pcArray(i) = pieChunk

            lCount = i + 1

            Return pcArray.Length
        End Function

        Public Sub Dispose()
            pcArray = Nothing
            localBase = Nothing
            lCount = 0
        End Sub

        ''' <summary>
        ''' Any drawing exception is turned into the 400 by 100 error bitmap instead of being thrown
        ''' to the caller.
        ''' </summary>
        Public Function Draw() As Image
            Dim newChart As New BuildChart
            Try
                Return newChart.Draw(localBase, pcArray)
            Catch ex As Exception
                Dim eWriter As New baseProperties.ErrorWriter
                Return eWriter.WriteErrorToBitmap("Error writing graphic." & ex.ToString)
            End Try
        End Function

        ''' <summary>
        ''' On success the chart reaches the caller through retStream as JPEG. On failure the error
        ''' bitmap is returned instead.
        ''' </summary>
        Public Function Draw(ByVal retStream As IO.Stream) As Image
            Dim newChart As New BuildChart
            Try
                Return CType(newChart.Draw(localBase, pcArray, retStream), Image)
            Catch Ex As Exception
                Dim eWriter As New baseProperties.ErrorWriter
                Return eWriter.WriteErrorToBitmap("Error writing graphic." & Ex.ToString)
            End Try
		End Function

	End Class

    ''' <summary>
    ''' Renders one pie with optional title, shadow, outlines, box and key into a 24-bit RGB bitmap.
    ''' </summary>
    Public Class BuildChart
        Public Function Draw(ByVal PieChart As ChartBaseProperties, ByVal PiePieces() As PieChunkProperties) As Image
            Dim bMap As Bitmap
            Dim oFont As Font
            Dim pGrfx As Graphics
            Dim pBrush As SolidBrush
            Dim pPen As Pen
            Dim pt As Integer
            Dim iStart, iSweep As Single
            Dim KeyLength As Integer

            Dim xPadding As Single = 1
            Dim yPadding As Single = 1

            'Determine the size of the bit map based on whether we are drawing the key.
            If PieChart.DisplayKey Then
                If PieChart.KeyLocation = baseProperties.Location.Right Then
                    bMap = New Bitmap(CInt(PieChart.Width + 300), CInt(PieChart.Height + 50), Imaging.PixelFormat.Format24bppRgb)
                ElseIf PieChart.KeyLocation = baseProperties.Location.bottom Then
                    bMap = New Bitmap(CInt(PieChart.Width + 195), CInt(PieChart.Height + 50 + (PiePieces.Length * (PieChart.KeyFontSize + 15))), Imaging.PixelFormat.Format24bppRgb)
                End If
            Else
                bMap = New Bitmap(CInt(PieChart.Width + 25), CInt(PieChart.Height + 100), Imaging.PixelFormat.Format24bppRgb)
            End If

            pGrfx = Graphics.FromImage(bMap)
            ' GDI+ angles run clockwise from three o'clock, so -90 starts the first slice at
            ' twelve o'clock.
            iStart = -90

            iSweep = 0
            pBrush = New SolidBrush(PieChart.TitleColor)
            pPen = New Pen(Color.Black, 2)

            ' The pie sits 6 in and 26 down, below the 25-pixel title band. The shadow is drawn 2
            ' right and 3 up from it.
            Dim ChartRekt As New Rectangle(CInt(xPadding + 5), CInt(yPadding + 25), CInt(PieChart.Width), CInt(PieChart.Height))
            Dim ChartShadowRekt As New RectangleF(xPadding + 7, yPadding + 22, PieChart.Width, PieChart.Height)

            pt = 25
            KeyLength = 0

            pGrfx.SmoothingMode = SmoothingMode.HighQuality
            pGrfx.Clear(PieChart.bgColor)

            ' String comparison: true for any non-empty title. A Nothing title compares as empty.
            If PieChart.Title > "" Then
                'the boxRekt is really only here to make sure that the title is centered in the graphic as a whole.
                Dim boxRekt As RectangleF = New RectangleF(0, 0, PieChart.Width + 12, 25)
                Dim TitleFormat As New StringFormat
                Dim oFont2 As New Font(PieChart.TitleFontName, PieChart.TitleFontSize, PieChart.TitleFontStyle)
                pBrush.Color = PieChart.TitleColor
                TitleFormat.Alignment = StringAlignment.Center
                TitleFormat.LineAlignment = StringAlignment.Center
                pGrfx.DrawString(PieChart.Title, oFont2, pBrush, boxRekt, TitleFormat)
                boxRekt = New RectangleF
                TitleFormat.Dispose()
                oFont2.Dispose()
            End If

            ' The shadow is filled before the slices so they paint over it.
            If PieChart.shadow Then
                pBrush.Color = Color.LightGray
                pGrfx.FillEllipse(pBrush, ChartShadowRekt)
            End If

            ' The whole rim is outlined only when slices are not, because slice outlines already
            ' trace it.
            If PieChart.OutlinePie And Not PieChart.OutlinePiePieces Then
                pGrfx.DrawEllipse(pPen, ChartRekt)
            End If

            If PieChart.BoxAroundPie Then
                Dim boxRekt As New Rectangle(0, 20, CInt(PieChart.Width + 12), CInt(PieChart.Height + 12))
                pPen.Width = 1
                pGrfx.DrawRectangle(pPen, boxRekt)
                boxRekt = New Rectangle
            End If

            Dim boxKeyRekt, boxRekt2 As Rectangle

            'For each Pie piece that was passed in, draw the chart and
            'if the key is to be printed, draw that as well.
            For Each pPie As PieChunkProperties In PiePieces
                pBrush.Color = pPie.Color

                ' Percent is an integer share of 360 degrees, for example 25 gives 90. Totals
                ' other than 100 leave a gap or overlap the start.
                iSweep = CType(360 * (CDbl(pPie.Percent) / 100), Single)

                pGrfx.FillPie(pBrush, ChartRekt, iStart, iSweep)

                If PieChart.OutlinePiePieces Then
                    pPen.Color = Color.Black
                    pPen.Width = 1
                    ' The outline is drawn after the fill so the fill does not cover it.
                    pGrfx.DrawPie(pPen, ChartRekt, iStart, iSweep)
                    pPen.Color = pPie.Color
                End If

                'this is the key section.
                If PieChart.DisplayKey Then
                    oFont = New Font(PieChart.KeyFontName, PieChart.KeyFontSize, pPie.FontStyle)
                    'determine the length of the longest key name.
                    If Len(pPie.KeyName) > KeyLength Then
                        KeyLength = Len(pPie.KeyName)
                    End If

                    ' Key rows start at y 25 and step 15 down. Each row has a 10 by 10 swatch in
                    ' the slice colour, then the text.
                    If PieChart.KeyLocation = baseProperties.Location.Right Then
                        pPen.Width = 1
                        pGrfx.FillRectangle(pBrush, PieChart.Width + 25, pt + 1, 10, 10)
                        pPen.Color = Color.Black
                        pGrfx.DrawRectangle(pPen, PieChart.Width + 25, pt + 1, 10, 10)
                        ' The brush is left black here. The next slice sets its colour again
                        ' before filling.
                        pBrush.Color = Color.Black
                        pGrfx.DrawString(CStr(pPie.Percent) & "% " & pPie.KeyName, oFont, pBrush, PieChart.Width + 35, pt)
                    ElseIf PieChart.KeyLocation = baseProperties.Location.bottom Then
                        pPen.Width = 1
                        pGrfx.FillRectangle(pBrush, 5, PieChart.Height + pt + 21, 10, 10)
                        pPen.Color = Color.Black
                        pGrfx.DrawRectangle(pPen, 5, PieChart.Height + pt + 21, 10, 10)
                        pBrush.Color = Color.Black
                        pGrfx.DrawString(CStr(pPie.Percent) & "% " & pPie.KeyName, oFont, pBrush, 15, PieChart.Height + pt + 20)
                    End If
                    oFont.Dispose()

                    pt += 15
                End If

                ' Slices are laid end to end in array order.
                iStart = iStart + iSweep
            Next

            'draw a box around the key if it is selected to do so.
            If PieChart.DisplayKey And PieChart.BoxAroundKey Then
                pPen.Width = 1
                pPen.Color = Color.Black
                'this could all probably be done in one step like how the other value is determined, but since I like
                'to be able to step through my code line by line then this proved the easiest to work with.
                If PieChart.KeyLocation = baseProperties.Location.Right Then
                    ' Width is estimated at 0.9 of the font size per character, for example 10
                    ' characters at size 8 gives 72. Height is the final pt, which is 25 plus 15
                    ' per piece.
                    boxRekt2 = New Rectangle(CInt(PieChart.Width + 20), 20, CInt(KeyLength * PieChart.KeyFontSize * 0.9), pt)
                    'use boxKeyRekt to draw the rectangle instead of boxRekt in the graphics.drawrectangle.
                    'they are both rectToBox are the same and it is easier to see in the watch window.
                    boxKeyRekt = boxRekt2
                ElseIf PieChart.KeyLocation = baseProperties.Location.bottom Then
                    boxRekt2 = New Rectangle(0, CInt(PieChart.Height + 32), CInt(KeyLength * PieChart.KeyFontSize * 0.9), pt)
                    'use boxKeyRekt to draw the rectangle instead of boxRekt in the graphics.drawrectangle.
                    'they are both rectToBox are the same and it is easier to see in the watch window.
                    boxKeyRekt = boxRekt2
                End If
                pGrfx.DrawRectangle(pPen, boxKeyRekt)
                boxKeyRekt = New Rectangle
            End If

            ' Only the Graphics, brush and pen are released here. The bitmap goes to the caller.
            pGrfx.Dispose()
            pBrush.Dispose()
            pPen.Dispose()

            Return bMap
        End Function

        ''' <summary>
        ''' Saves as JPEG, then disposes the bitmap, so the chart exists only in retStream
        ''' afterwards.
        ''' </summary>
        Public Function Draw(ByVal PieChart As ChartBaseProperties, ByVal PiePieces() As PieChunkProperties, ByVal retStream As IO.Stream) As Object
            Dim RetImg As Image = Draw(PieChart, PiePieces)
            RetImg.Save(retStream, Imaging.ImageFormat.Jpeg)
            RetImg.Dispose()
        End Function

	End Class
End Namespace
