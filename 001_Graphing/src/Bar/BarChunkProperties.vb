' Bar values are collected into a growing array through a staging piece, and the chart settings
' are updated with running statistics on each add. A caller fills BarPiece and calls its Add,
' which reaches the collection's Add(). That call stores a copy of the piece and puts a fresh
' staging piece in its place. Each add updates BarTicks, Total, Max and Min on the shared
' ChartBaseProperties. Draw hands those settings and the array to BuildChart.
Option Strict On
Imports System.Drawing
Imports System.Math

Namespace Bar
    ''' <summary>
    ''' Height and Width here hide the base class fields of the same name, so code holding this
    ''' object as BaseGraphProperties reads the base values of 200, not these.
    ''' </summary>
    Public Class ChartBaseProperties
        Inherits baseProperties.BaseGraphProperties
        Public Height As Single = 250
        Public Width As Single = 300
        Public BarShadow As Boolean = True
        Public OutlineBar As Boolean = True
        Public ShowValues As Boolean = True
        Public BarType As baseProperties.BarTypes = baseProperties.BarTypes.Vertical

        Public KeyLocation As baseProperties.Location = baseProperties.Location.Right
        Public KeyFontSize As Integer = 8
        Public KeyFontName As String = "Ariel"
        Public BoxAroundKey As Boolean = False

        ''' <summary>
        ''' Max starts at 0.1 so any larger bar value replaces it. The first bar sets Min.
        ''' </summary>
        Friend Max As Decimal = 0.1D
        ''' <summary>
        ''' Min is a Long, so a fractional bar value is rounded when it becomes the minimum.
        ''' </summary>
        Friend Min As Long = 0
        Friend Total As Decimal = 0
        Friend ValueTicks As Decimal = 0
        Friend BarTicks As Decimal = 0
        Friend Divisor As Decimal = 0
        Friend Multiplier As String = "0"
    End Class

    ''' <summary>
    ''' A single bar: its value, key text and font come from BaseChunk, and its fill colour comes
    ''' from Color.
    ''' </summary>
    Public Class BarChunkProperties
        Inherits baseProperties.BaseChunk
        Public Color As Color = Color.Black

        'these variables are only used internally.
        Friend Height As Integer = 0
        Friend Width As Integer = 0
        Friend parentClass As BarChunkCollection

        ''' <summary>
        ''' Without a BarChunkCollection argument, parentClass stays Nothing and Add has nowhere to
        ''' forward the call.
        ''' </summary>
        Public Sub New(Optional ByVal CallingClass As Object = Nothing)
            parentClass = CType(CallingClass, BarChunkCollection)
        End Sub

        ''' <summary>
        ''' The parent stores its current BarPiece, which is this object only while it is the
        ''' staging piece.
        ''' </summary>
        Public Sub Add()
            parentClass.Add()
        End Sub

    End Class

    Public Class BarChunkCollection
        ''' <summary>
        ''' This staging piece is bound to the collection, so a caller can write BarPiece.Add()
        ''' without passing anything.
        ''' </summary>
        Private lBarPiece As New BarChunkProperties(Me)
        Private localBase As New ChartBaseProperties

        'variables for array of charts. 
        Private bcArray() As BarChunkProperties
        Private lCount As Integer = 0

        Public Property ChartBaseProperties() As ChartBaseProperties
            Get
                Return localBase
            End Get
            Set(ByVal Value As ChartBaseProperties)
                localBase = Value
            End Set
        End Property

        Public Property BarPiece() As BarChunkProperties
            Get
                Return lBarPiece
            End Get
            Set(ByVal Value As BarChunkProperties)
                lBarPiece = Value
                ' Rebinding the assigned piece means its Add reaches this collection rather than
                ' whichever collection created it.
                If Not Value Is Nothing Then Value.parentClass = Me
            End Set
        End Property

        Public ReadOnly Property BarChunkArray() As BarChunkProperties()
            Get
                ' An empty collection yields Nothing, not a zero-length array.
                If Not bcArray Is Nothing AndAlso bcArray.Length > 0 Then
                    Return bcArray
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
        ''' The staging piece is replaced after the add, so the next bar starts from default fields
        ''' instead of the previous bar's settings.
        ''' </summary>
        Friend Function Add() As Integer
            Add(lBarPiece)
            lBarPiece = New BarChunkProperties(Me)
        End Function

        Friend Function Add(ByVal BarChunk As BarChunkProperties) As Integer
            Dim i As Integer

            ' BarTicks counts every add and so equals the bar count. A BarTicks of 1 therefore
            ' identifies the first bar for the Min check.
            localBase.BarTicks += 1
            ' Value is text and must convert to a number. For example, "12.5" adds 12.5 to Total.
            localBase.Total = localBase.Total + CDec(BarChunk.Value)


            ' Values 3, 7 and 5 raise Max from 0.1 to 3 and then to 7. The value 5 leaves Max
            ' unchanged.
            If CDbl(BarChunk.Value) > CDbl(localBase.Max) Then
                localBase.Max = CDec(BarChunk.Value)
            End If
            ' The first bar sets Min. CLng uses banker's rounding, for example 4.5 becomes 4.
            If CDbl(BarChunk.Value) < localBase.Min Or localBase.BarTicks = 1 Then
                localBase.Min = CLng(BarChunk.Value)
            End If

            ' The stored bar is a copy, so later edits to the caller's piece don't change it. The
            ' copy's parentClass stays Nothing.
            Dim oBarChunk2 As New BarChunkProperties
            With oBarChunk2
                .Color = BarChunk.Color
                .FontStyle = BarChunk.FontStyle
                .Height = BarChunk.Height
                .KeyName = BarChunk.KeyName
                .Value = BarChunk.Value
                .Width = BarChunk.Width
            End With

            If bcArray Is Nothing Then
                i = 0
            Else
                i = bcArray.Length
            End If

            ' The array grows by one element per add, and ReDim Preserve copies the existing bars
            ' into the new array each time.
            ReDim Preserve bcArray(i)

            bcArray(i) = oBarChunk2

            ' Count is the number of bars, for example 3 after three adds.
            lCount = i + 1
            oBarChunk2 = Nothing
            Return bcArray.Length
        End Function

        ''' <summary>
        ''' Afterwards localBase and the staging piece are Nothing, so this collection can't take
        ''' further bars or draw.
        ''' </summary>
        Public Sub Dispose()
            BarPiece = Nothing
            bcArray = Nothing
            localBase = Nothing
            lCount = 0
        End Sub

        ''' <summary>
        ''' bcArray is Nothing when no bar has been added.
        ''' </summary>
        Public Function Draw() As Image
            Dim newChart As New BuildChart
            Return newChart.Draw(localBase, bcArray)
        End Function

        ''' <summary>
        ''' The same settings and bars are passed along with the stream that BuildChart writes to.
        ''' </summary>
        Public Function Draw(ByVal retStream As IO.Stream) As Image
            Dim newChart As New BuildChart
            Return newChart.Draw(localBase, bcArray, retStream)
        End Function
    End Class

End Namespace
