' Keeps one row of the Fuel table in a typclsFuel structure and writes every change straight to
' the database. One constructor inserts the values of a filled structure and reads back the new
' fuelID; the other loads a row by fuelID. Each getter returns a member of the cached structure,
' each setter runs a one-column UPDATE keyed on the cached fuelID, and Delete removes the row.
' Every call opens and closes its own connection from sConnectString, so setting several
' properties makes several separate updates with no transaction joining them.
Imports System.Data.OleDb
Public Class clsFuel
    ''' <summary>
    ''' Being a structure, this is a private copy: changing the caller's typclsFuel after
    ''' construction does not affect it, and members change only through the setters, which also
    ''' update the row.
    ''' </summary>
    Private prv_clsFuel As typclsFuel

    ''' <summary>
    ''' Mirrors the columns of a Fuel row. fuelID is never inserted; it is filled from the database
    ''' after the insert or the load.
    ''' </summary>
    Public Structure typclsFuel
        Public fuelID As Integer
        Public vehID As Integer
        Public fuelDate As Date
        Public fuelVolume As Double
        Public fuelCost As Decimal
        Public fuelOctane As Integer
        Public fuelOdometer As Double
        Public fuelTrip As Double
        Public fuelStation As String
    End Structure

    ''' <summary>
    ''' Inserts a row from the structure's values. All eight values go through ? placeholders, which
    ''' OleDb binds by position, so the Parameters.Add calls must stay in the column-list order:
    ''' vehID, fuelDate, fuelVolume, fuelCost, fuelOctane, fuelOdometer, fuelTrip, fuelStation.
    ''' </summary>
    Public Sub New(ByVal ptypclsFuel As typclsFuel)
        Dim objConn As New OleDbConnection(sConnectString)
        Dim objCmd As New OleDbCommand
        Dim sSQL As String
        Dim nRowsAffected As Short
        Dim nFuelID As Integer

        objConn.Open()
        Try
            sSQL = "INSERT INTO Fuel(vehID, fuelDate, fuelVolume, fuelCost, fuelOctane, fuelOdometer, fuelTrip, fuelStation)"
            sSQL = sSQL & " VALUES (?, ?, ?, ?, ?, ?, ?, ?)"

            objCmd.CommandText = sSQL
            objCmd.CommandType = CommandType.Text
            objCmd.Connection = objConn
            objCmd.Parameters.Add("@vehID", OleDbType.Integer).Value = ptypclsFuel.vehID
            objCmd.Parameters.Add("@fuelDate", OleDbType.Date).Value = ptypclsFuel.fuelDate
            objCmd.Parameters.Add("@fuelVolume", OleDbType.Double).Value = ptypclsFuel.fuelVolume
            ' fuelCost is bound as Currency to match its Decimal member, so a cost such as 42.17
            ' is passed as a decimal value rather than through a Double.
            objCmd.Parameters.Add("@fuelCost", OleDbType.Currency).Value = ptypclsFuel.fuelCost
            objCmd.Parameters.Add("@fuelOctane", OleDbType.Integer).Value = ptypclsFuel.fuelOctane
            objCmd.Parameters.Add("@fuelOdometer", OleDbType.Double).Value = ptypclsFuel.fuelOdometer
            objCmd.Parameters.Add("@fuelTrip", OleDbType.Double).Value = ptypclsFuel.fuelTrip
            objCmd.Parameters.Add("@fuelStation", OleDbType.VarWChar).Value = ptypclsFuel.fuelStation
            nRowsAffected = objCmd.ExecuteNonQuery()
            ' Cleared so the identity query runs with no parameters left over from the insert.
            objCmd.Parameters.Clear()

            ' Copies the whole structure, including the caller's fuelID, which the query below
            ' replaces.
            prv_clsFuel = ptypclsFuel

            ' The fuelID is the one this connection's insert was given, so a row that another copy of
            ' the program adds meanwhile is not taken for it.
            sSQL = "SELECT @@IDENTITY"
            objCmd.CommandText = sSQL
            ' CInt turns the scalar into the new key. A returned 57, for example, makes fuelID 57,
            ' and every later setter and Delete then targets fuelID = 57.
            prv_clsFuel.fuelID = CInt(objCmd.ExecuteScalar())
        Finally
            objConn.Close()
            objConn.Dispose()
        End Try
    End Sub

    ''' <summary>
    ''' Loads an existing row.
    ''' </summary>
    Public Sub New(ByVal pfuelID As Integer)
        ' The result of Read is not checked, so if no row has pfuelID the first column read
        ' throws, and the exception leaves after Finally has run.
        Dim objConn As New OleDbConnection(sConnectString)
        Dim objCmd As New OleDbCommand
        Dim objDR As OleDbDataReader
        Dim sSQL As String

        objConn.Open()
        Try
            sSQL = "SELECT * FROM Fuel WHERE fuelID = " & pfuelID
            objCmd.CommandText = sSQL
            objCmd.CommandType = CommandType.Text
            objCmd.Connection = objConn

            objDR = objCmd.ExecuteReader()

            objDR.Read()

            ' Each column is converted with CInt, CDate, CDbl, CDec or CStr straight from the
            ' reader, so a NULL in any column, fuelStation included, throws InvalidCastException
            ' instead of giving an empty or zero value.
            prv_clsFuel.fuelID = CInt(objDR("fuelID"))
            prv_clsFuel.vehID = CInt(objDR("vehID"))
            prv_clsFuel.fuelDate = CDate(objDR("fuelDate"))
            prv_clsFuel.fuelVolume = CDbl(objDR("fuelVolume"))
            prv_clsFuel.fuelCost = CDec(objDR("fuelCost"))
            prv_clsFuel.fuelOctane = CInt(objDR("fuelOctane"))
            prv_clsFuel.fuelOdometer = CDbl(objDR("fuelOdometer"))
            prv_clsFuel.fuelTrip = CDbl(objDR("fuelTrip"))
            prv_clsFuel.fuelStation = CStr(objDR("fuelStation"))
        Finally
            ' objDR stays Nothing if ExecuteReader throws, so the reader is closed only when it
            ' was opened.
            If Not objDR Is Nothing Then objDR.Close()
            objConn.Close()
            objConn.Dispose()
        End Try
    End Sub

    ''' <summary>
    ''' Removes this row; any error jumps to ErrHand, which disposes the connection and returns
    ''' False instead of throwing. The affected-row count is not checked, so True also comes back
    ''' when no row had this fuelID, and the cached structure keeps its values afterwards.
    ''' </summary>
    Public Function Delete() As Boolean
        On Error GoTo ErrHand

        Dim objConn As New OleDbConnection(sConnectString)
        Dim objCmd As New OleDbCommand
        Dim sSQL As String
        Dim nRowsAffected As Short


        objConn.Open()

        sSQL = "DELETE FROM Fuel WHERE fuelID = " & prv_clsFuel.fuelID
        objCmd.CommandText = sSQL
        objCmd.CommandType = CommandType.Text
        objCmd.Connection = objConn

        nRowsAffected = objCmd.ExecuteNonQuery()

        objConn.Close()
        objConn.Dispose()
        ' Returning here keeps the success path from running into ErrHand.
        Return True
