' Mirrors one row of the Manager table in the cached structure prv_clsManager. The structure
' constructor inserts a new row and reads back its generated mgrID; the integer constructor loads
' an existing row by mgrID. Getters return only cached values, while each setter at once runs an
' UPDATE of its single column for the row keyed by mgrID, and Delete removes that row. Each
' constructor, setter and Delete opens and closes its own connection from sConnectString, with
' values placed in the SQL text through FixQuotes. Option Strict Off lets reader fields and the
' scalar result convert implicitly to the structure's types.
Option Strict Off
Option Explicit On

Imports System.Data.OleDb

Public Class clsManager

    ''' <summary>
    ''' Value type passed in by callers; its mgrID is ignored on insert and filled from the
    ''' database.
    ''' </summary>
    Public Structure typclsManager
        Public mgrID As Integer
        Public vehID As Integer
        Public tskID As Integer
        Public mgrIntervalDist As Double
        Public mgrIntervalTime As Double
        Public mgrTimeType As String
    End Structure

    Private prv_clsManager As typclsManager

    ''' <summary>
    ''' Inserts every field except mgrID, since the database assigns it, then copies the structure
    ''' into the cache before overwriting its mgrID with the new key.
    ''' </summary>
    Public Sub New(ByVal ptypclsManager As typclsManager)

        Dim OleDbConn As New OleDbConnection(sConnectString), OleDbCmd As New System.Data.OleDb.OleDbCommand

        Dim sSQL As String
        Dim iRowsAffected As Int16

        OleDbConn.Open()
        Try
            sSQL = "INSERT INTO Manager(vehID, tskID, mgrIntervalDist, mgrIntervalTime, mgrTimeType)"
            sSQL = sSQL & " VALUES ("
            sSQL = sSQL & FixQuotes(ptypclsManager.vehID) & ", "
            sSQL = sSQL & FixQuotes(ptypclsManager.tskID) & ", "
            sSQL = sSQL & FixQuotes(ptypclsManager.mgrIntervalDist) & ", "
            sSQL = sSQL & FixQuotes(ptypclsManager.mgrIntervalTime) & ", "
            sSQL = sSQL & FixQuotes(ptypclsManager.mgrTimeType) & ")"

            OleDbCmd.CommandText = sSQL
            OleDbCmd.CommandType = CommandType.Text
            OleDbCmd.Connection = OleDbConn

            iRowsAffected = OleDbCmd.ExecuteNonQuery()

            ' The copy must come before the key assignment below, or replacing the structure would
            ' lose the new mgrID.
            prv_clsManager = ptypclsManager

            ' The new key is the one this connection's insert was given, so a row that another copy of
            ' the program adds meanwhile is not taken for it.
            sSQL = "SELECT @@IDENTITY"

            OleDbCmd.CommandText = sSQL

            ' ExecuteScalar returns an Object, which converts implicitly to Integer here.
            prv_clsManager.mgrID = OleDbCmd.ExecuteScalar
        Finally
            OleDbConn.Close()

            OleDbConn.Dispose()
        End Try

    End Sub

    ''' <summary>
    ''' Loads one Manager row by key.
    ''' </summary>
    Public Sub New(ByVal pmgrID As Int32)

        Dim OleDbConn As New OleDbConnection(sConnectString), OleDbCmd As New System.Data.OleDb.OleDbCommand
        ' Stays unassigned if ExecuteReader throws, which is why the Finally checks it for Nothing
        ' before closing.
        Dim OleDbDr As System.Data.OleDb.OleDbDataReader

        Dim sSQL As String
        Dim iRowsAffected As Int16

        OleDbConn.Open()
        Try
            sSQL = "SELECT * FROM Manager WHERE mgrID = " & pmgrID

            OleDbCmd.CommandText = sSQL
            OleDbCmd.CommandType = CommandType.Text
            OleDbCmd.Connection = OleDbConn

            OleDbDr = OleDbCmd.ExecuteReader()
            ' The result of Read is not checked: if no row has this mgrID, the first field read
            ' throws and the exception leaves the constructor after the Finally cleanup.
            OleDbDr.Read()

            prv_clsManager.mgrID = OleDbDr("mgrID")

            prv_clsManager.vehID = OleDbDr("vehID")

            prv_clsManager.tskID = OleDbDr("tskID")

            prv_clsManager.mgrIntervalDist = OleDbDr("mgrIntervalDist")

            prv_clsManager.mgrIntervalTime = OleDbDr("mgrIntervalTime")

            ' Fields are assigned with no DBNull check, so a NULL in any column makes the load
            ' throw.
            prv_clsManager.mgrTimeType = OleDbDr("mgrTimeType")
        Finally
            If Not OleDbDr Is Nothing Then OleDbDr.Close()
            OleDbConn.Close()

            OleDbConn.Dispose()
        End Try

    End Sub

    ''' <summary>
    ''' Returns True when the DELETE runs without error; on an error control jumps to Err_Handler,
    ''' which disposes the connection and lets the function end with its default False. The cached
    ''' values stay readable after a delete, and a mgrID matching no row still returns True.
    ''' </summary>
    Public Function Delete() As Boolean

        On Error GoTo Err_Handler

        Dim OleDbConn As New OleDbConnection(sConnectString), OleDbCmd As New System.Data.OleDb.OleDbCommand

        Dim sSQL As String
        Dim iRowsAffected As Int16

        ' delete
        OleDbConn.Open()

        OleDbCmd.CommandText = "DELETE FROM Manager WHERE mgrID = " & prv_clsManager.mgrID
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
    ''' Read-only because only the constructors set the key that each UPDATE and DELETE targets.
    ''' </summary>
    Public ReadOnly Property mgrID() As Int32

        Get
            Return prv_clsManager.mgrID
        End Get

    End Property

    Public Property vehID() As Int32

        Get
            Return prv_clsManager.vehID
        End Get

        Set(ByVal value As Int32)

            Dim OleDbConn As New OleDbConnection(sConnectString), OleDbCmd As New System.Data.OleDb.OleDbCommand

            Dim sSQL As String
            Dim iRowsAffected As Int16

            ' update
            OleDbConn.Open()
            Try
                OleDbCmd.CommandText = "UPDATE Manager SET vehID = " & FixQuotes(value) & " WHERE mgrID = " & prv_clsManager.mgrID
                OleDbCmd.CommandType = CommandType.Text
                OleDbCmd.Connection = OleDbConn

                ' The cache is updated before the UPDATE runs, so if ExecuteNonQuery throws, the
                ' getter already returns the new value while the row keeps the old one.
                prv_clsManager.vehID = value

                iRowsAffected = OleDbCmd.ExecuteNonQuery()
            Finally
                OleDbConn.Close()

                OleDbConn.Dispose()
            End Try

        End Set

    End Property

    ''' <summary>
    ''' Same pattern as vehID: cache first, then an UPDATE keyed by mgrID; an UPDATE matching no row
    ''' changes nothing and raises no error.
    ''' </summary>
    Public Property tskID() As Int32

        Get
            Return prv_clsManager.tskID
        End Get

        Set(ByVal value As Int32)

            Dim OleDbConn As New OleDbConnection(sConnectString), OleDbCmd As New System.Data.OleDb.OleDbCommand

            Dim sSQL As String
            Dim iRowsAffected As Int16

            ' update
            OleDbConn.Open()
            Try
                OleDbCmd.CommandText = "UPDATE Manager SET tskID = " & FixQuotes(value) & " WHERE mgrID = " & prv_clsManager.mgrID
                OleDbCmd.CommandType = CommandType.Text
                OleDbCmd.Connection = OleDbConn

                prv_clsManager.tskID = value

                iRowsAffected = OleDbCmd.ExecuteNonQuery()
            Finally
                OleDbConn.Close()

                OleDbConn.Dispose()
            End Try

        End Set

    End Property

    Public Property mgrIntervalDist() As Double

        Get
            Return prv_clsManager.mgrIntervalDist
        End Get

        Set(ByVal value As Double)

            Dim OleDbConn As New OleDbConnection(sConnectString), OleDbCmd As New System.Data.OleDb.OleDbCommand

            Dim sSQL As String
            Dim iRowsAffected As Int16

            ' update
            OleDbConn.Open()
            Try
                OleDbCmd.CommandText = "UPDATE Manager SET mgrIntervalDist = " & FixQuotes(value) & " WHERE mgrID = " & prv_clsManager.mgrID
                OleDbCmd.CommandType = CommandType.Text
                OleDbCmd.Connection = OleDbConn

                prv_clsManager.mgrIntervalDist = value

                iRowsAffected = OleDbCmd.ExecuteNonQuery()
            Finally
                OleDbConn.Close()

                OleDbConn.Dispose()
            End Try

        End Set

    End Property

    Public Property mgrIntervalTime() As Double

        Get
            Return prv_clsManager.mgrIntervalTime
        End Get

        Set(ByVal value As Double)

            Dim OleDbConn As New OleDbConnection(sConnectString), OleDbCmd As New System.Data.OleDb.OleDbCommand

            Dim sSQL As String
            Dim iRowsAffected As Int16

            ' update
            OleDbConn.Open()
            Try
                OleDbCmd.CommandText = "UPDATE Manager SET mgrIntervalTime = " & FixQuotes(value) & " WHERE mgrID = " & prv_clsManager.mgrID
                OleDbCmd.CommandType = CommandType.Text
                OleDbCmd.Connection = OleDbConn

                prv_clsManager.mgrIntervalTime = value

                iRowsAffected = OleDbCmd.ExecuteNonQuery()
            Finally
                OleDbConn.Close()

                OleDbConn.Dispose()
            End Try

        End Set

    End Property

    Public Property mgrTimeType() As String

        Get
            Return prv_clsManager.mgrTimeType
        End Get

        Set(ByVal value As String)

            Dim OleDbConn As New OleDbConnection(sConnectString), OleDbCmd As New System.Data.OleDb.OleDbCommand

            Dim sSQL As String
            Dim iRowsAffected As Int16

            ' update
            OleDbConn.Open()
            Try
                OleDbCmd.CommandText = "UPDATE Manager SET mgrTimeType = " & FixQuotes(value) & " WHERE mgrID = " & prv_clsManager.mgrID
                OleDbCmd.CommandType = CommandType.Text
                OleDbCmd.Connection = OleDbConn

                prv_clsManager.mgrTimeType = value

                iRowsAffected = OleDbCmd.ExecuteNonQuery()
            Finally
                OleDbConn.Close()

                OleDbConn.Dispose()
            End Try

        End Set

    End Property

End Class
