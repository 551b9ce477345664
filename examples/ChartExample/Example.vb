' Draws a bar, a pie and a timeline chart from a few values and saves them as bar.png, pie.png and timeline.png.
Module Example
    Sub Main()
        Dim bar As New Graphing.Bar.BarChunkCollection
        bar.ChartBaseProperties.DisplayKey = True
        bar.ChartBaseProperties.Title = "Fuel Economy"
        ' Each entry is a name, a value and a colour separated by commas. The colour must be a
        ' known colour name for Color.FromName to return that colour.
        For Each s As String In New String() {"Car A,25.3,Blue", "Car B,31.8,Red", "Truck,18.2,Olive"}
            bar.BarPiece.KeyName = s.Split(","c)(0)
            bar.BarPiece.Value = s.Split(","c)(1)
            bar.BarPiece.Color = Color.FromName(s.Split(","c)(2))
            bar.BarPiece.Add()
        Next
        bar.Draw().Save("bar.png")

        Dim pie As New Graphing.Pie.PieChunkCollection
        pie.ChartBaseProperties.DisplayKey = True
        pie.ChartBaseProperties.Title = "Costs"
        ' The three percents add up to 100 (50 + 30 + 20).
        For Each s As String In New String() {"Fuel,50,Blue", "Repairs,30,Red", "Insurance,20,Green"}
            pie.PiePiece.KeyName = s.Split(","c)(0)
            pie.PiePiece.Percent = CInt(s.Split(","c)(1))
            pie.PiePiece.Color = Color.FromName(s.Split(","c)(2))
            pie.PiePiece.Add()
        Next
        pie.Draw().Save("pie.png")

        ' A line's key entry is its first chunk's KeyName.
        Dim tl As New Graphing.TimeLine.TimeLineCollection
        tl.ChartBaseProperties.DisplayKey = True
        tl.ChartBaseProperties.Title = "Cost per month"
        tl.ChartBaseProperties.LineWidth = 2
        ' Each line is a name, a colour and then four values. The inner loop reads fields 2 to 5,
        ' so a fifth value would be ignored and a missing one would throw
        ' IndexOutOfRangeException.
        For Each s As String In New String() {"Car A,Blue,40,65,50,75", "Car B,Red,70,45,60,30"}
            tl.TimeLine.Color = Color.FromName(s.Split(","c)(1))
            tl.TimeLine.LineChunk.KeyName = s.Split(","c)(0)
            For i As Integer = 2 To 5
                tl.TimeLine.LineChunk.Value = s.Split(","c)(i)
                tl.TimeLine.LineChunk.AddTimeChunk()
            Next
            ' The colour and key are set before the chunks, once per line, and the line is added
            ' only after all four chunks.
            tl.TimeLine.AddTimeLine()
        Next
        tl.Draw().Save("timeline.png")
    End Sub
End Module
