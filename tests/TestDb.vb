' Gives a test a new empty database made from the shipped schema, and points the program at it.
Public Module TestDb
    Public Function FreshDatabase() As String
        Dim sFolder As String = IO.Path.Combine(IO.Path.GetTempPath, IO.Path.GetRandomFileName)
        Dim sFile As String = IO.Path.Combine(sFolder, VehManager.NET.Main.sDatabaseName)
        IO.Directory.CreateDirectory(sFolder)
        IO.File.WriteAllBytes(sFile, New Byte() {})
        VehManager.NET.Main.sConnectString = "Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & sFolder & "\" & VehManager.NET.Main.sDatabaseName & ";Persist Security Info=False"
        RunSql(VehManager.NET.Main.sConnectString, IO.File.ReadAllText(IO.Path.Combine(IO.Path.GetDirectoryName(GetType(TestDb).Assembly.Location), "VehManager.sql")))
        Return sFile
    End Function

    ' Runs SQL through the program's stand-in for OleDb, whose names the test project cannot tell from System.Data's.
    Public Function RunSql(ByVal pConnectString As String, ByVal pSQL As String) As Object
        Dim asm As Reflection.Assembly = GetType(VehManager.NET.clsVehicle).Assembly
        Dim cn As Object = Activator.CreateInstance(asm.GetType("System.Data.OleDb.OleDbConnection"), pConnectString)
        Dim cmd As Object = Activator.CreateInstance(asm.GetType("System.Data.OleDb.OleDbCommand"), pSQL, cn)
        cn.Open()
        RunSql = cmd.ExecuteScalar()
        cn.Dispose()
    End Function
End Module
