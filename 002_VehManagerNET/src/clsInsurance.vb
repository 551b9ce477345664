''' <summary>
''' Wraps one row of the Insurance table: a private structure keeps a copy of its columns, every
''' getter answers from that copy, and every setter writes its one column straight to the database.
''' An instance is made by one of two constructors. The structure constructor inserts a new row and
''' takes the key the database assigned to it. The integer constructor loads an existing row by that
''' key. Either way, the cached key is then the only link that Delete and the setters use to find
''' the row. Each database call opens, uses and disposes its own connection, so none is held between
''' calls, and setting several properties issues one separate UPDATE per property.
''' </summary>
Public Class clsInsurance
    ''' <summary>
    ''' Carries every column of one Insurance row, both as the input to the inserting constructor
    ''' and as the object's cached state. The insID member is filled by the class from the database,
    ''' never taken from the caller.
    ''' </summary>
    Public Structure typclsInsurance
        Public insID As Integer
        Public vehID As Integer
        Public insCompany As String
        Public insAgent As String
        Public insPolicyNum As String
        Public insNamed As String
        Public insStartDate As DateTime
        Public insEndDate As DateTime
        Public insContactPhone As String
        Public insContactAddress As String
        Public insPayment As Decimal
        Public insPaymentCycle As String
        Public insCoverage As String
    End Structure


    ''' <summary>
    ''' Cached copy of the row. Getters return its members without touching the database, and each
    ''' setter changes one member alongside the matching column, so the copy reflects this object's
    ''' own writes but not changes made to the row elsewhere.
    ''' </summary>
    Private prv_clsInsurance As typclsInsurance

    ''' <summary>
    ''' Inserts a new row built from the given values, then keeps those values as the object's
    ''' state, with insID replaced by the key the database assigned. Whatever insID the caller put
    ''' in the structure is ignored. If any database step throws, the Finally block still releases
    ''' the connection and the exception leaves the constructor, so no object is produced.
    ''' </summary>
    Public Sub New(ByVal ptypclsInsurance As typclsInsurance)

        Dim cCmd As OleDb.OleDbCommand
        Dim cConn As OleDb.OleDbConnection
        Dim cRdr As OleDb.OleDbDataReader
        Dim n_RecordsAffected As Short
        Dim s_SQL As String

        ' Start from an all-default structure before any database work is done.
        prv_clsInsurance = New typclsInsurance

        cConn = New OleDb.OleDbConnection(sConnectString)
        cCmd = New OleDb.OleDbCommand
        cConn.Open()
        Try
            ' OLE DB binds each ? placeholder by position, not by name, so the parameters below
            ' must be added in exactly the order of this column list: twelve columns, twelve
            ' placeholders and twelve Add calls, with the @ names serving only as labels. Adding a
            ' column means changing all three in step.
            s_SQL = "INSERT INTO Insurance(vehID, insCompany, " & _
                                          "insAgent, insPolicyNum, insNamed, " & _
                                          "insStartDate, insEndDate, " & _
                                          "insContactPhone, insContactAddress, " & _
                                          "insPayment, insPaymentCycle, " & _
                                          "insCoverage)"
            s_SQL = s_SQL & " VALUES (?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?)"
            cCmd.Parameters.AddWithValue("@vehID", ptypclsInsurance.vehID)
            ' A Nothing string is sent as an empty string, so this insert passes no null for any
            ' text column.
            cCmd.Parameters.AddWithValue("@insCompany", If(ptypclsInsurance.insCompany, String.Empty))
            cCmd.Parameters.AddWithValue("@insAgent", If(ptypclsInsurance.insAgent, String.Empty))
            cCmd.Parameters.AddWithValue("@insPolicyNum", If(ptypclsInsurance.insPolicyNum, String.Empty))
            cCmd.Parameters.AddWithValue("@insNamed", If(ptypclsInsurance.insNamed, String.Empty))
            ' Dates and the payment are given an explicit OLE DB type rather than one inferred
            ' from the .NET value, so the provider receives a date here and a currency value for
            ' insPayment.
            cCmd.Parameters.Add("@insStartDate", OleDb.OleDbType.Date).Value = ptypclsInsurance.insStartDate
            cCmd.Parameters.Add("@insEndDate", OleDb.OleDbType.Date).Value = ptypclsInsurance.insEndDate
            cCmd.Parameters.AddWithValue("@insContactPhone", If(ptypclsInsurance.insContactPhone, String.Empty))
            cCmd.Parameters.AddWithValue("@insContactAddress", If(ptypclsInsurance.insContactAddress, String.Empty))
            cCmd.Parameters.Add("@insPayment", OleDb.OleDbType.Currency).Value = ptypclsInsurance.insPayment
            cCmd.Parameters.AddWithValue("@insPaymentCycle", If(ptypclsInsurance.insPaymentCycle, String.Empty))
            cCmd.Parameters.AddWithValue("@insCoverage", If(ptypclsInsurance.insCoverage, String.Empty))
            cCmd.CommandText = s_SQL
            cCmd.CommandType = CommandType.Text
            cCmd.Connection = cConn
            n_RecordsAffected = cCmd.ExecuteNonQuery()

            ' Structures are copied on assignment, so later changes to the caller's structure do
            ' not reach this object; only the key in the copy is replaced next. This line runs
            ' only after ExecuteNonQuery has returned, so the cached state is never filled from a
            ' failed insert.
            prv_clsInsurance = ptypclsInsurance

            ' The same command is reused for the id query, on the same connection: the new row's id is
            ' the key that this connection's insert was given, so a row that another copy of the
            ' program adds meanwhile is not taken for it.
            s_SQL = "SELECT @@IDENTITY"
            ' The command still holds the twelve insert parameters; clearing them leaves the
            ' placeholder-free identity query with nothing to bind.
            cCmd.Parameters.Clear()
            cCmd.CommandText = s_SQL
            ' ExecuteScalar returns an Object, which is converted implicitly to Integer. Delete
            ' and every setter put this cached key in their WHERE clause.
            prv_clsInsurance.insID = cCmd.ExecuteScalar()
        Finally
            ' Runs on success and on failure alike, so each call releases its connection.
            cConn.Close()
            cConn.Dispose()
        End Try

    End Sub

    ''' <summary>
    ''' Loads an existing row by id.
    ''' </summary>
    Public Sub New(ByVal pinsID As Integer)
        Dim cCmd As OleDb.OleDbCommand
        Dim cConn As OleDb.OleDbConnection
        Dim cRdr As OleDb.OleDbDataReader
        Dim s_SQL As String
        Dim dRow As DataRow

        prv_clsInsurance = New typclsInsurance

        cConn = New OleDb.OleDbConnection(sConnectString)
        cCmd = New OleDb.OleDbCommand
        cConn.Open()
        Try
            ' The Integer key is concatenated into the statement as digits; for example, 42 gives
            ' WHERE insID = 42.
            s_SQL = "SELECT * FROM Insurance " & _
                    "WHERE insID = " & pinsID
            cCmd.CommandText = s_SQL
            cCmd.CommandType = CommandType.Text
            cCmd.Connection = cConn

            cRdr = cCmd.ExecuteReader()
            ' Only one row is read, and Read's result is not checked, so the id must exist. With
            ' no matching row, the first Item access below throws, and the Finally block still
            ' closes the reader and connection before the exception leaves the constructor.
            cRdr.Read()
            ' Key and date members take the reader's Object values through implicit conversion to
            ' the member's type.
            prv_clsInsurance.insID = cRdr.Item("insID")
            prv_clsInsurance.vehID = cRdr.Item("vehID")
            ' Text members go through ToString, so a null column (DBNull) is cached as an empty
            ' string, matching what the insert and setters write for Nothing.
            prv_clsInsurance.insCompany = cRdr.Item("insCompany").ToString()
            prv_clsInsurance.insAgent = cRdr.Item("insAgent").ToString()
            prv_clsInsurance.insPolicyNum = cRdr.Item("insPolicyNum").ToString()
            prv_clsInsurance.insNamed = cRdr.Item("insNamed").ToString()
            prv_clsInsurance.insStartDate = cRdr.Item("insStartDate")
            prv_clsInsurance.insEndDate = cRdr.Item("insEndDate")
            prv_clsInsurance.insContactPhone = cRdr.Item("insContactPhone").ToString()
            prv_clsInsurance.insContactAddress = cRdr.Item("insContactAddress").ToString()
            prv_clsInsurance.insPayment = cRdr.Item("insPayment").ToString()
            prv_clsInsurance.insPaymentCycle = cRdr.Item("insPaymentCycle").ToString()
            prv_clsInsurance.insCoverage = cRdr.Item("insCoverage").ToString()
        Finally
            ' cRdr is still Nothing if ExecuteReader threw, hence the check; the reader is closed
            ' before its connection.
            If Not cRdr Is Nothing Then cRdr.Close()
            cConn.Close()
            cConn.Dispose()
        End Try
    End Sub

    ''' <summary>
    ''' Deletes the row with the cached key. It returns True once the statement has run and False if
    ''' any step raised an error. The row count is not examined, so True also comes back when no row
    ''' had that key. The cached values stay in place, and a setter called afterwards updates no
    ''' row.
    ''' </summary>
    Public Function Delete() As Boolean
        ' Any error from here on jumps to Delete_Err, which disposes the connection and returns
        ' False instead of letting the exception reach the caller.
        On Error GoTo Delete_Err

        Dim cCmd As OleDb.OleDbCommand
        Dim cConn As OleDb.OleDbConnection
        Dim n_RecordsAffected As Short
        Dim s_SQL As String

        cConn = New OleDb.OleDbConnection(sConnectString)
        cCmd = New OleDb.OleDbCommand
        cConn.Open()

        s_SQL = "DELETE FROM Insurance WHERE insID = " & prv_clsInsurance.insID
        cCmd.CommandText = s_SQL
        cCmd.CommandType = CommandType.Text
        cCmd.Connection = cConn
        n_RecordsAffected = cCmd.ExecuteNonQuery()

        cConn.Close()
        cConn.Dispose()

        ' Returning here keeps the success path from running on into the error handler.
        Return True
