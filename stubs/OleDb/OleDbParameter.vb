' Stand-in for System.Data.OleDb.OleDbParameter, OleDbParameterCollection and OleDbType on the Jet
' provider, which is not here: a parameter's value goes to SQLite as its OleDbType's .NET type.
Namespace Global.System.Data.OleDb
    Public Enum OleDbType
        Empty = 0
        SmallInt = 2
        [Integer] = 3
        [Double] = 5
        Currency = 6
        [Date] = 7
        VarWChar = 202
        LongVarBinary = 205
    End Enum

    Public Class OleDbParameter
        Public Property ParameterName As String
        Public Property OleDbType As OleDbType
        Public Property Value As Object

        Public Sub New(ByVal pName As String, ByVal pType As OleDbType)
            ParameterName = pName
            OleDbType = pType
        End Sub

        ''' <summary>
        ''' Size, direction, nullability, precision, scale and source column and version are dropped
        ''' here, where the real class keeps them.
        ''' </summary>
        Public Sub New(ByVal pName As String, ByVal pType As OleDbType, ByVal pSize As Integer, ByVal pDirection As ParameterDirection, ByVal pIsNullable As Boolean, ByVal pPrecision As Byte, ByVal pScale As Byte, ByVal pSourceColumn As String, ByVal pSourceVersion As DataRowVersion, ByVal pValue As Object)
            Me.New(pName, pType)
            Value = pValue
        End Sub

        Friend Function SqliteValue() As Object
            If Value Is Nothing OrElse IsDBNull(Value) Then Return DBNull.Value
            Select Case OleDbType
                Case OleDbType.Date : Return CDate(Value)
                Case OleDbType.Currency : Return CDec(Value)
                Case OleDbType.Double : Return CDbl(Value)
                Case OleDbType.Integer : Return CInt(Value)
                Case OleDbType.SmallInt : Return CShort(Value)
                Case OleDbType.VarWChar : Return CStr(Value)
            End Select
            Return Value
        End Function
    End Class

    Public Class OleDbParameterCollection
        Inherits Collections.Generic.List(Of OleDbParameter)

        Public Overloads Function Add(ByVal pName As String, ByVal pType As OleDbType) As OleDbParameter
            Dim prm As New OleDbParameter(pName, pType)
            Add(prm)
            Return prm
        End Function

        ''' <summary>
        ''' Unlike the real class, the type is not inferred from the value: it stays Empty.
        ''' </summary>
        Public Function AddWithValue(ByVal pName As String, ByVal pValue As Object) As OleDbParameter
            Dim prm As OleDbParameter = Add(pName, OleDbType.Empty)
            prm.Value = pValue
            Return prm
        End Function
    End Class
End Namespace
