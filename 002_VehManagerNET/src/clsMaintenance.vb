''' <summary>
''' Wraps one row of the Maintenance table: a private structure caches the row's columns, getters
''' answer from that copy, and each setter writes its one column straight to the row identified by
''' the cached mntID. An instance is made in one of two ways. It can insert a new row from a
''' structure and then take the key the database assigned. Or it can load an existing row by that
''' key. Every call opens and disposes its own connection, and Delete reports an error as False
''' rather than by throwing.
''' </summary>
Public Class clsMaintenance
    ''' <summary>
    ''' Columns of one Maintenance row, used both as the input to the inserting constructor and as
    ''' the cached state; mntID is filled by the class, not taken from the caller.
    ''' </summary>
    Public Structure typclsMaintenance
        Public mntID As Integer
        Public vehID As Integer
        Public mntDate As DateTime
        Public tskID As Integer
        Public mntDoneBy As String
        Public mntOdometer As Double
        Public mntCost As Decimal
        Public mntMisc As String
        Public mntWarrantyWork As Boolean
    End Structure


    ''' <summary>
    ''' Cached row; it reflects this object's own writes only, since nothing re-reads the row.
    ''' </summary>
    Private prv_clsMaintenance As typclsMaintenance

    ''' <summary>
    ''' Inserts a new row from the given values and keeps them, with mntID replaced by the key the
    ''' database assigned. The caller's mntID is ignored. If any step throws, the connection is
    ''' still released and no object is produced.
    ''' </summary>
    Public Sub New(ByVal ptypclsMaintenance As typclsMaintenance)

        Dim cCmd As OleDb.OleDbCommand
        Dim cConn As OleDb.OleDbConnection
        Dim cRdr As OleDb.OleDbDataReader
        Dim n_RecordsAffected As Short
        Dim s_SQL As String

        prv_clsMaintenance = New typclsMaintenance

        cConn = New OleDb.OleDbConnection(sConnectString)
        cCmd = New OleDb.OleDbCommand
        cConn.Open()
        Try
            ' Eight columns, eight ? placeholders and eight parameters, bound by position: the Add
            ' calls below must follow this column order, whatever their @ names say.
            s_SQL = "INSERT INTO Maintenance(vehID, mntDate, tskID, " & _
                                            "mntDoneBy, mntOdometer, mntCost, " & _
                                            "mntMisc, mntWarrantyWork)"
            s_SQL = s_SQL & " VALUES (?, ?, ?, ?, ?, ?, ?, ?)"
            cCmd.Parameters.AddWithValue("@vehID", ptypclsMaintenance.vehID)
            cCmd.Parameters.Add("@mntDate", OleDb.OleDbType.Date).Value = ptypclsMaintenance.mntDate
            cCmd.Parameters.AddWithValue("@tskID", ptypclsMaintenance.tskID)
            ' A Nothing string is sent as an empty string, here and for mntMisc.
            cCmd.Parameters.AddWithValue("@mntDoneBy", If(ptypclsMaintenance.mntDoneBy, String.Empty))
            ' The odometer, task id, vehicle id and warranty flag take their OLE DB type from the
            ' .NET value (Double, Integer, Boolean), while the date and cost are typed explicitly.
            cCmd.Parameters.AddWithValue("@mntOdometer", ptypclsMaintenance.mntOdometer)
            cCmd.Parameters.Add("@mntCost", OleDb.OleDbType.Currency).Value = ptypclsMaintenance.mntCost
            cCmd.Parameters.AddWithValue("@mntMisc", If(ptypclsMaintenance.mntMisc, String.Empty))
            cCmd.Parameters.AddWithValue("@mntWarrantyWork", ptypclsMaintenance.mntWarrantyWork)
            cCmd.CommandText = s_SQL
            cCmd.CommandType = CommandType.Text
            cCmd.Connection = cConn
            n_RecordsAffected = cCmd.ExecuteNonQuery()

            ' The structure assignment copies the values. Only the key in the copy is replaced
            ' next, and only after the insert has succeeded.
            prv_clsMaintenance = ptypclsMaintenance

            ' Same id rule as the insurance insert: the id is the one this connection's insert was
            ' given, so a row that another copy of the program adds meanwhile is not taken for it.
            s_SQL = "SELECT @@IDENTITY"
            ' Drop the eight insert parameters before the command is reused for the parameterless
            ' identity query.
            cCmd.Parameters.Clear()
            cCmd.CommandText = s_SQL
            ' Delete and every setter put this key in their WHERE clause.
            prv_clsMaintenance.mntID = cCmd.ExecuteScalar()
        Finally
            cConn.Close()
            cConn.Dispose()
        End Try

    End Sub

    ''' <summary>
    ''' Loads an existing row by its key into the cached copy.
    ''' </summary>
    Public Sub New(ByVal pmntID As Integer)
        Dim cCmd As OleDb.OleDbCommand
        Dim cConn As OleDb.OleDbConnection
        Dim cRdr As OleDb.OleDbDataReader
        Dim s_SQL As String

        prv_clsMaintenance = New typclsMaintenance

        cConn = New OleDb.OleDbConnection(sConnectString)
        cCmd = New OleDb.OleDbCommand
        cConn.Open()
        Try
            ' The Integer key is concatenated as digits; for example, 7 gives WHERE mntID = 7.
            s_SQL = "SELECT * FROM Maintenance " & _
                    "WHERE mntID = " & pmntID
            cCmd.CommandText = s_SQL
            cCmd.CommandType = CommandType.Text
            cCmd.Connection = cConn

            cRdr = cCmd.ExecuteReader()
            ' Read's result is not checked, so the key must exist. With no matching row, the first
            ' Item access throws, and the Finally block still closes the reader and connection.
            cRdr.Read()
            prv_clsMaintenance.mntID = cRdr.Item("mntID")
            prv_clsMaintenance.vehID = cRdr.Item("vehID")
            prv_clsMaintenance.mntDate = cRdr.Item("mntDate")
            prv_clsMaintenance.tskID = cRdr.Item("tskID")
            ' Each member, text included, takes the reader's Object value by implicit conversion,
            ' with no ToString step.
            prv_clsMaintenance.mntDoneBy = cRdr.Item("mntDoneBy")
            prv_clsMaintenance.mntOdometer = cRdr.Item("mntOdometer")
            prv_clsMaintenance.mntCost = cRdr.Item("mntCost")
            prv_clsMaintenance.mntMisc = cRdr.Item("mntMisc")
            prv_clsMaintenance.mntWarrantyWork = cRdr.Item("mntWarrantyWork")
        Finally
            ' The reader is Nothing if ExecuteReader threw, hence the check.
            If Not cRdr Is Nothing Then cRdr.Close()
            cConn.Close()
            cConn.Dispose()
        End Try
    End Sub

    ''' <summary>
    ''' Deletes the row with the cached key and returns True once the statement has run, or False if
    ''' any step raised an error. The affected-row count is not examined, and the cached values
    ''' remain afterwards.
    ''' </summary>
    Public Function Delete() As Boolean
        ' Errors jump to Delete_Err instead of reaching the caller.
        On Error GoTo Delete_Err

        Dim cCmd As OleDb.OleDbCommand
        Dim cConn As OleDb.OleDbConnection
        Dim n_RecordsAffected As Short
        Dim s_SQL As String

        cConn = New OleDb.OleDbConnection(sConnectString)
        cCmd = New OleDb.OleDbCommand
        cConn.Open()

        s_SQL = "DELETE FROM Maintenance WHERE mntID = " & prv_clsMaintenance.mntID
        cCmd.CommandText = s_SQL
        cCmd.CommandType = CommandType.Text
        cCmd.Connection = cConn
        n_RecordsAffected = cCmd.ExecuteNonQuery()

        cConn.Close()
        cConn.Dispose()

        ' Returning before the label keeps the success path out of the error handler.
        Return True
