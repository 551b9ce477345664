' Imports vehicles and their related records from a user-chosen Jet database file into the
' application's own records. btnImport_Click hides the buttons and calls LoadDB. LoadDB first
' copies task names with LoadTasks, then counts vehicles to size the progress bar, then walks each
' source vehicle row. For each row it resolves a clashing common name through frmGetValue, creates
' a clsVehicle, and passes the old and new vehicle IDs to one loader per child table, so each
' child row is re-attached to the new vehicle. Every loader opens its own connection from the same
' connection string.
Option Strict On
Option Explicit On 

Imports System.IO
Imports System.Data.OleDb

Public Class frmImportStatus

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call

    End Sub

    ''' <summary>
    ''' Runs the whole import and ends by closing the form. DialogResult is Yes when a file was
    ''' chosen and Cancel when the open dialog was dismissed.
    ''' </summary>
    Public Sub LoadDB()

        Dim dlgOpen As New OpenFileDialog()
        Dim sFileName As String
        Dim sDBString As String
        Dim nNewVehID As Long
        Dim nOldVehID As Long
        Dim sVehCommon As String
        Dim dbConn As OleDbConnection
        Dim dbCmd As OleDbCommand
        Dim dbReader As OleDbDataReader
        Dim nVehicles As Short
        Dim nProgVal As Short
        Dim nCurrVehicle As Short = 0
        ' bResult is never changed, so the name loop below effectively tests whether
        ' VehicleNameExists returned True.
        Dim bResult As Boolean = True
        Dim sValue As String
        Dim sVehiclesImported As String = ""
        Dim nDataResult As MsgBoxResult
        Dim theForm As frmGetValue
        Dim theVehicle As clsVehicle

        ' Get information from open file dialog

        dlgOpen.CheckFileExists = True
        ' Preselects a default file name; CheckFileExists makes the dialog accept only an existing
        ' file.
        dlgOpen.FileName = "vmdata2000.vmd"
        dlgOpen.Filter = "Vehicle Manager Database(*.vmd)|*.vmd"

        ' Create a new connection

        If dlgOpen.ShowDialog() <> DialogResult.Cancel Then

            Me.Cursor = Cursors.WaitCursor
            sFileName = dlgOpen.FileName

            ' Get Connection String

            sDBString = "Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & sFileName & ";Persist Security Info=False"

            'Import Task Names

            LoadTasks(sDBString)

            dbConn = New OleDbConnection(sDBString)
            dbCmd = New OleDbCommand

            dbCmd.CommandText = "SELECT Count(*) FROM Vehicle"
            dbCmd.CommandType = CommandType.Text
            dbCmd.Connection = dbConn

            ' Get number of vehicles in table

            dbConn.Open()
            nVehicles = CType(dbCmd.ExecuteScalar, Short)
            ' Each imported vehicle advances the bar by 2 five times, or 10 in total. For example,
            ' 3 source vehicles give a Maximum of 30. Skipped vehicles add nothing, so the bar may
            ' stop short of Maximum.
            nProgVal = CType(nVehicles * 10, Short)
            progImport.Maximum = nProgVal

            nProgVal = 10
            ' The count query's connection is closed here so the same connection object can be
            ' reopened for the reader below.
            dbConn.Close()

            ' Read vehicles from table

            dbCmd.CommandText = "SELECT * FROM Vehicle"
            dbCmd.CommandType = CommandType.Text
            dbCmd.Connection = dbConn

            dbConn.Open()
            dbReader = dbCmd.ExecuteReader()

            While dbReader.Read()

                ' Reset for every row so the Catch deletes only a vehicle created for this row.
                nNewVehID = 0

                Try

                    sVehCommon = dbReader("VehCommon").ToString
                    lblCurrent.Text = "Currently Importing: " & sVehCommon

                    ' Starts at Yes so a name that is free imports directly, and so the loop below
                    ' can run.
                    nDataResult = MsgBoxResult.Yes

                    ' Repeats while the name is taken and the user has not chosen No. Cancelling
                    ' frmGetValue leaves sVehCommon unchanged, so the same clash is reported
                    ' again. Entering a free name ends the loop with nDataResult still Yes.
                    While VehicleNameExists(sVehCommon, -1) = bResult And Not nDataResult = MsgBoxResult.No

                        nDataResult = MsgBox("The common name '" & sVehCommon & "' is already being used.  Select 'Yes' to enter another name or 'No' to skip importing this vehicle.", MsgBoxStyle.YesNo Or MsgBoxStyle.Question)
                        If nDataResult = MsgBoxResult.Yes Then

                            theForm = New frmGetValue
                            ' Caps the replacement common name at 50 characters.
                            theForm.txtValue.MaxLength = 50
                            theForm.Text = "Enter Vehicle Common Name"
                            If theForm.ShowDialog() <> Windows.Forms.DialogResult.Cancel Then
                                sVehCommon = theForm.sValue
                            End If

                        End If

                    End While

                    ' Yes here means the name was free or was replaced; No means the user chose to
                    ' skip this vehicle.
                    If nDataResult = MsgBoxResult.Yes Then
                        ' The source ID is kept only to select this vehicle's child rows from the
                        ' source tables.
                        nOldVehID = CType(dbReader("VehID").ToString, Long)

                        Dim theData As clsVehicle.typclsVehicle
                        theData.vehCommon = sVehCommon
                        theData.vehMake = dbReader("VehMake").ToString
                        theData.vehModel = dbReader("VehModel").ToString
                        ' Fields are converted from their string form. An empty or unparsable
                        ' value throws, and the Catch then reports the vehicle and skips it.
                        theData.vehOdometerStart = CType(dbReader("VehStartMileage").ToString, Double)
                        theData.vehPlate = dbReader("VehPlate").ToString
                        theData.vehPurchaseDate = CType(dbReader("VehPurchaseDate").ToString, Date)
                        theData.vehVIN = dbReader("VehVIN").ToString
                        theData.vehYear = CType(dbReader("VehYear").ToString, Short)
                        ' The registration expiration is not read from the source row; it is set
                        ' to the current time.
                        theData.vehRegExpiration = Now()
                        theVehicle = New clsVehicle(theData)
                        ' The Catch relies on this value being above zero to know that a vehicle
                        ' was created for this row.
                        nNewVehID = theVehicle.vehID()
                        progImport.Value += 2
                        Me.Refresh()
                        LoadMaintenance(sDBString, nOldVehID, nNewVehID)
                        progImport.Value += 2
                        Me.Refresh()
                        LoadFuel(sDBString, nOldVehID, nNewVehID)
                        progImport.Value += 2
                        Me.Refresh()
                        ' LoadManager and LoadInsurance share one progress step, which keeps the
                        ' total at 10 per vehicle.
                        LoadManager(sDBString, nOldVehID, nNewVehID)
                        LoadInsurance(sDBString, nOldVehID, nNewVehID)
                        progImport.Value += 2
                        Me.Refresh()
                        LoadWarranty(sDBString, nOldVehID, nNewVehID)
                        progImport.Value += 2
                        Me.Refresh()
                        sVehiclesImported += sVehCommon & ", "
                        ' Counts only vehicles whose child loaders all finished without an
                        ' exception.
                        nCurrVehicle += 1S
                    End If

                Catch

                    ' Catches any exception from this row, including exceptions that propagate out
                    ' of the child loaders.
                    MsgBox("Error importing " & dbReader("VehCommon").ToString, MsgBoxStyle.Exclamation)
                    If nNewVehID > 0 Then
                        Dim theVehicle2 As clsVehicle
                        ' Reloads the just-created vehicle by its ID, narrowed to Short, so it can
                        ' be deleted.
                        theVehicle2 = New clsVehicle(CType(nNewVehID, Short))
                        theVehicle2.Delete()
                    End If

                End Try

            End While

            ' Reports the count of vehicles that completed, not the number of rows read.
            MsgBox(CType(nCurrVehicle, String) & " vehicle(s) successfully imported.", MsgBoxStyle.OkOnly Or MsgBoxStyle.Information)

            dbConn.Close()
            dbConn.Dispose()

            Me.DialogResult = DialogResult.Yes

        Else

            Me.DialogResult = Windows.Forms.DialogResult.Cancel

        End If

        Me.Close()

    End Sub

    ''' <summary>
    ''' Copies the source vehicle's Maintenance rows as clsMaintenance records tied to the new
    ''' vehicle ID. Each row's mntDone text is resolved to a task ID.
    ''' </summary>
    Private Sub LoadMaintenance(ByVal sDBString As String, ByVal nOldVehID As Long, ByVal nNewVehID As Long)

        Dim dbConn As New OleDbConnection(sDBString)
        Dim dbCmd As New OleDbCommand
        Dim theData As clsMaintenance.typclsMaintenance
        Dim maintObject As clsMaintenance

        dbCmd.CommandText = "SELECT * FROM Maintenance WHERE vehID = ?"
        ' OleDb binds parameters by position to the ?, so "@vehID" is only a label. The Long ID is
        ' narrowed to Integer.
        dbCmd.Parameters.AddWithValue("@vehID", CType(nOldVehID, Integer))
        dbCmd.CommandType = CommandType.Text
        dbCmd.Connection = dbConn

        Dim dbReader As OleDbDataReader
        Try
            dbConn.Open()
            dbReader = dbCmd.ExecuteReader()

            While dbReader.Read()

                theData.vehID = CType(nNewVehID, Integer)
                theData.mntCost = CType(dbReader("mntCost").ToString, Decimal)
                theData.mntDate = CType(dbReader("mntDate").ToString, Date)
                theData.mntDoneBy = dbReader("mntDoneBy").ToString
                theData.mntOdometer = CType(dbReader("mntMileage").ToString, Double)
                theData.mntMisc = dbReader("mntMisc").ToString
                ' The source row has no column read for warranty work, so every imported record is
                ' marked False.
                theData.mntWarrantyWork = False
                theData.tskID = CType(GetTaskID(dbReader("mntDone").ToString), Integer)
                maintObject = New clsMaintenance(theData)

            End While

        Finally
            ' dbReader can still be Nothing if Open or ExecuteReader failed. The Finally closes
            ' resources, and the exception still propagates to LoadDB's Catch.
            If Not dbReader Is Nothing Then dbReader.Close()
            dbConn.Close()
            dbConn.Dispose()
        End Try

    End Sub

    ''' <summary>
    ''' Copies the source Gas rows as clsFuel records for the new vehicle. gasPrice maps to
    ''' fuelCost, gasMiles to fuelTrip and gasGallons to fuelVolume.
    ''' </summary>
    Private Sub LoadFuel(ByVal sDBString As String, ByVal nOldVehID As Long, ByVal nNewVehID As Long)

        Dim dbConn As New OleDbConnection(sDBString)
        Dim dbCmd As New OleDbCommand
        Dim theData As clsFuel.typclsFuel
        Dim fuelObject As clsFuel

        dbCmd.CommandText = "SELECT * FROM Gas WHERE vehID = ?"
        dbCmd.Parameters.AddWithValue("@vehID", CType(nOldVehID, Integer))
        dbCmd.CommandType = CommandType.Text
        dbCmd.Connection = dbConn

        Dim dbReader As OleDbDataReader
        Try
            dbConn.Open()
            dbReader = dbCmd.ExecuteReader()

            While dbReader.Read()

                theData.vehID = CType(nNewVehID, Integer)
                theData.fuelCost = CType(dbReader("gasPrice").ToString, Decimal)
                theData.fuelDate = CType(dbReader("gasDate").ToString, Date)
                theData.fuelOctane = CType(dbReader("gasOctane").ToString, Integer)
                theData.fuelOdometer = CType(dbReader("gasOdometer").ToString, Double)
                theData.fuelStation = dbReader("gasStation").ToString
                theData.fuelTrip = CType(dbReader("gasMiles").ToString, Double)
                theData.fuelVolume = CType(dbReader("gasGallons").ToString, Double)
                fuelObject = New clsFuel(theData)

            End While

        Finally
            ' Closes the reader and connection even when a field conversion throws mid-loop.
            If Not dbReader Is Nothing Then dbReader.Close()
            dbConn.Close()
            dbConn.Dispose()
        End Try

    End Sub

    ''' <summary>
    ''' Turns the source Tasks rows into clsManager schedules for the new vehicle, with a distance
    ''' interval from mileage and a time interval from time.
    ''' </summary>
    Private Sub LoadManager(ByVal sDBString As String, ByVal nOldVehID As Long, ByVal nNewVehID As Long)

        Dim dbConn As New OleDbConnection(sDBString)
        Dim dbCmd As New OleDbCommand
        Dim theData As clsManager.typclsManager
        Dim manObject As clsManager

        dbCmd.CommandText = "SELECT * FROM Tasks WHERE vehID = ?"
        dbCmd.Parameters.AddWithValue("@vehID", CType(nOldVehID, Integer))
        dbCmd.CommandType = CommandType.Text
        dbCmd.Connection = dbConn

        Dim dbReader As OleDbDataReader
        Try
            dbConn.Open()
            dbReader = dbCmd.ExecuteReader()

            While dbReader.Read()

                theData.vehID = CType(nNewVehID, Integer)
                theData.mgrIntervalDist = CType(dbReader("mileage").ToString, Double)
                theData.mgrIntervalTime = CType(dbReader("time").ToString, Double)
                ' Every imported time interval is labelled in months, because the source row
                ' provides no unit.
                theData.mgrTimeType = "Month(s)"
                ' The TaskID column is passed to GetTaskID as text to get the matching task ID.
                theData.tskID = CType(GetTaskID(dbReader("TaskID").ToString), Integer)
                manObject = New clsManager(theData)

            End While

        Finally
            If Not dbReader Is Nothing Then dbReader.Close()
            dbConn.Close()
            dbConn.Dispose()
        End Try

    End Sub

    ''' <summary>
    ''' Copies the source Insurance rows as clsInsurance records for the new vehicle. Both dates
    ''' must parse, or the exception reaches LoadDB's Catch.
    ''' </summary>
    Private Sub LoadInsurance(ByVal sDBString As String, ByVal nOldVehID As Long, ByVal nNewVehID As Long)

        Dim dbConn As New OleDbConnection(sDBString)
        Dim dbCmd As New OleDbCommand
        Dim theData As clsInsurance.typclsInsurance
        Dim insObject As clsInsurance

        dbCmd.CommandText = "SELECT * FROM Insurance WHERE vehID = ?"
        dbCmd.Parameters.AddWithValue("@vehID", CType(nOldVehID, Integer))
        dbCmd.CommandType = CommandType.Text
        dbCmd.Connection = dbConn

        Dim dbReader As OleDbDataReader
        Try
            dbConn.Open()
            dbReader = dbCmd.ExecuteReader()
            While dbReader.Read()
                theData.vehID = CType(nNewVehID, Integer)
                theData.insAgent = dbReader("insAgent").ToString
                theData.insCompany = dbReader("insCompany").ToString
                theData.insContactAddress = dbReader("insContactAddress").ToString
                theData.insContactPhone = dbReader("insContactPhone").ToString
                theData.insEndDate = CType(dbReader("insEndDate").ToString, Date)
                theData.insNamed = dbReader("insNamed").ToString
                theData.insPolicyNum = dbReader("insPolicyNum").ToString
                theData.insStartDate = CType(dbReader("insStartDate").ToString, Date)
                insObject = New clsInsurance(theData)
            End While
        Finally
            If Not dbReader Is Nothing Then dbReader.Close()
            dbConn.Close()
            dbConn.Dispose()
        End Try

    End Sub

    ''' <summary>
    ''' Copies the source Warranty rows as clsWarranty records, converting six distance and year
    ''' limits to Double.
    ''' </summary>
    Private Sub LoadWarranty(ByVal sDBString As String, ByVal nOldVehID As Long, ByVal nNewVehID As Long)

        Dim dbConn As New OleDbConnection(sDBString)
        Dim dbCmd As New OleDbCommand
        Dim theData As clsWarranty.typclsWarranty
        Dim warrObject As clsWarranty

        dbCmd.CommandText = "SELECT * FROM Warranty WHERE vehID = ?"
        dbCmd.Parameters.AddWithValue("@vehID", CType(nOldVehID, Integer))
        dbCmd.CommandType = CommandType.Text
        dbCmd.Connection = dbConn

        Dim dbReader As OleDbDataReader
        Try
            dbConn.Open()
            dbReader = dbCmd.ExecuteReader()
            While dbReader.Read()
                theData.vehID = CType(nNewVehID, Integer)
                theData.warrBumpDist = CType(dbReader("warrBumpDist").ToString, Double)
                theData.warrBumpYr = CType(dbReader("warrBumpYr").ToString, Double)
                theData.warrDriveDist = CType(dbReader("warrDriveDist").ToString, Double)
                theData.warrDriveYr = CType(dbReader("warrDriveYr").ToString, Double)
                theData.warrEmisDist = CType(dbReader("warrEmisDist").ToString, Double)
                theData.warrEmisYr = CType(dbReader("warrEmisYr").ToString, Double)
                theData.warrMisc = dbReader("warrMisc").ToString
                warrObject = New clsWarranty(theData)
            End While
        Finally
            If Not dbReader Is Nothing Then dbReader.Close()
            dbConn.Close()
            dbConn.Dispose()
        End Try

    End Sub

    ''' <summary>
    ''' Adds each source typeName, except 'Greetings', as a clsTask. DISTINCT collapses duplicate
    ''' names in the source, and TaskExists skips names already present. No Try/Finally surrounds
    ''' this reader.
    ''' </summary>
    Private Sub LoadTasks(ByVal sDBString As String)

        Dim dbConn As New OleDbConnection(sDBString)
        Dim dbCmd As New OleDbCommand
        Dim theData As clsTask.typclsTask
        Dim taskObject As clsTask

        dbCmd.CommandText = "SELECT DISTINCT typeName FROM Type WHERE typeName <> 'Greetings'"
        dbCmd.CommandType = CommandType.Text
        dbCmd.Connection = dbConn

        dbConn.Open()
        Dim dbReader As OleDbDataReader = dbCmd.ExecuteReader()
        While dbReader.Read()
            If Not TaskExists(dbReader("typeName").ToString, -1) Then
                theData.tskName = dbReader("typeName").ToString
                taskObject = New clsTask(theData)
            End If
        End While
        dbConn.Close()
        dbConn.Dispose()

    End Sub

    Private Sub btnImport_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnImport.Click

        ' Hides both buttons so the import cannot be started again or cancelled midway, and shows
        ' the progress label.
        btnImport.Visible = False
        btnCancel.Visible = False
        lblCurrent.Visible = True
        LoadDB()

    End Sub

    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click

        ' Closes the form with Cancel without reading any file.
        Me.DialogResult = Windows.Forms.DialogResult.Cancel
        Me.Close()


    End Sub

End Class
