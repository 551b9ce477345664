' Holds state shared across the program and starts it: settings come from a file beside the
' executable, the stored registration pair is checked, then the shared main form runs.
Option Explicit On
Imports VehManager.NET.modPublicRoutines
Imports Encryption
Module Main
    Public sDatabaseExt As String = ".vm3"
    Public sDatabaseName As String = "VehManager" & sDatabaseExt
    ''' <summary>
    ''' Built from the fields above in declaration order, so the database must sit in the startup
    ''' folder.
    ''' </summary>
    Public sConnectString As String = "Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & System.Windows.Forms.Application.StartupPath & "\" & sDatabaseName & ";Persist Security Info=False"
    Public bagOpenVehicles As New clsBag
    Public progSettings As New Settings(System.Reflection.Assembly.GetExecutingAssembly.Location & ".settings")
    Public bClosingApp As Boolean = False
    Public bAutoRefreshLists As Boolean
    Public bRegistered As Boolean = False
    Public frmMain As New frmMain

    <STAThread()> _
    Public Sub Main()
        Dim sName As String
        Dim sCode As String

        sName = progSettings.GetSetting("Startup", "RegName", "None")
        sCode = progSettings.GetSetting("Startup", "RegCode", "None")

        ' A missing setting reads as "None" and skips GetRegCode, leaving the program
        ' unregistered.
        If sName = "None" Or sCode = "None" Then
            bRegistered = False
        Else
            If GetRegCode(sName) = sCode Then
                bRegistered = True
            Else
                bRegistered = False
            End If
        End If

        System.Windows.Forms.Application.Run(frmMain)

    End Sub


End Module
