' Keeps one row of the Warranty table in memory and writes every change straight to the database
' through OLE DB. One constructor inserts a new row from a filled typclsWarranty and reads back
' the key the database gave it; the other loads an existing row by warrID. Each property setter
' runs its own single-column UPDATE keyed on the cached warrID, so setters act on the row that a
' constructor identified. Every call opens and disposes its own connection from sConnectString,
' and nothing stays open between calls.
Imports System.Data.OleDb

Public Class clsWarranty
	''' <summary>
	''' Cached copy of the row. Getters read only from here and never touch the database, while
	''' setters update it alongside the table.
	''' </summary>
	Private prv_clsWarranty As New typclsWarranty

	''' <summary>
	''' One field per Warranty column. Callers fill it to pass to the inserting constructor, which
	''' ignores warrID and replaces it with the key the database assigns.
	''' </summary>
	Structure typclsWarranty
		Public warrID As Integer
		Public vehID As Integer
		Public warrBumpYr As Double
		Public warrBumpDist As Double
		Public warrDriveYr As Double
		Public warrDriveDist As Double
		Public warrEmisYr As Double
		Public warrEmisDist As Double
		Public warrMisc As String
	End Structure 'typclsWarranty

	Sub New(ByVal ptypclsWarranty As typclsWarranty)

		'Create new clsWarranty
		Dim cmdWarranty As OleDbCommand
		Dim cnWarranty As New OleDbConnection(sConnectString)
		Dim sSQL As String
		Dim iRecordsAffected As Short

		cmdWarranty = New OleDbCommand

		' The connection is opened before the Try, so the Finally below runs only once a
		' connection is open.
		cnWarranty.Open()
		Try
			' OLE DB matches the ? markers by position, not by the @ names given below, so the
			' AddWithValue calls must stay in this column order.
			sSQL = "INSERT INTO Warranty(vehID, warrBumpYr, warrBumpDist, warrDriveYr, warrDriveDist, warrEmisYr, warrEmisDist, warrMisc)"
			sSQL &= " VALUES (?, ?, ?, ?, "
			sSQL &= "?, ?, ?, ?)"

			With cmdWarranty
				.CommandText = sSQL
				.CommandType = CommandType.Text
				.Connection = cnWarranty
				.Parameters.AddWithValue("@vehID", ptypclsWarranty.vehID)
				.Parameters.AddWithValue("@warrBumpYr", ptypclsWarranty.warrBumpYr)
				.Parameters.AddWithValue("@warrBumpDist", ptypclsWarranty.warrBumpDist)
				.Parameters.AddWithValue("@warrDriveYr", ptypclsWarranty.warrDriveYr)
				.Parameters.AddWithValue("@warrDriveDist", ptypclsWarranty.warrDriveDist)
				.Parameters.AddWithValue("@warrEmisYr", ptypclsWarranty.warrEmisYr)
				.Parameters.AddWithValue("@warrEmisDist", ptypclsWarranty.warrEmisDist)
				' Nothing is written as an empty string, so this path never stores Null in
				' warrMisc.
				.Parameters.AddWithValue("@warrMisc", If(ptypclsWarranty.warrMisc, String.Empty))
				iRecordsAffected = .ExecuteNonQuery()
			End With

			' Structures are copied on assignment, so filling in warrID next changes only the
			' cache and not the caller's structure.
			prv_clsWarranty = ptypclsWarranty

			sSQL = "SELECT @@IDENTITY"

			' The insert's parameters are cleared so the scalar query runs with none, reusing the
			' same command and connection.
			cmdWarranty.Parameters.Clear()
			cmdWarranty.CommandText = sSQL

			' The new key is the one this connection's insert was given, so a row that another copy of
			' the program adds meanwhile is not taken for it.
			prv_clsWarranty.warrID = cmdWarranty.ExecuteScalar()
		Finally
			cnWarranty.Close()

			cnWarranty.Dispose()
		End Try

	End Sub 'New

	''' <summary>
	''' Loads the row with this warrID.
	''' </summary>
	Sub New(ByVal pwarrID As Integer)

		'Populate existing clsWarranty
		Dim cmdWarranty As OleDbCommand
		Dim cnWarranty As New OleDbConnection(sConnectString)
		Dim sSQL As String
		Dim rstWarranty As OleDbDataReader

		cmdWarranty = New OleDbCommand

		cnWarranty.Open()
		Try
			sSQL = "SELECT * FROM Warranty WHERE warrID = ?"

			With cmdWarranty
				.CommandText = sSQL
				.CommandType = CommandType.Text
				.Connection = cnWarranty
				.Parameters.AddWithValue("@warrID", pwarrID)
				rstWarranty = .ExecuteReader()
			End With

			' The result of Read is not checked. If no row has this warrID, the first Item access
			' below throws, and the caller gets that exception after the Finally has closed the
			' reader and connection.
			rstWarranty.Read()

			prv_clsWarranty.warrID = rstWarranty.Item("warrID")
			prv_clsWarranty.vehID = rstWarranty.Item("vehID")
			prv_clsWarranty.warrBumpYr = rstWarranty.Item("warrBumpYr")
			prv_clsWarranty.warrBumpDist = rstWarranty.Item("warrBumpDist")
			prv_clsWarranty.warrDriveYr = rstWarranty.Item("warrDriveYr")
			prv_clsWarranty.warrDriveDist = rstWarranty.Item("warrDriveDist")
			prv_clsWarranty.warrEmisYr = rstWarranty.Item("warrEmisYr")
			prv_clsWarranty.warrEmisDist = rstWarranty.Item("warrEmisDist")
			' Rows written through this class hold an empty string here rather than Null, because
			' both the insert and the warrMisc setter substitute it for Nothing.
			prv_clsWarranty.warrMisc = rstWarranty.Item("warrMisc")
		Finally
			' rstWarranty stays Nothing if ExecuteReader threw, hence the check. The reader is
			' closed before its connection.
			If Not rstWarranty Is Nothing Then rstWarranty.Close()
			cnWarranty.Close()

			cnWarranty.Dispose()
		End Try

	End Sub 'New

	''' <summary>
	''' Returns True when the DELETE ran without error, whether or not a row matched. Any error,
	''' including a failure to open, jumps to EarlyExit and gives False. The cached values stay
	''' readable afterwards.
	''' </summary>
	Public Function Delete() As Boolean

		On Error GoTo EarlyExit

		Dim cmdWarranty As OleDbCommand
		Dim cnWarranty As New OleDbConnection(sConnectString)
		Dim iRecordsAffected As Short

		cmdWarranty = New OleDbCommand

		cnWarranty.Open()

		With cmdWarranty
			.CommandText = "DELETE FROM Warranty WHERE warrID = ?"
			.CommandType = CommandType.Text
			.Connection = cnWarranty
			.Parameters.AddWithValue("@warrID", prv_clsWarranty.warrID)
			iRecordsAffected = .ExecuteNonQuery()
		End With

		cnWarranty.Close()

		cnWarranty.Dispose()

		Return True

