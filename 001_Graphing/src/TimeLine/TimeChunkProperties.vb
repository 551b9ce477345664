' Points are gathered into lines, lines into a collection, and each line's values are drawn in
' order on the bar chart's background and key. A caller fills LineChunk and calls AddTimeChunk,
' which stores a copy in that TimeLine. Calling AddTimeLine then stores the staged TimeLine itself
' in the TimeLineCollection and stages a new line. BuildChart derives from Bar.BuildChart. When
' Max is 0, it computes Max, Min, Total and BarTicks from the points. It then copies its settings
' into a Bar.ChartBaseProperties to draw the grid, reads Max, Divisor and Multiplier back, and
' plots each line and its key entry.
Imports System.Drawing

Namespace TimeLine
    ''' <summary>
    ''' Height and Width are Integers here and hide the Single fields of the base class.
    ''' </summary>
    Public Class ChartBaseProperties
        Inherits baseProperties.BaseGraphProperties
        Public Height As Integer = 250
        Public Width As Integer = 300
        Public ShowValues As Boolean = True
        Public LineType As baseProperties.BarTypes = baseProperties.BarTypes.Vertical

        Public KeyLocation As baseProperties.Location = baseProperties.Location.Right
        Public KeyFontSize As Integer = 8
        Public KeyFontName As String = "Ariel"
        Public BoxAroundKey As Boolean = False

        ''' <summary>
        ''' Draw scans the data only while Max is 0. Draw then writes the scaled Max back, so a
        ''' later Draw with the same settings skips the scan and keeps the earlier BarTicks and
        ''' Total.
        ''' </summary>
        Friend Max As Long = 0
        Friend Min As Long = 0
        Friend Total As Decimal = 0
        Friend ValueTicks As Integer = 0
        Friend BarTicks As Integer = 0
        ''' <summary>
        ''' Divisor and Multiplier are filled from the bar settings after the background is drawn.
        ''' </summary>
        Friend Divisor As Long = 0
        Friend Multiplier As String = "0"
        ''' <summary>
        ''' LineWidth is the pen width, in pixels, for each line's connecting segments.
        ''' </summary>
        Public LineWidth As Integer = 1
    End Class

    ''' <summary>
    ''' A single point on a line, linked through parentClass to the TimeLine that stages it.
    ''' </summary>
    Public Class TimeChunkProperties
		Inherits baseProperties.BaseChunk
        'these variables are only used internally.
        Friend parentClass As TimeLine

		Public Sub New(Optional ByVal CallingClass As Object = Nothing)
			parentClass = CType(CallingClass, TimeLine)
        End Sub
        ''' <summary>
        ''' The parent stores its current LineChunk, which is this object only while it is staged.
        ''' </summary>
        Public Sub AddTimeChunk()
            parentClass.Add()
        End Sub
	End Class

	''' <summary>
	''' A single line: its points in order, plus the colour used for its segments, dots and key
	''' swatch.
	''' </summary>
	Public Class TimeLine
		Friend parentClass As TimeLineCollection

		Public Color As Color = color.Black

		Private tcArray() As TimeChunkProperties
        Private lLineChunk As New TimeChunkProperties(Me)
		''' <summary>
		''' This line's own Draw uses these settings. The collection's Draw uses the collection's
		''' settings instead.
		''' </summary>
		Public ChartBaseProperties As New ChartBaseProperties

        Public Sub New(Optional ByVal CallingClass As Object = Nothing)
            parentClass = CType(CallingClass, TimeLineCollection)
        End Sub

		Public Property LineChunk() As TimeChunkProperties
			Get
				Return lLineChunk
			End Get
			Set(ByVal Value As TimeChunkProperties)
				lLineChunk = Value
				' Rebinding lets AddTimeChunk on the assigned chunk reach this line.
				If Not Value Is Nothing Then Value.parentClass = Me
			End Set
		End Property

        ''' <summary>
        ''' 0 before any chunk is added, while tcArray is still Nothing.
        ''' </summary>
        Public ReadOnly Property Count() As Integer
            Get
                If tcArray Is Nothing Then Return 0
                Return tcArray.Length
            End Get
        End Property

        ''' <summary>
        ''' The array is Nothing until the first chunk is added, while Count already reports 0 at
        ''' that point.
        ''' </summary>
        Public ReadOnly Property TimeChunkArray() As TimeChunkProperties()
            Get
                Return tcArray
            End Get
        End Property

        ''' <summary>
        ''' A fresh staging chunk replaces the stored one, so each point starts with default fields.
        ''' </summary>
        Friend Function Add() As Integer
            Add(lLineChunk)
            lLineChunk = New TimeChunkProperties(Me)
        End Function

		''' <summary>
		''' Only FontStyle, KeyName and Value are copied, so the stored chunk doesn't follow later
		''' edits to the caller's object.
		''' </summary>
		Friend Function Add(ByVal oTimeChunk As TimeChunkProperties)
			Dim oTimeChunk2 As New TimeChunkProperties
			Dim i As Integer
			With oTimeChunk2
				.FontStyle = oTimeChunk.FontStyle
				.KeyName = oTimeChunk.KeyName
				.Value = oTimeChunk.Value
			End With

			If tcArray Is Nothing Then
				i = 0
			Else
				i = tcArray.Length
			End If

            ' The array grows by one element per add.
            ReDim Preserve tcArray(i)
            tcArray(i) = oTimeChunk2
            oTimeChunk2 = Nothing
            Return tcArray.Length
        End Function

        ''' <summary>
        ''' A line made without a collection, such as the one BuildChart builds for a single series,
        ''' does nothing here.
        ''' </summary>
        Public Sub AddTimeLine()
            If Not parentClass Is Nothing Then
                parentClass.Add()
            End If
        End Sub

        ''' <summary>
        ''' The chunks are wrapped in a new TimeLine by the overload that takes chunks, so the
        ''' drawing uses the default black rather than this line's Color.
        ''' </summary>
        Public Function Draw() As Image
            Dim newChart As New BuildChart
            Return newChart.Draw(ChartBaseProperties, tcArray)
        End Function
        Public Function Draw(ByVal retStream As IO.Stream) As Image
            Dim newChart As New BuildChart
            Return CType(newChart.Draw(ChartBaseProperties, tcArray, retStream), Image)
        End Function
        ''' <summary>
        ''' Only the points are cleared. The settings and staging chunk stay in place.
        ''' </summary>
        Public Sub Dispose()
            tcArray = Nothing
        End Sub
	End Class

	Public Class TimeLineCollection
		Private tlArray() As TimeLine
        ''' <summary>
        ''' This staging line is bound to the collection so that its AddTimeLine stores it here.
        ''' </summary>
        Private lTimeLine As New TimeLine(Me)
        Public ChartBaseProperties As New ChartBaseProperties

		Public Property TimeLine() As TimeLine
			Get
				Return lTimeLine
			End Get
			Set(ByVal Value As TimeLine)
				lTimeLine = Value
				If Not Value Is Nothing Then Value.parentClass = Me
			End Set
		End Property

		''' <summary>
		''' 0 before any line is added, while tlArray is still Nothing.
		''' </summary>
		Public ReadOnly Property Count() As Integer
			Get
                If tlArray Is Nothing Then Return 0
                Return tlArray.Length
			End Get
		End Property

		Public ReadOnly Property LineCollection() As TimeLine()
			Get
				Return tlArray
			End Get
        End Property

        ''' <summary>
        ''' Once the staged line is stored, a new line bound to this collection takes its place.
        ''' </summary>
        Friend Function Add() As Integer
            Add(lTimeLine)
            lTimeLine = New TimeLine(Me)
        End Function

		''' <summary>
		''' The TimeLine object itself is stored, so points added to it afterwards still appear in
		''' the chart.
		''' </summary>
		Friend Function Add(ByVal oTimeLine As TimeLine)
            Dim i As Integer
            If tlArray Is Nothing Then
                i = 0
            Else
                i = tlArray.Length
            End If

            ReDim Preserve tlArray(i)
            tlArray(i) = oTimeLine
            Return tlArray.Length
        End Function

        Public Function Draw() As Image
            Dim newChart As New BuildChart
            Return newChart.Draw(ChartBaseProperties, tlArray)
        End Function
        Public Function Draw(ByVal retStream As IO.Stream) As Image
            Dim newChart As New BuildChart
            Return CType(newChart.Draw(ChartBaseProperties, tlArray, retStream), Image)
        End Function
        ''' <summary>
        ''' Only the array of lines is cleared.
        ''' </summary>
        Public Sub Dispose()
            tlArray = Nothing
        End Sub
    End Class


    ''' <summary>
    ''' Draws each line's values in chunk order on the bar chart's grid, scale and key.
    ''' </summary>
    Public Class BuildChart
        Inherits Bar.BuildChart

        ''' <summary>
        ''' Steps run in this order: size the image, fill in statistics when Max is 0, draw the bar
        ''' background, copy the scale back, draw the lines, then draw the key.
        ''' </summary>
        Public Overloads Function Draw(ByVal LineChart As ChartBaseProperties, ByVal TimeLine() As TimeLine) As Image
            Dim RetImg As Bitmap
            Dim ChartArea As Rectangle
            Dim steps As Single
            Dim i As Integer

            Dim gWidth As Single = LineChart.Width
            Dim gHeight As Single = LineChart.Height

            'Figure out what size we need to make our image, as the bar chart does with one key entry per line.
            If LineChart.DisplayKey = True Then
                If LineChart.KeyLocation = baseProperties.Location.bottom Then
                    ' For example, Height 250, TitleFontSize 10, three lines and KeyFontSize 8
                    ' give 250 + 10 + 20 + 3 × 23 = 349 pixels.
                    gHeight = LineChart.Height + LineChart.TitleFontSize + 20 + (TimeLine.Length * (LineChart.KeyFontSize + 15))
                ElseIf LineChart.KeyLocation = baseProperties.Location.Right Then
                    ' With the same numbers, a right key makes the image 250 + 3 × 9 = 277 pixels
                    ' high, and a Width of 300 makes it 450 pixels wide.
                    gHeight = LineChart.Height + (TimeLine.Length * (LineChart.KeyFontSize + 1))
                    gWidth = LineChart.Width + (LineChart.Width / 2)
                End If
            End If

            RetImg = New Bitmap(CInt(gWidth), CInt(gHeight), Imaging.PixelFormat.Format24bppRgb)

            ' As in the bar chart, a Max of 0 means Max, Min, Total and BarTicks are taken from the data.
            If LineChart.Max = 0 Then
                ' BarTicks becomes the length of the longest line, which sets how many slots every
                ' line is spread over. Each line needs at least one chunk, because For Each over a
                ' Nothing array fails.
                For Each t As TimeLine In TimeLine
                    If t.Count > LineChart.BarTicks Then LineChart.BarTicks = t.Count
                    For Each c As TimeChunkProperties In t.TimeChunkArray
                        LineChart.Total = LineChart.Total + CDec(c.Value)
                        ' CLng rounds the value, so a value of 7.6 becomes a Max of 8.
                        If CDbl(c.Value) > LineChart.Max Then LineChart.Max = CLng(c.Value)
                        ' The very first chunk of the first line always sets Min. After that, only
                        ' a smaller value replaces it.
                        If CDbl(c.Value) < LineChart.Min Or (t Is TimeLine(0) And c Is t.TimeChunkArray(0)) Then LineChart.Min = CLng(c.Value)
                    Next
                Next
            End If

            ' The grid, scale and key are the bar chart's, drawn from a copy of these settings.
            Dim BarChart As New Bar.ChartBaseProperties
            ' Only Max, Height, the title and the key settings are copied. Width, DisplayKey and
            ' the other bar settings keep their defaults.
            With BarChart
                .Max = LineChart.Max
                .Height = LineChart.Height
                .Title = LineChart.Title
                .TitleColor = LineChart.TitleColor
                .TitleFontName = LineChart.TitleFontName
                .TitleFontSize = LineChart.TitleFontSize
                .TitleFontStyle = LineChart.TitleFontStyle
                .KeyFontName = LineChart.KeyFontName
                .KeyFontSize = LineChart.KeyFontSize
                .BoxAroundKey = LineChart.BoxAroundKey
            End With

            Dim gr As Graphics = Graphics.FromImage(RetImg)
            gr.SmoothingMode = Drawing2D.SmoothingMode.HighQuality
            gr.Clear(LineChart.bgColor)

            If LineChart.LineType = baseProperties.BarTypes.Vertical Then
                ' The inherited background routine returns the plot rectangle, which DrawLine uses
                ' to place every point.
                ChartArea = VerticalBackGround(gr, LineChart.Width, LineChart.Height, steps, BarChart)
            Else
                ChartArea = HorizontalBackGround(gr, LineChart.Width, LineChart.Height, steps, BarChart)
            End If
            ' These values are copied back after the background call, so the points are scaled
            ' against the bar settings' Max and not a value set beforehand.
            LineChart.Max = CLng(BarChart.Max)
            LineChart.Divisor = CLng(BarChart.Divisor)
            LineChart.Multiplier = BarChart.Multiplier

            ' A line has no name of its own, so its key entry takes its first chunk's KeyName.
            Dim KeyLine(TimeLine.Length - 1) As Bar.BarChunkProperties
            For i = 0 To TimeLine.Length - 1
                DrawLine(ChartArea, LineChart, TimeLine(i), gr)
                KeyLine(i) = New Bar.BarChunkProperties
                KeyLine(i).Color = TimeLine(i).Color
                KeyLine(i).KeyName = TimeLine(i).TimeChunkArray(0).KeyName
                KeyLine(i).FontStyle = TimeLine(i).TimeChunkArray(0).FontStyle
            Next

            If LineChart.DisplayKey = True Then
                If LineChart.KeyLocation = baseProperties.Location.Right Then
                    ' Key drawing is inherited from the bar chart. It receives the line entries as
                    ' if they were bars, along with the image size.
                    BuildRightKey(gr, ChartArea, KeyLine, BarChart, CInt(gWidth))
                Else
                    BuildBottomKey(gr, ChartArea, KeyLine, BarChart, CInt(gHeight))
                End If
            End If

            gr.Dispose()
            Return RetImg
        End Function

        ''' <summary>
        ''' The image is saved as a GIF and disposed, and Nothing is returned, so Draw(Stream) on
        ''' the collection or on a line yields Nothing rather than an image.
        ''' </summary>
        Public Overloads Function Draw(ByVal LineChart As ChartBaseProperties, ByVal TimeLine() As TimeLine, ByVal retStream As IO.Stream)
            Dim RetImg As Image = Me.Draw(LineChart, TimeLine)
            RetImg.Save(retStream, Imaging.ImageFormat.Gif)
            RetImg.Dispose()
            Return Nothing
        End Function

        ''' <summary>
        ''' The chunks are copied into a new unattached TimeLine, and the multi-line Draw then
        ''' handles that single line.
        ''' </summary>
        Public Overloads Function Draw(ByVal LineChart As ChartBaseProperties, ByVal TimeChunks() As TimeChunkProperties) As Image
            ' One line on its own is drawn in the default line colour.
            Dim oLine As New TimeLine
            For Each c As TimeChunkProperties In TimeChunks
                oLine.Add(c)
            Next
            Return Me.Draw(LineChart, New TimeLine() {oLine})
        End Function
        Public Overloads Function Draw(ByVal LineChart As ChartBaseProperties, ByVal TimeChunks() As TimeChunkProperties, ByVal retStream As IO.Stream)
            Dim RetImg As Image = Me.Draw(LineChart, TimeChunks)
            RetImg.Save(retStream, Imaging.ImageFormat.Gif)
            RetImg.Dispose()
            Return Nothing
        End Function

        ''' <summary>
        ''' Chunks take one slot each along the chart in their order, with the point in the slot's
        ''' middle and its value scaled against Max as a bar's is.
        ''' </summary>
        Protected Sub DrawLine(ByVal ChartRectangle As Rectangle, ByVal LineChart As ChartBaseProperties, ByVal Line As TimeLine, ByRef g As Graphics)
            ' Points has one entry per chunk in this line, which can be fewer than BarTicks.
            Dim Points(Line.Count - 1) As PointF
            Dim slot, share As Single
            Dim i As Integer
            Dim linePen As New Pen(Line.Color, LineChart.LineWidth)
            Dim bgBrush As New SolidBrush(Line.Color)
            Dim asf As New StringFormat
            asf.Alignment = StringAlignment.Center

            For i = 0 To Line.Count - 1
                If LineChart.Max > 0 Then
                    ' For example, a value of 30 with Max 60 gives a share of 0.5, which places
                    ' the point halfway up the plot area. When Max isn't positive, the raw value
                    ' is used as the share.
                    share = CSng(CDbl(Line.TimeChunkArray(i).Value) / LineChart.Max)
                Else
                    share = CSng(Line.TimeChunkArray(i).Value)
                End If
                If LineChart.LineType = baseProperties.BarTypes.Vertical Then
                    ' With a width of 240 and 4 BarTicks, each slot is 60 pixels wide, so the
                    ' first point sits at Left + 30. A line shorter than BarTicks ends early.
                    slot = CSng(ChartRectangle.Width / LineChart.BarTicks)
                    Points(i) = New PointF(ChartRectangle.Left + slot * (i + 0.5F), ChartRectangle.Bottom - ChartRectangle.Height * share)
                Else
                    slot = CSng(ChartRectangle.Height / LineChart.BarTicks)
                    ' In the horizontal layout, values run across the width and slots run down the
                    ' height.
                    Points(i) = New PointF(ChartRectangle.Left + ChartRectangle.Width * share, ChartRectangle.Top + slot * (i + 0.5F))
                End If
            Next

            ' DrawLines needs at least two points, so a line with a single chunk is drawn only as
            ' a dot.
            If Points.Length > 1 Then g.DrawLines(linePen, Points)

            For i = 0 To Points.Length - 1
                ' Each dot is 6 pixels across and centred on its point.
                g.FillEllipse(bgBrush, Points(i).X - 3, Points(i).Y - 3, 6, 6)
                If LineChart.ShowValues = True Then
                    ' The brush is switched to black for the value text and then set back to the
                    ' line colour for the next dot.
                    bgBrush.Color = Color.Black
                    Dim valueFont As New Font("ariel", 8, FontStyle.Regular)
                    ' The value text is centred horizontally 16 pixels above its point.
                    g.DrawString(Line.TimeChunkArray(i).Value, valueFont, bgBrush, Points(i).X, Points(i).Y - 16, asf)
                    valueFont.Dispose()
                    bgBrush.Color = Line.Color
                End If
            Next

            linePen.Dispose()
            bgBrush.Dispose()
            asf.Dispose()
        End Sub
    End Class
End Namespace
