''' <summary>
''' Fills the application's ListView and ComboBox controls from the OleDb database named by
''' Main.sConnectString, with one loader per list. Most loaders follow the same steps: clear the
''' control's items, open a connection, read the rows one by one, add an item per row, and close the
''' connection before returning. The ListView loaders, except LoadEvents, take a ByRef flag from the
''' caller. When the flag is True they build the columns and then set it to False, so later reloads
''' replace only the rows and keep one set of headers. Zero-width columns hold record IDs that
''' callers read back from each item's subitems, so the order of the SubItems.Add calls must match
''' the column order. The two manager loaders mark each scheduled task as past due, due soon or
''' normal, using dates, odometer readings and warning settings read through Main.progSettings.
''' </summary>
Module modLoadLists
    ''' <summary>
    ''' Lists every vehicle from VehicleReader, each with a 16x16 icon. The image and the item are
    ''' added in the same loop pass, so a row's position in the ListView equals its image's position
    ''' in vehImages.
    ''' </summary>
    Public Sub LoadVehicles(ByVal lstVehicles As ListView, ByRef bCreateVehColumns As Boolean)
        Dim veh As clsVehicle
        Dim cn As OleDb.OleDbConnection
        Dim dr As OleDb.OleDbDataReader
        Dim imgAbortCheck As Image.GetThumbnailImageAbort
        ' Index of the row being filled. It serves both as the item index and as that item's image
        ' index, and it is bumped once per reader row.
        Dim lnItemCount As Integer = 0
        Dim vehImages As New ImageList
        Dim vehImagesSmall As New ImageList

        ' Both views share the same list of 16x16 thumbnails, so large-icon view shows the same
        ' small images as the detail views.
        lstVehicles.LargeImageList = vehImages
        lstVehicles.SmallImageList = vehImages

        'Reset our items
        lstVehicles.Items.Clear()

        ' The caller's variable is set to False after the first build, so later calls passing it
        ' only refill the rows. Passing True again would append a second full set of columns after
        ' the existing ones.
        If bCreateVehColumns = True Then
            'Add the columns
            lstVehicles.Columns.Add("Common", 100, HorizontalAlignment.Left)
            ' Zero width hides the vehicle ID, which stays readable as SubItems(1) of each row for
            ' code that needs the record key.
            lstVehicles.Columns.Add("vehID", 0, HorizontalAlignment.Left)
            lstVehicles.Columns.Add("Year", 50, HorizontalAlignment.Left)
            lstVehicles.Columns.Add("Make", 90, HorizontalAlignment.Left)
            lstVehicles.Columns.Add("Model", 100, HorizontalAlignment.Left)
            lstVehicles.Columns.Add("VIN", 100, HorizontalAlignment.Left)
            lstVehicles.Columns.Add("Plate", 60, HorizontalAlignment.Left)
            lstVehicles.Columns.Add("Current Odometer", 100, HorizontalAlignment.Left)
            lstVehicles.Columns.Add("Purchase Date", 100, HorizontalAlignment.Left)
            lstVehicles.Columns.Add("Purchase Price", 100, HorizontalAlignment.Left)
            lstVehicles.Columns.Add("Purchase Dealer", 100, HorizontalAlignment.Left)
            lstVehicles.Columns.Add("Odometer Start", 100, HorizontalAlignment.Left)
            lstVehicles.Columns.Add("Registration Expiration", 100, HorizontalAlignment.Left)
            bCreateVehColumns = False
        End If


        ' The connection goes to VehicleReader unopened. The Finally block closes the reader first
        ' and then the connection, even if a row throws partway through the loop.
        cn = New OleDb.OleDbConnection(Main.sConnectString)
        Try
            dr = VehicleReader(cn)

            While dr.Read()
                ' The ID is narrowed with CShort, so an ID outside the Short range fails here. The
                ' clsVehicle instance supplies the stored picture and the current odometer for
                ' this row.
                veh = New clsVehicle(CShort(dr("vehID")))
                ' A vehicle with no stored picture gets the icon from the application folder. Any
                ' failure to load or shrink an image adds a blank one, so the row is still added.
                Try
                    Dim img As Image
                    If Not IsNothing(veh.Image) Then
                        img = Image.FromStream(veh.Image)
                    Else
                        img = Image.FromFile(GetAppPath() & "\CARS.ICO")
                    End If

                    ' The thumbnail is a separate image, so the full-size source is disposed right
                    ' after it is made, releasing the stream or icon file it came from.
                    Dim thumb As Image = img.GetThumbnailImage(16, 16, imgAbortCheck, New IntPtr)
                    img.Dispose()
                    vehImages.Images.Add(thumb)

                Catch
                    vehImages.Images.Add(New Bitmap(16, 16))
                End Try

                'Add our common name first
                lstVehicles.Items.Add(dr("vehCommon").ToString)
                ' This index is correct only because exactly one image, real or blank, was added
                ' in this pass, so row n always uses image n.
                lstVehicles.Items(lnItemCount).ImageIndex = lnItemCount

                lstVehicles.Items(lnItemCount).SubItems.Add(dr("vehID").ToString)
                lstVehicles.Items(lnItemCount).SubItems.Add(dr("vehYear").ToString)
                lstVehicles.Items(lnItemCount).SubItems.Add(dr("vehMake").ToString)
                lstVehicles.Items(lnItemCount).SubItems.Add(dr("vehModel").ToString)
                lstVehicles.Items(lnItemCount).SubItems.Add(dr("vehVIN").ToString)
                lstVehicles.Items(lnItemCount).SubItems.Add(dr("vehPlate").ToString)
                ' The current odometer comes from clsVehicle, while the starting odometer further
                ' down comes straight from the reader row.
                lstVehicles.Items(lnItemCount).SubItems.Add(FormatNumber(veh.CurrentOdometer))
                lstVehicles.Items(lnItemCount).SubItems.Add(Format(dr("vehPurchaseDate").ToString, "Short Date"))
                lstVehicles.Items(lnItemCount).SubItems.Add(FormatCurrency(dr("vehPurchasePrice").ToString))
                lstVehicles.Items(lnItemCount).SubItems.Add(dr("vehPurchaseDealer").ToString)
                lstVehicles.Items(lnItemCount).SubItems.Add(FormatNumber(dr("vehOdometerStart").ToString))
                lstVehicles.Items(lnItemCount).SubItems.Add(Format(dr("vehRegExpiration").ToString, "Short Date"))
                lnItemCount = lnItemCount + 1
            End While
        Finally
            ' dr is still Nothing if VehicleReader threw, and the check stops a second error from
            ' being raised inside Finally.
            If Not dr Is Nothing Then dr.Close()
            cn.Close()
            cn.Dispose()
        End Try
    End Sub

    ''' <summary>
    ''' Lists every maintenance record that AllMaintenanceReader returns for one vehicle. The task
    ''' name for each row is looked up by its task ID.
    ''' </summary>
    Public Sub LoadMaintenance(ByVal pVehID As Integer, ByVal lstMaintenance As ListView, ByRef bCreateMntColumns As Boolean)
        Dim cn As OleDb.OleDbConnection
        Dim dr As OleDb.OleDbDataReader
        Dim lnItemCount As Integer = 0


        'Reset our items
        lstMaintenance.Items.Clear()

        If bCreateMntColumns = True Then
            'Add the columns
            lstMaintenance.Columns.Add("Date", 80, HorizontalAlignment.Left)
            ' The hidden maintenance ID sits at SubItems(1) and the hidden vehicle ID is the last
            ' subitem, so callers can find the record behind a selected row.
            lstMaintenance.Columns.Add("mntID", 0, HorizontalAlignment.Left)
            lstMaintenance.Columns.Add("Maintenance", 100, HorizontalAlignment.Left)
            lstMaintenance.Columns.Add("Done By", 100, HorizontalAlignment.Left)
            lstMaintenance.Columns.Add("Odometer", 75, HorizontalAlignment.Left)
            lstMaintenance.Columns.Add("Cost", 60, HorizontalAlignment.Left)
            lstMaintenance.Columns.Add("Covered by Warranty", 50, HorizontalAlignment.Left)
            lstMaintenance.Columns.Add("Notes", 200, HorizontalAlignment.Left)
            lstMaintenance.Columns.Add("vehID", 0, HorizontalAlignment.Left)
            bCreateMntColumns = False
        End If

        cn = New OleDb.OleDbConnection(Main.sConnectString)
        dr = AllMaintenanceReader(pVehID, cn)

        While dr.Read()
            lstMaintenance.Items.Add(Format(dr("mntDate").ToString, "Short Date"))
            lstMaintenance.Items(lnItemCount).SubItems.Add(dr("mntID").ToString)
            ' Records store only the task key. GetTaskName turns it into the display name, with
            ' one lookup per row.
            lstMaintenance.Items(lnItemCount).SubItems.Add(GetTaskName(dr("tskID")))
            lstMaintenance.Items(lnItemCount).SubItems.Add(dr("mntDoneBy").ToString)
            lstMaintenance.Items(lnItemCount).SubItems.Add(FormatNumber(dr("mntOdometer").ToString))
            lstMaintenance.Items(lnItemCount).SubItems.Add(Format(dr("mntCost").ToString, "Currency"))
            ' The warranty flag is shown as Yes or No text rather than its raw value.
            If dr("mntWarrantyWork") = True Then
                lstMaintenance.Items(lnItemCount).SubItems.Add("Yes")
            Else
                lstMaintenance.Items(lnItemCount).SubItems.Add("No")
            End If
            lstMaintenance.Items(lnItemCount).SubItems.Add(dr("mntMisc").ToString)
            lstMaintenance.Items(lnItemCount).SubItems.Add(dr("vehID").ToString)
            lnItemCount = lnItemCount + 1
        End While
        dr.Close()
        cn.Close()
        cn.Dispose()
    End Sub


    ''' <summary>
    ''' Builds one row per vehicle with its fuel and maintenance figures. Each figure comes from a
    ''' separate helper called with the row's vehID, so every vehicle costs six helper calls on top
    ''' of this query.
    ''' </summary>
    Public Sub LoadComparison(ByVal lstComparison As ListView, ByRef bCreateColumns As Boolean)
        Dim cmd As OleDb.OleDbCommand
        Dim cn As OleDb.OleDbConnection
        Dim dr As OleDb.OleDbDataReader
        Dim lnItemCount As Integer
        Dim strSQL As String
        Dim strUnitOfVolume As String
        Dim strUnitOfMeasure As String

        ' The unit names default to gallon and mile and appear only in the two Avg Cost headers.
        ' They are read on every call but used only when the columns are built, so a changed
        ' setting shows in the headers only once the columns are rebuilt.
        strUnitOfVolume = Main.progSettings.GetSetting("Misc", "UnitOfVolume", "gallon")
        strUnitOfMeasure = Main.progSettings.GetSetting("Misc", "UnitOfMeasure", "mile")

        lnItemCount = 0

        'Clear the listview items
        lstComparison.Items.Clear()

        If bCreateColumns = True Then
            'Add the columns
            lstComparison.Columns.Add("Vehicle", 80, HorizontalAlignment.Left)
            lstComparison.Columns.Add("Make", 80, HorizontalAlignment.Left)
            lstComparison.Columns.Add("Model", 80, HorizontalAlignment.Left)
            lstComparison.Columns.Add("Fuel Economy", 90, HorizontalAlignment.Left)
            lstComparison.Columns.Add("Avg Cost per " & strUnitOfVolume, 100, HorizontalAlignment.Left)
            lstComparison.Columns.Add("Avg Cost per " & strUnitOfMeasure, 100, HorizontalAlignment.Left)
            lstComparison.Columns.Add("Total Fuel Volume", 60, HorizontalAlignment.Left)
            lstComparison.Columns.Add("Total Fuel Cost", 60, HorizontalAlignment.Left)
            lstComparison.Columns.Add("Total Mnt Cost", 60, HorizontalAlignment.Left)
            lstComparison.Columns.Add("vehID", 0, HorizontalAlignment.Left)
            bCreateColumns = False
        End If

        'Get all the vehicles
        strSQL = "SELECT * FROM Vehicle"
        ' The query runs here directly rather than through a reader helper, so the connection must
        ' be opened explicitly before ExecuteReader.
        cn = New OleDb.OleDbConnection(Main.sConnectString)
        cmd = New OleDb.OleDbCommand(strSQL, cn)
        cn.Open()
        dr = cmd.ExecuteReader()

        While dr.Read()
            lstComparison.Items.Add((dr("vehCommon").ToString))
            lstComparison.Items(lnItemCount).SubItems.Add(dr("vehMake").ToString)
            lstComparison.Items(lnItemCount).SubItems.Add(dr("vehModel").ToString)
            ' Fuel economy and total volume are shown with two decimals, and the cost helpers'
            ' results use the current culture's currency format.
            lstComparison.Items(lnItemCount).SubItems.Add(FormatNumber(FuelEconomy(dr("vehID")), 2))
            lstComparison.Items(lnItemCount).SubItems.Add(FormatCurrency(FuelAvgCost(dr("vehID"))))
            lstComparison.Items(lnItemCount).SubItems.Add(FormatCurrency(FuelAvgTravelCost(dr("vehID"))))
            lstComparison.Items(lnItemCount).SubItems.Add(FormatNumber(FuelTotalVolume(dr("vehID")), 2))
            lstComparison.Items(lnItemCount).SubItems.Add(FormatCurrency(FuelTotalCost(dr("vehID"))))
            lstComparison.Items(lnItemCount).SubItems.Add(FormatCurrency(MntTotalCost(dr("vehID"))))
            ' The hidden vehID is the last column, so a selected comparison row can be traced back
            ' to its vehicle.
            lstComparison.Items(lnItemCount).SubItems.Add(dr("vehID").ToString)
            lnItemCount = lnItemCount + 1
        End While

        dr.Close()
        cn.Close()
        cn.Dispose()
    End Sub

    ''' <summary>
    ''' Lists one vehicle's fuel purchases from AllFuelReader. Unit cost and fuel economy are
    ''' computed per row from the stored cost, trip and volume.
    ''' </summary>
    Public Sub LoadFuel(ByVal pVehID As Integer, ByVal lstFuel As ListView, ByRef bCreateFuelColumns As Boolean)
        Dim cn As OleDb.OleDbConnection
        Dim dr As OleDb.OleDbDataReader
        Dim lnItemCount As Integer = 0

        'Reset our items
        lstFuel.Items.Clear()

        If bCreateFuelColumns = True Then
            'Add the columns
            lstFuel.Columns.Add("Date", 80, HorizontalAlignment.Left)
            lstFuel.Columns.Add("ID", 0, HorizontalAlignment.Left)
            ' An s is appended to the unit name from GetUnitOfVolume to make the header plural.
            lstFuel.Columns.Add("Volume (" & GetUnitOfVolume(False) & "s)", 64, HorizontalAlignment.Left)
            lstFuel.Columns.Add("Total Cost", 70, HorizontalAlignment.Left)
            lstFuel.Columns.Add("Unit Cost", 60, HorizontalAlignment.Left)
            lstFuel.Columns.Add("Octane", 50, HorizontalAlignment.Left)
            lstFuel.Columns.Add("Odometer", 70, HorizontalAlignment.Left)
            lstFuel.Columns.Add("Trip", 45, HorizontalAlignment.Left)
            lstFuel.Columns.Add("Fuel Economy", 85, HorizontalAlignment.Left)
            lstFuel.Columns.Add("Station", 150, HorizontalAlignment.Left)
            lstFuel.Columns.Add("vehID", 0, HorizontalAlignment.Left)
            bCreateFuelColumns = False
        End If

        cn = New OleDb.OleDbConnection(Main.sConnectString)
        dr = AllFuelReader(pVehID, cn)

        While dr.Read()

            lstFuel.Items.Add(Format(dr("fuelDate").ToString, "Short Date"))
            lstFuel.Items(lnItemCount).SubItems.Add(dr("fuelID").ToString)
            lstFuel.Items(lnItemCount).SubItems.Add(FormatNumber(dr("fuelVolume").ToString))
            lstFuel.Items(lnItemCount).SubItems.Add(FormatCurrency(dr("fuelCost").ToString))
            ' Unit cost is the total cost divided by the volume. For example, 45.00 over 15 gives
            ' 3.00 per unit.
            lstFuel.Items(lnItemCount).SubItems.Add(FormatCurrency(dr("fuelCost") / dr("fuelVolume")))
            lstFuel.Items(lnItemCount).SubItems.Add(dr("fuelOctane").ToString)
            lstFuel.Items(lnItemCount).SubItems.Add(FormatNumber(dr("fuelOdometer").ToString))
            lstFuel.Items(lnItemCount).SubItems.Add(FormatNumber(dr("fuelTrip").ToString))
            ' Economy is this fill's trip distance divided by its volume. For example, a trip of
            ' 300 on 12 units shows 25.
            lstFuel.Items(lnItemCount).SubItems.Add(FormatNumber(dr("fuelTrip") / dr("fuelVolume")))
            lstFuel.Items(lnItemCount).SubItems.Add(dr("fuelStation").ToString)
            lstFuel.Items(lnItemCount).SubItems.Add(dr("vehID").ToString)
            lnItemCount = lnItemCount + 1

        End While

        dr.Close()
        cn.Close()
        cn.Dispose()
    End Sub

    ''' <summary>
    ''' Lists one vehicle's scheduled tasks from AllManagerReader, showing when each was last done
    ''' and when it is next due. Each row is then marked past due, due soon or normal with an icon
    ''' and, optionally, colors.
    ''' </summary>
    Public Sub LoadManager(ByVal pVehID As Integer, ByVal lstManager As ListView, ByRef bCreateMngColumns As Boolean)
        ' The vehicle is loaded once for the whole list. It supplies the current odometer for
        ' distance checks and the purchase date for tasks never done.
        Dim veh As New clsVehicle(pVehID)
        ' The ColorRow setting is stored as text and converted with CBool. When it is False, only
        ' the status icon marks a row's state.
        Dim bColorRows As Boolean = CBool(Main.progSettings.GetSetting("Manager", "ColorRow", "FALSE"))
        Dim cn As OleDb.OleDbConnection
        Dim dr As OleDb.OleDbDataReader
        Dim lnItemCount As Integer = 0
        Dim MntLast As clsMaintenance
        Dim lnMntID As Long
        Dim sState As String = "Normal"

        'Reset our items
        lstManager.Items.Clear()

        If bCreateMngColumns = True Then
            'Add the columns
            lstManager.Columns.Add("Task", 150, HorizontalAlignment.Left)
            lstManager.Columns.Add("ID", 0, HorizontalAlignment.Left)
            lstManager.Columns.Add("vehID", 0, HorizontalAlignment.Left)
            lstManager.Columns.Add("Distance Interval (" & GetUnitOfMeasure(False) & "s)", 100, HorizontalAlignment.Left)
            lstManager.Columns.Add("Time Interval", 90, HorizontalAlignment.Left)
            lstManager.Columns.Add("Last Date", 90, HorizontalAlignment.Left)
            lstManager.Columns.Add("Last Odometer", 90, HorizontalAlignment.Left)
            lstManager.Columns.Add("Next Date", 90, HorizontalAlignment.Left)
            lstManager.Columns.Add("Next Odometer", 90, HorizontalAlignment.Left)
            bCreateMngColumns = False
        End If

        cn = New OleDb.OleDbConnection(Main.sConnectString)
        dr = AllManagerReader(pVehID, cn)
        While dr.Read()
            ' The state is reset for each row. The time check may set it, and the distance check
            ' after it can then raise it to PAST or SOON but never lower it back to NORMAL.
            sState = "NORMAL"
            lstManager.Items.Add(GetTaskName(dr("tskID")))
            lstManager.Items(lnItemCount).SubItems.Add(dr("mgrID").ToString)
            lstManager.Items(lnItemCount).SubItems.Add(dr("vehID").ToString)
            ' A distance or time interval of zero or less means that kind of interval does not
            ' apply. It is shown as N/A and skipped in the due checks below.
            If Cdb(dr("mgrIntervalDist")) > 0 Then
                lstManager.Items(lnItemCount).SubItems.Add(FormatNumber(dr("mgrIntervalDist").ToString))
            Else
                lstManager.Items(lnItemCount).SubItems.Add("N/A")
            End If

            If Cdb(dr("mgrIntervalTime")) > 0 Then
                lstManager.Items(lnItemCount).SubItems.Add(dr("mgrIntervalTime").ToString & " " & dr("mgrTimeType").ToString)
            Else
                lstManager.Items(lnItemCount).SubItems.Add("N/A")
            End If

            'Add the last time done and odometer
            lnMntID = GetLatestMaintenance(dr("tskID"), dr("vehID"))
            ' A value of -1 from GetLatestMaintenance means the task was never recorded for this
            ' vehicle. Such a row goes to the purchase-date branch instead.
            If Not lnMntID = -1 Then
                MntLast = New clsMaintenance(lnMntID)
                lstManager.Items(lnItemCount).SubItems.Add(Format(MntLast.mntDate, "Short Date"))
                lstManager.Items(lnItemCount).SubItems.Add(FormatNumber(MntLast.mntOdometer))

                'Now lets calculate the next time and odometer
                If Cdb(dr("mgrIntervalTime")) > 0 Then
                    Dim dtDateNext As Date
                    ' The time type must match one of the four strings exactly. Any other value
                    ' leaves dtDateNext at the default Date, the earliest possible value, which
                    ' then compares as past due.
                    Select Case dr("mgrTimeType").ToString
                        Case "Day(s)"
                            dtDateNext = MntLast.mntDate.AddDays(dr("mgrIntervalTime"))
                        Case "Week(s)"
                            dtDateNext = MntLast.mntDate.AddDays(dr("mgrIntervalTime") * 7)
                        Case "Month(s)"
                            ' AddMonths keeps the day of the month where it can and otherwise
                            ' clamps to the last day of the target month.
                            dtDateNext = MntLast.mntDate.AddMonths(dr("mgrIntervalTime"))
                        Case "Year(s)"
                            dtDateNext = MntLast.mntDate.AddYears(dr("mgrIntervalTime"))
                    End Select
                    lstManager.Items(lnItemCount).SubItems.Add(Format(dtDateNext, "Short Date"))
                    'Add a reminder before the time is up
                    Dim ReminderTime As Short = CShort(Main.progSettings.GetSetting("Manager", "DaysWarning", "7"))
                    ' A due date before now is PAST, and one within the next ReminderTime days is
                    ' SOON. With the default of 7, a task due in 5 days is SOON and one due in 10
                    ' days is NORMAL.
                    If dtDateNext < Now() Then
                        sState = "PAST"
                    ElseIf dtDateNext < Now.AddDays(ReminderTime) Then
                        sState = "SOON"
                    Else
                        sState = "NORMAL"
                    End If

                Else
                    lstManager.Items(lnItemCount).SubItems.Add("")
                End If


                If Cdb(dr("mgrIntervalDist")) > 0 Then
                    ' The next due reading is the last serviced odometer plus the interval. For
                    ' example, 42,000 plus 5,000 gives 47,000.
                    lstManager.Items(lnItemCount).SubItems.Add(FormatNumber((MntLast.mntOdometer + dr("mgrIntervalDist"))))

                    'Add a reminder before the distance is up
                    Dim ReminderDist As Short = CShort(Main.progSettings.GetSetting("Manager", "DistWarning", "500"))
                    ' Continuing the example with a current odometer of 46,600 and the default
                    ' warning of 500: 47,000 is above 46,600, so the task is not past due, but it
                    ' is within 47,100, so it becomes SOON.
                    If MntLast.mntOdometer + dr("mgrIntervalDist") <= veh.CurrentOdometer Then
                        sState = "PAST"
                    ElseIf sState <> "PAST" And MntLast.mntOdometer + dr("mgrIntervalDist") <= veh.CurrentOdometer + ReminderDist Then
                        sState = "SOON"
                    End If
                Else
                    lstManager.Items(lnItemCount).SubItems.Add("")
                End If
                ' Rows get colors only when ColorRow is on. Image indexes 0, 1 and 2 in the
                ' ListView's image list mark past, soon and normal.
                If sState = "PAST" Then
                    If bColorRows Then
                        lstManager.Items(lnItemCount).BackColor = Color.Red
                        lstManager.Items(lnItemCount).ForeColor = Color.White
                    End If
                    lstManager.Items(lnItemCount).ImageIndex = 0
                ElseIf sState = "SOON" Then
                    If bColorRows Then
                        lstManager.Items(lnItemCount).BackColor = Color.Blue
                        lstManager.Items(lnItemCount).ForeColor = Color.White
                    End If
                    lstManager.Items(lnItemCount).ImageIndex = 1
                Else
                    ' NORMAL rows reset their colors explicitly, whether or not coloring is
                    ' enabled.
                    lstManager.Items(lnItemCount).BackColor = SystemColors.Window
                    lstManager.Items(lnItemCount).ForeColor = SystemColors.WindowText
                    lstManager.Items(lnItemCount).ImageIndex = 2
                End If

            Else
                'tab for last date
                lstManager.Items(lnItemCount).SubItems.Add("")
                'tab for last odometer
                lstManager.Items(lnItemCount).SubItems.Add("")
                'tab for next date
                lstManager.Items(lnItemCount).SubItems.Add("")
                'tab for next odometer
                lstManager.Items(lnItemCount).SubItems.Add("")

                'Always use the purchase info to guesstimate a time for maintenance
                If Cdb(dr("mgrIntervalTime")) > 0 Then
                    Dim dtDateNext As Date
                    Select Case dr("mgrTimeType").ToString
                        Case "Day(s)"
                            ' With no maintenance record, the due date is counted from the
                            ' vehicle's purchase date. The date only drives the status and is not
                            ' shown, since the four date and odometer cells were left blank above.
                            dtDateNext = veh.vehPurchaseDate.AddDays(dr("mgrIntervalTime"))
                        Case "Week(s)"
                            dtDateNext = veh.vehPurchaseDate.AddDays(dr("mgrIntervalTime") * 7)
                        Case "Month(s)"
                            dtDateNext = veh.vehPurchaseDate.AddMonths(dr("mgrIntervalTime"))
                        Case "Year(s)"
                            dtDateNext = veh.vehPurchaseDate.AddYears(dr("mgrIntervalTime"))
                    End Select
                    'Add a reminder before the time is up
                    Dim ReminderTime As Short = CShort(Main.progSettings.GetSetting("Manager", "DaysWarning", "7"))
                    If dtDateNext < Now() Then
                        sState = "PAST"
                    ElseIf dtDateNext < Now.AddDays(ReminderTime) Then
                        sState = "SOON"
                    Else
                        sState = "NORMAL"
                    End If

                End If

                'Check for a past or future mileage event
                If Cdb(dr("mgrIntervalDist")) > 0 Then
                    Dim ReminderDist As Short = CShort(Main.progSettings.GetSetting("Manager", "DistWarning", "500"))
                    ' With no earlier service reading, the interval itself is treated as the due
                    ' odometer, counted from zero. For example, with an interval of 3,000, a
                    ' current odometer of 2,600 and a warning of 500, 3,000 is above 2,600 but
                    ' within 3,100, so the task is SOON.
                    If dr("mgrIntervalDist") <= veh.CurrentOdometer Then
                        sState = "PAST"
                    ElseIf sState <> "PAST" And dr("mgrIntervalDist") <= veh.CurrentOdometer + ReminderDist Then
                        sState = "SOON"
                    End If
                End If

                If sState = "PAST" Then
                    If bColorRows Then
                        lstManager.Items(lnItemCount).BackColor = Color.Red
                        lstManager.Items(lnItemCount).ForeColor = Color.White
                    End If
                    lstManager.Items(lnItemCount).ImageIndex = 0
                ElseIf sState = "SOON" Then
                    If bColorRows Then
                        lstManager.Items(lnItemCount).BackColor = Color.Blue
                        lstManager.Items(lnItemCount).ForeColor = Color.White
                    End If
                    lstManager.Items(lnItemCount).ImageIndex = 1
                Else
                    lstManager.Items(lnItemCount).BackColor = SystemColors.Window
                    lstManager.Items(lnItemCount).ForeColor = SystemColors.WindowText
                    lstManager.Items(lnItemCount).ImageIndex = 2
                End If

            End If
            ' Every path above keeps exactly one item for this row, so the counter stays equal to
            ' the index of the next item.
            lnItemCount = lnItemCount + 1
        End While
        dr.Close()
        cn.Close()
        cn.Dispose()
    End Sub

    ''' <summary>
    ''' Applies the same per-task logic as LoadManager, but across every vehicle's tasks and with
    ''' the vehicle's name as the first column. Rows that end up NORMAL are removed, so only
    ''' past-due and due-soon tasks remain in the list.
    ''' </summary>
    Public Sub LoadAllManager(ByVal lstManager As ListView, ByRef bCreateMngColumns As Boolean)
        Dim bColorRows As Boolean = CBool(Main.progSettings.GetSetting("Manager", "ColorRow", "FALSE"))
        Dim veh As clsVehicle
        Dim cn As OleDb.OleDbConnection
        Dim dr As OleDb.OleDbDataReader
        Dim lnItemCount As Integer = 0
        Dim MntLast As clsMaintenance
        Dim lnMntID As Long
        Dim sState As String = "Normal"

        'Reset our items
        lstManager.Items.Clear()

        If bCreateMngColumns = True Then
            'Add the columns
            lstManager.Columns.Add("Vehicle", 100, HorizontalAlignment.Left)
            lstManager.Columns.Add("Task", 150, HorizontalAlignment.Left)
            lstManager.Columns.Add("ID", 0, HorizontalAlignment.Left)
            lstManager.Columns.Add("vehID", 0, HorizontalAlignment.Left)
            lstManager.Columns.Add("Distance Interval (" & GetUnitOfMeasure(False) & "s)", 100, HorizontalAlignment.Left)
            lstManager.Columns.Add("Time Interval", 90, HorizontalAlignment.Left)
            lstManager.Columns.Add("Last Date", 90, HorizontalAlignment.Left)
            lstManager.Columns.Add("Last Odometer", 90, HorizontalAlignment.Left)
            lstManager.Columns.Add("Next Date", 90, HorizontalAlignment.Left)
            lstManager.Columns.Add("Next Odometer", 90, HorizontalAlignment.Left)
            bCreateMngColumns = False
        End If

        cn = New OleDb.OleDbConnection(Main.sConnectString)
        dr = AllManagerReader(cn)
        While dr.Read()
            ' A clsVehicle is created for each row, since consecutive rows can belong to different
            ' vehicles. The ID goes through ToString before CShort.
            veh = New clsVehicle(CShort(dr("vehID").ToString))
            sState = "NORMAL"
            ' The leading Vehicle column shifts the others right by one compared with LoadManager,
            ' so the manager ID is SubItems(2) and the vehicle ID is SubItems(3) here.
            lstManager.Items.Add(veh.vehCommon)
            lstManager.Items(lnItemCount).SubItems.Add(GetTaskName(dr("tskID")))
            lstManager.Items(lnItemCount).SubItems.Add(dr("mgrID").ToString)
            lstManager.Items(lnItemCount).SubItems.Add(dr("vehID").ToString)
            If Cdb(dr("mgrIntervalDist")) > 0 Then
                lstManager.Items(lnItemCount).SubItems.Add(FormatNumber(dr("mgrIntervalDist").ToString))
            Else
                lstManager.Items(lnItemCount).SubItems.Add("N/A")
            End If

            If Cdb(dr("mgrIntervalTime")) > 0 Then
                lstManager.Items(lnItemCount).SubItems.Add(dr("mgrIntervalTime").ToString & " " & dr("mgrTimeType").ToString)
            Else
                lstManager.Items(lnItemCount).SubItems.Add("N/A")
            End If

            'Add the last time done and odometer
            lnMntID = GetLatestMaintenance(dr("tskID"), dr("vehID"))
            If Not lnMntID = -1 Then
                MntLast = New clsMaintenance(lnMntID)
                lstManager.Items(lnItemCount).SubItems.Add(Format(MntLast.mntDate, "Short Date"))
                lstManager.Items(lnItemCount).SubItems.Add(FormatNumber(MntLast.mntOdometer))

                'Now lets calculate the next time and odometer
                If Cdb(dr("mgrIntervalTime")) > 0 Then
                    Dim dtDateNext As Date
                    Select Case dr("mgrTimeType").ToString
                        Case "Day(s)"
                            dtDateNext = MntLast.mntDate.AddDays(dr("mgrIntervalTime"))
                        Case "Week(s)"
                            dtDateNext = MntLast.mntDate.AddDays(dr("mgrIntervalTime") * 7)
                        Case "Month(s)"
                            dtDateNext = MntLast.mntDate.AddMonths(dr("mgrIntervalTime"))
                        Case "Year(s)"
                            dtDateNext = MntLast.mntDate.AddYears(dr("mgrIntervalTime"))
                    End Select
                    lstManager.Items(lnItemCount).SubItems.Add(Format(dtDateNext, "Short Date"))
                    'Add a reminder before the time is up
                    Dim ReminderTime As Short = CShort(Main.progSettings.GetSetting("Manager", "DaysWarning", "7"))
                    If dtDateNext < Now() Then
                        sState = "PAST"
                    ElseIf dtDateNext < Now.AddDays(ReminderTime) Then
                        sState = "SOON"
                    Else
                        sState = "NORMAL"
                    End If
                Else
                    lstManager.Items(lnItemCount).SubItems.Add("")
                End If


                If Cdb(dr("mgrIntervalDist")) > 0 Then
                    lstManager.Items(lnItemCount).SubItems.Add(FormatNumber((MntLast.mntOdometer + dr("mgrIntervalDist"))))

                    'Add a reminder before the distance is up
                    Dim ReminderDist As Short = CShort(Main.progSettings.GetSetting("Manager", "DistWarning", "500"))
                    ' Same distance rule as LoadManager: the next due reading is the last serviced
                    ' odometer plus the interval, and it is compared against the current odometer
                    ' and the warning margin.
                    If MntLast.mntOdometer + dr("mgrIntervalDist") <= veh.CurrentOdometer Then
                        sState = "PAST"
                    ElseIf sState <> "PAST" And MntLast.mntOdometer + dr("mgrIntervalDist") <= veh.CurrentOdometer + ReminderDist Then
                        sState = "SOON"
                    End If
                Else
                    lstManager.Items(lnItemCount).SubItems.Add("")
                End If


                If sState = "PAST" Then
                    If bColorRows = True Then
                        lstManager.Items(lnItemCount).BackColor = Color.Red
                        lstManager.Items(lnItemCount).ForeColor = Color.White
                    End If
                    lstManager.Items(lnItemCount).ImageIndex = 0
                ElseIf sState = "SOON" Then
                    If bColorRows = True Then
                        lstManager.Items(lnItemCount).BackColor = Color.Blue
                        lstManager.Items(lnItemCount).ForeColor = Color.White
                    End If
                    lstManager.Items(lnItemCount).ImageIndex = 1
                Else
                    ' The row is added before its state is known, so a NORMAL row is removed
                    ' afterwards and the count is stepped back. The increment at the end of the
                    ' loop then reuses the same index for the next row.
                    lstManager.Items(lnItemCount).Remove()
                    lnItemCount = lnItemCount - 1
                End If

            Else
                'tab for last date
                lstManager.Items(lnItemCount).SubItems.Add("")
                'tab for last odometer
                lstManager.Items(lnItemCount).SubItems.Add("")
                'tab for next date
                lstManager.Items(lnItemCount).SubItems.Add("")
                'tab for next odometer
                lstManager.Items(lnItemCount).SubItems.Add("")

                'Always use the purchase info to guesstimate a time for maintenance
                If Cdb(dr("mgrIntervalTime")) > 0 Then
                    Dim dtDateNext As Date
                    Select Case dr("mgrTimeType").ToString
                        Case "Day(s)"
                            dtDateNext = veh.vehPurchaseDate.AddDays(dr("mgrIntervalTime"))
                        Case "Week(s)"
                            dtDateNext = veh.vehPurchaseDate.AddDays(dr("mgrIntervalTime") * 7)
                        Case "Month(s)"
                            dtDateNext = veh.vehPurchaseDate.AddMonths(dr("mgrIntervalTime"))
                        Case "Year(s)"
                            dtDateNext = veh.vehPurchaseDate.AddYears(dr("mgrIntervalTime"))
                    End Select
                    'Add a reminder before the time is up
                    Dim ReminderTime As Short = CShort(Main.progSettings.GetSetting("Manager", "DaysWarning", "7"))
                    If dtDateNext < Now() Then
                        sState = "PAST"
                    ElseIf dtDateNext < Now.AddDays(ReminderTime) Then
                        sState = "SOON"
                    Else
                        sState = "NORMAL"
                    End If
                End If

                If Cdb(dr("mgrIntervalDist")) > 0 Then
                    Dim ReminderDist As Short = CShort(Main.progSettings.GetSetting("Manager", "DistWarning", "500"))
                    ' As in LoadManager, a task never done uses the interval itself, counted from
                    ' zero, as its due odometer.
                    If dr("mgrIntervalDist") <= veh.CurrentOdometer Then
                        sState = "PAST"
                    ElseIf sState <> "PAST" And dr("mgrIntervalDist") <= veh.CurrentOdometer + ReminderDist Then
                        sState = "SOON"
                    End If
                End If

                If sState = "PAST" Then
                    If bColorRows = True Then
                        lstManager.Items(lnItemCount).BackColor = Color.Red
                        lstManager.Items(lnItemCount).ForeColor = Color.White
                    End If
                    lstManager.Items(lnItemCount).ImageIndex = 0
                ElseIf sState = "SOON" Then
                    If bColorRows = True Then
                        lstManager.Items(lnItemCount).BackColor = Color.Blue
                        lstManager.Items(lnItemCount).ForeColor = Color.White
                    End If
                    lstManager.Items(lnItemCount).ImageIndex = 1
                Else
                    ' Same removal as above, for tasks never done that are neither past due nor
                    ' due soon.
                    lstManager.Items(lnItemCount).Remove()
                    lnItemCount = lnItemCount - 1
                End If

            End If
            lnItemCount = lnItemCount + 1
        End While
        dr.Close()
        cn.Close()
        cn.Dispose()
    End Sub


    ''' <summary>
    ''' Lists every task from AllTasks, with its ID in a hidden column and its description beside
    ''' it.
    ''' </summary>
    Public Sub LoadTasks(ByVal lstTask As ListView, ByRef bCreateTaskColumns As Boolean)
        Dim cn As OleDb.OleDbConnection
        Dim dr As OleDb.OleDbDataReader
        Dim lnItemCount As Integer = 0

        'Reset our items
        lstTask.Items.Clear()

        If bCreateTaskColumns = True Then
            'Add the columns
            lstTask.Columns.Add("Task", 150, HorizontalAlignment.Left)
            lstTask.Columns.Add("ID", 0, HorizontalAlignment.Left)
            lstTask.Columns.Add("Description", 307, HorizontalAlignment.Left)
            bCreateTaskColumns = False
        End If

        cn = New OleDb.OleDbConnection(Main.sConnectString)
        dr = AllTasks(cn)

        While dr.Read()

            lstTask.Items.Add(Format(dr("tskName").ToString, "Short Date"))
            lstTask.Items(lnItemCount).SubItems.Add(dr("tskID").ToString)
            lstTask.Items(lnItemCount).SubItems.Add(dr("tskDesc").ToString)

            lnItemCount = lnItemCount + 1

        End While

        dr.Close()
        cn.Close()
        cn.Dispose()

    End Sub

    ''' <summary>
    ''' Only each vehicle's common name is added, in the reader's order. Callers must therefore map
    ''' a selection back to a vehicle by its name or its position.
    ''' </summary>
    Public Sub LoadVehiclesCbo(ByVal cboVeh As ComboBox)
        Dim cn As OleDb.OleDbConnection
        Dim dr As OleDb.OleDbDataReader

        'Reset our items
        cboVeh.Items.Clear()

        cn = New OleDb.OleDbConnection(Main.sConnectString)
        dr = VehicleReader(cn)
        While dr.Read()
            cboVeh.Items.Add(dr("vehCommon").ToString)
        End While
        dr.Close()
        cn.Close()
        cn.Dispose()

    End Sub

    ''' <summary>
    ''' Fills the combo with each task name that AllMaintenanceTypes returns.
    ''' </summary>
    Public Sub LoadMaintenanceTypes(ByVal cboMnt As ComboBox)
        Dim cn As OleDb.OleDbConnection
        Dim dr As OleDb.OleDbDataReader

        'Reset our items
        cboMnt.Items.Clear()

        cn = New OleDb.OleDbConnection(Main.sConnectString)
        dr = AllMaintenanceTypes(cn)
        While dr.Read()
            cboMnt.Items.Add(dr("tskName").ToString)
        End While
        cn.Close()
        cn.Dispose()

    End Sub

    ''' <summary>
    ''' Fills the combo with each done-by value that AllMaintenanceWorkers returns, offering earlier
    ''' entries to choose from.
    ''' </summary>
    Public Sub LoadMaintenanceWorkers(ByVal cboMnt As ComboBox)
        Dim cn As OleDb.OleDbConnection
        Dim dr As OleDb.OleDbDataReader

        'Reset our items
        cboMnt.Items.Clear()

        cn = New OleDb.OleDbConnection(Main.sConnectString)
        dr = AllMaintenanceWorkers(cn)
        While dr.Read()
            cboMnt.Items.Add(dr("mntDoneBy").ToString)
        End While
        cn.Close()
        cn.Dispose()

    End Sub

    ''' <summary>
    ''' Fills the combo with each station name that AllFuelStations returns.
    ''' </summary>
    Public Sub LoadFuelStations(ByVal cboStation As ComboBox)
        Dim cn As OleDb.OleDbConnection
        Dim dr As OleDb.OleDbDataReader

        'Reset our items
        cboStation.Items.Clear()

        cn = New OleDb.OleDbConnection(Main.sConnectString)
        dr = AllFuelStations(cn)
        While dr.Read()
            cboStation.Items.Add(dr("fuelStation").ToString)
        End While
        cn.Close()
        cn.Dispose()

    End Sub

    Public Sub LoadMakes(ByVal cboMake As ComboBox)
        Dim dtAll() As DataRow
        Dim dr As DataRow
        Dim strLastMake As String = ""
        cboMake.Items.Clear()

        dtAll = AllMakesAndModels("")
        ' A Nothing result from AllMakesAndModels leaves the combo empty.
        If IsNothing(dtAll) Then
            Return
        End If

        For Each dr In dtAll
            ' A make is added only when it differs from the previous row's make. Duplicates are
            ' therefore skipped only when the rows arrive grouped by make.
            If dr("Make") <> strLastMake Then
                cboMake.Items.Add(dr("Make"))
                strLastMake = dr("Make")
            End If
        Next
    End Sub

    Public Sub LoadModels(ByVal cboModel As ComboBox, ByVal pMake As String)
        Dim dtAll() As DataRow
        Dim dr As DataRow
        Dim strLastModel As String = ""
        ' Clearing the Text as well as the Items stops a model left from the previous make from
        ' staying in the box.
        cboModel.Text = ""
        cboModel.Items.Clear()

        dtAll = AllMakesAndModels(pMake)
        If IsNothing(dtAll) Then
            Return
        End If

        For Each dr In dtAll
            ' As in LoadMakes, only consecutive repeats of a model are skipped.
            If dr("Model") <> strLastModel Then
                cboModel.Items.Add(dr("Model"))
                strLastModel = dr("Model")
            End If
        Next
    End Sub

    ''' <summary>
    ''' Unlike the other ListView loaders, this one clears and rebuilds its columns on every call,
    ''' so it needs no creation flag.
    ''' </summary>
    Public Sub LoadEvents(ByVal lstEvents As ListView)
        Dim cn As OleDb.OleDbConnection = New OleDb.OleDbConnection(Main.sConnectString)
        Dim cmd As New OleDb.OleDbCommand
        Dim drEvents As OleDb.OleDbDataReader

        Dim sSQL As String = ""
        Dim iEventCount As Short = 0

        'Get all the events 
        sSQL = "SELECT * FROM Event WHERE EventDate >= NOW ORDER BY EventDate"
        cn.Open()

        ' NOW in the query is evaluated by the database, so only events from the current moment
        ' onward are read, earliest first.
        cmd.CommandText = sSQL
        cmd.CommandType = CommandType.Text
        cmd.Connection = cn

        drEvents = cmd.ExecuteReader()

        'clear all items
        lstEvents.Items.Clear()

        lstEvents.Columns.Clear()
        lstEvents.Columns.Add("Date", 125, HorizontalAlignment.Left)
        lstEvents.Columns.Add("Appointment", 100, HorizontalAlignment.Left)
        lstEvents.Columns.Add("Vehicle", 100, HorizontalAlignment.Left)
        lstEvents.Columns.Add("Event ID", 0, HorizontalAlignment.Left)

        While drEvents.Read
            ' The stored EventDate goes through text and CDate before it is formatted with the
            ' short month name, day, year and 12-hour time.
            lstEvents.Items.Add(Format(CDate(drEvents("EventDate").ToString), "MMM dd, yyyy h:mm tt"))

            'Fill in the description and item description
            lstEvents.Items(iEventCount).SubItems.Add(drEvents("EventName").ToString)
            ' GetVehCommon turns the event's vehicle ID into the vehicle's common name for
            ' display.
            lstEvents.Items(iEventCount).SubItems.Add(GetVehCommon(drEvents("vehID").ToString))

            ' The hidden Event ID column lets callers find the event behind a selected row.
            lstEvents.Items(iEventCount).SubItems.Add(drEvents("EventID").ToString)

            'Check the date
            Select Case CDate(drEvents("EventDate").ToString).Date
                ' Events dated today take the TodayColor setting, later events up to 7 days ahead
                ' take ThisWeekColor, and the rest keep the default color. Colors are stored as
                ' ARGB integers in text, defaulting to red and blue.
                Case Now().Date 'Today
                    lstEvents.Items(iEventCount).ForeColor = Color.FromArgb(CInt(Main.progSettings.GetSetting("Events", "TodayColor", (Color.Red).ToArgb.ToString)))
                Case Is <= Now().Date.AddDays(7) 'This Week
                    lstEvents.Items(iEventCount).ForeColor = Color.FromArgb(CInt(Main.progSettings.GetSetting("Events", "ThisWeekColor", (Color.Blue).ToArgb.ToString)))
            End Select
            ' The counter is a Short and indexes the item just added, the same way the other
            ' loaders use theirs.
            iEventCount = iEventCount + 1
        End While

        drEvents.Close()
        cn.Close()
        cn.Dispose()
    End Sub

End Module
