''' <summary>
''' Reads the latest version from the update server through GetLatestVersion and says whether
''' this copy is current, or names the newer version with a link to it.
''' </summary>
Public Class frmUpdates

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

    End Sub

    Private Sub frmUpdates_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim sError As String
        Dim ds As New DataSet("Data")

        sError = GetLatestVersion()
        If sError <> "" Then
            lblMessage.Text = sError
            Exit Sub
        End If

        ' LatestVersion.xml is one table, Latest, with one row: the Version out (any but this
        ' copy's ProductVersion counts as newer) and the URL of the page to get it from.
        ' <Data><Latest><Version>1.1.0</Version><URL>http://...</URL></Latest></Data>
        ds.ReadXml(GetAppPath() & "\LatestVersion.xml")
        With ds.Tables("Latest").Rows(0)
            If .Item("Version") <> Application.ProductVersion Then
                lblMessage.Text = "Version " & .Item("Version") & " is available. You have version " & Application.ProductVersion & "."
                lnkDownload.Text = .Item("URL")
                lnkDownload.Visible = True
            Else
                lblMessage.Text = "You have the latest version (" & Application.ProductVersion & ")."
            End If
        End With

    End Sub

    Private Sub lnkDownload_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles lnkDownload.LinkClicked
        OpenWebPage(lnkDownload.Text)
    End Sub

End Class
