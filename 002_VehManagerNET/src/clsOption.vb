' Mirrors one row of the Option table, tied to a vehicle through vehID, in the cached structure
' prv_clsOption. The structure constructor inserts a new row and reads back its generated optID;
' the integer constructor loads an existing row. Getters return only cached values, each setter
' immediately runs a single-column UPDATE keyed by optID, and Delete removes the row. Each
' constructor, setter and Delete opens and closes its own connection from sConnectString, and
' values reach the SQL text through FixQuotes.
Option Strict Off
Option Explicit On

Imports System.Data.OleDb

Public Class clsOption

    Public Structure typclsOption

        Public optID As Integer
        Public vehID As Integer
        Public optName As String
        Public optDesc As String

    End Structure

    Private prv_clsOption As typclsOption

    ''' <summary>
    ''' Inserts vehID, optName and optDesc; any optID in the passed structure is replaced by the key
    ''' the database assigns.
    ''' </summary>
    Public Sub New(ByVal ptypclsOption As typclsOption)

        Dim OleDbConn As New OleDbConnection(sConnectString), OleDbCmd As New System.Data.OleDb.OleDbCommand

        Dim sSQL As String
        Dim iRowsAffected As Int16

        OleDbConn.Open()
        Try
            sSQL = "INSERT INTO Option(vehID, optName, optDesc)"
            sSQL = sSQL & " VALUES ("
            sSQL = sSQL & FixQuotes(ptypclsOption.vehID) & ", "
            sSQL = sSQL & FixQuotes(ptypclsOption.optName) & ", "
            sSQL = sSQL & FixQuotes(ptypclsOption.optDesc) & ")"

            OleDbCmd.CommandText = sSQL
            OleDbCmd.CommandType = CommandType.Text
            OleDbCmd.Connection = OleDbConn

            iRowsAffected = OleDbCmd.ExecuteNonQuery()

            ' Copied before the key is read so the assignment below survives in the cache rather
            ' than being overwritten.
            prv_clsOption = ptypclsOption

            ' The new key is the one this connection's insert was given, so a row that another copy of
            ' the program adds meanwhile is not taken for it.
            sSQL = "SELECT @@IDENTITY"

            OleDbCmd.CommandText = sSQL

            ' Option Strict Off lets the Object from ExecuteScalar convert implicitly to Integer.
            prv_clsOption.optID = OleDbCmd.ExecuteScalar
        Finally
            OleDbConn.Close()

            OleDbConn.Dispose()
        End Try

    End Sub

    ''' <summary>
    ''' Loads one Option row by key.
    ''' </summary>
    Public Sub New(ByVal poptID As Int32)

        Dim OleDbConn As New OleDbConnection(sConnectString), OleDbCmd As New System.Data.OleDb.OleDbCommand
        ' Stays Nothing if ExecuteReader throws, hence the Nothing check before closing it.
        Dim OleDbDr As System.Data.OleDb.OleDbDataReader

        Dim sSQL As String
        Dim iRowsAffected As Int16

        OleDbConn.Open()
        Try
            sSQL = "SELECT * FROM Option WHERE optID = " & poptID

            OleDbCmd.CommandText = sSQL
            OleDbCmd.CommandType = CommandType.Text
            OleDbCmd.Connection = OleDbConn

            OleDbDr = OleDbCmd.ExecuteReader()
            ' Whether a row was found is not checked; for an unknown optID the first field read
            ' throws, after which the Finally still closes the reader and connection.
            OleDbDr.Read()

            prv_clsOption.optID = OleDbDr("optID")
            prv_clsOption.vehID = OleDbDr("vehID")
            ' ToString turns a NULL name or description into an empty string, while a NULL in the
            ' numeric columns still makes the load throw.
            prv_clsOption.optName = OleDbDr("optName").ToString()
            prv_clsOption.optDesc = OleDbDr("optDesc").ToString()
        Finally
            If Not OleDbDr Is Nothing Then OleDbDr.Close()
            OleDbConn.Close()

            OleDbConn.Dispose()
        End Try

    End Sub

    ''' <summary>
    ''' Returns True if the DELETE completes; on an error Err_Handler disposes the connection and
    ''' the function ends returning False. The cached fields remain readable afterwards.
    ''' </summary>
    Public Function Delete() As Boolean

        On Error GoTo Err_Handler

        Dim OleDbConn As New OleDbConnection(sConnectString), OleDbCmd As New System.Data.OleDb.OleDbCommand

        Dim sSQL As String
        Dim iRowsAffected As Int16

        ' delete
        OleDbConn.Open()

        OleDbCmd.CommandText = "DELETE FROM Option WHERE optID = " & prv_clsOption.optID
        OleDbCmd.CommandType = CommandType.Text
        OleDbCmd.Connection = OleDbConn

        iRowsAffected = OleDbCmd.ExecuteNonQuery()

        OleDbConn.Close()

        OleDbConn.Dispose()

        Return True

Err_Handler:

        OleDbConn.Dispose()

    End Function

    ''' <summary>
    ''' Only the constructors set this key, which each UPDATE and DELETE uses to find the row.
    ''' </summary>
    Public ReadOnly Property optID() As Int32

        Get
            Return prv_clsOption.optID
        End Get

    End Property

    Public Property vehID() As Int32

        Get
            Return prv_clsOption.vehID
        End Get

        Set(ByVal value As Int32)

            Dim OleDbConn As New OleDbConnection(sConnectString), OleDbCmd As New System.Data.OleDb.OleDbCommand

            Dim sSQL As String
            Dim iRowsAffected As Int16

            ' update
            OleDbConn.Open()
            Try
                OleDbCmd.CommandText = "UPDATE Option SET vehID = " & FixQuotes(value) & " WHERE optID = " & prv_clsOption.optID
                OleDbCmd.CommandType = CommandType.Text
                OleDbCmd.Connection = OleDbConn

                ' The cache changes before the UPDATE executes, so a failed UPDATE leaves the
                ' getter and the row disagreeing.
                prv_clsOption.vehID = value

                iRowsAffected = OleDbCmd.ExecuteNonQuery()
            Finally
                OleDbConn.Close()

                OleDbConn.Dispose()
            End Try

        End Set

    End Property

    Public Property optName() As String

        Get
            Return prv_clsOption.optName
        End Get

        Set(ByVal value As String)

            Dim OleDbConn As New OleDbConnection(sConnectString), OleDbCmd As New System.Data.OleDb.OleDbCommand

            Dim sSQL As String
            Dim iRowsAffected As Int16

            ' update
            OleDbConn.Open()
            Try
                ' Same pattern for optName; an optID that matches no row updates nothing and
                ' raises no error.
                OleDbCmd.CommandText = "UPDATE Option SET optName = " & FixQuotes(value) & " WHERE optID = " & prv_clsOption.optID
                OleDbCmd.CommandType = CommandType.Text
                OleDbCmd.Connection = OleDbConn

                prv_clsOption.optName = value

                iRowsAffected = OleDbCmd.ExecuteNonQuery()
            Finally
                OleDbConn.Close()

                OleDbConn.Dispose()
            End Try

        End Set

    End Property

    Public Property optDesc() As String

        Get
            Return prv_clsOption.optDesc
        End Get

        Set(ByVal value As String)

            Dim OleDbConn As New OleDbConnection(sConnectString), OleDbCmd As New System.Data.OleDb.OleDbCommand

            Dim sSQL As String
            Dim iRowsAffected As Int16

            ' update
            OleDbConn.Open()
            Try
                OleDbCmd.CommandText = "UPDATE Option SET optDesc = " & FixQuotes(value) & " WHERE optID = " & prv_clsOption.optID
                OleDbCmd.CommandType = CommandType.Text
                OleDbCmd.Connection = OleDbConn

                prv_clsOption.optDesc = value

                iRowsAffected = OleDbCmd.ExecuteNonQuery()
            Finally
                OleDbConn.Close()

                OleDbConn.Dispose()
            End Try

        End Set

    End Property

End Class
