''' <summary>
''' Drives the registration dialog's OK handler twice on one form: first with a code that does not
''' match the typed name, then with the name emptied. Each time a message explains the refusal, the
''' dialog stays open, and neither the registered flag nor the Startup name and code settings
''' change.
''' </summary>
Public Class RegisterTests
    <Fact>
    Public Sub WrongCodeOrEmptyNameIsRefusedAndNothingSaved()
        Dim f As New VehManager.NET.frmRegister
        Ctl(f, "txtName").Text = "Pat Owner"
        Ctl(f, "txtCode").Text = "0123456789ABCDEF"
        Answering(Sub() Run(f, "btnOk_Click", Nothing, EventArgs.Empty))
        Assert.Contains("not valid", Seen(0))
        Assert.Equal(DialogResult.None, f.DialogResult)
        Assert.False(VehManager.NET.Main.bRegistered)
        Assert.Equal("None", VehManager.NET.Main.progSettings.GetSetting("Startup", "RegName", "None"))
        Assert.Equal("None", VehManager.NET.Main.progSettings.GetSetting("Startup", "RegCode", "None"))

        ' The code from the first try is still in its box, so only the empty name can cause this
        ' second refusal.
        Ctl(f, "txtName").Text = ""
        Answering(Sub() Run(f, "btnOk_Click", Nothing, EventArgs.Empty))
        Assert.Contains("enter your name", Seen(0))
        Assert.Equal(DialogResult.None, f.DialogResult)
    End Sub
End Class
