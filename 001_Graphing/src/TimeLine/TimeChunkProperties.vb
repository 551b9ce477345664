Imports System.Drawing

Namespace TimeLine
    ''' <summary>
    ''' Timeline settings. Integer Width and Height hide the Single base fields and default to 300
    ''' by 250.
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

        Friend Max As Long = 0
        Friend Min As Long = 0
        Friend Total As Long = 0
        Friend ValueTicks As Integer = 0
        Friend BarTicks As Integer = 0
        Friend Divisor As Long = 0
        Friend Multiplier As String = CStr(0)
        Public LineWidth As Integer = 1
    End Class

    Public Class TimeChunkProperties
		Inherits baseProperties.BaseChunk
        'these variables are only used internally.
        Private parentClass As TimeLine

		''' <summary>
		''' CallingClass must be a TimeLine or Nothing. AddTimeChunk needs the parent.
		''' </summary>
		Public Sub New(Optional ByVal CallingClass As Object = Nothing)
			parentClass = CType(CallingClass, TimeLine)
        End Sub
        Public Sub AddTimeChunk()
            parentClass.Add()
        End Sub
	End Class

	''' <summary>
	''' One line of the chart: its stored chunks plus a pending LineChunk that callers fill before
	''' calling AddTimeChunk.
	''' </summary>
	Public Class TimeLine
		Private parentClass As TimeLineCollection

		Public Color As Color = color.Black

		Private tcArray() As TimeChunkProperties
        Private lLineChunk As New TimeChunkProperties(Me)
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
			End Set
		End Property

        ''' <summary>
        ''' Requires at least one added chunk, because tcArray is Nothing until then.
        ''' </summary>
        Public ReadOnly Property Count() As Integer
            Get
                Return tcArray.Length
            End Get
        End Property

        Public ReadOnly Property a() As TimeChunkProperties()
            Get
                Return tcArray
            End Get
        End Property

        ''' <summary>
        ''' Stores a copy of the pending chunk and then replaces it, so the stored copy is
        ''' independent of the caller's object.
        ''' </summary>
        Friend Function Add() As Integer
            Add(lLineChunk)
            lLineChunk = New TimeChunkProperties(Me)
        End Function

		''' <summary>
		''' Copies only FontStyle, KeyName and Value. The copy is built without a parent.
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

            ReDim Preserve tcArray(i)
            tcArray(i) = oTimeChunk2
            oTimeChunk2 = Nothing
            Return tcArray.Length
        End Function

        ''' <summary>
        ''' Does nothing on a TimeLine created without a collection.
        ''' </summary>
        Public Sub AddTimeLine()
            If Not parentClass Is Nothing Then
                parentClass.Add()
            End If
        End Sub

        ''' <summary>
        ''' Passes the stored chunks on. Before any add this is Nothing.
        ''' </summary>
        Public Function Draw() As Image
            Dim newChart As New BuildChart
            Return newChart.Draw(ChartBaseProperties, tcArray)
        End Function
        Public Function Draw(ByVal retStream As IO.Stream) As Image
            Dim newChart As New BuildChart
            Return CType(newChart.Draw(ChartBaseProperties, tcArray, retStream), Image)
        End Function
        Public Sub Dispose()
            tcArray = Nothing
        End Sub
	End Class

	Public Class TimeLineCollection
		Private tlArray() As TimeLine
        ''' <summary>
        ''' Pending line. Callers fill it and call its AddTimeLine, which stores it and starts a new
        ''' one.
        ''' </summary>
        Private lTimeLine As New TimeLine(Me)
        Public ChartBaseProperties As New ChartBaseProperties

		Public Property TimeLine() As TimeLine
			Get
				Return lTimeLine
			End Get
			Set(ByVal Value As TimeLine)
				lTimeLine = Value
			End Set
		End Property

		''' <summary>
		''' Requires at least one added line, because tlArray is Nothing until then.
		''' </summary>
		Public ReadOnly Property Count() As Integer
			Get
                Return tlArray.Length
			End Get
		End Property

		Public ReadOnly Property LineCollection() As TimeLine()
			Get
				Return tlArray
			End Get
        End Property

        ''' <summary>
        ''' Unlike chunk adds, the pending TimeLine is stored by reference, then a fresh one is
        ''' created.
        ''' </summary>
        Friend Function Add() As Integer
            Add(lTimeLine)
            lTimeLine = New TimeLine(Me)
        End Function

		Friend Function Add(ByVal oTimeChunks As TimeLine)
            Dim i As Integer
            If tlArray Is Nothing Then
                i = 0
            Else
                i = tlArray.Length
            End If

            ReDim Preserve tlArray(i)
            tlArray(i) = oTimeChunks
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
        Public Sub Dispose()
            tlArray = Nothing
        End Sub
    End Class


    Public Class BuildChart
        Public Function Draw(ByVal LineChart As ChartBaseProperties, ByVal TimeLine() As TimeLine) As Image
        End Function
        Public Function Draw(ByVal LineChart As ChartBaseProperties, ByVal TimeLine() As TimeLine, ByVal retStream As IO.Stream)
        End Function

        Public Function Draw(ByVal LineChart As ChartBaseProperties, ByVal TimeChunks() As TimeChunkProperties) As Image

        End Function
        Public Function Draw(ByVal LineChart As ChartBaseProperties, ByVal TimeChunks() As TimeChunkProperties, ByVal retStream As IO.Stream)

        End Function
    End Class
End Namespace
