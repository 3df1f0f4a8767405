'Tests share the form's temp files and one display: they run one at a time.
<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

Public Class StartTests
    <Fact>
    Public Sub StartShowsLoginPanelWithLastUsername()
        File.WriteAllText(Path.GetTempPath() & "\UsernameveldaLia.dat", "alice")
        Using Form As New Form1()
            Form.Show()
            Assert.Equal("alice", Form.UsernameTextBox.Text)
            Assert.True(Form.LoginInfoPanel.Visible)
            Assert.False(Form.LoggedInAsPanel.Visible)
            Assert.Equal("0", Form.StrikesLabel.Text)
            Assert.False(Form.OpenButton.Enabled)
            Assert.False(Form.SaveButton.Enabled)
            Assert.False(Form.GroupBox1.Visible)
        End Using
    End Sub
End Class
