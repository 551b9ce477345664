' Computes per-vehicle fuel and maintenance statistics from the Fuel and Maintenance tables. Each
' total and count function opens its own connection from Main.sConnectString and runs one
' aggregate query filtered by vehID. Those functions return 0 when the result cannot be converted.
' The ratio functions divide those totals and return 0 on a zero divisor or on any exception.
' CostPerDist adds maintenance cost per odometer distance to fuel cost per trip distance.
Option Strict On
Imports System.Data.OleDb
Module modStatistics
    ''' <summary>
    ''' Each FuelTotal call opens its own connection, so this runs three queries. For example, a
    ''' trip total of 300 over a volume of 10 gives 30. The Catch also turns a failed Cn.Open inside
    ''' the totals into 0.
    ''' </summary>
    Function FuelEconomy(ByVal pVehID As Long) As Double
        'Miles traveled / gallons of fuel
        Try
            If FuelTotalVolume(pVehID) > 0 Then
                Return FuelTotalTrip(pVehID) / FuelTotalVolume(pVehID)
            Else
                Return 0.0
            End If
        Catch
            Return 0.0
        End Try
    End Function

    ''' <summary>
    ''' Example: a fuel cost total of 45 over a volume of 10 gives 4.5 per unit of volume.
    ''' </summary>
    Function FuelAvgCost(ByVal pVehID As Long) As Double
        'Total cost of fuel / gallons of fuel
        Try
            If FuelTotalVolume(pVehID) > 0 Then
                Return FuelTotalCost(pVehID) / FuelTotalVolume(pVehID)
            Else
                Return 0.0
            End If
        Catch
            Return 0.0
        End Try
    End Function

    ''' <summary>
    ''' The guard checks the trip total because trip distance is the divisor here.
    ''' </summary>
    Function FuelAvgTravelCost(ByVal pVehID As Long) As Double
        'Total cost of fuel / miles traveled
        Try
            If FuelTotalTrip(pVehID) > 0 Then
                Return FuelTotalCost(pVehID) / FuelTotalTrip(pVehID)
            Else
                Return 0.0
            End If
        Catch
            Return 0.0
        End Try
    End Function

    ''' <summary>
    ''' Cn.Open sits outside the Try, so a connection failure propagates to the caller; only query
    ''' and conversion errors become 0.
    ''' </summary>
    Function FuelTotalVolume(ByVal pVehID As Long) As Double
        Dim Cn As OleDbConnection = New OleDbConnection(Main.sConnectString)
        Dim Cmd As OleDbCommand = New OleDbCommand()
        Dim lTemp As Double

        Cn.Open()
        Cmd.CommandText = "SELECT SUM(fuelVolume) " & _
                          "FROM Fuel " & _
                          "WHERE vehID = ?"
        Cmd.CommandType = CommandType.Text
        Cmd.Connection = Cn
        Cmd.Parameters.Add("@vehID", OleDbType.Integer).Value = pVehID

        Try
            ' SUM over a vehicle with no fuel rows returns DBNull, which CDbl rejects, so the
            ' Catch makes that case 0.
            lTemp = CDbl(Cmd.ExecuteScalar())
        Catch
            lTemp = 0
        End Try
        Cn.Close()
        Cn.Dispose()
        Return lTemp

    End Function

    Function FuelTotalCost(ByVal pVehID As Long) As Double
        Dim Cn As OleDbConnection = New OleDbConnection(Main.sConnectString)
        Dim Cmd As OleDbCommand = New OleDbCommand()
        Dim lTemp As Double

        Cn.Open()
        Cmd.CommandText = "SELECT SUM(fuelCost) " & _
                          "FROM Fuel " & _
                          "WHERE vehID = ?"
        Cmd.CommandType = CommandType.Text
        Cmd.Connection = Cn
        Cmd.Parameters.Add("@vehID", OleDbType.Integer).Value = pVehID

        Try
            lTemp = CDbl(Cmd.ExecuteScalar())
        Catch
            lTemp = 0
        End Try
        Cn.Close()
        Cn.Dispose()
        Return lTemp

    End Function

    ''' <summary>
    ''' Count(*) returns 0 rather than DBNull when no rows match, so here the Catch only covers
    ''' query failures.
    ''' </summary>
    Function FuelTotalCount(ByVal pVehID As Long) As Long
        Dim Cn As OleDbConnection = New OleDbConnection(Main.sConnectString)
        Dim Cmd As OleDbCommand = New OleDbCommand()
        Dim lTemp As Long

        Cn.Open()
        Cmd.CommandText = "SELECT Count(*) " & _
                          "FROM Fuel " & _
                          "WHERE vehID = ?"
        Cmd.CommandType = CommandType.Text
        Cmd.Connection = Cn
        Cmd.Parameters.Add("@vehID", OleDbType.Integer).Value = pVehID

        Try
            lTemp = CLng(Cmd.ExecuteScalar())
        Catch
            lTemp = 0
        End Try
        Cn.Close()
        Cn.Dispose()
        Return lTemp

    End Function

    ''' <summary>
    ''' Its result is the dividend in FuelEconomy and the divisor in FuelAvgTravelCost.
    ''' </summary>
    Function FuelTotalTrip(ByVal pVehID As Long) As Double
        Dim Cn As OleDbConnection = New OleDbConnection(Main.sConnectString)
        Dim Cmd As OleDbCommand = New OleDbCommand()
        Dim lTemp As Double

        Cn.Open()
        Cmd.CommandText = "SELECT SUM(fuelTrip) " & _
                          "FROM Fuel " & _
                          "WHERE vehID = ?"
        Cmd.CommandType = CommandType.Text
        Cmd.Connection = Cn
        Cmd.Parameters.Add("@vehID", OleDbType.Integer).Value = pVehID

        Try
            lTemp = CDbl(Cmd.ExecuteScalar())
        Catch
            lTemp = 0
        End Try
        Cn.Close()
        Cn.Dispose()
        Return lTemp

    End Function

    Function MntTotalCount(ByVal pVehID As Long) As Long
        Dim Cn As OleDbConnection = New OleDbConnection(Main.sConnectString)
        Dim Cmd As OleDbCommand = New OleDbCommand()
        Dim lTemp As Long

        Cn.Open()
        Cmd.CommandText = "SELECT Count(*) " & _
                          "FROM Maintenance " & _
                          "WHERE vehID = ?"
        Cmd.CommandType = CommandType.Text
        Cmd.Connection = Cn
        Cmd.Parameters.Add("@vehID", OleDbType.Integer).Value = pVehID

        Try
            lTemp = CLng(Cmd.ExecuteScalar())
        Catch
            lTemp = 0
        End Try
        Cn.Close()
        Cn.Dispose()
        Return lTemp

    End Function

    ''' <summary>
    ''' A vehicle with no maintenance rows takes the same DBNull-to-0 path as the fuel totals.
    ''' </summary>
    Function MntTotalCost(ByVal pVehID As Long) As Double
        Dim Cn As OleDbConnection = New OleDbConnection(Main.sConnectString)
        Dim Cmd As OleDbCommand = New OleDbCommand()
        Dim lTemp As Double

        Cn.Open()
        Cmd.CommandText = "SELECT SUM(mntCost) " & _
                          "FROM Maintenance " & _
                          "WHERE vehID = ?"
        Cmd.CommandType = CommandType.Text
        Cmd.Connection = Cn
        Cmd.Parameters.Add("@vehID", OleDbType.Integer).Value = pVehID

        Try
            lTemp = CDbl(Cmd.ExecuteScalar())
        Catch
            lTemp = 0
        End Try
        Cn.Close()
        Cn.Dispose()
        Return lTemp

    End Function

    ''' <summary>
    ''' Both terms are cost per distance, so the sum is a combined rate; either term is 0 when its
    ''' own distance is not positive.
    ''' </summary>
    Function CostPerDist(ByVal pVehID As Long) As Double
        Return MntAvgCost(pVehID) + FuelAvgTravelCost(pVehID)
    End Function

    Function MntAvgCost(ByVal pVehID As Long) As Double

        ' CShort throws an OverflowException for IDs outside the Short range, and neither this
        ' function nor CostPerDist catches it.
        Dim oVehicle As New clsVehicle(CShort(pVehID))
        Dim dTotalTrip As Double
        Dim dCost As Double

        ' Distance comes from the odometer span, not from summed fuel trips. Example: 12000 -
        ' 10000 = 2000, and a maintenance cost of 500 then gives 0.25.
        dTotalTrip = oVehicle.CurrentOdometer() - oVehicle.vehOdometerStart
        dCost = MntTotalCost(pVehID)

        ' A zero or negative span returns 0 instead of dividing.
        If dTotalTrip > 0 Then
            Return dCost / dTotalTrip
        Else
            Return 0
        End If

    End Function

End Module