' Reached only through On Error, because the normal path returns above it, so the connection is
' disposed once on either path.
EarlyExit:

		cnWarranty.Dispose()

		Return False

	End Function 'Delete

	''' <summary>
	''' Read-only because the key comes from the database, set by either constructor.
	''' </summary>
	Public ReadOnly Property warrID() As Integer
		Get
			warrID = prv_clsWarranty.warrID
		End Get 'warrID
	End Property 'warrID

	Public Property vehID() As Integer
		Get
			vehID = prv_clsWarranty.vehID
		End Get
		Set(ByVal Value As Integer)

			Dim cmdWarranty As OleDbCommand
			Dim cnWarranty As New OleDbConnection(sConnectString)
			Dim sSQL As String
			Dim iRecordsAffected As Short

			cmdWarranty = New OleDbCommand

			cnWarranty.Open()
			Try
				' Example: with Value 4 and cached warrID 12, the statement becomes SET vehID = 4
				' WHERE warrID = 12, the two parameters filling the ? markers in order.
				sSQL = "UPDATE Warranty SET vehID = ? WHERE warrID = ?"

				With cmdWarranty
					.CommandText = sSQL
					.CommandType = CommandType.Text
					.Connection = cnWarranty
					.Parameters.AddWithValue("@vehID", Value)
					.Parameters.AddWithValue("@warrID", prv_clsWarranty.warrID)
					' The cache takes the new value before ExecuteNonQuery runs, so if the update
					' throws, the object still reports the new vehID.
					prv_clsWarranty.vehID = Value
					iRecordsAffected = .ExecuteNonQuery()
				End With
			Finally
				cnWarranty.Close()

				cnWarranty.Dispose()
			End Try

		End Set

	End Property 'vehID

	Public Property warrBumpYr() As Double
		Get
			warrBumpYr = prv_clsWarranty.warrBumpYr
		End Get
		Set(ByVal Value As Double)

			Dim cmdWarranty As OleDbCommand
			Dim cnWarranty As New OleDbConnection(sConnectString)
			Dim sSQL As String
			Dim iRecordsAffected As Short

			cmdWarranty = New OleDbCommand

			cnWarranty.Open()
			Try
				' Same pattern as vehID: one UPDATE of this column keyed on the cached warrID, on
				' a fresh connection.
				sSQL = "UPDATE Warranty SET warrBumpYr = ? WHERE warrID = ?"

				With cmdWarranty
					.CommandText = sSQL
					.CommandType = CommandType.Text
					.Connection = cnWarranty
					.Parameters.AddWithValue("@warrBumpYr", Value)
					.Parameters.AddWithValue("@warrID", prv_clsWarranty.warrID)
					' Cached before the update runs, as in every setter here.
					prv_clsWarranty.warrBumpYr = Value
					iRecordsAffected = .ExecuteNonQuery()
				End With
			Finally
				cnWarranty.Close()

				cnWarranty.Dispose()
			End Try

		End Set

	End Property 'warrBumpYr

	Public Property warrBumpDist() As Double
		Get
			warrBumpDist = prv_clsWarranty.warrBumpDist
		End Get
		Set(ByVal Value As Double)

			Dim cmdWarranty As OleDbCommand
			Dim cnWarranty As New OleDbConnection(sConnectString)
			Dim sSQL As String
			Dim iRecordsAffected As Short

			cmdWarranty = New OleDbCommand

			cnWarranty.Open()
			Try
				' Only this column changes; the other columns keep their stored values.
				sSQL = "UPDATE Warranty SET warrBumpDist = ? WHERE warrID = ?"

				With cmdWarranty
					.CommandText = sSQL
					.CommandType = CommandType.Text
					.Connection = cnWarranty
					.Parameters.AddWithValue("@warrBumpDist", Value)
					.Parameters.AddWithValue("@warrID", prv_clsWarranty.warrID)
					' Cached ahead of ExecuteNonQuery, as in the other setters.
					prv_clsWarranty.warrBumpDist = Value
					iRecordsAffected = .ExecuteNonQuery()
				End With
			Finally
				cnWarranty.Close()

				cnWarranty.Dispose()
			End Try

		End Set

	End Property 'warrBumpDist

	Public Property warrDriveYr() As Double
		Get
			warrDriveYr = prv_clsWarranty.warrDriveYr
		End Get
		Set(ByVal Value As Double)

			Dim cmdWarranty As OleDbCommand
			Dim cnWarranty As New OleDbConnection(sConnectString)
			Dim sSQL As String
			Dim iRecordsAffected As Short

			cmdWarranty = New OleDbCommand

			cnWarranty.Open()
			Try
				' Parameter order must follow the markers: the new value first, then warrID.
				sSQL = "UPDATE Warranty SET warrDriveYr = ? WHERE warrID = ?"

				With cmdWarranty
					.CommandText = sSQL
					.CommandType = CommandType.Text
					.Connection = cnWarranty
					.Parameters.AddWithValue("@warrDriveYr", Value)
					.Parameters.AddWithValue("@warrID", prv_clsWarranty.warrID)
					prv_clsWarranty.warrDriveYr = Value
					iRecordsAffected = .ExecuteNonQuery()
				End With
			Finally
				cnWarranty.Close()

				cnWarranty.Dispose()
			End Try

		End Set

	End Property 'warrDriveYr

	Public Property warrDriveDist() As Double
		Get
			warrDriveDist = prv_clsWarranty.warrDriveDist
		End Get
		Set(ByVal Value As Double)

			Dim cmdWarranty As OleDbCommand
			Dim cnWarranty As New OleDbConnection(sConnectString)
			Dim sSQL As String
			Dim iRecordsAffected As Short

			cmdWarranty = New OleDbCommand

			cnWarranty.Open()
			Try
				' Same single-column UPDATE keyed on the cached warrID.
				sSQL = "UPDATE Warranty SET warrDriveDist = ? WHERE warrID = ?"

				With cmdWarranty
					.CommandText = sSQL
					.CommandType = CommandType.Text
					.Connection = cnWarranty
					.Parameters.AddWithValue("@warrDriveDist", Value)
					.Parameters.AddWithValue("@warrID", prv_clsWarranty.warrID)
					prv_clsWarranty.warrDriveDist = Value
					iRecordsAffected = .ExecuteNonQuery()
				End With
			Finally
				cnWarranty.Close()

				cnWarranty.Dispose()
			End Try

		End Set

	End Property 'warrDriveDist

	Public Property warrEmisYr() As Double
		Get
			warrEmisYr = prv_clsWarranty.warrEmisYr
		End Get
		Set(ByVal Value As Double)

			Dim cmdWarranty As OleDbCommand
			Dim cnWarranty As New OleDbConnection(sConnectString)
			Dim sSQL As String
			Dim iRecordsAffected As Short

			cmdWarranty = New OleDbCommand

			cnWarranty.Open()
			Try
				' Same single-column UPDATE keyed on the cached warrID.
				sSQL = "UPDATE Warranty SET warrEmisYr = ? WHERE warrID = ?"

				With cmdWarranty
					.CommandText = sSQL
					.CommandType = CommandType.Text
					.Connection = cnWarranty
					.Parameters.AddWithValue("@warrEmisYr", Value)
					.Parameters.AddWithValue("@warrID", prv_clsWarranty.warrID)
					prv_clsWarranty.warrEmisYr = Value
					iRecordsAffected = .ExecuteNonQuery()
				End With
			Finally
				cnWarranty.Close()

				cnWarranty.Dispose()
			End Try

		End Set

	End Property 'warrEmisYr

	Public Property warrEmisDist() As Double
		Get
			warrEmisDist = prv_clsWarranty.warrEmisDist
		End Get
		Set(ByVal Value As Double)

			Dim cmdWarranty As OleDbCommand
			Dim cnWarranty As New OleDbConnection(sConnectString)
			Dim sSQL As String
			Dim iRecordsAffected As Short

			cmdWarranty = New OleDbCommand

			cnWarranty.Open()
			Try
				' Same single-column UPDATE keyed on the cached warrID.
				sSQL = "UPDATE Warranty SET warrEmisDist = ? WHERE warrID = ?"

				With cmdWarranty
					.CommandText = sSQL
					.CommandType = CommandType.Text
					.Connection = cnWarranty
					.Parameters.AddWithValue("@warrEmisDist", Value)
					.Parameters.AddWithValue("@warrID", prv_clsWarranty.warrID)
					prv_clsWarranty.warrEmisDist = Value
					iRecordsAffected = .ExecuteNonQuery()
				End With
			Finally
				cnWarranty.Close()

				cnWarranty.Dispose()
			End Try

		End Set

	End Property 'warrEmisDist

	Public Property warrMisc() As String
		Get
			warrMisc = prv_clsWarranty.warrMisc
		End Get
		Set(ByVal Value As String)

			Dim cmdWarranty As OleDbCommand
			Dim cnWarranty As New OleDbConnection(sConnectString)
			Dim sSQL As String
			Dim iRecordsAffected As Short

			cmdWarranty = New OleDbCommand

			cnWarranty.Open()
			Try
				sSQL = "UPDATE Warranty SET warrMisc = ? WHERE warrID = ?"

				With cmdWarranty
					.CommandText = sSQL
					.CommandType = CommandType.Text
					.Connection = cnWarranty
					' As in the insert, Nothing becomes an empty string in the table. The cache
					' below keeps Value itself, so after setting Nothing the getter returns
					' Nothing even though the row holds an empty string.
					.Parameters.AddWithValue("@warrMisc", If(Value, String.Empty))
					.Parameters.AddWithValue("@warrID", prv_clsWarranty.warrID)
					prv_clsWarranty.warrMisc = Value
					iRecordsAffected = .ExecuteNonQuery()
				End With
			Finally
				cnWarranty.Close()

				cnWarranty.Dispose()
			End Try

		End Set

	End Property 'warrMisc

End Class 'clsWarranty