Delete_Err:
        cConn.Dispose()
        Return False
    End Function

    ''' <summary>
    ''' There is no setter: the key is set only by the constructors, and every UPDATE and the DELETE
    ''' locate their row by it.
    ''' </summary>
    Public ReadOnly Property insID() As Integer
        Get
            Return prv_clsInsurance.insID
        End Get

    End Property

    ''' <summary>
    ''' Every setter in this class follows the same steps: open a new connection, bind the value to
    ''' the single ? placeholder, store it in the cached copy, run an UPDATE of that one column
    ''' keyed by the cached insID, and close the connection in Finally. Setting several properties
    ''' therefore makes several separate round trips, each executed on its own.
    ''' </summary>
    Public Property vehID() As Integer
        Get
            Return prv_clsInsurance.vehID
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
                s_SQL = "UPDATE Insurance SET " & _
                        "vehID = ?" & _
                        " WHERE insID = " & prv_clsInsurance.insID
                ' The Integer value lets AddWithValue infer an integer parameter type.
                cCmd.Parameters.AddWithValue("@vehID", Value)
                cCmd.CommandText = s_SQL
                cCmd.CommandType = CommandType.Text
                cCmd.Connection = cConn

                ' The getter returns this cached value; the row is not read back after the update.
                prv_clsInsurance.vehID = Value
                n_RecordsAffected = cCmd.ExecuteNonQuery()
            Finally
                cConn.Close()
                cConn.Dispose()
            End Try
        End Set
    End Property

    ''' <summary>
    ''' Text setter. insAgent, insPolicyNum, insNamed, insContactPhone, insContactAddress,
    ''' insPaymentCycle and insCoverage repeat it with only the column changed.
    ''' </summary>
    Public Property insCompany() As String
        Get
            Return prv_clsInsurance.insCompany
        End Get
        Set(ByVal Value As String)

            Dim cCmd As OleDb.OleDbCommand
            Dim cConn As OleDb.OleDbConnection
            Dim n_RecordsAffected As Short
            Dim s_SQL As String
            Dim dRow As DataRow

            cConn = New OleDb.OleDbConnection(sConnectString)
            cCmd = New OleDb.OleDbCommand
            cConn.Open()
            Try
                s_SQL = "UPDATE Insurance SET " & _
                        "insCompany = ?" & _
                        " WHERE insID = " & prv_clsInsurance.insID
                ' A Nothing value is written as an empty string, but the cached member below keeps
                ' Nothing. The getter therefore returns Nothing until the row is loaded again,
                ' when it reads back as an empty string.
                cCmd.Parameters.AddWithValue("@insCompany", If(Value, String.Empty))
                cCmd.CommandText = s_SQL
                cCmd.CommandType = CommandType.Text
                cCmd.Connection = cConn


                prv_clsInsurance.insCompany = Value
                n_RecordsAffected = cCmd.ExecuteNonQuery()
            Finally
                cConn.Close()
                cConn.Dispose()
            End Try
        End Set
    End Property

    Public Property insAgent() As String
        Get
            Return prv_clsInsurance.insAgent
        End Get
        Set(ByVal Value As String)

            Dim cCmd As OleDb.OleDbCommand
            Dim cConn As OleDb.OleDbConnection
            Dim n_RecordsAffected As Short
            Dim s_SQL As String
            Dim dRow As DataRow

            cConn = New OleDb.OleDbConnection(sConnectString)
            cCmd = New OleDb.OleDbCommand
            cConn.Open()
            Try
                s_SQL = "UPDATE Insurance SET " & _
                        "insAgent = ?" & _
                        " WHERE insID = " & prv_clsInsurance.insID
                cCmd.Parameters.AddWithValue("@insAgent", If(Value, String.Empty))
                cCmd.CommandText = s_SQL
                cCmd.CommandType = CommandType.Text
                cCmd.Connection = cConn


                prv_clsInsurance.insAgent = Value
                n_RecordsAffected = cCmd.ExecuteNonQuery()
            Finally
                cConn.Close()
                cConn.Dispose()
            End Try
        End Set
    End Property

    ''' <summary>
    ''' Text setter as above; the UPDATE touches only insPolicyNum, so the other columns keep
    ''' whatever the row holds.
    ''' </summary>
    Public Property insPolicyNum() As String
        Get
            Return prv_clsInsurance.insPolicyNum
        End Get
        Set(ByVal Value As String)

            Dim cCmd As OleDb.OleDbCommand
            Dim cConn As OleDb.OleDbConnection
            Dim n_RecordsAffected As Short
            Dim s_SQL As String
            Dim dRow As DataRow

            cConn = New OleDb.OleDbConnection(sConnectString)
            cCmd = New OleDb.OleDbCommand
            cConn.Open()
            Try
                s_SQL = "UPDATE Insurance SET " & _
                        "insPolicyNum = ?" & _
                        " WHERE insID = " & prv_clsInsurance.insID
                cCmd.Parameters.AddWithValue("@insPolicyNum", If(Value, String.Empty))
                cCmd.CommandText = s_SQL
                cCmd.CommandType = CommandType.Text
                cCmd.Connection = cConn


                prv_clsInsurance.insPolicyNum = Value
                n_RecordsAffected = cCmd.ExecuteNonQuery()
            Finally
                cConn.Close()
                cConn.Dispose()
            End Try
        End Set
    End Property

    Public Property insNamed() As String
        Get
            Return prv_clsInsurance.insNamed
        End Get
        Set(ByVal Value As String)

            Dim cCmd As OleDb.OleDbCommand
            Dim cConn As OleDb.OleDbConnection
            Dim n_RecordsAffected As Short
            Dim s_SQL As String
            Dim dRow As DataRow

            cConn = New OleDb.OleDbConnection(sConnectString)
            cCmd = New OleDb.OleDbCommand
            cConn.Open()
            Try
                s_SQL = "UPDATE Insurance SET " & _
                        "insNamed = ?" & _
                        " WHERE insID = " & prv_clsInsurance.insID
                cCmd.Parameters.AddWithValue("@insNamed", If(Value, String.Empty))
                cCmd.CommandText = s_SQL
                cCmd.CommandType = CommandType.Text
                cCmd.Connection = cConn


                prv_clsInsurance.insNamed = Value
                n_RecordsAffected = cCmd.ExecuteNonQuery()
            Finally
                cConn.Close()
                cConn.Dispose()
            End Try
        End Set
    End Property

    ''' <summary>
    ''' Date setter: the value is bound with an explicit OLE DB date type, the same as in the
    ''' insert, and insEndDate below repeats this for its own column.
    ''' </summary>
    Public Property insStartDate() As DateTime
        Get
            Return prv_clsInsurance.insStartDate
        End Get
        Set(ByVal Value As DateTime)

            Dim cCmd As OleDb.OleDbCommand
            Dim cConn As OleDb.OleDbConnection
            Dim n_RecordsAffected As Short
            Dim s_SQL As String
            Dim dRow As DataRow

            cConn = New OleDb.OleDbConnection(sConnectString)
            cCmd = New OleDb.OleDbCommand
            cConn.Open()
            Try
                s_SQL = "UPDATE Insurance SET " & _
                        "insStartDate = ?" & _
                        " WHERE insID = " & prv_clsInsurance.insID
                cCmd.Parameters.Add("@insStartDate", OleDb.OleDbType.Date).Value = Value
                cCmd.CommandText = s_SQL
                cCmd.CommandType = CommandType.Text
                cCmd.Connection = cConn


                prv_clsInsurance.insStartDate = Value
                n_RecordsAffected = cCmd.ExecuteNonQuery()
            Finally
                cConn.Close()
                cConn.Dispose()
            End Try
        End Set
    End Property

    Public Property insEndDate() As DateTime
        Get
            Return prv_clsInsurance.insEndDate
        End Get
        Set(ByVal Value As DateTime)

            Dim cCmd As OleDb.OleDbCommand
            Dim cConn As OleDb.OleDbConnection
            Dim n_RecordsAffected As Short
            Dim s_SQL As String
            Dim dRow As DataRow

            cConn = New OleDb.OleDbConnection(sConnectString)
            cCmd = New OleDb.OleDbCommand
            cConn.Open()
            Try
                s_SQL = "UPDATE Insurance SET " & _
                        "insEndDate = ?" & _
                        " WHERE insID = " & prv_clsInsurance.insID
                cCmd.Parameters.Add("@insEndDate", OleDb.OleDbType.Date).Value = Value
                cCmd.CommandText = s_SQL
                cCmd.CommandType = CommandType.Text
                cCmd.Connection = cConn


                prv_clsInsurance.insEndDate = Value
                n_RecordsAffected = cCmd.ExecuteNonQuery()
            Finally
                cConn.Close()
                cConn.Dispose()
            End Try
        End Set
    End Property

    Public Property insContactPhone() As String
        Get
            Return prv_clsInsurance.insContactPhone
        End Get
        Set(ByVal Value As String)

            Dim cCmd As OleDb.OleDbCommand
            Dim cConn As OleDb.OleDbConnection
            Dim n_RecordsAffected As Short
            Dim s_SQL As String
            Dim dRow As DataRow

            cConn = New OleDb.OleDbConnection(sConnectString)
            cCmd = New OleDb.OleDbCommand
            cConn.Open()
            Try
                s_SQL = "UPDATE Insurance SET " & _
                        "insContactPhone = ?" & _
                        " WHERE insID = " & prv_clsInsurance.insID
                cCmd.Parameters.AddWithValue("@insContactPhone", If(Value, String.Empty))
                cCmd.CommandText = s_SQL
                cCmd.CommandType = CommandType.Text
                cCmd.Connection = cConn


                prv_clsInsurance.insContactPhone = Value
                n_RecordsAffected = cCmd.ExecuteNonQuery()
            Finally
                cConn.Close()
                cConn.Dispose()
            End Try
        End Set
    End Property

    Public Property insContactAddress() As String
        Get
            Return prv_clsInsurance.insContactAddress
        End Get
        Set(ByVal Value As String)

            Dim cCmd As OleDb.OleDbCommand
            Dim cConn As OleDb.OleDbConnection
            Dim n_RecordsAffected As Short
            Dim s_SQL As String
            Dim dRow As DataRow

            cConn = New OleDb.OleDbConnection(sConnectString)
            cCmd = New OleDb.OleDbCommand
            cConn.Open()
            Try
                s_SQL = "UPDATE Insurance SET " & _
                        "insContactAddress = ?" & _
                        " WHERE insID = " & prv_clsInsurance.insID
                cCmd.Parameters.AddWithValue("@insContactAddress", If(Value, String.Empty))
                cCmd.CommandText = s_SQL
                cCmd.CommandType = CommandType.Text
                cCmd.Connection = cConn

                prv_clsInsurance.insContactAddress = Value
                n_RecordsAffected = cCmd.ExecuteNonQuery()
            Finally
                cConn.Close()
                cConn.Dispose()
            End Try
        End Set
    End Property

    ''' <summary>
    ''' The value is bound as OLE DB Currency, as in the insert, which holds four decimal places. A
    ''' Decimal with more places, such as 12.34567, may therefore not match the stored value
    ''' exactly, while the cached member keeps the value exactly as passed in.
    ''' </summary>
    Public Property insPayment() As Decimal
        Get
            Return prv_clsInsurance.insPayment
        End Get
        Set(ByVal Value As Decimal)
            Dim cCmd As OleDb.OleDbCommand
            Dim cConn As OleDb.OleDbConnection
            Dim n_RecordsAffected As Short
            Dim s_SQL As String
            Dim dRow As DataRow

            cConn = New OleDb.OleDbConnection(sConnectString)
            cCmd = New OleDb.OleDbCommand
            cConn.Open()
            Try
                s_SQL = "UPDATE Insurance SET " & _
                        "insPayment = ?" & _
                        " WHERE insID = " & prv_clsInsurance.insID
                cCmd.Parameters.Add("@insPayment", OleDb.OleDbType.Currency).Value = Value
                cCmd.CommandText = s_SQL
                cCmd.CommandType = CommandType.Text
                cCmd.Connection = cConn

                prv_clsInsurance.insPayment = Value
                n_RecordsAffected = cCmd.ExecuteNonQuery()
            Finally
                cConn.Close()
                cConn.Dispose()
            End Try
        End Set
    End Property

    ''' <summary>
    ''' Text setter as above; any string, including an empty one, is accepted as the payment cycle.
    ''' </summary>
    Public Property insPaymentCycle() As String
        Get
            Return prv_clsInsurance.insPaymentCycle
        End Get
        Set(ByVal Value As String)
            Dim cCmd As OleDb.OleDbCommand
            Dim cConn As OleDb.OleDbConnection
            Dim n_RecordsAffected As Short
            Dim s_SQL As String
            Dim dRow As DataRow

            cConn = New OleDb.OleDbConnection(sConnectString)
            cCmd = New OleDb.OleDbCommand
            cConn.Open()
            Try
                s_SQL = "UPDATE Insurance SET " & _
                        "insPaymentCycle = ?" & _
                        " WHERE insID = " & prv_clsInsurance.insID
                cCmd.Parameters.AddWithValue("@insPaymentCycle", If(Value, String.Empty))
                cCmd.CommandText = s_SQL
                cCmd.CommandType = CommandType.Text
                cCmd.Connection = cConn

                prv_clsInsurance.insPaymentCycle = Value
                n_RecordsAffected = cCmd.ExecuteNonQuery()
            Finally
                cConn.Close()
                cConn.Dispose()
            End Try
        End Set
    End Property

    ''' <summary>
    ''' Text setter as above for the last column of the insert's list, which matches the final
    ''' placeholder there.
    ''' </summary>
    Public Property insCoverage() As String
        Get
            Return prv_clsInsurance.insCoverage
        End Get
        Set(ByVal Value As String)

            Dim cCmd As OleDb.OleDbCommand
            Dim cConn As OleDb.OleDbConnection
            Dim n_RecordsAffected As Short
            Dim s_SQL As String
            Dim dRow As DataRow

            cConn = New OleDb.OleDbConnection(sConnectString)
            cCmd = New OleDb.OleDbCommand
            cConn.Open()
            Try
                s_SQL = "UPDATE Insurance SET " & _
                        "insCoverage = ?" & _
                        " WHERE insID = " & prv_clsInsurance.insID
                cCmd.Parameters.AddWithValue("@insCoverage", If(Value, String.Empty))
                cCmd.CommandText = s_SQL
                cCmd.CommandType = CommandType.Text
                cCmd.Connection = cConn

                prv_clsInsurance.insCoverage = Value
                n_RecordsAffected = cCmd.ExecuteNonQuery()
            Finally
                cConn.Close()
                cConn.Dispose()
            End Try
        End Set
    End Property

End Class