Delete_Err:
        cConn.Dispose()
        Return False
    End Function

    ''' <summary>
    ''' Read-only, since the key is what every UPDATE and the DELETE use to find the row.
    ''' </summary>
    Public ReadOnly Property mntID() As Integer
        Get
            Return prv_clsMaintenance.mntID
        End Get

    End Property

    ''' <summary>
    ''' Each setter below opens its own connection, binds the value to the single ? placeholder,
    ''' updates the cached member, runs an UPDATE of that one column keyed by mntID, and closes the
    ''' connection in Finally. Setting several properties makes one round trip each.
    ''' </summary>
    Public Property vehID() As Integer
        Get
            Return prv_clsMaintenance.vehID
        End Get
        Set(ByVal Value As Integer)

            Dim cCmd As OleDb.OleDbCommand
            Dim cConn As OleDb.OleDbConnection
            Dim n_RecordsAffected As Short
            Dim s_SQL As String

            cConn = New OleDb.OleDbConnection(sConnectString)
            cCmd = New OleDb.OleDbCommand
            cConn.Open()
            Try
                s_SQL = "UPDATE Maintenance SET " & _
                        "vehID = ?" & _
                        " WHERE mntID = " & prv_clsMaintenance.mntID
                cCmd.Parameters.AddWithValue("@vehID", Value)
                cCmd.CommandText = s_SQL
                cCmd.CommandType = CommandType.Text
                cCmd.Connection = cConn

                prv_clsMaintenance.vehID = Value
                n_RecordsAffected = cCmd.ExecuteNonQuery()
            Finally
                cConn.Close()
                cConn.Dispose()
            End Try
        End Set
    End Property

    Public Property mntDate() As DateTime
        Get
            Return prv_clsMaintenance.mntDate
        End Get
        Set(ByVal Value As DateTime)

            Dim cCmd As OleDb.OleDbCommand
            Dim cConn As OleDb.OleDbConnection
            Dim n_RecordsAffected As Short
            Dim s_SQL As String

            cConn = New OleDb.OleDbConnection(sConnectString)
            cCmd = New OleDb.OleDbCommand
            cConn.Open()
            Try
                s_SQL = "UPDATE Maintenance SET " & _
                        "mntDate = ?" & _
                        " WHERE mntID = " & prv_clsMaintenance.mntID
                ' The date is bound with an explicit OLE DB date type, as in the insert.
                cCmd.Parameters.Add("@mntDate", OleDb.OleDbType.Date).Value = Value
                cCmd.CommandText = s_SQL
                cCmd.CommandType = CommandType.Text
                cCmd.Connection = cConn


                prv_clsMaintenance.mntDate = Value
                n_RecordsAffected = cCmd.ExecuteNonQuery()
            Finally
                cConn.Close()
                cConn.Dispose()
            End Try
        End Set
    End Property

    Public Property tskID() As Integer
        Get
            Return prv_clsMaintenance.tskID
        End Get
        Set(ByVal Value As Integer)

            Dim cCmd As OleDb.OleDbCommand
            Dim cConn As OleDb.OleDbConnection
            Dim n_RecordsAffected As Short
            Dim s_SQL As String

            cConn = New OleDb.OleDbConnection(sConnectString)
            cCmd = New OleDb.OleDbCommand
            cConn.Open()
            Try
                s_SQL = "UPDATE Maintenance SET " & _
                        "tskID = ?" & _
                        " WHERE mntID = " & prv_clsMaintenance.mntID
                ' The Integer value makes AddWithValue infer an integer parameter.
                cCmd.Parameters.AddWithValue("@tskID", Value)
                cCmd.CommandText = s_SQL
                cCmd.CommandType = CommandType.Text
                cCmd.Connection = cConn


                prv_clsMaintenance.tskID = Value
                n_RecordsAffected = cCmd.ExecuteNonQuery()
            Finally
                cConn.Close()
                cConn.Dispose()
            End Try
        End Set
    End Property

    Public Property mntDoneBy() As String
        Get
            Return prv_clsMaintenance.mntDoneBy
        End Get
        Set(ByVal Value As String)

            Dim cCmd As OleDb.OleDbCommand
            Dim cConn As OleDb.OleDbConnection
            Dim n_RecordsAffected As Short
            Dim s_SQL As String

            cConn = New OleDb.OleDbConnection(sConnectString)
            cCmd = New OleDb.OleDbCommand
            cConn.Open()
            Try
                s_SQL = "UPDATE Maintenance SET " & _
                        "mntDoneBy = ?" & _
                        " WHERE mntID = " & prv_clsMaintenance.mntID
                ' A Nothing value is written as an empty string, but the cached member keeps
                ' Nothing until the row is loaded again.
                cCmd.Parameters.AddWithValue("@mntDoneBy", If(Value, String.Empty))
                cCmd.CommandText = s_SQL
                cCmd.CommandType = CommandType.Text
                cCmd.Connection = cConn


                prv_clsMaintenance.mntDoneBy = Value
                n_RecordsAffected = cCmd.ExecuteNonQuery()
            Finally
                cConn.Close()
                cConn.Dispose()
            End Try
        End Set
    End Property

    Public Property mntOdometer() As Double
        Get
            Return prv_clsMaintenance.mntOdometer
        End Get
        Set(ByVal Value As Double)

            Dim cCmd As OleDb.OleDbCommand
            Dim cConn As OleDb.OleDbConnection
            Dim n_RecordsAffected As Short
            Dim s_SQL As String

            cConn = New OleDb.OleDbConnection(sConnectString)
            cCmd = New OleDb.OleDbCommand
            cConn.Open()
            Try
                s_SQL = "UPDATE Maintenance SET " & _
                        "mntOdometer = ?" & _
                        " WHERE mntID = " & prv_clsMaintenance.mntID
                ' The Double value makes AddWithValue infer a double-precision parameter.
                cCmd.Parameters.AddWithValue("@mntOdometer", Value)
                cCmd.CommandText = s_SQL
                cCmd.CommandType = CommandType.Text
                cCmd.Connection = cConn


                prv_clsMaintenance.mntOdometer = Value
                n_RecordsAffected = cCmd.ExecuteNonQuery()
            Finally
                cConn.Close()
                cConn.Dispose()
            End Try
        End Set
    End Property

    Public Property mntCost() As Decimal
        Get
            Return prv_clsMaintenance.mntCost
        End Get
        Set(ByVal Value As Decimal)

            Dim cCmd As OleDb.OleDbCommand
            Dim cConn As OleDb.OleDbConnection
            Dim n_RecordsAffected As Short
            Dim s_SQL As String

            cConn = New OleDb.OleDbConnection(sConnectString)
            cCmd = New OleDb.OleDbCommand
            cConn.Open()
            Try
                s_SQL = "UPDATE Maintenance SET " & _
                        "mntCost = ?" & _
                        " WHERE mntID = " & prv_clsMaintenance.mntID
                ' Bound as OLE DB Currency, which keeps four decimal places, as in the insert.
                cCmd.Parameters.Add("@mntCost", OleDb.OleDbType.Currency).Value = Value
                cCmd.CommandText = s_SQL
                cCmd.CommandType = CommandType.Text
                cCmd.Connection = cConn


                prv_clsMaintenance.mntCost = Value
                n_RecordsAffected = cCmd.ExecuteNonQuery()
            Finally
                cConn.Close()
                cConn.Dispose()
            End Try
        End Set
    End Property

    Public Property mntMisc() As String
        Get
            Return prv_clsMaintenance.mntMisc
        End Get
        Set(ByVal Value As String)

            Dim cCmd As OleDb.OleDbCommand
            Dim cConn As OleDb.OleDbConnection
            Dim n_RecordsAffected As Short
            Dim s_SQL As String

            cConn = New OleDb.OleDbConnection(sConnectString)
            cCmd = New OleDb.OleDbCommand
            cConn.Open()
            Try
                s_SQL = "UPDATE Maintenance SET " & _
                        "mntMisc = ?" & _
                        " WHERE mntID = " & prv_clsMaintenance.mntID
                ' Nothing is handled the same way as in mntDoneBy: the row gets an empty string
                ' and the cached member keeps Nothing.
                cCmd.Parameters.AddWithValue("@mntMisc", If(Value, String.Empty))
                cCmd.CommandText = s_SQL
                cCmd.CommandType = CommandType.Text
                cCmd.Connection = cConn


                prv_clsMaintenance.mntMisc = Value
                n_RecordsAffected = cCmd.ExecuteNonQuery()
            Finally
                cConn.Close()
                cConn.Dispose()
            End Try
        End Set
    End Property

    Public Property mntWarrantyWork() As Boolean
        Get
            Return prv_clsMaintenance.mntWarrantyWork
        End Get
        Set(ByVal Value As Boolean)

            Dim cCmd As OleDb.OleDbCommand
            Dim cConn As OleDb.OleDbConnection
            Dim n_RecordsAffected As Short
            Dim s_SQL As String

            cConn = New OleDb.OleDbConnection(sConnectString)
            cCmd = New OleDb.OleDbCommand
            cConn.Open()
            Try
                s_SQL = "UPDATE Maintenance SET " & _
                        "mntWarrantyWork = ?" & _
                        " WHERE mntID = " & prv_clsMaintenance.mntID
                ' The Boolean value makes AddWithValue infer a Boolean parameter for the warranty
                ' flag.
                cCmd.Parameters.AddWithValue("@mntWarrantyWork", Value)
                cCmd.CommandText = s_SQL
                cCmd.CommandType = CommandType.Text
                cCmd.Connection = cConn

                prv_clsMaintenance.mntWarrantyWork = Value
                n_RecordsAffected = cCmd.ExecuteNonQuery()
            Finally
                cConn.Close()
                cConn.Dispose()
            End Try
        End Set
    End Property

End Class
