' Renders a bar chart as a bitmap from a settings object and an array of bar items. Draw sizes the
' image to leave room for an optional key and, when Max is 0, fills in Max, Min, Total and
' BarTicks from the items. It then draws a grid background for the chosen orientation, the bars
' inside the rectangle that background returns, and finally the key beside or below it. The
' background must come first because getMathInfo rounds Max and sets Divisor and Multiplier, and
' the bar methods scale against that rounded Max. The settings object and each bar item are
' written to along the way.
Option Strict On

Imports System.Drawing
Imports System.Drawing.Drawing2D
Imports System.Drawing.Text
Imports System.Drawing.Imaging
Imports Graphing.baseProperties

Namespace Bar
''' <summary>
''' Keeps no state of its own: every method works only on the Graphics, settings and items passed
''' in.
''' </summary>
Public Class BuildChart

#Region "User Methods/Functions"
    ''' <summary>
    ''' Returns a 24-bit Bitmap that the caller owns and must dispose. The chart occupies only
    ''' BarChart.Width by BarChart.Height in the top-left corner, and any extra width or height
    ''' computed here is room for the key.
    ''' </summary>
    Public Function Draw(ByVal BarChart As ChartBaseProperties, ByVal BarLine As BarChunkProperties()) As Image
        Dim RetImg As Bitmap
        Dim b As BarChunkProperties
        Dim ChartArea As Rectangle

        Dim gWidth As Single = 0
        Dim gHeight As Single = 0

        'Figure out what size we need to make our image
        If BarChart.DisplayKey = True Then

            ' Extra room for the key. A bottom key adds TitleFontSize+20 and KeyFontSize+15 per bar. A
            ' right key widens the image by half and adds KeyFontSize+1 per bar. Width 400, height 300,
            ' 5 bars, fonts 10 and 8 give 400x445 at the bottom and 600x345 at the right.
            If BarChart.BarType = baseProperties.BarTypes.Vertical Then
                If BarChart.KeyLocation = baseProperties.Location.bottom Then
                    gHeight = BarChart.Height + BarChart.TitleFontSize + 20 + (BarLine.Length * (BarChart.KeyFontSize + 15))
                    gWidth = BarChart.Width
                ElseIf BarChart.KeyLocation = baseProperties.Location.Right Then
                    gHeight = BarChart.Height + (BarLine.Length * (BarChart.KeyFontSize + 1))
                    gWidth = BarChart.Width + (BarChart.Width / 2)
                End If
            Else
                If BarChart.KeyLocation = baseProperties.Location.bottom Then
                    gHeight = BarChart.Height + BarChart.TitleFontSize + 20 + (BarLine.Length * (BarChart.KeyFontSize + 15))
                    gWidth = BarChart.Width
                ElseIf BarChart.KeyLocation = baseProperties.Location.Right Then
                    gHeight = BarChart.Height + (BarLine.Length * (BarChart.KeyFontSize + 1))
                    gWidth = BarChart.Width + (BarChart.Width / 2)
                End If
            End If
        Else
            gHeight = BarChart.Height
            gWidth = BarChart.Width
        End If

        ' If DisplayKey is on but KeyLocation is neither Right nor bottom, both sizes stay 0 and
        ' the Bitmap constructor throws ArgumentException.
        RetImg = New Bitmap(CInt(gWidth), CInt(gHeight), PixelFormat.Format24bppRgb)
        Dim steps As Single


        ' A Max of 0 means the caller left scaling to this method. BarTicks becomes the item
        ' count, and Total, Max and Min are gathered from the values. A preset Max skips the scan,
        ' so the caller must then set BarTicks, which the bar methods divide by. getMathInfo later
        ' overwrites Max, so a second Draw with the same settings object skips this scan.
        If BarChart.Max = 0 Then

            BarChart.BarTicks = BarLine.Length

            For Each b In BarLine
                BarChart.Total = BarChart.Total + CDec(b.Value)
                If CDbl(b.Value) > CDbl(BarChart.Max) Then
                    BarChart.Max = CDec(b.Value)
                End If
                ' The first item always seeds Min, so its earlier value does not matter. CLng
                ' rounds fractional values to even, so 2.5 becomes 2.
                If CDbl(b.Value) < BarChart.Min Or b Is BarLine(0) Then
                    BarChart.Min = CLng(b.Value)
                End If
            Next
        End If

        Dim gr As Graphics

        gr = Graphics.FromImage(RetImg)
        gr.SmoothingMode = SmoothingMode.HighQuality

        ' Clearing paints the whole bitmap, key area included, in bgColor.
        gr.Clear(BarChart.bgColor)

        ' The background has to run before the bars because it calls getMathInfo, which rounds
        ' Max, and the bars are scaled against the rounded value. The rectangle it returns is also
        ' where both key methods anchor.
        If BarChart.BarType = baseProperties.BarTypes.Vertical Then
            ChartArea = VerticalBackGround(gr, BarChart.Width, BarChart.Height, steps, BarChart)
            DrawVerticalBars(ChartArea, BarChart, BarLine, gr)
        Else
            ChartArea = HorizontalBackGround(gr, BarChart.Width, BarChart.Height, steps, BarChart)
            DrawHorizontalBars(ChartArea, BarChart, BarLine, gr)
        End If

        If BarChart.DisplayKey = True Then
            If BarChart.KeyLocation = baseProperties.Location.Right Then
                BuildRightKey(gr, ChartArea, BarLine, BarChart, CInt(gWidth))
            Else
                BuildBottomKey(gr, ChartArea, BarLine, BarChart, CInt(gHeight))
            End If
        End If

        gr.Dispose()
        Return RetImg

    End Function

    ''' <summary>
    ''' Writes the chart to retStream as a GIF and disposes the image. It always returns Nothing, so
    ''' the stream is the only output.
    ''' </summary>
    Public Function Draw(ByVal BarChart As ChartBaseProperties, ByVal BarLine As BarChunkProperties(), ByVal retStream As IO.Stream) As Image
        Dim RetImg As Image = Me.Draw(BarChart, BarLine)
        ' GIF holds at most 256 colours, so the 24-bit image is reduced on save.
        RetImg.Save(retStream, ImageFormat.Gif)
        RetImg.Dispose()
        Return Nothing
    End Function
#End Region

#Region "Build Keys"
    ''' <summary>
    ''' Draws the key in the column to the right of the chart rectangle, starting 15 px past its
    ''' right edge at the chart's top. The box width is what remains of the image: with image width
    ''' 600 and chart rectangle width 360 it is 600 - 400 = 200 px. Its height allows KeyFontSize+15
    ''' per item, while the rows advance by KeyFontSize+8.
    ''' </summary>
    Protected Sub BuildRightKey(ByRef g As Graphics, ByVal ChartRectangle As Rectangle, ByVal BarLine As BarChunkProperties(), ByVal BarChart As ChartBaseProperties, ByVal imgWidth As Integer)
        Dim b As BarChunkProperties
        Dim legBrush As SolidBrush
        Dim linePen As Pen
        Dim keyRectangle As Rectangle
        Dim gWidth_px As Integer
        Dim gHeight_px As Integer

        gWidth_px = imgWidth - (ChartRectangle.Width + 40)
        gHeight_px = BarLine.Length * (BarChart.KeyFontSize + 15)

        linePen = New Pen(Color.Black)

        Dim keyLeft, keyTop As Integer
        keyLeft = ChartRectangle.Right + 15
        keyTop = ChartRectangle.Top
        legBrush = New SolidBrush(Color.Black)

        keyRectangle = New Rectangle(keyLeft, keyTop, gWidth_px, gHeight_px)
        Dim format As New StringFormat
        format.Alignment = StringAlignment.Center

        If BarChart.BoxAroundKey = True Then
            ' With a box, the swatches and names are inset 4 px from the corner, but the box
            ' itself is drawn at the position before the inset.
            keyLeft += 4 : keyTop += 4
            g.DrawRectangle(linePen, keyRectangle)
        End If

        ' A positive StrComp result means Title sorts after the empty string, that is, Title is
        ' not empty. The title is centred across the key width, starting 10 px right of the chart,
        ' and the first row moves down TitleFontSize+8 to clear it.
        If StrComp(BarChart.Title, "") > 0 Then
            Dim layout As New RectangleF(ChartRectangle.Right + 10, ChartRectangle.Top, gWidth_px, ChartRectangle.Height)
            keyTop += (BarChart.TitleFontSize + 8)
            legBrush.Color = BarChart.TitleColor
            Dim titleFont As New Font(BarChart.TitleFontName, BarChart.TitleFontSize, BarChart.TitleFontStyle)
            g.DrawString(BarChart.Title, _
               titleFont, _
                   legBrush, layout, format)
            titleFont.Dispose()
        End If

        linePen.Color = Color.Black

        ' Each row is a 10x10 swatch in the item's colour with a black outline, then KeyName 12 px
        ' to the right in a size-8 font with the item's FontStyle. Rows are KeyFontSize+8 apart,
        ' for example 16 px for KeyFontSize 8.
        For Each b In BarLine

            legBrush.Color = b.Color
            g.FillRectangle(legBrush, keyLeft, keyTop, 10, 10)
            g.DrawRectangle(linePen, keyLeft, keyTop, 10, 10)
            legBrush.Color = Color.Black
            Dim keyFont As New Font(BarChart.KeyFontName, 8, b.FontStyle)
            g.DrawString(b.KeyName, _
                keyFont, _
                legBrush, keyLeft + 12, keyTop - 1)
            keyFont.Dispose()
            keyTop += (BarChart.KeyFontSize + 8)
        Next
    End Sub

    ''' <summary>
    ''' Draws the key under the chart rectangle, 20 px below its bottom and as wide as it. The box
    ''' height is whatever the image has beyond BarChart.Height+10. Height 300 with 5 items and
    ''' fonts 10 and 8 gives a 445 px image and a 135 px box starting at y 309.
    ''' </summary>
    Protected Sub BuildBottomKey(ByRef g As System.Drawing.Graphics, ByVal ChartRectangle As Rectangle, ByVal BarLine() As BarChunkProperties, ByVal BarChart As ChartBaseProperties, ByVal imgHeight As Integer)
        Dim b As BarChunkProperties
        Dim legBrush As SolidBrush
        Dim linePen As Pen
        Dim keyRectangle As Rectangle
        Dim gWidth_px As Integer
        Dim gHeight_px As Integer

        gWidth_px = ChartRectangle.Width
        gHeight_px = CInt(imgHeight - (BarChart.Height + 10))
        linePen = New Pen(Color.Black)

        Dim keyLeft, keyTop As Integer
        keyLeft = ChartRectangle.Left
        keyTop = ChartRectangle.Bottom + 20
        legBrush = New SolidBrush(Color.Black)

        keyRectangle = New Rectangle(keyLeft, keyTop, gWidth_px, gHeight_px)
        Dim format As New StringFormat
        format.Alignment = StringAlignment.Center

        ' Unlike the right key, the 4 px inset applies whether or not the box is drawn.
        keyLeft += 4

        If BarChart.BoxAroundKey = True Then g.DrawRectangle(linePen, keyRectangle)

        If StrComp(BarChart.Title, "") > 0 Then
            Dim layout As New RectangleF(keyLeft, keyTop, gWidth_px, gHeight_px)
            legBrush.Color = BarChart.TitleColor
            Dim titleFont As New Font(BarChart.TitleFontName, BarChart.TitleFontSize, BarChart.TitleFontStyle)
            g.DrawString(BarChart.Title, _
                titleFont, _
                    legBrush, layout, format)
            titleFont.Dispose()
        End If

        ' The title row is reserved even when there is no title, so the first swatch always sits
        ' TitleFontSize+8 below the key top.
        keyTop += (BarChart.TitleFontSize + 8)

        linePen.Color = Color.Black

        ' Rows are laid out as in the right key, one beneath another.
        For Each b In BarLine

            legBrush.Color = b.Color
            g.FillRectangle(legBrush, keyLeft, keyTop, 10, 10)
            g.DrawRectangle(linePen, keyLeft, keyTop, 10, 10)
            legBrush.Color = Color.Black

            Dim keyFont As New Font(BarChart.KeyFontName, 8, b.FontStyle)
            g.DrawString(b.KeyName, _
                keyFont, _
                legBrush, keyLeft + 12, keyTop - 1)
            keyFont.Dispose()
            keyTop += (BarChart.KeyFontSize + 8)
        Next
    End Sub
