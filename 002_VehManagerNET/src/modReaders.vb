' Routines that open a caller-supplied OleDb connection and return a live data reader over one
' table, or over a distinct column, ordered for filling lists and grids. The caller owns both
' objects: it passes in a closed connection and must close the reader and connection after
' reading. AllMakesAndModels works differently, reading rows from an XML file beside the program
' rather than from the database.
Option Strict Off
Option Explicit On

Module modReaders
	''' <summary>
	''' dbConnect must be closed on entry, because Open on an already open OleDbConnection throws.
	''' It stays open after return so the returned reader can read from it.
	''' </summary>
	Public Function VehicleReader(ByRef dbConnect As System.Data.OleDb.OleDbConnection) As System.Data.OleDb.OleDbDataReader
		
		Dim dbCommand As OleDb.OleDbCommand
		
		dbCommand = New OleDb.OleDbCommand
		
		dbConnect.Open()
		dbCommand.CommandText = "SELECT * FROM Vehicle ORDER BY VehCommon"
		dbCommand.CommandType = CommandType.Text
		dbCommand.Connection = dbConnect
		
		VehicleReader = dbCommand.ExecuteReader
		dbCommand.Dispose()
		
	End Function
	
	Public Function AllMaintenanceReader(ByVal pVehID As Integer, ByRef dbConnect As OleDb.OleDbConnection) As OleDb.OleDbDataReader
		
		Dim dbCommand As OleDb.OleDbCommand
		
		dbCommand = New OleDb.OleDbCommand
		
		dbConnect.Open()
		dbCommand.CommandText = "SELECT * FROM Maintenance WHERE vehID = " & pVehID & " ORDER BY mntDate DESC"
		dbCommand.CommandType = CommandType.Text
		dbCommand.Connection = dbConnect
		
		AllMaintenanceReader = dbCommand.ExecuteReader
		dbCommand.Dispose()
		
	End Function
	
	Public Function AllFuelReader(ByVal pVehID As Integer, ByRef dbConnect As OleDb.OleDbConnection) As OleDb.OleDbDataReader
		
		Dim dbCommand As OleDb.OleDbCommand
		
		dbCommand = New OleDb.OleDbCommand
		
		dbConnect.Open()
		dbCommand.CommandText = "SELECT * FROM Fuel WHERE vehID = " & pVehID & " ORDER BY fuelDate DESC"
		dbCommand.CommandType = CommandType.Text
		dbCommand.Connection = dbConnect
		
		AllFuelReader = dbCommand.ExecuteReader
		dbCommand.Dispose()
		
	End Function
	
	''' <summary>
	''' Joins Manager to Task only to sort the schedules by task name; only Manager columns are
	''' selected. Schedules whose task row is missing drop out of the join.
	''' </summary>
	Public Function AllManagerReader(ByVal pVehID As Integer, ByRef dbConnect As OleDb.OleDbConnection) As OleDb.OleDbDataReader
		
		Dim dbCommand As OleDb.OleDbCommand
		
		dbCommand = New OleDb.OleDbCommand
		
		dbConnect.Open()
		dbCommand.CommandText = "SELECT mgrID, vehID, M.tskID, mgrIntervalDist, mgrIntervalTime, mgrTimeType FROM Manager M, Task T WHERE M.tskID = T.tskID AND M.vehID = " & pVehID & " ORDER BY T.tskName"
		dbCommand.CommandType = CommandType.Text
		dbCommand.Connection = dbConnect
		
		AllManagerReader = dbCommand.ExecuteReader
		dbCommand.Dispose()
		
	End Function
	
	''' <summary>
	''' Overload without a vehicle ID: returns the schedules of every vehicle, joined to Task and
	''' sorted by task name.
	''' </summary>
	Public Function AllManagerReader(ByRef dbConnect As OleDb.OleDbConnection) As OleDb.OleDbDataReader
		
		Dim dbCommand As OleDb.OleDbCommand
		
		dbCommand = New OleDb.OleDbCommand
		
		dbConnect.Open()
		dbCommand.CommandText = "SELECT mgrID, vehID, M.tskID, mgrIntervalDist, mgrIntervalTime, mgrTimeType FROM Manager M, Task T WHERE M.tskID = T.tskID ORDER BY T.tskName"
		dbCommand.CommandType = CommandType.Text
		dbCommand.Connection = dbConnect
		
		AllManagerReader = dbCommand.ExecuteReader
		dbCommand.Dispose()
		
	End Function
	
	Public Function AllMaintenanceTypes(ByRef dbConnect As OleDb.OleDbConnection) As OleDb.OleDbDataReader
		
		Dim dbCommand As OleDb.OleDbCommand
		
		dbCommand = New OleDb.OleDbCommand
		
		dbConnect.Open()
		dbCommand.CommandText = "SELECT DISTINCT tskName FROM Task ORDER BY tskName"
		dbCommand.CommandType = CommandType.Text
		dbCommand.Connection = dbConnect
		
		AllMaintenanceTypes = dbCommand.ExecuteReader
		dbCommand.Dispose()
		
	End Function
	
	Public Function AllMaintenanceWorkers(ByRef dbConnect As OleDb.OleDbConnection) As OleDb.OleDbDataReader
		
		Dim dbCommand As OleDb.OleDbCommand
		
		dbCommand = New OleDb.OleDbCommand
		
		dbConnect.Open()
		' DISTINCT gives each worker name once, e.g. for a pick list.
		dbCommand.CommandText = "SELECT DISTINCT mntDoneBy FROM Maintenance ORDER BY mntDoneBy"
		dbCommand.CommandType = CommandType.Text
		dbCommand.Connection = dbConnect
		
		AllMaintenanceWorkers = dbCommand.ExecuteReader
		dbCommand.Dispose()
		
	End Function
	
	Public Function AllFuelStations(ByRef dbConnect As OleDb.OleDbConnection) As OleDb.OleDbDataReader
		
		Dim dbCommand As OleDb.OleDbCommand
		
		dbCommand = New OleDb.OleDbCommand
		
		dbConnect.Open()
		dbCommand.CommandText = "SELECT DISTINCT fuelStation FROM Fuel ORDER BY fuelStation"
		dbCommand.CommandType = CommandType.Text
		dbCommand.Connection = dbConnect
		
		AllFuelStations = dbCommand.ExecuteReader
		dbCommand.Dispose()
		
	End Function
	
	Public Function AllTasks(ByRef dbConnect As OleDb.OleDbConnection) As OleDb.OleDbDataReader
		
		Dim dbCommand As OleDb.OleDbCommand
		
		dbCommand = New OleDb.OleDbCommand
		
		dbConnect.Open()
		dbCommand.CommandText = "SELECT * FROM Task ORDER BY tskName"
		dbCommand.CommandType = (CommandType.Text)
		dbCommand.Connection = dbConnect
		
		AllTasks = dbCommand.ExecuteReader
		dbCommand.Dispose()
		
	End Function
	
	''' <summary>
	''' Loads MakesAndModels.xml from the program folder and returns its Vehicle rows sorted by
	''' Make, then Model. An empty pMake returns all rows.
	''' </summary>
	Public Function AllMakesAndModels(Optional ByVal pMake As String = "") As DataRow()
		
		Dim sMakeXML As String
		Dim ds As DataSet
		
		Try
			Dim tMakeRows As DataRow()
			
			sMakeXML = GetAppPath() & "MakesAndModels.xml"
			
			ds = New DataSet("Makes")
			ds.ReadXml(sMakeXML)
			
			If pMake = "" Then
				tMakeRows = ds.Tables("Vehicle").Select("", "Make, Model")
			Else
				' FixQuotes supplies both the surrounding quotes and doubled inner quotes that the
				' DataTable.Select expression needs, so a make containing an apostrophe still
				' filters correctly.
				tMakeRows = ds.Tables("Vehicle").Select("Make = " & FixQuotes(pMake), "Make, Model")
			End If
			
			AllMakesAndModels = tMakeRows
			
		Catch
			
			' Any failure, such as a missing file, missing Vehicle table or bad filter, shows the
			' error text in a message box and returns Nothing. Callers must check for Nothing
			' before using the array.
			MsgBox(Err.Description)
			AllMakesAndModels = Nothing
			
		End Try
		
	End Function
End Module
