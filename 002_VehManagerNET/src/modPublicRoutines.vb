' Helpers shared by the vehicle program's forms, most of them database lookups and updates. Each
' database routine builds its own OleDb connection from sConnectString, runs one query (or a set
' of UPDATEs), and closes and disposes the connection before returning. Lookups return a single
' scalar: an ID, a name, a count turned into a Boolean, or -1 when GetTaskID or
' GetLatestMaintenance find nothing. The unit routines work as pairs. The Convert* subs rescale
' stored distances or volumes in place when the user switches units. The short Km2Mi/Mi2Km/L2G/G2L
' functions only format a converted value for display. The rest handle SQL quoting, the program
' folder, settings, web pages, update checks and registration hashes.
Option Strict Off
Option Explicit On

Module modPublicRoutines
	
	''' <summary>
	''' Doubles every single quote and wraps the result in single quotes, giving a ready-to-embed
	''' literal; for example O'Neil becomes 'O''Neil'. AllMakesAndModels relies on the surrounding
	''' quotes when it builds a DataTable.Select filter, so callers must not add their own. An empty
	''' input yields ''.
	''' </summary>
	Public Function FixQuotes(ByVal sString As String) As String
		
		' Replaces all "'" with "''".
		
		Dim iCount As Integer
		Dim sString2 As String
		
		For iCount = 1 To Len(sString)
			sString2 = sString2 & Mid(sString, iCount, 1)
			If Mid(sString, iCount, 1) = "'" Then
				sString2 = sString2 & "'"
			End If
		Next iCount
		FixQuotes = "'" & sString2 & "'"
		
	End Function
	
	''' <summary>
	''' Scans backwards from the end of the executing assembly's path to the last directory
	''' separator and keeps everything up to and including it. For ...\bin\App.exe the result is
	''' ...\bin\ with the trailing separator, so callers can append a bare file name.
	''' </summary>
	Public Function GetAppPath() As String
		
		Dim iCount As Integer
		Dim sString As String
		
		sString = System.Reflection.Assembly.GetExecutingAssembly.Location
		iCount = Len(sString)
		
		While Not (Mid(sString, iCount, 1) = System.IO.Path.DirectorySeparatorChar)
			iCount = iCount - 1
		End While
		
		GetAppPath = Left(sString, iCount)
		
	End Function
	
	Public Sub OpenWebPage(ByVal pURL As String)
		
		Dim pWebBrowser As Process
		
		pWebBrowser = New Process
		pWebBrowser.EnableRaisingEvents = False
		' The URL or file name goes straight to the shared Process.Start, which opens it with the
		' system's default handler.
		System.Diagnostics.Process.Start(pURL)
		
	End Sub
	
	
	''' <summary>
	''' Turns an empty string into vbNullString; any other value passes through unchanged. Because
	''' VB treats Nothing as equal to "", a Nothing argument also comes back as vbNullString.
	''' </summary>
	Public Function Cdb(ByVal Value As String) As String
		
		If Value = "" Then
			Cdb = vbNullString
		Else
			Cdb = Value
		End If
		
	End Function
	
	''' <summary>
	''' Returns the tskName of the given task ID; the ID is concatenated into the SQL as a number.
	''' </summary>
	Public Function GetTaskName(ByVal pTaskID As Long) As String
		
		Dim dbConnect As OleDb.OleDbConnection
		Dim dbCommand As OleDb.OleDbCommand
		
		dbConnect = New OleDb.OleDbConnection(sConnectString)
		dbCommand = New OleDb.OleDbCommand
		dbConnect.Open()
		Try
			dbCommand.CommandText = "SELECT tskName FROM Task WHERE tskID = " & pTaskID
			dbCommand.CommandType = CommandType.Text
			dbCommand.Connection = dbConnect
			
			GetTaskName = dbCommand.ExecuteScalar
		Finally
			dbConnect.Close()
			dbConnect.Dispose()
		End Try
		
	End Function
	
	Public Function GetTaskDesc(ByVal pTaskID As Long) As String
		
		Dim dbConnect As OleDb.OleDbConnection
		Dim dbCommand As OleDb.OleDbCommand
		
		dbConnect = New OleDb.OleDbConnection(sConnectString)
		dbCommand = New OleDb.OleDbCommand
		dbConnect.Open()
		Try
			dbCommand.CommandText = "SELECT tskDesc FROM Task WHERE tskID = " & pTaskID
			dbCommand.CommandType = CommandType.Text
			dbCommand.Connection = dbConnect
			
			' Convert.ToString turns a missing row (Nothing) or a NULL description (DBNull) into
			' an empty string instead of failing.
			GetTaskDesc = Convert.ToString(dbCommand.ExecuteScalar)
		Finally
			dbConnect.Close()
			dbConnect.Dispose()
		End Try
		
	End Function
	
	''' <summary>
	''' Looks up a task ID by exact name through a positional ? parameter, so quotes in the name
	''' need no escaping. A Nothing name is sent as "".
	''' </summary>
	Public Function GetTaskID(ByVal pTaskNm As String) As Long
		
		Dim dbConnect As OleDb.OleDbConnection
		Dim dbCommand As OleDb.OleDbCommand
		
		dbConnect = New OleDb.OleDbConnection(sConnectString)
		dbCommand = New OleDb.OleDbCommand
		dbConnect.Open()
		
		dbCommand.CommandText = "SELECT tskID FROM Task WHERE tskName = ?"
		dbCommand.Parameters.AddWithValue("@tskName", If(pTaskNm, ""))
		dbCommand.CommandType = CommandType.Text
		dbCommand.Connection = dbConnect
		
		Try
			' Under Option Strict Off a missing row (Nothing) converts to 0. That 0, like any
			' query error caught below, ends up as -1, so callers test for -1 to mean not found.
			GetTaskID = dbCommand.ExecuteScalar
		Catch
			GetTaskID = -1
		End Try
		
		If GetTaskID = 0 Then GetTaskID = -1
		
		dbConnect.Close()
		dbConnect.Dispose()
		
	End Function
	
	''' <summary>
	''' Reads the distance unit from the Misc section of progSettings, defaulting to mile. With
	''' bPlural it appends "(s)" for labels, e.g. "mile(s)".
	''' </summary>
	Public Function GetUnitOfMeasure(Optional ByVal bPlural As Boolean = False) As String
		
		GetUnitOfMeasure = progSettings.GetSetting("Misc", "UnitOfMeasure", "mile")
		
		If bPlural = True Then
			GetUnitOfMeasure = GetUnitOfMeasure & "(s)"
		End If
		
	End Function
	
	''' <summary>
	''' Same as GetUnitOfMeasure but for the volume unit, defaulting to gallon; plural gives
	''' "gallon(s)".
	''' </summary>
	Public Function GetUnitOfVolume(Optional ByVal bPlural As Boolean = False) As String
		
		GetUnitOfVolume = progSettings.GetSetting("Misc", "UnitOfVolume", "gallon")
		
		If bPlural = True Then
			GetUnitOfVolume = GetUnitOfVolume & "(s)"
		End If
		
	End Function
	
	
	''' <summary>
	''' True when at least one Manager row links this task to this vehicle, i.e. the task has a
	''' schedule for that vehicle.
	''' </summary>
	Public Function UsingManager(ByVal pTskID As Long, ByVal pVehID As Long) As Boolean
		
		Dim dbConnect As OleDb.OleDbConnection
		Dim dbCommand As OleDb.OleDbCommand
		Dim lResult As Long
		
		dbConnect = New OleDb.OleDbConnection(sConnectString)
		dbCommand = New OleDb.OleDbCommand
		
		dbConnect.Open()
		Try
			dbCommand.CommandText = "SELECT Count(*) FROM Manager WHERE tskID = " & pTskID & " AND vehID = " & pVehID
			dbCommand.CommandType = CommandType.Text
			dbCommand.Connection = dbConnect
			
			lResult = dbCommand.ExecuteScalar
		Finally
			dbConnect.Close()
			dbConnect.Dispose()
		End Try
		
		If lResult > 0 Then
			UsingManager = True
		Else
			UsingManager = False
		End If
		
	End Function
	
	''' <summary>
	''' Finds the maintenance record for this task and vehicle whose date equals the latest mntDate
	''' for that pair. If several records share that date, ExecuteScalar returns the mntID of
	''' whichever row the database yields first.
	''' </summary>
	Public Function GetLatestMaintenance(ByVal pTaskID As Long, ByVal pVehID As Long) As Long
		
		Dim dbConnect As OleDb.OleDbConnection
		Dim dbCommand As OleDb.OleDbCommand
		Dim sSQL As String
		
		dbConnect = New OleDb.OleDbConnection(sConnectString)
		dbCommand = New OleDb.OleDbCommand
		
		sSQL = sSQL & " SELECT mntID"
		sSQL = sSQL & " FROM Maintenance"
		sSQL = sSQL & " WHERE tskID = " & pTaskID
		sSQL = sSQL & " AND vehID = " & pVehID
		sSQL = sSQL & " AND mntDate = (SELECT MAX(mntDate)"
		sSQL = sSQL & "        FROM Maintenance"
		sSQL = sSQL & "        WHERE tskID = " & pTaskID
		sSQL = sSQL & vbTab & vbTab & "   AND vehID = " & pVehID & ")"
		
		dbConnect.Open()
		dbCommand.CommandText = sSQL
		dbCommand.CommandType = CommandType.Text
		dbCommand.Connection = dbConnect
		
		Try
			GetLatestMaintenance = dbCommand.ExecuteScalar
		Catch
			GetLatestMaintenance = -1
		End Try
		
		' No matching record gives Nothing, which converts to 0 and is reported as -1, the same as
		' a query error.
		If GetLatestMaintenance = 0 Then GetLatestMaintenance = -1
		
		dbConnect.Close()
		dbConnect.Dispose()
		
	End Function
	
	''' <summary>
	''' Multiplies the stored distances of one vehicle by 1.609344, table by table, as chosen by the
	''' flags. For example, an odometer of 100 becomes 160.9344. Each enabled UPDATE runs as its own
	''' statement on the one open connection, with no enclosing transaction. An exception partway
	''' through therefore leaves the earlier tables already converted. Calling it twice for the same
	''' tables scales them twice.
	''' </summary>
	Public Sub ConvertVehMileToKm(ByVal pVehID As Long, ByVal pMnt As Boolean, ByVal pFuel As Boolean, ByVal pWarr As Boolean, ByVal pMgr As Boolean, ByVal pVeh As Boolean)
		
		Dim dbConnect As OleDb.OleDbConnection
		Dim dbCommand As OleDb.OleDbCommand
		Dim lResult As Long
		Dim sSQL As String
		
		dbConnect = New OleDb.OleDbConnection(sConnectString)
		dbCommand = New OleDb.OleDbCommand
		
		dbConnect.Open()
		Try
			dbCommand.CommandType = CommandType.Text
			dbCommand.Connection = dbConnect
			
			If pMnt = True Then
				sSQL = sSQL & " UPDATE Maintenance"
				sSQL = sSQL & " SET mntOdometer = mntOdometer * 1.609344"
				sSQL = sSQL & " WHERE vehID = " & pVehID
				dbCommand.CommandText = sSQL
				lResult = dbCommand.ExecuteScalar
			End If
			
			If pFuel = True Then
				' sSQL is reassigned here rather than appended to, so the Maintenance statement
				' built above is not carried into this UPDATE.
				sSQL = " UPDATE Fuel"
				sSQL = sSQL & " SET fuelOdometer = fuelOdometer * 1.609344,"
				sSQL = sSQL & " fuelTrip = fuelTrip * 1.609344"
				sSQL = sSQL & " WHERE vehID = " & pVehID
				dbCommand.CommandText = sSQL
				lResult = dbCommand.ExecuteScalar
			End If
			
			If pWarr = True Then
				sSQL = " UPDATE Warranty"
				sSQL = sSQL & " SET warrBumpDist = warrBumpDist * 1.609344,"
				sSQL = sSQL & " warrDriveDist = warrDriveDist * 1.609344,"
				sSQL = sSQL & " warrEmisDist = warrEmisDist * 1.609344"
				sSQL = sSQL & " WHERE vehID = " & pVehID
				dbCommand.CommandText = sSQL
				lResult = dbCommand.ExecuteScalar
			End If
			
			If pMgr = True Then
				sSQL = " UPDATE Manager"
				sSQL = sSQL & " SET mgrIntervalDist = mgrIntervalDist * 1.609344"
				sSQL = sSQL & " WHERE vehID = " & pVehID
				dbCommand.CommandText = sSQL
				lResult = dbCommand.ExecuteScalar
			End If
			
			If pVeh = True Then
				sSQL = " UPDATE Vehicle"
				sSQL = sSQL & " SET vehOdometerStart = vehOdometerStart * 1.609344"
				sSQL = sSQL & " WHERE vehID = " & pVehID
				dbCommand.CommandText = sSQL
				lResult = dbCommand.ExecuteScalar
			End If
		Finally
			dbConnect.Close()
			dbConnect.Dispose()
		End Try
		
	End Sub
	
	
	''' <summary>
	''' Inverse of ConvertVehMileToKm using 0.62137119; 160.9344 km becomes about 100. It takes the
	''' same flags, and the same one-statement-per-table behaviour applies.
	''' </summary>
	Public Sub ConvertVehKmToMile(ByVal pVehID As Long, ByVal pMnt As Boolean, ByVal pFuel As Boolean, ByVal pWarr As Boolean, ByVal pMgr As Boolean, ByVal pVeh As Boolean)
		
		Dim dbConnect As OleDb.OleDbConnection
		Dim dbCommand As OleDb.OleDbCommand
		Dim lResult As Long
		Dim sSQL As String
		
		dbConnect = New OleDb.OleDbConnection(sConnectString)
		dbCommand = New OleDb.OleDbCommand
		
		dbConnect.Open()
		Try
			dbCommand.CommandType = CommandType.Text
			dbCommand.Connection = dbConnect
			
			If pMnt = True Then
				sSQL = sSQL & " UPDATE Maintenance"
				sSQL = sSQL & " SET mntOdometer = mntOdometer * 0.62137119"
				sSQL = sSQL & " WHERE vehID = " & pVehID
				dbCommand.CommandText = sSQL
				lResult = dbCommand.ExecuteScalar
			End If
			
			If pFuel = True Then
				sSQL = " UPDATE Fuel"
				sSQL = sSQL & " SET fuelOdometer = fuelOdometer * 0.62137119,"
				sSQL = sSQL & " fuelTrip = fuelTrip * 0.62137119"
				sSQL = sSQL & " WHERE vehID = " & pVehID
				dbCommand.CommandText = sSQL
				lResult = dbCommand.ExecuteScalar
			End If
			
			If pWarr = True Then
				sSQL = " UPDATE Warranty"
				sSQL = sSQL & " SET warrBumpDist = warrBumpDist * 0.62137119,"
				sSQL = sSQL & " warrDriveDist = warrDriveDist * 0.62137119,"
				sSQL = sSQL & " warrEmisDist = warrEmisDist * 0.62137119"
				sSQL = sSQL & " WHERE vehID = " & pVehID
				dbCommand.CommandText = sSQL
				lResult = dbCommand.ExecuteScalar
			End If
			
			If pMgr = True Then
				sSQL = " UPDATE Manager"
				sSQL = sSQL & " SET mgrIntervalDist = mgrIntervalDist * 0.62137119"
				sSQL = sSQL & " WHERE vehID = " & pVehID
				dbCommand.CommandText = sSQL
				lResult = dbCommand.ExecuteScalar
			End If
			
			If pVeh = True Then
				sSQL = " UPDATE Vehicle"
				sSQL = sSQL & " SET vehOdometerStart = vehOdometerStart * 0.62137119"
				sSQL = sSQL & " WHERE vehID = " & pVehID
				dbCommand.CommandText = sSQL
				lResult = dbCommand.ExecuteScalar
			End If
		Finally
			dbConnect.Close()
			dbConnect.Dispose()
		End Try
		
	End Sub
	
	''' <summary>
	''' Rescales every fuelVolume of the vehicle by 1/3.79, the inverse of the 3.79 factor in
	''' ConvertVehGallonsToLi; 37.9 becomes 10.
	''' </summary>
	Public Sub ConvertVehLiToGallons(ByVal pVehID As Long)
		
		Dim dbConnect As OleDb.OleDbConnection
		Dim dbCommand As OleDb.OleDbCommand
		Dim lResult As Long
		Dim sSQL As String
		
		dbConnect = New OleDb.OleDbConnection(sConnectString)
		dbCommand = New OleDb.OleDbCommand
		
		dbConnect.Open()
		Try
			dbCommand.CommandType = CommandType.Text
			dbCommand.Connection = dbConnect
			
			sSQL = " UPDATE Fuel"
			sSQL = sSQL & " SET fuelVolume = fuelVolume * 0.263852242744063324538258575197"
			sSQL = sSQL & " WHERE vehID = " & pVehID
			dbCommand.CommandText = sSQL
			lResult = dbCommand.ExecuteScalar
		Finally
			dbConnect.Close()
			dbConnect.Dispose()
		End Try
		
	End Sub
	
	''' <summary>
	''' Multiplies every fuelVolume of the vehicle by 3.79, e.g. 10 becomes 37.9.
	''' </summary>
	Public Sub ConvertVehGallonsToLi(ByVal pVehID As Long)
		
		Dim dbConnect As OleDb.OleDbConnection
		Dim dbCommand As OleDb.OleDbCommand
		Dim lResult As Long
		Dim sSQL As String
		
		dbConnect = New OleDb.OleDbConnection(sConnectString)
		dbCommand = New OleDb.OleDbCommand
		
		dbConnect.Open()
		Try
			dbCommand.CommandType = CommandType.Text
			dbCommand.Connection = dbConnect
			
			sSQL = " UPDATE Fuel"
			sSQL = sSQL & " SET fuelVolume = fuelVolume * 3.79"
			sSQL = sSQL & " WHERE vehID = " & pVehID
			dbCommand.CommandText = sSQL
			lResult = dbCommand.ExecuteScalar
		Finally
			dbConnect.Close()
			dbConnect.Dispose()
		End Try
		
	End Sub
	
	''' <summary>
	''' Counts vehicles with this common name. When pVehID is given, that vehicle's own row is
	''' excluded, so an edit that keeps a vehicle's current name is not reported as a duplicate. The
	''' name goes through a ? parameter.
	''' </summary>
	Public Function VehicleNameExists(ByVal pVehCommon As String, Optional ByVal pVehID As Long = -1) As Boolean
		
		Dim dbConnect As OleDb.OleDbConnection
		Dim dbCommand As OleDb.OleDbCommand
		Dim iResult As Short
		Dim sSQL As String
		
		dbConnect = New OleDb.OleDbConnection(sConnectString)
		dbCommand = New OleDb.OleDbCommand
		
		sSQL = "SELECT Count(*) FROM Vehicle WHERE vehCommon = ?"
		If pVehID <> -1 Then sSQL = sSQL & " AND vehID <> " & pVehID
		
		dbConnect.Open()
		Try
			dbCommand.CommandText = sSQL
			dbCommand.Parameters.AddWithValue("@vehCommon", If(pVehCommon, ""))
			dbCommand.CommandType = CommandType.Text
			dbCommand.Connection = dbConnect
			
			iResult = dbCommand.ExecuteScalar
		Finally
			dbConnect.Close()
			dbConnect.Dispose()
		End Try
		
		If iResult > 0 Then
			VehicleNameExists = True
		Else
			VehicleNameExists = False
		End If
		
	End Function
	
	''' <summary>
	''' Same duplicate check as VehicleNameExists, applied to task names and excluding pTskID when
	''' given.
	''' </summary>
	Public Function TaskExists(ByVal pTskName As String, Optional ByVal pTskID As Long = -1) As Boolean
		
		Dim dbConnect As OleDb.OleDbConnection
		Dim dbCommand As OleDb.OleDbCommand
		Dim iResult As Short
		Dim sSQL As String
		
		dbConnect = New OleDb.OleDbConnection(sConnectString)
		dbCommand = New OleDb.OleDbCommand
		
		sSQL = "SELECT Count(*) FROM Task WHERE tskName = ?"
		If pTskID <> -1 Then sSQL = sSQL & " AND tskID <> " & pTskID
		
		dbConnect.Open()
		Try
			dbCommand.CommandText = sSQL
			dbCommand.Parameters.AddWithValue("@tskName", If(pTskName, ""))
			dbCommand.CommandType = CommandType.Text
			dbCommand.Connection = dbConnect
			
			iResult = dbCommand.ExecuteScalar
		Finally
			dbConnect.Close()
			dbConnect.Dispose()
		End Try
		
		If iResult > 0 Then
			TaskExists = True
		Else
			TaskExists = False
		End If
		
	End Function
	
	Public Function VehIDExists(ByVal pVehID As Long) As Boolean
		
		Dim dbConnect As OleDb.OleDbConnection
		Dim dbCommand As OleDb.OleDbCommand
		Dim iResult As Short
		Dim sSQL As String
		
		dbConnect = New OleDb.OleDbConnection(sConnectString)
		dbCommand = New OleDb.OleDbCommand
		
		sSQL = "SELECT Count(*) FROM Vehicle WHERE vehID = " & pVehID
		
		dbConnect.Open()
		Try
			dbCommand.CommandText = sSQL
			dbCommand.CommandType = CommandType.Text
			dbCommand.Connection = dbConnect
			
			iResult = dbCommand.ExecuteScalar
		Finally
			dbConnect.Close()
			dbConnect.Dispose()
		End Try
		
		If iResult > 0 Then
			VehIDExists = True
		Else
			VehIDExists = False
		End If
		
	End Function
	
	''' <summary>
	''' Returns the ID of the vehicle with this common name. With no match, ExecuteScalar's Nothing
	''' converts to 0, so 0 means not found here, unlike the -1 used by GetTaskID.
	''' </summary>
	Public Function GetVehID(ByVal pVehCommon As String) As Long
		
		Dim dbConnect As OleDb.OleDbConnection
		Dim dbCommand As OleDb.OleDbCommand
		
		dbConnect = New OleDb.OleDbConnection(sConnectString)
		dbCommand = New OleDb.OleDbCommand
		
		dbConnect.Open()
		Try
			dbCommand.CommandText = "SELECT vehID FROM Vehicle WHERE vehCommon = ?"
			dbCommand.Parameters.AddWithValue("@vehCommon", If(pVehCommon, ""))
			dbCommand.CommandType = CommandType.Text
			dbCommand.Connection = dbConnect
			
			GetVehID = dbCommand.ExecuteScalar
		Finally
			dbConnect.Close()
			dbConnect.Dispose()
		End Try
		
	End Function
	
	Public Function GetVehCount() As Long
		
		Dim dbConnect As OleDb.OleDbConnection
		Dim dbCommand As OleDb.OleDbCommand
		
		dbConnect = New OleDb.OleDbConnection(sConnectString)
		dbCommand = New OleDb.OleDbCommand
		
		dbConnect.Open()
		Try
			dbCommand.CommandText = "SELECT Count(*) FROM Vehicle"
			dbCommand.CommandType = CommandType.Text
			dbCommand.Connection = dbConnect
			
			GetVehCount = dbCommand.ExecuteScalar
		Finally
			dbConnect.Close()
			dbConnect.Dispose()
		End Try
		
	End Function
	
	''' <summary>
	''' Returns the highest vehID in Vehicle, or 0 when the table is empty (Nothing converts to 0).
	''' </summary>
	Public Function GetRandomVehID() As Long
		
		Dim dbConnect As OleDb.OleDbConnection
		Dim dbCommand As OleDb.OleDbCommand
		
		dbConnect = New OleDb.OleDbConnection(sConnectString)
		dbCommand = New OleDb.OleDbCommand
		
		dbConnect.Open()
		Try
			dbCommand.CommandText = "SELECT MAX(vehID) FROM Vehicle"
			dbCommand.CommandType = CommandType.Text
			dbCommand.Connection = dbConnect
			
			GetRandomVehID = dbCommand.ExecuteScalar
		Finally
			dbConnect.Close()
			dbConnect.Dispose()
		End Try
		
	End Function
	
	Public Function GetVehCommon(ByVal pVehID As String) As String
		
		Dim dbConnect As OleDb.OleDbConnection
		Dim dbCommand As OleDb.OleDbCommand
		
		dbConnect = New OleDb.OleDbConnection(sConnectString)
		dbCommand = New OleDb.OleDbCommand
		
		dbConnect.Open()
		Try
			' The string ID is converted with CLng before it is concatenated, so a non-numeric
			' value throws here; the Finally block still closes the connection.
			dbCommand.CommandText = "SELECT vehCommon FROM Vehicle WHERE vehID = " & CLng(pVehID)
			dbCommand.CommandType = CommandType.Text
			dbCommand.Connection = dbConnect
			
			GetVehCommon = CStr(dbCommand.ExecuteScalar)
		Finally
			dbConnect.Close()
			dbConnect.Dispose()
		End Try
		
	End Function
	
	''' <summary>
	''' Maps 0 to Sunday through 6 to Saturday. Any other value matches no case and leaves the
	''' result as Nothing.
	''' </summary>
	Public Function GetDayOfWeek(ByVal pIn As Short) As String
		
		Select Case pIn
			Case 0
				GetDayOfWeek = "Sunday"
			Case 1
				GetDayOfWeek = "Monday"
			Case 2
				GetDayOfWeek = "Tuesday"
			Case 3
				GetDayOfWeek = "Wednesday"
			Case 4
				GetDayOfWeek = "Thursday"
			Case 5
				GetDayOfWeek = "Friday"
			Case 6
				GetDayOfWeek = "Saturday"
		End Select
		
	End Function
	
	''' <summary>
	''' Display-only conversions that touch no stored data. Each multiplies by a fixed factor and
	''' formats to two decimals, e.g. Km2Mi(100) gives 62.14 and Mi2Km(10) gives 16.09.
	''' </summary>
	Public Function Km2Mi(ByVal pValue As Double) As String
		
		Km2Mi = FormatNumber(pValue * 0.62137119, 2)
		
	End Function
	
	Public Function Mi2Km(ByVal pValue As Double) As String
		
		Mi2Km = FormatNumber(pValue * 1.609344, 2)
		
	End Function
	
	''' <summary>
	''' Uses the same 1/3.79 factor as ConvertVehLiToGallons, so L2G(37.9) gives 10.00.
	''' </summary>
	Public Function L2G(ByVal pValue As Double) As String
		
		L2G = FormatNumber(pValue * 0.2638522427440633, 2)
		
	End Function
	
	Public Function G2L(ByVal pValue As Double) As String
		
		G2L = FormatNumber(pValue * 3.789999, 2)
		
	End Function
	
	''' <summary>
	''' Downloads the update XML from the URL stored in settings (or the built-in default) and saves
	''' a copy beside the program. It returns "" on success; on any error it returns the error
	''' number and description plus a hint about the connection, so a non-empty result means
	''' failure.
	''' </summary>
	Public Function GetLatestVersion() As String
		
		On Error GoTo ErrHandler
		Dim ds As DataSet
		
		ds = New DataSet("Data")
		ds.ReadXml(progSettings.GetSetting("Misc", "UpdateURL", "http://updates.example/vm/LatestVersion.xml"))
		ds.WriteXml(GetAppPath() & "\LatestVersion.xml")
		GetLatestVersion = ""
		Exit Function
		
ErrHandler:
		GetLatestVersion = Err.Number & ": " & Err.Description & vbCrLf & "Please check your internet connection and settings."
		
	End Function
	
	''' <summary>
	''' Hashes the input with Crypto.GetHashString, then hashes that hash again, and returns the
	''' second result.
	''' </summary>
	Public Function GetRegCode(ByVal pInput As String) As String
		Dim sHash As String
		Dim objCrypto As New VSMGettingStarted.Utility.Encryption.Crypto()
		
		sHash = objCrypto.GetHashString(pInput)
		Return objCrypto.GetHashString(sHash)
		
	End Function
	
End Module
