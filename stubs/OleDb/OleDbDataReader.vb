' Stand-in for System.Data.OleDb.OleDbDataReader on the Jet provider, which is not here: reads SQLite's
' rows by column name, giving back as dates the dates that were written as the culture's text, as Jet did.
Namespace Global.System.Data.OleDb
    Public Class OleDbDataReader
        Private drSqlite As Mono.Data.Sqlite.SqliteDataReader
        Private cnOwner As OleDbConnection

        Friend Sub New(ByVal pReader As Mono.Data.Sqlite.SqliteDataReader, ByVal pConnection As OleDbConnection)
            drSqlite = pReader
            cnOwner = pConnection
            cnOwner.colReaders.Add(Me)
        End Sub

        Public Function Read() As Boolean
            Return drSqlite.Read()
        End Function

        Default Public ReadOnly Property Item(ByVal pName As String) As Object
            Get
                Try
                    Return drSqlite(pName)
                Catch ex As FormatException
                    Return CDate(drSqlite.GetString(drSqlite.GetOrdinal(pName)))
                End Try
            End Get
        End Property

        Public Function GetBytes(ByVal pOrdinal As Integer, ByVal pFieldOffset As Long, ByVal pBuffer() As Byte, ByVal pBufferOffset As Integer, ByVal pLength As Integer) As Long
            Return drSqlite.GetBytes(pOrdinal, pFieldOffset, pBuffer, pBufferOffset, pLength)
        End Function

        Public Sub Close()
            drSqlite.Close()
            cnOwner.colReaders.Remove(Me)
        End Sub
    End Class
End Namespace
