' Stand-in for System.Data.OleDb.OleDbCommand on the Jet provider, which is not here: the SQL goes to
' SQLite with its ? parameters bound in order, Jet's bare NOW (outside quoted text) read as the
' local date and time, in the layout SQLite keeps dates in, and @@IDENTITY as the key that this
' connection's last insert was given.
Namespace Global.System.Data.OleDb
    Public Class OleDbCommand
        Inherits System.ComponentModel.Component

        Public Property CommandText As String
        Public Property CommandType As CommandType = CommandType.Text
        Public Property Connection As OleDbConnection
        Public ReadOnly Property Parameters As New OleDbParameterCollection

        Public Sub New()
        End Sub

        Public Sub New(ByVal pCommandText As String, ByVal pConnection As OleDbConnection)
            CommandText = pCommandText
            Connection = pConnection
        End Sub

        Private Function SqliteCommand() As Mono.Data.Sqlite.SqliteCommand
            Dim sSQL As String = Text.RegularExpressions.Regex.Replace(CommandText, "'[^']*'|\bNOW\b(\(\))?|@@IDENTITY\b", Function(m) If(m.Value.StartsWith("'"), m.Value, If(m.Value.StartsWith("@"), "last_insert_rowid()", "datetime('now','localtime')")), Text.RegularExpressions.RegexOptions.IgnoreCase)
            Dim cmd As New Mono.Data.Sqlite.SqliteCommand(sSQL, Connection.cnSqlite)
            For Each prm As OleDbParameter In Parameters
                cmd.Parameters.Add(New Mono.Data.Sqlite.SqliteParameter With {.Value = prm.SqliteValue})
            Next
            Return cmd
        End Function

        Public Function ExecuteReader() As OleDbDataReader
            Return New OleDbDataReader(SqliteCommand())
        End Function

        Public Function ExecuteScalar() As Object
            Using cmd As Mono.Data.Sqlite.SqliteCommand = SqliteCommand()
                Return cmd.ExecuteScalar()
            End Using
        End Function

        Public Function ExecuteNonQuery() As Integer
            Using cmd As Mono.Data.Sqlite.SqliteCommand = SqliteCommand()
                Return cmd.ExecuteNonQuery()
            End Using
        End Function
    End Class
End Namespace