ErrHand:
        objConn.Dispose()
        Return False
    End Function

    Public ReadOnly Property fuelID() As Integer
        Get
            fuelID = prv_clsFuel.fuelID
        End Get
    End Property

    ''' <summary>
    ''' Every setter below follows one pattern. The new value is bound as the single ? parameter,
    ''' and the key is written into the WHERE text from the cached fuelID. The structure member is
    ''' then updated, and the UPDATE runs on a connection opened just for it.
    ''' </summary>
    Public Property vehID() As Integer
        Get
            vehID = prv_clsFuel.vehID
        End Get
        Set(ByVal Value As Integer)
            Dim objConn As New OleDbConnection(sConnectString)
            Dim objCmd As New OleDbCommand
            Dim sSQL As String
            Dim nRowsAffected As Short


            objConn.Open()
            Try
                ' fuelID comes from the structure, so the update reaches only the row this object
                ' inserted or loaded.
                sSQL = "UPDATE Fuel SET vehID = ?" &
                    " WHERE fuelID = " & prv_clsFuel.fuelID
                objCmd.CommandText = sSQL
                objCmd.CommandType = CommandType.Text
                objCmd.Connection = objConn
                objCmd.Parameters.Add("@vehID", OleDbType.Integer).Value = Value
                prv_clsFuel.vehID = Value
                nRowsAffected = objCmd.ExecuteNonQuery()
            Finally
                objConn.Close()
                objConn.Dispose()
            End Try
        End Set
    End Property

    ''' <summary>
    ''' The date is typed as Date in the property, the structure and the parameter, so no text
    ''' conversion or culture is involved.
    ''' </summary>
    Public Property fuelDate() As Date
        Get
            fuelDate = prv_clsFuel.fuelDate
        End Get
        Set(ByVal Value As Date)
            Dim objConn As New OleDbConnection(sConnectString)
            Dim objCmd As New OleDbCommand
            Dim sSQL As String
            Dim nRowsAffected As Short


            objConn.Open()
            Try
                sSQL = "UPDATE Fuel SET fuelDate = ?" &
                    " WHERE fuelID = " & prv_clsFuel.fuelID
                objCmd.CommandText = sSQL
                objCmd.CommandType = CommandType.Text
                objCmd.Connection = objConn
                objCmd.Parameters.Add("@fuelDate", OleDbType.Date).Value = Value
                prv_clsFuel.fuelDate = Value
                nRowsAffected = objCmd.ExecuteNonQuery()
            Finally
                objConn.Close()
                objConn.Dispose()
            End Try
        End Set
    End Property

    Public Property fuelVolume() As Double
        Get
            fuelVolume = prv_clsFuel.fuelVolume
        End Get
        Set(ByVal Value As Double)
            Dim objConn As New OleDbConnection(sConnectString)
            Dim objCmd As New OleDbCommand
            Dim sSQL As String
            Dim nRowsAffected As Short


            objConn.Open()
            Try
                sSQL = "UPDATE Fuel SET fuelVolume = ?" &
                    " WHERE fuelID = " & prv_clsFuel.fuelID
                objCmd.CommandText = sSQL
                objCmd.CommandType = CommandType.Text
                objCmd.Connection = objConn
                objCmd.Parameters.Add("@fuelVolume", OleDbType.Double).Value = Value
                prv_clsFuel.fuelVolume = Value
                nRowsAffected = objCmd.ExecuteNonQuery()
            Finally
                objConn.Close()
                objConn.Dispose()
            End Try
        End Set
    End Property

    ''' <summary>
    ''' Bound as Currency, the same as in the insert, so both paths write the cost with one
    ''' parameter type.
    ''' </summary>
    Public Property fuelCost() As Decimal
        Get
            fuelCost = prv_clsFuel.fuelCost
        End Get
        Set(ByVal Value As Decimal)
            Dim objConn As New OleDbConnection(sConnectString)
            Dim objCmd As New OleDbCommand
            Dim sSQL As String
            Dim nRowsAffected As Short


            objConn.Open()
            Try
                sSQL = "UPDATE Fuel SET fuelCost = ?" &
                    " WHERE fuelID = " & prv_clsFuel.fuelID
                objCmd.CommandText = sSQL
                objCmd.CommandType = CommandType.Text
                objCmd.Connection = objConn
                objCmd.Parameters.Add("@fuelCost", OleDbType.Currency).Value = Value
                prv_clsFuel.fuelCost = Value
                nRowsAffected = objCmd.ExecuteNonQuery()
            Finally
                objConn.Close()
                objConn.Dispose()
            End Try
        End Set
    End Property

    Public Property fuelOctane() As Integer
        Get
            fuelOctane = prv_clsFuel.fuelOctane
        End Get
        Set(ByVal Value As Integer)
            Dim objConn As New OleDbConnection(sConnectString)
            Dim objCmd As New OleDbCommand
            Dim sSQL As String
            Dim nRowsAffected As Short


            objConn.Open()
            Try
                sSQL = "UPDATE Fuel SET fuelOctane = ?" &
                    " WHERE fuelID = " & prv_clsFuel.fuelID
                objCmd.CommandText = sSQL
                objCmd.CommandType = CommandType.Text
                objCmd.Connection = objConn
                objCmd.Parameters.Add("@fuelOctane", OleDbType.Integer).Value = Value
                prv_clsFuel.fuelOctane = Value
                nRowsAffected = objCmd.ExecuteNonQuery()
            Finally
                objConn.Close()
                objConn.Dispose()
            End Try
        End Set
    End Property

    ''' <summary>
    ''' fuelOdometer and fuelTrip are stored independently; neither setter recomputes or checks the
    ''' other.
    ''' </summary>
    Public Property fuelOdometer() As Double
        Get
            fuelOdometer = prv_clsFuel.fuelOdometer
        End Get
        Set(ByVal Value As Double)
            Dim objConn As New OleDbConnection(sConnectString)
            Dim objCmd As New OleDbCommand
            Dim sSQL As String
            Dim nRowsAffected As Short


            objConn.Open()
            Try
                sSQL = "UPDATE Fuel SET fuelOdometer = ?" &
                    " WHERE fuelID = " & prv_clsFuel.fuelID
                objCmd.CommandText = sSQL
                objCmd.CommandType = CommandType.Text
                objCmd.Connection = objConn
                objCmd.Parameters.Add("@fuelOdometer", OleDbType.Double).Value = Value
                prv_clsFuel.fuelOdometer = Value
                nRowsAffected = objCmd.ExecuteNonQuery()
            Finally
                objConn.Close()
                objConn.Dispose()
            End Try
        End Set
    End Property

    Public Property fuelTrip() As Double
        Get
            fuelTrip = prv_clsFuel.fuelTrip
        End Get
        Set(ByVal Value As Double)
            Dim objConn As New OleDbConnection(sConnectString)
            Dim objCmd As New OleDbCommand
            Dim sSQL As String
            Dim nRowsAffected As Short


            objConn.Open()
            Try
                sSQL = "UPDATE Fuel SET fuelTrip = ?" &
                    " WHERE fuelID = " & prv_clsFuel.fuelID
                objCmd.CommandText = sSQL
                objCmd.CommandType = CommandType.Text
                objCmd.Connection = objConn
                objCmd.Parameters.Add("@fuelTrip", OleDbType.Double).Value = Value
                prv_clsFuel.fuelTrip = Value
                nRowsAffected = objCmd.ExecuteNonQuery()
            Finally
                objConn.Close()
                objConn.Dispose()
            End Try
        End Set
    End Property

    ''' <summary>
    ''' The station text is bound as a parameter, so quotes or other characters in Value need no
    ''' escaping in the SQL.
    ''' </summary>
    Public Property fuelStation() As String
        Get
            fuelStation = prv_clsFuel.fuelStation
        End Get
        Set(ByVal Value As String)
            Dim objConn As New OleDbConnection(sConnectString)
            Dim objCmd As New OleDbCommand
            Dim sSQL As String
            Dim nRowsAffected As Short


            objConn.Open()
            Try
                sSQL = "UPDATE Fuel SET fuelStation = ?" &
                    " WHERE fuelID = " & prv_clsFuel.fuelID
                objCmd.CommandText = sSQL
                objCmd.CommandType = CommandType.Text
                objCmd.Connection = objConn
                objCmd.Parameters.Add("@fuelStation", OleDbType.VarWChar).Value = Value
                prv_clsFuel.fuelStation = Value
                nRowsAffected = objCmd.ExecuteNonQuery()
            Finally
                objConn.Close()
                objConn.Dispose()
            End Try
        End Set
    End Property

End Class
