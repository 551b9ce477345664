Imports VehManager.NET

' Tools › Restore copies a backup over the data file beside the program: here, beside the test runner.
Public Class RestoreTests
    ' Runs pAction, typing pFile into the file dialog and pressing Open or Save, and answering each other box with the next answer.
    Private Sub Restoring(ByVal pFile As String, ByVal pAction As Action, ByVal ParamArray pAnswers() As DialogResult)
        Dim bTyped As Boolean = False
        FormDriver.AnsweringWith(Function(f)
                                     If Not f.Text.StartsWith("Please select") Then Return False
                                     If bTyped Then Return True
                                     Dim lst As Collections.Generic.List(Of Control) = FormDriver.AllControls(f)
                                     lst.Find(Function(c) c.GetType Is GetType(ComboBox) AndAlso CType(c, ComboBox).DropDownStyle = ComboBoxStyle.DropDown).Text = pFile
                                     ' Pressed after this tick, so that a box it raises (overwrite?) is answered too.
                                     f.BeginInvoke(New MethodInvoker(AddressOf CType(lst.Find(Function(c) c.Text = "Open" OrElse c.Text = "Save"), Button).PerformClick))
                                     bTyped = True
                                     Return True
                                 End Function, pAction, pAnswers)
    End Sub

    <Fact>
    Public Sub RestoreBringsBackTheBackedUpVehicles()
        Dim sBackup As String = TestDb.FreshDatabase()
        MaintenanceTests.NewVehicle("Blue car") : MaintenanceTests.NewVehicle("Red van")
        Dim sLive As String = Application.StartupPath & "\" & sDatabaseName
        IO.File.Copy(TestDb.FreshDatabase(), sLive, True)
        Main.sConnectString = "Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & sLive & ";Persist Security Info=False"
        Dim f As New frmMain
        Try
            Restoring(New IO.FileInfo(sLive).FullName, Sub() Run(f, "mnuToolsRestore_Click", Nothing, EventArgs.Empty))
            Assert.Contains("The backup file can not be the same as the main data file.", FormDriver.Seen(0))
            Restoring(sBackup, Sub() Run(f, "mnuToolsRestore_Click", Nothing, EventArgs.Empty), DialogResult.No)
            Assert.Equal(0L, GetVehID("Red van"))
            Restoring(sBackup, Sub() Run(f, "mnuToolsRestore_Click", Nothing, EventArgs.Empty), DialogResult.Yes)
            Assert.True(GetVehID("Red van") > 0)
            Assert.True(GetVehID("Blue car") > 0)
        Finally
            f.Dispose()
            IO.File.Delete(sLive)
        End Try
    End Sub

    <Fact>
    Public Sub BackupOntoTheLiveFileIsRefused()
        Dim sLive As String = Application.StartupPath & IO.Path.DirectorySeparatorChar & sDatabaseName
        IO.File.Copy(TestDb.FreshDatabase(), sLive, True)
        Dim nLength As Long = New IO.FileInfo(sLive).Length
        Dim f As New frmMain
        Try
            Restoring(sLive, Sub() Run(f, "mnuToolBackup_Click", Nothing, EventArgs.Empty))
            Assert.Contains("The backup file can not be the same as the main data file.", FormDriver.Seen.Last)
            Assert.Equal(nLength, New IO.FileInfo(sLive).Length)
        Finally
            f.Dispose()
            IO.File.Delete(sLive)
        End Try
    End Sub
End Class
