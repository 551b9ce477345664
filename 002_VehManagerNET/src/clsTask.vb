' Mirrors one Task row, a name and a description under tskID, in the cached structure prv_clsTask.
' Constructing from a structure inserts a row and reads back the generated tskID; constructing
' from an integer loads that row. Getters read only the cache, each setter writes its one column
' at once with an UPDATE keyed by tskID, and Delete removes the row. Each constructor, setter and
' Delete opens and closes its own connection from sConnectString.
Option Strict Off
Option Explicit On

Imports System.Data.OleDb

Public Class clsTask

    Public Structure typclsTask

        Public tskID As Integer
        Public tskName As String
        Public tskDesc As String

    End Structure

    Private prv_clsTask As typclsTask

    ''' <summary>
    ''' Only tskName and tskDesc are inserted; the passed tskID is discarded in favour of the key
    ''' the database assigns.
    ''' </summary>
    Public Sub New(ByVal ptypclsTask As typclsTask)

        Dim OleDbConn As New OleDbConnection(sConnectString), OleDbCmd As New System.Data.OleDb.OleDbCommand

        Dim sSQL As String
        Dim iRowsAffected As Int16

        OleDbConn.Open()
        Try
            sSQL = "INSERT INTO Task(tskName, tskDesc)"
            sSQL = sSQL & " VALUES ("
            sSQL = sSQL & FixQuotes(ptypclsTask.tskName) & ", "
            sSQL = sSQL & FixQuotes(ptypclsTask.tskDesc) & ")"

            OleDbCmd.CommandText = sSQL
            OleDbCmd.CommandType = CommandType.Text
            OleDbCmd.Connection = OleDbConn

            iRowsAffected = OleDbCmd.ExecuteNonQuery()

            ' Must come before the key is read back, or copying the structure would overwrite the
            ' new tskID.
            prv_clsTask = ptypclsTask

            ' The new key is the one this connection's insert was given, so a row that another copy of
            ' the program adds meanwhile is not taken for it.
            sSQL = "SELECT @@IDENTITY"

            OleDbCmd.CommandText = sSQL

            ' The Object from ExecuteScalar converts implicitly to Integer because Option Strict
            ' is Off.
            prv_clsTask.tskID = OleDbCmd.ExecuteScalar
        Finally
            OleDbConn.Close()

            OleDbConn.Dispose()
        End Try

    End Sub

    ''' <summary>
    ''' Loads one Task row by key.
    ''' </summary>
    Public Sub New(ByVal ptskID As Int32)

        Dim OleDbConn As New OleDbConnection(sConnectString), OleDbCmd As New System.Data.OleDb.OleDbCommand
        Dim OleDbDr As System.Data.OleDb.OleDbDataReader

        Dim sSQL As String
        Dim iRowsAffected As Int16

        OleDbConn.Open()
        Try
            sSQL = "SELECT * FROM Task WHERE tskID = " & ptskID

            OleDbCmd.CommandText = sSQL
            OleDbCmd.CommandType = CommandType.Text
            OleDbCmd.Connection = OleDbConn

            OleDbDr = OleDbCmd.ExecuteReader()
            ' The result of Read is ignored, so an unknown tskID throws at the first field read;
            ' the Finally closes the reader only if ExecuteReader got as far as assigning it.
            OleDbDr.Read()

            prv_clsTask.tskID = OleDbDr("tskID")
            ' ToString maps a NULL name or description to an empty string instead of throwing.
            prv_clsTask.tskName = OleDbDr("tskName").ToString
            prv_clsTask.tskDesc = OleDbDr("tskDesc").ToString
        Finally
            If Not OleDbDr Is Nothing Then OleDbDr.Close()
            OleDbConn.Close()

            OleDbConn.Dispose()
        End Try

    End Sub

    ''' <summary>
    ''' Returns True on success; an error jumps to Err_Handler, which disposes the connection, and
    ''' the function returns its default False. Deleting leaves the cached fields and tskID
    ''' unchanged.
    ''' </summary>
    Public Function Delete() As Boolean

        On Error GoTo Err_Handler

        Dim OleDbConn As New OleDbConnection(sConnectString), OleDbCmd As New System.Data.OleDb.OleDbCommand

        Dim sSQL As String
        Dim iRowsAffected As Int16

        ' delete
        OleDbConn.Open()

        OleDbCmd.CommandText = "DELETE FROM Task WHERE tskID = " & prv_clsTask.tskID
        OleDbCmd.CommandType = CommandType.Text
        OleDbCmd.Connection = OleDbConn

        iRowsAffected = OleDbCmd.ExecuteNonQuery()

        OleDbConn.Close()

        OleDbConn.Dispose()

        Return True

Err_Handler:
        OleDbConn.Dispose()

    End Function

    Public ReadOnly Property tskID() As Int32

        Get
            Return prv_clsTask.tskID
        End Get

    End Property

    Public Property tskName() As String

        Get
            Return prv_clsTask.tskName
        End Get

        Set(ByVal value As String)

            Dim OleDbConn As New OleDbConnection(sConnectString), OleDbCmd As New System.Data.OleDb.OleDbCommand

            Dim sSQL As String
            Dim iRowsAffected As Int16

            ' update
            OleDbConn.Open()
            Try
                OleDbCmd.CommandText = "UPDATE Task SET tskName = " & FixQuotes(value) & " WHERE tskID = " & prv_clsTask.tskID
                OleDbCmd.CommandType = CommandType.Text
                OleDbCmd.Connection = OleDbConn

                ' The cache is set before the UPDATE runs, so if the UPDATE throws, the getter
                ' already reports the new name.
                prv_clsTask.tskName = value

                iRowsAffected = OleDbCmd.ExecuteNonQuery()
            Finally
                OleDbConn.Close()

                OleDbConn.Dispose()
            End Try

        End Set

    End Property

    Public Property tskDesc() As String

        Get
            Return prv_clsTask.tskDesc
        End Get

        Set(ByVal value As String)

            Dim OleDbConn As New OleDbConnection(sConnectString), OleDbCmd As New System.Data.OleDb.OleDbCommand

            Dim sSQL As String
            Dim iRowsAffected As Int16

            ' update
            OleDbConn.Open()
            Try
                ' As with tskName, an UPDATE whose tskID matches no row changes nothing and raises
                ' no error.
                OleDbCmd.CommandText = "UPDATE Task SET tskDesc = " & FixQuotes(value) & " WHERE tskID = " & prv_clsTask.tskID
                OleDbCmd.CommandType = CommandType.Text
                OleDbCmd.Connection = OleDbConn

                prv_clsTask.tskDesc = value

                iRowsAffected = OleDbCmd.ExecuteNonQuery()
            Finally
                OleDbConn.Close()

                OleDbConn.Dispose()
            End Try

        End Set

    End Property

End Class
