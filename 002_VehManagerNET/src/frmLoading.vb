Public Class frmLoading
    Inherits System.Windows.Forms.Form

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call

    End Sub

    Private Sub frmLoading_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        lblTitle.Text = "Vehicle Manager"
        ' ProductVersion is read from the running assembly, so the label follows each build
        ' without edits.
        lblVersion.Text = "Version: " & Application.ProductVersion
        lblAuthor.Text = "Author: Sample Author"
        lnkWebSite.Text = "http://vehmanager.example/vm"
        lblCopyright.Text = "Copyright © 2001-2003 Sample Author.  All rights reserved"
    End Sub

    Private Sub lnkWebSite_LinkClicked(ByVal sender As Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles lnkWebSite.LinkClicked
        ' Same address as the link text set on load.
        OpenWebPage("http://vehmanager.example/vm")
    End Sub

End Class
