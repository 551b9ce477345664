' Stand-in for System.Data.OleDb.OleDbDataReader on the Jet provider, which is not here. It takes all of
' SQLite's rows at once, so no reader left open holds the file locked, and reads them by column name,
' giving back as dates the dates that were written as the culture's text, as Jet did.
Namespace Global.System.Data.OleDb
    Public Class OleDbDataReader
        Private colNames As New Collections.Generic.Dictionary(Of String, Integer)(StringComparer.OrdinalIgnoreCase)
        Private colRows As New Collections.Generic.List(Of Object())
        Private nRow As Integer = -1

        Friend Sub New(ByVal pCommand As Mono.Data.Sqlite.SqliteCommand)
            Dim drSqlite As Mono.Data.Sqlite.SqliteDataReader = pCommand.ExecuteReader()
            For i As Integer = drSqlite.FieldCount - 1 To 0 Step -1
                colNames(drSqlite.GetName(i)) = i
            Next
            While drSqlite.Read()
                Dim objRow(drSqlite.FieldCount - 1) As Object
                For i As Integer = 0 To objRow.Length - 1
                    Try
                        objRow(i) = drSqlite.GetValue(i)
                    Catch ex As FormatException
                        objRow(i) = CDate(drSqlite.GetString(i))
                    End Try
                Next
                colRows.Add(objRow)
            End While
            drSqlite.Close()
            pCommand.Dispose()
        End Sub

        Public Function Read() As Boolean
            nRow += 1
            Return nRow < colRows.Count
        End Function

        Default Public ReadOnly Property Item(ByVal pName As String) As Object
            Get
                Return colRows(nRow)(colNames(pName))
            End Get
        End Property

        Public Function GetBytes(ByVal pOrdinal As Integer, ByVal pFieldOffset As Long, ByVal pBuffer() As Byte, ByVal pBufferOffset As Integer, ByVal pLength As Integer) As Long
            Dim bytValue() As Byte = CType(colRows(nRow)(pOrdinal), Byte())
            If pBuffer Is Nothing Then Return bytValue.Length
            pLength = CInt(Math.Min(pLength, bytValue.Length - pFieldOffset))
            Array.Copy(bytValue, pFieldOffset, pBuffer, pBufferOffset, pLength)
            Return pLength
        End Function

        Public Sub Close()
        End Sub
    End Class
End Namespace
