''' <summary>
''' Represents one row of the Vehicle table and keeps its values in a private structure, so getters
''' answer from memory while each setter writes its own column back by vehID. One constructor
''' inserts a new row and reads back the key the database assigned; the other loads an existing row
''' by key and then caches its picture through LoadImageStream. The remaining methods use the cached
''' vehID to query or delete rows in the related Maintenance, Fuel, Warranty, Insurance, Manager and
''' Event tables. Each method builds its own connection from sConnectString and closes it before
''' returning, so no connection outlives a call.
''' </summary>
Public Class clsVehicle
#Region "Private Properties"
    ''' <summary>
    ''' Cached copy of the row; getters read only from here and never touch the database, so it
    ''' reflects the row as of the last load or setter call made through this object.
    ''' </summary>
    Private prv_clsVehicle As typclsVehicle
#End Region

    ''' <summary>
    ''' Creates the database row from the passed structure and then keeps a copy of it with the new
    ''' key filled in. The picture column is not part of the INSERT, so a new vehicle starts without
    ''' a stored image until the Image setter is used.
    ''' </summary>
    Public Sub New(ByVal ptypclsVehicle As typclsVehicle)  'Insert New (used when adding new vehicle)
        Dim cnCommands As New OleDb.OleDbConnection(sConnectString)
        Dim cmdCommand As New OleDb.OleDbCommand
        Dim intRetVal As Short
        Dim sSQLString As String

        ' Open sits outside the Try, so if the connection cannot be opened the exception reaches
        ' the caller directly and nothing has been inserted or cached.
        cnCommands.Open()
        Try
            ' The column list and the VALUES parts below are matched by position, so adding or
            ' reordering a column means changing both in the same order.
            sSQLString = "INSERT INTO Vehicle(vehMake, vehModel, vehYear, vehVIN, vehCommon, vehPlate, vehPurchaseDate, vehPurchasePrice, vehPurchaseDealer, vehOdometerStart, vehRegExpiration)"
            sSQLString &= " VALUES (" & FixQuotes(ptypclsVehicle.vehMake)
            sSQLString &= ", " & FixQuotes(ptypclsVehicle.vehModel)
            ' Numbers and dates are turned into text with CStr before FixQuotes, so every value
            ' enters the statement as text built from the current culture's formatting.
            sSQLString &= ", " & FixQuotes(CStr(ptypclsVehicle.vehYear))
            sSQLString &= ", " & FixQuotes(ptypclsVehicle.vehVIN)
            sSQLString &= ", " & FixQuotes(ptypclsVehicle.vehCommon)
            sSQLString &= ", " & FixQuotes(ptypclsVehicle.vehPlate)
            ' CStr on a Date follows the machine's regional short date and time format, so the
            ' text the database must parse depends on where the program runs.
            sSQLString &= ", " & FixQuotes(CStr(ptypclsVehicle.vehPurchaseDate))
            sSQLString &= ", " & FixQuotes(CStr(ptypclsVehicle.vehPurchasePrice))
            sSQLString &= ", " & FixQuotes(ptypclsVehicle.vehPurchaseDealer)
            sSQLString &= ", " & FixQuotes(CStr(ptypclsVehicle.vehOdometerStart))
            sSQLString &= ", " & FixQuotes(CStr(ptypclsVehicle.vehRegExpiration))
            sSQLString &= ")"
            cmdCommand.CommandText = sSQLString
            cmdCommand.CommandType = CommandType.Text
            cmdCommand.Connection = cnCommands
            intRetVal = cmdCommand.ExecuteNonQuery()
            ' The structure is a value type, so this copies its fields and later changes to the
            ' caller's variable do not reach this object; the image stream field is a reference
            ' and is shared with the caller.
            prv_clsVehicle = ptypclsVehicle

            ' The new ID is the key this connection's insert was given, so a vehicle that another copy
            ' of the program adds meanwhile is not taken for it.
            sSQLString = "SELECT @@IDENTITY"                'Get ID of Vehicle
            cmdCommand.CommandText = sSQLString
            ' This runs on the same command and the still-open connection, before the Finally
            ' closes it, which the identity lookup needs; the returned object is converted
            ' implicitly to Integer.
            prv_clsVehicle.vehID = cmdCommand.ExecuteScalar()

            'clear the image stream
            ptypclsVehicle.vehImageStream = Nothing
        Finally
            cnCommands.Close()
            cnCommands.Dispose()
            cnCommands = Nothing
        End Try

    End Sub

    ''' <summary>
    ''' Loads an existing vehicle by key. pvehID is a Short, so this overload reaches keys only up
    ''' to 32767 even though vehID is stored as an Integer.
    ''' </summary>
    Public Sub New(ByVal pvehID As Short)  'Load based on vehicle ID
        Dim cnCommands As New OleDb.OleDbConnection(sConnectString)
        Dim cmdCommand As New OleDb.OleDbCommand
        Dim drTemp As OleDb.OleDbDataReader
        Dim sSQLString As String

        cnCommands.Open()
        Try
            sSQLString = "SELECT * FROM Vehicle WHERE vehID = " & CStr(pvehID)
            cmdCommand.CommandText = sSQLString
            cmdCommand.CommandType = CommandType.Text
            cmdCommand.Connection = cnCommands
            drTemp = cmdCommand.ExecuteReader
            ' The result of Read is not checked; if no row matches, the Item reads below throw and
            ' the exception leaves the constructor after the Finally has closed the reader and
            ' connection.
            drTemp.Read()

            prv_clsVehicle.vehID = drTemp.Item("vehID")
            prv_clsVehicle.vehMake = drTemp.Item("vehMake")
            prv_clsVehicle.vehModel = drTemp.Item("vehModel")
            prv_clsVehicle.vehYear = drTemp.Item("vehYear")
            prv_clsVehicle.vehVIN = drTemp.Item("vehVIN")
            prv_clsVehicle.vehCommon = drTemp.Item("vehCommon")
            prv_clsVehicle.vehPlate = drTemp.Item("vehPlate")
            prv_clsVehicle.vehPurchaseDate = drTemp.Item("vehPurchaseDate")
            prv_clsVehicle.vehPurchasePrice = drTemp.Item("vehPurchasePrice")
            ' ToString turns a NULL dealer into an empty string. The other columns are assigned
            ' directly, so a NULL in any of them raises a conversion error instead.
            prv_clsVehicle.vehPurchaseDealer = drTemp.Item("vehPurchaseDealer").ToString
            prv_clsVehicle.vehOdometerStart = drTemp.Item("vehOdometerStart")
            prv_clsVehicle.vehRegExpiration = drTemp.Item("vehRegExpiration")

            'load the image
            Call LoadImageStream()
        Finally
            ' drTemp stays Nothing if ExecuteReader failed, hence the check; LoadImageStream has
            ' already run at this point on a connection of its own while this one was still open.
            If Not drTemp Is Nothing Then drTemp.Close()
            cnCommands.Close()
            cnCommands.Dispose()
            cnCommands = Nothing
        End Try

    End Sub

    ''' <summary>
    ''' Removes the vehicle and all of its dependent rows, returning True on success; on any error
    ''' it shows a message box and returns False instead of throwing.
    ''' </summary>
    Public Function Delete() As Boolean
        ' Uses unstructured error handling, so any failure in the statements below jumps straight
        ' to Errorhandler, whatever step it happened in.
        On Error GoTo Errorhandler

        Dim cnCommands As New OleDb.OleDbConnection(sConnectString)
        Dim cmdCommand As New OleDb.OleDbCommand
        Dim intRetVal As Short

        cmdCommand.CommandType = CommandType.Text
        cmdCommand.Connection = cnCommands

        ' Each DELETE reopens the same connection, runs and closes it again. The related tables
        ' are cleared first and the Vehicle row last; if a later step fails, the rows already
        ' deleted stay deleted.
        cmdCommand.CommandText = "DELETE FROM Event WHERE vehID = " & CStr(prv_clsVehicle.vehID)
        cnCommands.Open()
        intRetVal = cmdCommand.ExecuteNonQuery()
        cnCommands.Close()


        cmdCommand.CommandText = "DELETE FROM Manager WHERE vehID = " & CStr(prv_clsVehicle.vehID)
        cnCommands.Open()
        intRetVal = cmdCommand.ExecuteNonQuery()
        cnCommands.Close()

        cmdCommand.CommandText = "DELETE FROM Insurance WHERE vehID = " & CStr(prv_clsVehicle.vehID)
        cnCommands.Open()
        intRetVal = cmdCommand.ExecuteNonQuery()
        cnCommands.Close()

        cmdCommand.CommandText = "DELETE FROM Warranty WHERE vehID = " & CStr(prv_clsVehicle.vehID)
        cnCommands.Open()
        intRetVal = cmdCommand.ExecuteNonQuery()
        cnCommands.Close()

        cmdCommand.CommandText = "DELETE FROM Fuel WHERE vehID = " & CStr(prv_clsVehicle.vehID)
        cnCommands.Open()
        intRetVal = cmdCommand.ExecuteNonQuery()
        cnCommands.Close()

        cmdCommand.CommandText = "DELETE FROM Maintenance WHERE vehID = " & CStr(prv_clsVehicle.vehID)
        cnCommands.Open()
        intRetVal = cmdCommand.ExecuteNonQuery()
        cnCommands.Close()

        ' After this the object keeps its cached values, so later setter calls would run UPDATEs
        ' that match no row.
        cmdCommand.CommandText = "DELETE FROM Vehicle WHERE vehID = " & CStr(prv_clsVehicle.vehID)
        cnCommands.Open()
        intRetVal = cmdCommand.ExecuteNonQuery()
        cnCommands.Close()

        cnCommands.Dispose()
        cnCommands = Nothing

        ' Returning here keeps the success path from falling through into the error handler below.
        Return True