#End Region

#Region "Draw Bars"
    ''' <summary>
    ''' Lays out one bar per item, left to right along the bottom of the chart rectangle, with
    ''' heights in proportion to Value/Max. The computed Width and Height are stored on each item.
    ''' </summary>
    Protected Sub DrawVerticalBars(ByVal ChartRectangle As Rectangle, ByVal BarChart As ChartBaseProperties, ByVal BarLine As BarChunkProperties(), ByRef g As Graphics)

        Dim b As BarChunkProperties
        Dim gap As Integer
        Dim horiz, vert As Single
        Dim bgBrush As SolidBrush
        Dim keyRectangle, legRectangle As Rectangle
        Dim linePen As Pen
        Dim asf As StringFormat
        Dim dropDistance As Integer

        ' The gap is a fifth of each bar's share of the width less 40, and each bar is its share
        ' less 1.5 gaps. BarTicks must be positive. For width 360 and 5 ticks, gap = CInt(320/25)
        ' = 13 and bar width = CInt(52.5) = 52, so bars start at 33, 98, 163, 228 and 293, and the
        ' last ends at 345, inside the right edge at 380.
        gap = CInt((ChartRectangle.Width - 40) / (Convert.ToSingle(BarChart.BarTicks) * 5))
        dropDistance = CInt(Convert.ToSingle(ChartRectangle.Width / BarChart.BarTicks) - gap * 1.5F)

        horiz = ChartRectangle.Left + gap
        vert = ChartRectangle.Bottom

        bgBrush = New SolidBrush(Color.Blue)
        linePen = New Pen(Color.Black)

        asf = New StringFormat
        asf.Alignment = StringAlignment.Center

        For Each b In BarLine

            ' Heights scale to the rectangle height. Value 640 with Max 700 and height 279 gives
            ' CInt(255.09) = 255, so the bar top sits at 289 - 255 = 34. A Max of 0 or less
            ' instead multiplies the height by the raw value.
            If BarChart.Max > 0 Then
                b.Height = CInt(ChartRectangle.Height * (CDbl(b.Value) / CDbl(BarChart.Max)))
            Else
                b.Height = CInt(ChartRectangle.Height * CDbl(b.Value))
            End If

            b.Width = dropDistance

            bgBrush.Color = b.Color

            vert = (ChartRectangle.Bottom - b.Height)

            keyRectangle = New Rectangle(CInt(horiz), CInt(vert), b.Width, b.Height)

            ' The shadow is filled first, 5 px right, 3 px up and 3 px taller, so the bar drawn
            ' over it leaves a grey edge on its right and top.
            If BarChart.BarShadow = True Then
                legRectangle = New Rectangle(CInt(horiz + 5), CInt(vert - 3), b.Width, b.Height + 3)
                bgBrush.Color = Color.LightGray
                g.FillRectangle(bgBrush, legRectangle)

                legRectangle = New Rectangle
            End If

            bgBrush.Color = b.Color
            g.FillRectangle(bgBrush, keyRectangle)

            If BarChart.OutlineBar = True Then g.DrawRectangle(linePen, keyRectangle)

            ' The value label goes in a 20 px band just below the chart rectangle, centred under
            ' the bar and shifted 2 px left.
            If BarChart.ShowValues = True Then
                Dim topRect As New RectangleF(keyRectangle.Left - 2, ChartRectangle.Bottom, b.Width, 20)
                bgBrush.Color = Color.Black
                Dim valueFont As New Font("ariel", 8, FontStyle.Regular)
                g.DrawString(b.Value.ToString, valueFont, _
                    bgBrush, topRect, asf)
                valueFont.Dispose()
                topRect = New RectangleF
            End If

            ' Advancing by bar width plus gap keeps the spacing between bars constant.
            horiz += b.Width + gap

            keyRectangle = New Rectangle

        Next

        bgBrush.Dispose()
        linePen.Dispose()
        asf.Dispose()

    End Sub

    ''' <summary>
    ''' Draws the frame and horizontal grid for vertical bars and returns the chart rectangle. That
    ''' rectangle is 20 px in from the left, 10 px from the top, 40 px narrower and 21 px shorter
    ''' than the given size. Grid labels count down from Max at the top in steps of Max/10.
    ''' </summary>
    Protected Function VerticalBackGround(ByRef g As Graphics, ByVal gWidth As Single, ByVal gHeight As Single, ByRef steps As Single, ByRef BarChart As ChartBaseProperties) As Rectangle

        Dim p As Integer = 0

        Dim left_horz As Single = 20
        Dim left_vert As Single = 10
        Dim right_horz As Single = gWidth - 23
        Dim right_vert As Single = 0

        Dim whitePen As Pen
        Dim newheight As Integer
        Dim newwidth As Integer

        whitePen = New Pen(Color.Black)

        newheight = CInt(gHeight - 21)
        newwidth = CInt(gWidth - 40)

        Dim keyRectangle As Rectangle

        keyRectangle = New Rectangle(CInt(left_horz), CInt(left_vert), newwidth, newheight)

        Dim labelFontString As String = ""

        Dim greyBrush As SolidBrush
        greyBrush = New SolidBrush(Color.Black)

        ' Rounds Max and sets Divisor and Multiplier, so stepamount and labelAmount below are
        ' derived from the rounded Max.
        Call getMathInfo(BarChart)

        steps = CSng(newheight / 10)

        Dim stepamount As Long = CLng(BarChart.Max / 10)

        Dim i As Integer
        Dim labelAmount As Long = CLng(BarChart.Max)

        Dim drawPen As Pen

        drawPen = whitePen

        g.DrawRectangle(drawPen, keyRectangle)

        ' With height 300 the span is 279, steps is 27.9 and the loop step is 28, so the ten lines
        ' fall at y 10, 38, … 262. With Max 700 and Divisor 10 the labels read 70, 63, 56 and so
        ' on down to 7.
        For i = CInt(left_vert) To newheight Step CInt(steps)

            ' Lines alternate black and light grey, starting with black at the top.
            If p Mod 2 = 0 Then
                drawPen.Width = 1
                drawPen.Color = Color.Black
            Else
                drawPen.Width = 1
                drawPen.Color = Color.LightGray
            End If


            left_vert = i
            right_vert = i

            labelFontString = labelAmount.ToString
            ' The label is the amount divided by Divisor and rounded, so 630 with Divisor 10 shows
            ' 63. The Multiplier in the scale caption supplies the missing factor.
            labelFontString = Math.Round(labelAmount / BarChart.Divisor).ToString

            Dim labelFont As New Font("ariel", 8, FontStyle.Regular)
            g.DrawString(labelFontString, labelFont, _
                greyBrush, 0, CInt(left_vert - 5))
            labelFont.Dispose()


            g.DrawLine(drawPen, left_horz + 3, left_vert, right_horz, right_vert)

            p += 1
            labelAmount -= stepamount

            ' Caps the loop at 5001 passes, because a step that rounds to 0 would never advance i.
            If p > 5000 Then
                Exit For
            End If
        Next

        greyBrush.Color = Color.Red
        Dim strFormat As New StringFormat(StringFormatFlags.DirectionVertical)
        Dim scaleFont As New Font("Tahoma", 8, FontStyle.Regular)
        ' The caption runs top to bottom, just inside the frame's right edge, ending 70 px above
        ' its bottom.
        g.DrawString("Scale (x" & BarChart.Multiplier & ")", scaleFont, greyBrush, CInt(keyRectangle.Right - 2), CInt(keyRectangle.Bottom - 70), strFormat)
        scaleFont.Dispose()

        ' drawPen and whitePen refer to the same Pen, so this one call releases it.
        drawPen.Dispose()
        greyBrush.Dispose()

        Return keyRectangle

    End Function

    ''' <summary>
    ''' Draws the same frame as the vertical version but 12 px from the top, with vertical grid
    ''' lines. Their labels count up from Max/10 along the top margin.
    ''' </summary>
    Protected Function HorizontalBackGround(ByRef g As Graphics, ByVal gWidth As Single, ByVal gHeight As Single, ByRef steps As Single, ByRef BarChart As ChartBaseProperties) As Rectangle

        Dim p As Integer = 0

        Dim left_horz As Single = 20
        Dim left_vert As Single = 12
        Dim right_horz As Single = gWidth - 23
        Dim right_vert As Single = 0

        Dim whitePen As Pen
        Dim newheight As Integer
        Dim newwidth As Integer

        whitePen = New Pen(Color.Black)

        newheight = CInt(gHeight - 21)
        newwidth = CInt(gWidth - 40)

        Dim keyRectangle As Rectangle

        keyRectangle = New Rectangle(CInt(left_horz), CInt(left_vert), newwidth, newheight)

        Dim labelFontString As String = ""

        Dim greyBrush As SolidBrush

        greyBrush = New SolidBrush(Color.Black)

        Dim labelFontHorz As Single
        Dim labelAmount As Long
        Dim stepamount As Long
        labelFontHorz = 0
        labelAmount = 0

        steps = CSng(keyRectangle.Width / 10)
        Call getMathInfo(BarChart)
        stepamount = CLng(BarChart.Max / 10)

        Dim i As Integer

        Dim strFormat As StringFormat

        Dim drawPen As Pen

        drawPen = whitePen

        ' Width 400 gives a span of 360 and a step of 36, so lines fall at x 56, 92, … 380, the
        ' last on the frame's right edge. With Max 700 and Divisor 10 the labels read 7, 14, … 70.
        For i = CInt(steps + keyRectangle.Left) To keyRectangle.Right Step CInt(steps)

            ' Colours alternate in the reverse order of the vertical grid, starting with light
            ' grey.
            If p Mod 2 = 0 Then
                drawPen.Width = 1
                drawPen.Color = Color.LightGray
            Else
                drawPen.Width = 1
                drawPen.Color = Color.Black
            End If

            left_horz = i
            right_horz = i

            labelAmount += stepamount
            labelFontString = labelAmount.ToString
            labelFontString = Math.Round(labelAmount / BarChart.Divisor).ToString

            ' One-character labels shift 4 px left and longer ones 8 px, so they sit roughly
            ' centred on their line.
            If labelFontString.Length = 1 Then
                labelFontHorz = left_horz - 4
            Else
                labelFontHorz = left_horz - 8
            End If

            Dim labelFont As New Font("ariel", 8, FontStyle.Regular)
            g.DrawString(labelFontString, labelFont, _
               greyBrush, CInt(labelFontHorz), 0)
            labelFont.Dispose()

            ' Each line spans the full frame height, from y 12 to 12 plus the span.
            g.DrawLine(drawPen, CInt(left_horz), CInt(left_vert), CInt(right_horz), CInt(newheight + left_vert))

            p += 1

            If p > 5000 Then Exit For

        Next

        ' The frame is drawn after the grid, so its black edge lies over the grid lines.
        drawPen.Color = Color.Black
        drawPen.Width = 1
        g.DrawRectangle(drawPen, keyRectangle)

        greyBrush.Color = Color.Red
        strFormat = New StringFormat(StringFormatFlags.DirectionVertical)
        Dim scaleFont As New Font("Tahoma", 8, FontStyle.Regular)
        g.DrawString("Scale (x" & BarChart.Multiplier & ")", scaleFont, greyBrush, CInt(keyRectangle.Right - 2), CInt(keyRectangle.Bottom - 70), strFormat)
        scaleFont.Dispose()

        drawPen.Dispose()
        greyBrush.Dispose()

        Return keyRectangle

    End Function

    ''' <summary>
    ''' Picks a power-of-ten band for Max and sets Divisor to a hundredth of the band's upper bound,
    ''' with a matching Multiplier caption. It then adds half of ten times Divisor and rounds Max to
    ''' the nearest multiple of ten times Divisor. Max 37 goes 42, 4.2, 4, giving 40; Max 640 goes
    ''' 690, 6.9, 7, giving 700 with Divisor 10. Midpoints round to even, so 30 becomes 40 while 40
    ''' stays 40, and 0 stays 0.
    ''' </summary>
    Protected Sub getMathInfo(ByRef BarChart As ChartBaseProperties)
        With BarChart
            Select Case BarChart.Max
                Case Is < 100D
                    .Divisor = 1
                    .Multiplier = "1"
                    .Max += 5
                    .Max = System.Math.Round(.Max / 10) * 10
                Case Is < 1000D
                    .Divisor = 10
                    .Multiplier = "10"
                    .Max += 50
                    .Max = System.Math.Round(.Max / 100) * 100
                Case Is < 10000D
                    .Divisor = 100
                    .Multiplier = "100"
                    .Max += 500
                    .Max = System.Math.Round(.Max / 1000) * 1000
                Case Is < 100000D
                    .Divisor = 1000
                    .Multiplier = "1K"
                    .Max += 5000
                    .Max = System.Math.Round(.Max / 10000) * 10000
                Case Is < 1000000D
                    .Divisor = 10000
                    .Multiplier = "10K"
                    .Max += 50000
                    .Max = System.Math.Round(.Max / 100000) * 100000
                Case Is < 10000000D
                    .Divisor = 100000
                    .Multiplier = "100K"
                    .Max += 500000
                    .Max = System.Math.Round(.Max / 1000000) * 1000000
                Case Is < 100000000D
                    .Divisor = 1000000
                    .Multiplier = "1M"
                    .Max += 5000000
                    .Max = System.Math.Round(.Max / 10000000) * 10000000
                Case Is < 1000000000D
                    .Divisor = 10000000
                    .Multiplier = "10M"
                    .Max += 50000000
                    .Max = System.Math.Round(.Max / 100000000) * 100000000
                Case Is < 10000000000D
                    .Divisor = 100000000
                    .Multiplier = "100M"
                    .Max += 500000000
                    .Max = System.Math.Round(.Max / 1000000000) * 1000000000
                Case Is < 100000000000D
                    .Divisor = 1000000000
                    .Multiplier = "1B"
                    .Max += 5000000000D
                    .Max = System.Math.Round(.Max / 10000000000D) * 10000000000D
                Case Is < 1000000000000D
                    .Divisor = 10000000000D
                    .Multiplier = "10B"
                    .Max += 50000000000D
                    .Max = System.Math.Round(.Max / 100000000000D) * 100000000000D
                Case Else
                    .Divisor = 100000000000D
                    .Multiplier = "100B"
                    .Max += 500000000000D
                    .Max = System.Math.Round(.Max / 1000000000000D) * 1000000000000D
            End Select
        End With
    End Sub

    ''' <summary>
    ''' Mirrors DrawVerticalBars with rows stacked down from the top of the chart rectangle. Gap and
    ''' bar thickness come from the rectangle height by the same formula, and bar lengths come from
    ''' Value/Max.
    ''' </summary>
    Protected Sub DrawHorizontalBars(ByVal ChartRectangle As Rectangle, ByVal BarChart As ChartBaseProperties, ByVal BarLine As BarChunkProperties(), ByRef g As Graphics)

        Dim b As BarChunkProperties
        Dim gap As Integer
        Dim horiz, vert As Single
        Dim bgBrush As SolidBrush
        Dim keyRectangle, legRectangle As Rectangle
        Dim linePen As Pen
        Dim asf As StringFormat
        Dim dropDistance As Integer

        gap = CInt((ChartRectangle.Height - 40) / (Convert.ToSingle(BarChart.BarTicks) * 5))
        dropDistance = CInt(Convert.ToSingle(ChartRectangle.Height / BarChart.BarTicks) - gap * 1.5F)

        horiz = ChartRectangle.Left
        vert = ChartRectangle.Top + gap

        bgBrush = New SolidBrush(Color.Blue)
        linePen = New Pen(Color.Black)

        asf = New StringFormat(StringFormatFlags.DirectionVertical)
        asf.Alignment = StringAlignment.Center

        For Each b In BarLine
            ' The ratio is rounded to two places before scaling, so lengths move in steps of 1% of
            ' the width: 640/700 = 0.914 becomes 0.91, giving CInt(327.6) = 328 for width 360.
            ' With Max 0 the ratio is not a number and CInt throws OverflowException.
            b.Width = CInt(ChartRectangle.Width * (Math.Round((CDbl(b.Value) / CDbl(BarChart.Max)), 2)))
            b.Height = dropDistance
            bgBrush.Color = b.Color

            keyRectangle = New Rectangle(CInt(horiz), CInt(vert), b.Width, b.Height)
            ' The shadow sits 3 px lower and 5 px longer than the bar. It is drawn first, so it
            ' shows below the bar and past its end.
            legRectangle = New Rectangle(CInt(horiz), CInt(vert + 3), b.Width + 5, b.Height)

            If BarChart.BarShadow = True Then
                bgBrush.Color = Color.LightGray
                g.FillRectangle(bgBrush, legRectangle)
            End If

            bgBrush.Color = b.Color
            g.FillRectangle(bgBrush, keyRectangle)

            If BarChart.OutlineBar = True Then
                linePen.Color = Color.Black
                linePen.Width = 1
                g.DrawRectangle(linePen, keyRectangle)
            End If

            If BarChart.ShowValues = True Then
                ' Values are written top to bottom at x 0, in the left margin, centred along the
                ' bar's thickness.
                Dim topRect As New RectangleF(0, vert, 0, b.Height)
                bgBrush.Color = Color.Black
                Dim valueFont As New Font("ariel", 8, FontStyle.Regular)
                g.DrawString(b.Value.ToString, valueFont, _
                    bgBrush, topRect, asf)
                valueFont.Dispose()
                topRect = New RectangleF
            End If

            vert += b.Height + gap

        Next

        linePen.Dispose()
        bgBrush.Dispose()
 
    End Sub
#End Region

End Class
End Namespace
