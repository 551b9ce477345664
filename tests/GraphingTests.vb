Imports Graphing

Public Class GraphingTests
    Private Shared Function Px(img As Image, x As Integer, y As Integer) As Integer
        Return CType(img, Bitmap).GetPixel(x, y).ToArgb()
    End Function

    <Fact>
    Public Sub BarDrawsBarsToScaleWithTopValue99_5()
        Dim bar As New Bar.BarChunkCollection
        bar.BarPiece.Value = "99.5" : bar.BarPiece.Color = Color.Blue : bar.BarPiece.Add()
        bar.BarPiece.Value = "50" : bar.BarPiece.Color = Color.Red : bar.BarPiece.Add()
        Dim img As Image = bar.Draw()
        ' Scale 0..100 on a 229 px area from y 10: the first bar tops at 11, the second at 125.
        Assert.Equal(Color.Blue.ToArgb(), Px(img, 90, 14))
        Assert.Equal(Color.Red.ToArgb(), Px(img, 210, 130))
        Assert.NotEqual(Color.Red.ToArgb(), Px(img, 210, 118))
    End Sub

    <Fact>
    Public Sub PieDrawsSlicesOfTheirPercents()
        Dim pie As New Pie.PieChunkCollection
        For Each c As Color In New Color() {Color.Blue, Color.Red, Color.Green}
            pie.PiePiece.Color = c : pie.PiePiece.Percent = If(c = Color.Blue, 50, 25) : pie.PiePiece.Add()
        Next
        Dim img As Image = pie.Draw()
        ' Centre (56,76); from twelve o'clock clockwise: blue the right half, red bottom left, green top left.
        Assert.Equal(Color.Blue.ToArgb(), Px(img, 80, 76))
        Assert.Equal(Color.Red.ToArgb(), Px(img, 40, 95))
        Assert.Equal(Color.Green.ToArgb(), Px(img, 40, 55))
        ' No pieces: the error bitmap instead of an exception.
        Assert.Equal(400, New Pie.PieChunkCollection().Draw().Width)
    End Sub

    <Fact>
    Public Sub ChunkArraysAreNothingBeforeAnyAdd()
        Assert.Null(New Bar.BarChunkCollection().BarChunkArray)
        Assert.Null(New Pie.PieChunkCollection().PieChunkArray)
        Assert.Equal(0, New TimeLine.TimeLine().Count)
        Assert.Equal(0, New TimeLine.TimeLineCollection().Count)
    End Sub

    <Fact>
    Public Sub CountIsTheNumberOfChunksAdded()
        Dim bar As New Bar.BarChunkCollection
        bar.BarPiece.Value = "5" : bar.BarPiece.Add()
        Dim pie As New Pie.PieChunkCollection
        pie.PiePiece.Percent = 100 : pie.PiePiece.Add()
        Assert.Equal(1, bar.Count)
        Assert.Equal(1, pie.Count)
    End Sub

    <Fact>
    Public Sub BottomKeyShowsItsLastRowOnTheImage()
        Dim pie As New Pie.PieChunkCollection
        pie.ChartBaseProperties.DisplayKey = True : pie.ChartBaseProperties.KeyLocation = baseProperties.Location.bottom
        pie.PiePiece.Color = Color.Blue : pie.PiePiece.Percent = 100 : pie.PiePiece.Add()
        ' The one row's swatch is 10 px square at (5,146), 46 below the 100 px pie.
        Assert.Equal(Color.Blue.ToArgb(), Px(pie.Draw(), 10, 151))
        Dim bar As New Bar.BarChunkCollection
        bar.ChartBaseProperties.DisplayKey = True : bar.ChartBaseProperties.KeyLocation = baseProperties.Location.bottom
        bar.ChartBaseProperties.TitleFontSize = 30
        For Each c As Color In New Color() {Color.Blue, Color.Red, Color.Green, Color.Orange, Color.Purple}
            bar.BarPiece.Value = "10" : bar.BarPiece.Color = c : bar.BarPiece.Add()
        Next
        ' Rows step 16 from 20 below the chart area (bottom 239) plus the 30+8 title line: the fifth at (24,361).
        Assert.Equal(Color.Purple.ToArgb(), Px(bar.Draw(), 29, 366))
        ' A time line's key is the bar chart's: one line at the default sizes puts its swatch at (25,278), below the 250 px chart.
        Dim tl As New TimeLine.TimeLineCollection
        tl.ChartBaseProperties.DisplayKey = True : tl.ChartBaseProperties.KeyLocation = baseProperties.Location.bottom
        tl.TimeLine.Color = Color.Blue : tl.TimeLine.LineChunk.Value = "10" : tl.TimeLine.LineChunk.AddTimeChunk() : tl.TimeLine.AddTimeLine()
        Assert.Equal(Color.Blue.ToArgb(), Px(tl.Draw(), 29, 282))
    End Sub

    <Fact>
    Public Sub TimeLineDrawsEachLineWithKey()
        Dim tl As New TimeLine.TimeLineCollection
        tl.ChartBaseProperties.DisplayKey = True : tl.ChartBaseProperties.Title = "T"
        For Each c As Color In New Color() {Color.Blue, Color.Red}
            tl.TimeLine.Color = c
            For Each v As String In If(c = Color.Blue, New String() {"20", "35"}, New String() {"30", "10"})
                tl.TimeLine.LineChunk.Value = v : tl.TimeLine.LineChunk.AddTimeChunk()
            Next
            tl.TimeLine.AddTimeLine()
        Next
        Dim img As Image = tl.Draw()
        ' Scale 0..40 on the 260x229 area at (20,10), points in the middle of two 130 px slots.
        Assert.Equal(Color.Blue.ToArgb(), Px(img, 85, 125))
        Assert.Equal(Color.Blue.ToArgb(), Px(img, 215, 39))
        Assert.Equal(Color.Red.ToArgb(), Px(img, 85, 67))
        Assert.Equal(Color.Red.ToArgb(), Px(img, 215, 182))
        ' Key swatches right of the chart, below the title.
        Assert.Equal(Color.Red.ToArgb(), Px(img, 300, 49))
    End Sub

    <Fact>
    Public Sub TimeLineSavesOneHorizontalLineToStream()
        Dim tl As New TimeLine.TimeLine
        tl.ChartBaseProperties.LineType = baseProperties.BarTypes.Horizontal
        tl.LineChunk.Value = "15" : tl.LineChunk.AddTimeChunk()
        Dim ms As New IO.MemoryStream
        Assert.Null(tl.Draw(ms))
        ' Max 20 on the 260 px wide area at (20,12): the point sits at x 215, mid height.
        Assert.Equal(Color.Black.ToArgb(), Px(Image.FromStream(ms), 215, 126))
    End Sub
End Class