Errorhandler:
        ' Err.Number and Err.Description come from whichever statement failed. Dispose also closes
        ' the connection if it was left open when the error hit.
        MsgBox("There was an error deleting the vehicle." & vbCrLf & CStr(Err.Number) & ": " & Err.Description)
        cnCommands.Dispose()
        Return False

    End Function

    ''' <summary>
    ''' Read-only because the key is assigned by the database during the insert or read during the
    ''' load, never set by callers.
    ''' </summary>
    Public ReadOnly Property vehID() As Integer
        Get
            Return prv_clsVehicle.vehID
        End Get
    End Property
#Region "Properties"
    ''' <summary>
    ''' Every column setter in this region follows the same pattern: it opens a connection, writes
    ''' one column for the cached vehID, updates the cache, and closes the connection in the
    ''' Finally.
    ''' </summary>
    Public Property vehMake() As String
        Get
            Return prv_clsVehicle.vehMake
        End Get
        Set(ByVal value As String)
            Dim cnCommands As New OleDb.OleDbConnection(sConnectString)
            Dim cmdCommand As New OleDb.OleDbCommand
            Dim intRetVal As Short
            cnCommands.Open()
            Try
                cmdCommand.CommandText = "UPDATE Vehicle SET vehMake = " & FixQuotes(value) & " WHERE vehID = " & CStr(prv_clsVehicle.vehID)
                cmdCommand.CommandType = CommandType.Text
                cmdCommand.Connection = cnCommands
                ' The cache is updated before ExecuteNonQuery, so if the UPDATE throws, this
                ' object already reports the new value while the row still holds the old one.
                prv_clsVehicle.vehMake = value
                intRetVal = cmdCommand.ExecuteNonQuery
            Finally
                cnCommands.Close()
                cnCommands.Dispose()
                cnCommands = Nothing
            End Try
        End Set
    End Property

    Public Property vehModel() As String
        Get
            Return prv_clsVehicle.vehModel
        End Get
        Set(ByVal value As String)
            Dim cnCommands As New OleDb.OleDbConnection(sConnectString)
            Dim cmdCommand As New OleDb.OleDbCommand
            Dim intRetVal As Short
            cnCommands.Open()
            Try
                cmdCommand.CommandText = "UPDATE Vehicle SET vehModel = " & FixQuotes(value) & " WHERE vehID = " & CStr(prv_clsVehicle.vehID)
                cmdCommand.CommandType = CommandType.Text
                cmdCommand.Connection = cnCommands
                prv_clsVehicle.vehModel = value
                intRetVal = cmdCommand.ExecuteNonQuery
            Finally
                cnCommands.Close()
                cnCommands.Dispose()
                cnCommands = Nothing
            End Try
        End Set
    End Property

    ''' <summary>
    ''' Same one-column update pattern; the Short value goes through CStr and FixQuotes like the
    ''' text fields.
    ''' </summary>
    Public Property vehYear() As Short
        Get
            Return prv_clsVehicle.vehYear
        End Get
        Set(ByVal value As Short)
            Dim cnCommands As New OleDb.OleDbConnection(sConnectString)
            Dim cmdCommand As New OleDb.OleDbCommand
            Dim intRetVal As Short
            cnCommands.Open()
            Try
                cmdCommand.CommandText = "UPDATE Vehicle SET vehYear = " & FixQuotes(CStr(value)) & " WHERE vehID = " & CStr(prv_clsVehicle.vehID)
                cmdCommand.CommandType = CommandType.Text
                cmdCommand.Connection = cnCommands
                prv_clsVehicle.vehYear = value
                intRetVal = cmdCommand.ExecuteNonQuery
            Finally
                cnCommands.Close()
                cnCommands.Dispose()
                cnCommands = Nothing
            End Try
        End Set
    End Property

    Public Property vehVIN() As String
        Get
            Return prv_clsVehicle.vehVIN
        End Get
        Set(ByVal value As String)
            Dim cnCommands As New OleDb.OleDbConnection(sConnectString)
            Dim cmdCommand As New OleDb.OleDbCommand
            Dim intRetVal As Short
            cnCommands.Open()
            Try
                cmdCommand.CommandText = "UPDATE Vehicle SET vehVIN = " & FixQuotes(value) & " WHERE vehID = " & CStr(prv_clsVehicle.vehID)
                cmdCommand.CommandType = CommandType.Text
                cmdCommand.Connection = cnCommands
                prv_clsVehicle.vehVIN = value
                intRetVal = cmdCommand.ExecuteNonQuery
            Finally
                cnCommands.Close()
                cnCommands.Dispose()
                cnCommands = Nothing
            End Try
        End Set
    End Property

    Public Property vehCommon() As String
        Get
            Return prv_clsVehicle.vehCommon
        End Get
        Set(ByVal value As String)
            Dim cnCommands As New OleDb.OleDbConnection(sConnectString)
            Dim cmdCommand As New OleDb.OleDbCommand
            Dim intRetVal As Short
            cnCommands.Open()
            Try
                cmdCommand.CommandText = "UPDATE Vehicle SET vehCommon = " & FixQuotes(value) & " WHERE vehID = " & CStr(prv_clsVehicle.vehID)
                cmdCommand.CommandType = CommandType.Text
                cmdCommand.Connection = cnCommands
                prv_clsVehicle.vehCommon = value
                intRetVal = cmdCommand.ExecuteNonQuery
            Finally
                cnCommands.Close()
                cnCommands.Dispose()
                cnCommands = Nothing
            End Try
        End Set
    End Property

    Public Property vehPlate() As String
        Get
            Return prv_clsVehicle.vehPlate
        End Get
        Set(ByVal value As String)
            Dim cnCommands As New OleDb.OleDbConnection(sConnectString)
            Dim cmdCommand As New OleDb.OleDbCommand
            Dim intRetVal As Short
            cnCommands.Open()
            Try
                cmdCommand.CommandText = "UPDATE Vehicle SET vehPlate = " & FixQuotes(value) & " WHERE vehID = " & CStr(prv_clsVehicle.vehID)
                cmdCommand.CommandType = CommandType.Text
                cmdCommand.Connection = cnCommands
                prv_clsVehicle.vehPlate = value
                intRetVal = cmdCommand.ExecuteNonQuery
            Finally
                cnCommands.Close()
                cnCommands.Dispose()
                cnCommands = Nothing
            End Try
        End Set
    End Property

    ''' <summary>
    ''' The new date is written as culture-formatted text, as in the insert, and cached as a Date.
    ''' </summary>
    Public Property vehPurchaseDate() As Date
        Get
            Return prv_clsVehicle.vehPurchaseDate
        End Get
        Set(ByVal value As Date)
            Dim cnCommands As New OleDb.OleDbConnection(sConnectString)
            Dim cmdCommand As New OleDb.OleDbCommand
            Dim intRetVal As Short
            cnCommands.Open()
            Try
                cmdCommand.CommandText = "UPDATE Vehicle SET vehPurchaseDate = " & FixQuotes(CStr(value)) & " WHERE vehID = " & CStr(prv_clsVehicle.vehID)
                cmdCommand.CommandType = CommandType.Text
                cmdCommand.Connection = cnCommands
                prv_clsVehicle.vehPurchaseDate = value
                intRetVal = cmdCommand.ExecuteNonQuery
            Finally
                cnCommands.Close()
                cnCommands.Dispose()
                cnCommands = Nothing
            End Try
        End Set
    End Property

    ''' <summary>
    ''' CStr uses the current culture's decimal separator, so the text written depends on regional
    ''' settings the same way dates do.
    ''' </summary>
    Public Property vehPurchasePrice() As Decimal
        Get
            Return prv_clsVehicle.vehPurchasePrice
        End Get
        Set(ByVal value As Decimal)
            Dim cnCommands As New OleDb.OleDbConnection(sConnectString)
            Dim cmdCommand As New OleDb.OleDbCommand
            Dim intRetVal As Short
            cnCommands.Open()
            Try
                cmdCommand.CommandText = "UPDATE Vehicle SET vehPurchasePrice = " & FixQuotes(CStr(value)) & " WHERE vehID = " & CStr(prv_clsVehicle.vehID)
                cmdCommand.CommandType = CommandType.Text
                cmdCommand.Connection = cnCommands
                prv_clsVehicle.vehPurchasePrice = value
                intRetVal = cmdCommand.ExecuteNonQuery
            Finally
                cnCommands.Close()
                cnCommands.Dispose()
                cnCommands = Nothing
            End Try
        End Set
    End Property

    ''' <summary>
    ''' A NULL from the database is cached here as an empty string by the load constructor, but
    ''' whatever is set here is written as given.
    ''' </summary>
    Public Property vehPurchaseDealer() As String
        Get
            Return prv_clsVehicle.vehPurchaseDealer
        End Get
        Set(ByVal value As String)
            Dim cnCommands As New OleDb.OleDbConnection(sConnectString)
            Dim cmdCommand As New OleDb.OleDbCommand
            Dim intRetVal As Short
            cnCommands.Open()
            Try
                cmdCommand.CommandText = "UPDATE Vehicle SET vehPurchaseDealer = " & FixQuotes(value) & " WHERE vehID = " & CStr(prv_clsVehicle.vehID)
                cmdCommand.CommandType = CommandType.Text
                cmdCommand.Connection = cnCommands
                prv_clsVehicle.vehPurchaseDealer = value
                intRetVal = cmdCommand.ExecuteNonQuery
            Finally
                cnCommands.Close()
                cnCommands.Dispose()
                cnCommands = Nothing
            End Try
        End Set
    End Property

    ''' <summary>
    ''' The starting odometer is also the floor that CurrentOdometer and LastFillOdometer fall back
    ''' to when no larger reading exists.
    ''' </summary>
    Public Property vehOdometerStart() As Double
        Get
            Return prv_clsVehicle.vehOdometerStart
        End Get
        Set(ByVal value As Double)
            Dim cnCommands As New OleDb.OleDbConnection(sConnectString)
            Dim cmdCommand As New OleDb.OleDbCommand
            Dim intRetVal As Short
            cnCommands.Open()
            Try
                cmdCommand.CommandText = "UPDATE Vehicle SET vehOdometerStart = " & FixQuotes(CStr(value)) & " WHERE vehID = " & CStr(prv_clsVehicle.vehID)
                cmdCommand.CommandType = CommandType.Text
                cmdCommand.Connection = cnCommands
                prv_clsVehicle.vehOdometerStart = value
                intRetVal = cmdCommand.ExecuteNonQuery
            Finally
                cnCommands.Close()
                cnCommands.Dispose()
                cnCommands = Nothing
            End Try
        End Set
    End Property

    ''' <summary>
    ''' Same one-column update pattern as vehPurchaseDate.
    ''' </summary>
    Public Property vehRegExpiration() As Date
        Get
            Return prv_clsVehicle.vehRegExpiration
        End Get
        Set(ByVal value As Date)
            Dim cnCommands As New OleDb.OleDbConnection(sConnectString)
            Dim cmdCommand As New OleDb.OleDbCommand
            Dim intRetVal As Short
            cnCommands.Open()
            Try
                cmdCommand.CommandText = "UPDATE Vehicle SET vehRegExpiration = " & FixQuotes(CStr(value)) & " WHERE vehID = " & CStr(prv_clsVehicle.vehID)
                cmdCommand.CommandType = CommandType.Text
                cmdCommand.Connection = cnCommands
                prv_clsVehicle.vehRegExpiration = value
                intRetVal = cmdCommand.ExecuteNonQuery
            Finally
                cnCommands.Close()
                cnCommands.Dispose()
                cnCommands = Nothing
            End Try
        End Set
    End Property
#End Region

#Region "Other Methods"
    ''' <summary>
    ''' Returns the largest of the highest maintenance reading, the highest fuel reading and the
    ''' starting odometer.
    ''' </summary>
    Public Function CurrentOdometer() As Double
        ' -1 marks a table with no reading; Max over no rows gives NULL, converting that to Double
        ' throws, and the empty Catch keeps the -1.
        Dim dblMntOdo As Double = -1
        Dim dblFuelOdo As Double = -1
        Dim cnCommands As New OleDb.OleDbConnection(sConnectString)
        Dim cmdCommand As New OleDb.OleDbCommand

        cnCommands.Open()
        cmdCommand.CommandText = "SELECT Max(mntOdometer) FROM Maintenance WHERE vehID = " & CStr(prv_clsVehicle.vehID)
        cmdCommand.CommandType = CommandType.Text
        cmdCommand.Connection = cnCommands

        Try
            ' A failed query is swallowed silently, so an error reading the table looks the same
            ' as having no maintenance rows.
            dblMntOdo = cmdCommand.ExecuteScalar
        Catch
        End Try
        cmdCommand.CommandText = "SELECT Max(fuelOdometer) FROM Fuel WHERE vehID = " & CStr(prv_clsVehicle.vehID)

        Try
            dblFuelOdo = cmdCommand.ExecuteScalar
        Catch
        End Try
        cnCommands.Close()
        cnCommands.Dispose()
        cnCommands = Nothing

        ' Example: start 1000, maintenance 5200, fuel 5150. Fuel is not at least maintenance, so
        ' the second test returns 5200. With both readings at 5200, the first test returns fuel.
        ' When both are at or below the start, the start is returned.
        If dblFuelOdo >= dblMntOdo And dblFuelOdo > prv_clsVehicle.vehOdometerStart Then
            Return dblFuelOdo
        Else
            If dblMntOdo > dblFuelOdo And dblMntOdo > prv_clsVehicle.vehOdometerStart Then
                Return dblMntOdo
            Else
                Return prv_clsVehicle.vehOdometerStart
            End If
        End If
    End Function
    ''' <summary>
    ''' Returns the highest fuel odometer reading for the vehicle, which is the largest value, not
    ''' the most recently dated fill.
    ''' </summary>
    Public Function LastFillOdometer() As Double
        Dim dblFuelOdo As Double = -1
        Dim cnCommands As New OleDb.OleDbConnection(sConnectString)
        Dim cmdCommand As New OleDb.OleDbCommand

        cnCommands.Open()

        cmdCommand.CommandType = CommandType.Text
        cmdCommand.Connection = cnCommands

        cmdCommand.CommandText = "SELECT Max(fuelOdometer) FROM Fuel WHERE vehID = " & CStr(prv_clsVehicle.vehID)

        Try
            dblFuelOdo = cmdCommand.ExecuteScalar
        Catch
        End Try
        cnCommands.Close()
        cnCommands.Dispose()
        cnCommands = Nothing

        ' The -1 left by an empty or failed query, like any reading of 0, falls back to the
        ' starting odometer.
        If dblFuelOdo > 0 Then
            Return dblFuelOdo
        Else
            Return prv_clsVehicle.vehOdometerStart
        End If
    End Function

    ''' <summary>
    ''' Returns the warranty key for this vehicle, or -1 when none is found. ExecuteScalar takes the
    ''' first column of the first row, so with several warranty rows it returns whichever one the
    ''' database lists first.
    ''' </summary>
    Public Function WarrantyID() As Integer
        Dim intWarrID As Integer = -1
        Dim cnCommands As New OleDb.OleDbConnection(sConnectString)
        Dim cmdCommand As New OleDb.OleDbCommand

        cnCommands.Open()
        cmdCommand.CommandText = "SELECT warrID FROM Warranty WHERE vehID = " & CStr(prv_clsVehicle.vehID)
        cmdCommand.CommandType = CommandType.Text
        cmdCommand.Connection = cnCommands
        Try
            intWarrID = cmdCommand.ExecuteScalar
        Catch
            intWarrID = -1
        End Try
        ' With no rows ExecuteScalar returns Nothing, which converts to 0; this line folds that
        ' and any non-positive key into -1.
        If intWarrID <= 0 Then intWarrID = -1
        cnCommands.Close()
        cnCommands.Dispose()
        cnCommands = Nothing
        Return intWarrID
    End Function
    ''' <summary>
    ''' Same lookup and -1 rule as WarrantyID, applied to the Insurance table.
    ''' </summary>
    Public Function InsuranceID() As Integer
        Dim intInsID As Integer = -1
        Dim cnCommands As New OleDb.OleDbConnection(sConnectString)
        Dim cmdCommand As New OleDb.OleDbCommand

        cnCommands.Open()
        cmdCommand.CommandText = "SELECT insID FROM Insurance WHERE vehID = " & CStr(prv_clsVehicle.vehID)
        cmdCommand.CommandType = CommandType.Text
        cmdCommand.Connection = cnCommands
        Try
            intInsID = cmdCommand.ExecuteScalar
        Catch
            intInsID = -1
        End Try
        If intInsID <= 0 Then intInsID = -1
        cnCommands.Close()
        cnCommands.Dispose()
        cnCommands = Nothing
        Return intInsID
    End Function
    ''' <summary>
    ''' Count(*) always returns one row, so the result is the number of fuel records, or 0 if the
    ''' query fails; a failure to open the connection still propagates.
    ''' </summary>
    Public Function FuelCount() As Long
        Dim lngCount As Long = -1
        Dim cnCommands As New OleDb.OleDbConnection(sConnectString)
        Dim cmdCommand As New OleDb.OleDbCommand

        cnCommands.Open()
        cmdCommand.CommandText = "SELECT Count(*) FROM Fuel WHERE vehID = " & CStr(prv_clsVehicle.vehID)
        cmdCommand.CommandType = CommandType.Text
        cmdCommand.Connection = cnCommands
        Try
            lngCount = cmdCommand.ExecuteScalar
        Catch
            lngCount = 0
        End Try
        cnCommands.Close()
        cnCommands.Dispose()
        cnCommands = Nothing

        Return lngCount
    End Function
    ''' <summary>
    ''' Same counting pattern as FuelCount, applied to the Maintenance table.
    ''' </summary>
    Public Function MntCount() As Long
        Dim lngCount As Long = -1
        Dim cnCommands As New OleDb.OleDbConnection(sConnectString)
        Dim cmdCommand As New OleDb.OleDbCommand

        cnCommands.Open()
        cmdCommand.CommandText = "SELECT Count(*) FROM Maintenance WHERE vehID = " & CStr(prv_clsVehicle.vehID)
        cmdCommand.CommandType = CommandType.Text
        cmdCommand.Connection = cnCommands
        Try
            lngCount = cmdCommand.ExecuteScalar
        Catch
            lngCount = 0
        End Try
        cnCommands.Close()
        cnCommands.Dispose()
        cnCommands = Nothing

        Return lngCount
    End Function
    ''' <summary>
    ''' Same counting pattern as FuelCount, applied to the Manager table.
    ''' </summary>
    Public Function MgrCount() As Long
        Dim lngCount As Long = -1
        Dim cnCommands As New OleDb.OleDbConnection(sConnectString)
        Dim cmdCommand As New OleDb.OleDbCommand

        cnCommands.Open()
        cmdCommand.CommandText = "SELECT Count(*) FROM Manager WHERE vehID = " & CStr(prv_clsVehicle.vehID)
        cmdCommand.CommandType = CommandType.Text
        cmdCommand.Connection = cnCommands
        Try
            lngCount = cmdCommand.ExecuteScalar
        Catch
            lngCount = 0
        End Try
        cnCommands.Close()
        cnCommands.Dispose()
        cnCommands = Nothing

        Return lngCount
    End Function

    ''' <summary>
    ''' Reads the picture into the cached stream; the Image setter calls it again to refresh the
    ''' cache. Any failure, including a NULL column or a missing row, leaves the stream as Nothing.
    ''' </summary>
    Public Sub LoadImageStream()
        Dim cnCommands As OleDb.OleDbConnection
        Dim cmdCommand As OleDb.OleDbCommand
        Dim drTemp As OleDb.OleDbDataReader
        Dim bytTemp() As Byte
        Dim msTemp As System.IO.MemoryStream
        ' intStartIndex is passed to GetBytes as the column ordinal, and 0 is the only column
        ' selected.
        Dim intStartIndex As Integer = 0

        Try
            cnCommands = New OleDb.OleDbConnection(sConnectString)
            cmdCommand = New OleDb.OleDbCommand("SELECT vehImageBLOB FROM Vehicle WHERE vehID = " & CStr(prv_clsVehicle.vehID), cnCommands)
            cnCommands.Open()
            Try
                drTemp = cmdCommand.ExecuteReader
                drTemp.Read()

                ' Passing Nothing as the buffer makes GetBytes return the column's total length,
                ' so the array is sized exactly; a 0-byte value gives ReDim an upper bound of -1,
                ' which produces an empty array.
                ReDim bytTemp(drTemp.GetBytes(intStartIndex, 0, Nothing, 0, Integer.MaxValue) - 1)
                ' The second call copies all bytes from offset 0 into the sized array in one pass.
                drTemp.GetBytes(intStartIndex, 0, bytTemp, 0, bytTemp.Length)
            Finally
                If Not drTemp Is Nothing Then drTemp.Close()
                cnCommands.Close()
                cnCommands.Dispose()
                cnCommands = Nothing
            End Try
            ' The stream wraps the array after the reader and connection are closed and starts at
            ' position 0, ready for whoever reads the Image property.
            msTemp = New System.IO.MemoryStream(bytTemp)
            prv_clsVehicle.vehImageStream = msTemp
        Catch
            prv_clsVehicle.vehImageStream = Nothing
        End Try

    End Sub
    ''' <summary>
    ''' The getter returns the cached MemoryStream, or Nothing when there is no readable picture.
    ''' The setter takes a file path or an empty value.
    ''' </summary>
    Public Property Image() As Object
        Get
            Return prv_clsVehicle.vehImageStream
        End Get
        Set(ByVal Value As Object)
            Dim cnCommands As New OleDb.OleDbConnection(sConnectString)
            Dim cmdCommand As New OleDb.OleDbCommand
            Dim intRetVal As Short
            cnCommands.Open()
            Try
                ' Value is compared as text, so Nothing or an empty string both take this branch
                ' and clear the column to NULL.
                If Value = "" Then
                    cmdCommand.CommandText = "UPDATE Vehicle SET vehImageBLOB = NULL WHERE vehID = " & CStr(prv_clsVehicle.vehID)
                    cmdCommand.CommandType = CommandType.Text
                    cmdCommand.Connection = cnCommands
                Else
                    ' The whole file is read into memory and then closed before the database is
                    ' touched; a missing or unreadable file throws here, and the Finally still
                    ' closes the connection.
                    Dim fsTemp As New System.IO.FileStream(CStr(Value), IO.FileMode.Open, IO.FileAccess.Read)
                    Dim bytTemp(fsTemp.Length - 1) As Byte
                    fsTemp.Read(bytTemp, 0, bytTemp.Length)
                    fsTemp.Close()
                    ' The bytes go in as a parameter bound to the ? placeholder below. OleDb
                    ' matches parameters by position, so the name given here does not bind it.
                    Dim cmdParam As New OleDb.OleDbParameter("@vehImageBLOB", OleDb.OleDbType.LongVarBinary, bytTemp.Length, ParameterDirection.Input, False, 0, 0, Nothing, DataRowVersion.Current, bytTemp)
                    cmdCommand.CommandText = "UPDATE Vehicle SET vehImageBLOB = ? WHERE vehID = " & CStr(prv_clsVehicle.vehID)
                    cmdCommand.CommandType = CommandType.Text
                    cmdCommand.Connection = cnCommands
                    cmdCommand.Parameters.Add(cmdParam)
                End If
                intRetVal = cmdCommand.ExecuteNonQuery
            Finally
                cnCommands.Close()
                cnCommands.Dispose()
                cnCommands = Nothing
            End Try
            ' Reloading from the database makes the cached stream match what was stored; after a
            ' clear, the NULL column makes the reload leave the stream as Nothing.
            LoadImageStream()
        End Set
    End Property

#End Region
#Region "typclsVehicle"
    ''' <summary>
    ''' Holds one vehicle's values. Every field except the image stream matches a Vehicle column of
    ''' the same name, and the two constructors fill it by those names.
    ''' </summary>
    Public Structure typclsVehicle
        Dim vehID As Integer
        Dim vehMake As String
        Dim vehModel As String
        Dim vehYear As Short
        Dim vehVIN As String
        Dim vehCommon As String
        Dim vehPlate As String
        Dim vehPurchaseDate As Date
        Dim vehPurchasePrice As Decimal
        Dim vehPurchaseDealer As String
        Dim vehOdometerStart As Double
        Dim vehRegExpiration As Date
        ''' <summary>
        ''' This is not a column; it holds the picture cached by LoadImageStream, and neither the
        ''' insert nor any setter writes it to the database.
        ''' </summary>
        Dim vehImageStream As System.IO.MemoryStream
    End Structure

#End Region
End Class
