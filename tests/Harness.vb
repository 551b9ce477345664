<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

Public Class HarnessTests
    <Fact>
    Public Sub Placeholder()
        FormDriver.Answering(Sub() Assert.Equal(MsgBoxResult.No, MsgBox("Sure?", MsgBoxStyle.YesNo)), DialogResult.No)
        Assert.Contains("Sure?", FormDriver.Seen(0))
        Dim n As Integer
        FormDriver.Answering(Sub() n = MessageBox.Show("Again", "T", MessageBoxButtons.YesNo))
        Assert.Equal(1, FormDriver.Seen.Count)
    End Sub
End Class
