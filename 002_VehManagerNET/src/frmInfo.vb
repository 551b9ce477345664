''' <summary>
''' Shows an information dialog that keeps the settings table, key and help topic passed to its
''' constructor, writing to that table and key when OK is pressed and opening that topic from the
''' help link.
''' </summary>
Public Class frmInfo
    Inherits System.Windows.Forms.Form

    Public Sub New(ByVal pTable As String, ByVal pKey As String, ByVal pHelpTopic As String)
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call

        sSettingTable = pTable
        sSettingKey = pKey
        sHelpTopic = pHelpTopic
        ' An empty topic leaves nothing to open, so the help link is hidden.
        If sHelpTopic = "" Then
            lnkHelp.Visible = False
        End If

    End Sub

    Private sSettingTable As String
    Private sSettingKey As String
    Private sHelpTopic As String

    Private Sub btnOk_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnOk.Click
        'Close form
        If chkStopShowing.Checked = True Then
            ' Nothing is saved when the box is unchecked.
            progSettings.SaveSetting(sSettingTable, sSettingKey, "FALSE")
        End If
        Me.Close()

    End Sub

    Private Sub lnkHelp_LinkClicked(ByVal sender As Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles lnkHelp.LinkClicked
        Help.ShowHelp(Me, GetAppPath() & "VehManager.chm", HelpNavigator.Topic, sHelpTopic)
    End Sub

End Class
