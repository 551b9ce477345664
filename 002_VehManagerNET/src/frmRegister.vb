''' <summary>
''' Takes the owner's name and registration code. OK accepts them only when the code matches
''' GetRegCode(name), then saves both and sets bRegistered; a wrong code saves nothing.
''' </summary>
Public Class frmRegister

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

    End Sub

    Private Sub btnOk_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOk.Click

        If txtName.Text = "" Then
            MsgBox("Please enter your name.", MsgBoxStyle.Exclamation)
            Exit Sub
        End If

        If GetRegCode(txtName.Text) <> txtCode.Text Then
            MsgBox("The registration code is not valid for this name.", MsgBoxStyle.Exclamation)
            Exit Sub
        End If

        progSettings.SaveSetting("Startup", "RegName", txtName.Text)
        progSettings.SaveSetting("Startup", "RegCode", txtCode.Text)
        bRegistered = True

        Me.DialogResult = Windows.Forms.DialogResult.OK

    End Sub

End Class
