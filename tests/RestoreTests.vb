Imports VehManager.NET

' Tools › Restore copies a backup over the data file beside the program: here, beside the test runner.
Public Class RestoreTests
    <Fact>
    Public Sub RestoreBringsBackTheBackedUpVehicles()
        ' This first fresh database gets the two vehicles and is kept as the backup file.
        Dim sBackup As String = TestDb.FreshDatabase()
        MaintenanceTests.NewVehicle("Blue car") : MaintenanceTests.NewVehicle("Red van")
        Dim sLive As String = Application.StartupPath & IO.Path.DirectorySeparatorChar & sDatabaseName
        ' The second call makes a new, empty database and copies it over the data file beside the
        ' runner, so neither vehicle is in the live file until a restore succeeds.
        IO.File.Copy(TestDb.FreshDatabase(), sLive, True)
        Main.sConnectString = "Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & sLive & ";Persist Security Info=False"
        Dim f As New frmMain
        Try
            ' Picking the live file itself as the source is refused with a message before any copy
            ' is made.
            ChoosingFile(sLive, Sub() Run(f, "mnuToolsRestore_Click", Nothing, EventArgs.Empty))
            Assert.Contains("The backup file can not be the same as the main data file.", FormDriver.Seen(0))
            ' Answering No to the confirmation leaves the empty live file as it was, so the van's
            ' ID comes back as 0.
            ChoosingFile(sBackup, Sub() Run(f, "mnuToolsRestore_Click", Nothing, EventArgs.Empty), DialogResult.No)
            Assert.Equal(0L, GetVehID("Red van"))
            ' Answering Yes copies the backup over the live file, and both vehicles can then be
            ' found.
            ChoosingFile(sBackup, Sub() Run(f, "mnuToolsRestore_Click", Nothing, EventArgs.Empty), DialogResult.Yes)
            Assert.True(GetVehID("Red van") > 0)
            Assert.True(GetVehID("Blue car") > 0)
        Finally
            f.Dispose()
            ' The live file sits in the runner's folder, so it is deleted here so that later tests
            ' do not start with it.
            IO.File.Delete(sLive)
        End Try
    End Sub

    <Fact>
    Public Sub BackupOntoTheLiveFileIsRefused()
        Dim sLive As String = Application.StartupPath & IO.Path.DirectorySeparatorChar & sDatabaseName
        IO.File.Copy(TestDb.FreshDatabase(), sLive, True)
        ' The length is recorded so the later check shows that the file was not overwritten by a
        ' refused backup.
        Dim nLength As Long = New IO.FileInfo(sLive).Length
        Dim f As New frmMain
        Try
            ChoosingFile(sLive, Sub() Run(f, "mnuToolBackup_Click", Nothing, EventArgs.Empty))
            Assert.Contains("The backup file can not be the same as the main data file.", FormDriver.Seen.Last)
            Assert.Equal(nLength, New IO.FileInfo(sLive).Length)
        Finally
            f.Dispose()
            IO.File.Delete(sLive)
        End Try
    End Sub
End Class
