' Stand-in for System.Data.OleDb.OleDbConnection with the Jet OLE DB provider, which is not here. The file
' named by Data Source ("\" read as the folder separator) is kept by SQLite through Mono.Data.Sqlite, with
' foreign keys enforced on each Open, as Jet enforced its relations; a missing file is refused, as by Jet.
Namespace Global.System.Data.OleDb
    Public Class OleDbConnection
        Inherits System.ComponentModel.Component

        Friend cnSqlite As Mono.Data.Sqlite.SqliteConnection

        Public Sub New(ByVal pConnectString As String)
            Dim sFile As String = ""
            For Each sPart As String In pConnectString.Split(";"c)
                If sPart.Trim.StartsWith("Data Source=", StringComparison.OrdinalIgnoreCase) Then sFile = sPart.Substring(sPart.IndexOf("=") + 1).Trim.Replace("\"c, IO.Path.DirectorySeparatorChar)
            Next
            cnSqlite = New Mono.Data.Sqlite.SqliteConnection("Data Source=" & sFile & ";FailIfMissing=True")
        End Sub

        Public Sub Open()
            cnSqlite.Open()
            Dim cmdPragma As New Mono.Data.Sqlite.SqliteCommand("PRAGMA foreign_keys = ON", cnSqlite)
            cmdPragma.ExecuteNonQuery()
            cmdPragma.Dispose()
        End Sub

        Public Sub Close()
            cnSqlite.Close()
        End Sub

        Protected Overrides Sub Dispose(ByVal disposing As Boolean)
            If disposing Then cnSqlite.Dispose()
            MyBase.Dispose(disposing)
        End Sub
    End Class
End Namespace
