' Stand-in for System.Data.OleDb.OleDbConnection with the Jet OLE DB provider, which is not here. The file
' named by Data Source ("\" read as the folder separator) is kept by SQLite through Mono.Data.Sqlite: WAL
' journal, so a write does not wait on another connection's open reader; foreign keys enforced on each
' Open, as Jet enforced its relations; a missing file refused, as Jet refused it.
Namespace Global.System.Data.OleDb
    Public Class OleDbConnection
        Inherits System.ComponentModel.Component

        Friend cnSqlite As Mono.Data.Sqlite.SqliteConnection
        Friend colReaders As New Collections.Generic.List(Of OleDbDataReader)

        Public Sub New(ByVal pConnectString As String)
            Dim sFile As String = ""
            For Each sPart As String In pConnectString.Split(";"c)
                If sPart.Trim.StartsWith("Data Source=", StringComparison.OrdinalIgnoreCase) Then sFile = sPart.Substring(sPart.IndexOf("=") + 1).Trim.Replace("\"c, IO.Path.DirectorySeparatorChar)
            Next
            cnSqlite = New Mono.Data.Sqlite.SqliteConnection("Data Source=" & sFile & ";Journal Mode=WAL;FailIfMissing=True")
        End Sub

        Public Sub Open()
            cnSqlite.Open()
            Dim cmdPragma As New Mono.Data.Sqlite.SqliteCommand("PRAGMA foreign_keys = ON", cnSqlite)
            cmdPragma.ExecuteNonQuery()
            cmdPragma.Dispose()
        End Sub

        ' As with OleDb, closing the connection closes the readers still open on it.
        Public Sub Close()
            For Each dr As OleDbDataReader In colReaders.ToArray
                dr.Close()
            Next
            cnSqlite.Close()
        End Sub

        Protected Overrides Sub Dispose(ByVal disposing As Boolean)
            If disposing Then
                Close()
                cnSqlite.Dispose()
            End If
            MyBase.Dispose(disposing)
        End Sub
    End Class
End Namespace
