' Fills an about box's labels on load, taking the version from Application.ProductVersion, and
' opens the product web page when its link is clicked.
Partial Public Class frmAbout

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call

    End Sub

    Private Sub frmAbout_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        lblTitle.Text = "Vehicle Manager"
        lblVersion.Text = "Version: " & Application.ProductVersion()
        lblAuthor.Text = "Author: Jane Doe"
        lnkWebSite.Text = "http://vehicle-software.example/vm"
        lblCopyright.Text = "Copyright © 2001-2003 Jane Doe.  All rights reserved"
    End Sub

    ''' <summary>
    ''' The address passed here is a separate copy of the text set on lnkWebSite at load, so the two
    ''' must be changed together.
    ''' </summary>
    Private Sub lnkWebSite_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles lnkWebSite.LinkClicked
        OpenWebPage("http://vehicle-software.example/vm")
    End Sub


End Class
