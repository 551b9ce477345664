' Keeps string settings in an XML file through a DataSet in which each named table holds one row
' and each key is a column of that row. The constructor loads the file. GetSetting reads row 0
' and, when that fails, stores and returns the default. SaveSetting writes into row 0, adding a
' missing column or, through AddTable, a missing table. SaveSetting and AddTable both rewrite the
' whole file through WriteXML after each change.
Imports System.IO

Public Class Settings

    Private dsSettings As New DataSet("Settings")

    Private sFileName As String

    Public Sub New(ByVal pFileName As String)

        Try
            sFileName = pFileName
            dsSettings.ReadXml(pFileName)
        Catch
            ' Error 53 is file not found: an empty file is created so later writes have a target,
            ' and the DataSet stays empty.
            If Err.Number = 53 Then
                File.Create(pFileName).Close()
            Else
                MsgBox("Error loading Settings." & vbNewLine & Err.Number & ": " & Err.Description, MsgBoxStyle.Critical)
            End If
        End Try

    End Sub

    Public Function GetSetting(ByVal pTable As String, ByVal pKey As String, Optional ByVal pDefault As String = "") As String

        Dim ra() As DataRow, sAns As String

        Try
            ra = dsSettings.Tables(pTable).Select
            sAns = ra(0).Item(pKey)
            Return sAns
        Catch
            SaveSetting(pTable, pKey, pDefault)
            Return pDefault
        End Try

    End Function

    Public Sub SaveSetting(ByVal pTable As String, ByVal pKey As String, ByVal pValue As String)

        Dim ra() As DataRow

        Try

            ra = dsSettings.Tables(pTable).Select
            ra(0).Item(pKey) = pValue
            WriteXML()

        Catch
            ' Error 5 comes from a missing column and 91 from a missing table, for which Tables
            ' returns Nothing; a table with no rows fails on ra(0) and reaches the message box
            ' instead.
            If Err.Number = 5 Then
                dsSettings.Tables(pTable).Columns.Add(pKey)
                ra = dsSettings.Tables(pTable).Select
                ra(0).Item(pKey) = pValue
                WriteXML()
            ElseIf Err.Number = 91 Then
                AddTable(pTable, pKey, pValue)
            Else
                MsgBox("Error saving Settings." & vbNewLine & Err.Number & ": " & Err.Description, MsgBoxStyle.Critical)
            End If
        End Try

    End Sub

    Public Sub AddTable(ByVal pTable As String, ByVal pKey As String, ByVal pValue As String)

        Dim dr As DataRow

        Try
            dsSettings.Tables.Add(pTable)
            dsSettings.Tables(pTable).Columns.Add(pKey)

            dr = dsSettings.Tables(pTable).NewRow

            ' The new table has only the one column just added, so index 0 is pKey.
            dr.Item(0) = pValue

            dsSettings.Tables(pTable).Rows.Add(dr)

            WriteXML()
        Catch
            MsgBox("Error adding table to Settings." & vbNewLine & Err.Number & ": " & Err.Description, MsgBoxStyle.Critical)
        End Try

    End Sub

    Public Sub WriteXML()

        Try
            dsSettings.WriteXml(sFileName)
        Catch
            MsgBox("Error writing Settings." & vbNewLine & Err.Number & ": " & Err.Description, MsgBoxStyle.Critical)
        End Try

    End Sub


End Class
