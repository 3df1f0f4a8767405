''' <summary>
''' Checks Form1's login against a local ForumLogin server that knows only bob with password secret.
''' The shared constructor gets a free port by binding a TcpListener to port 0 and then releasing it
''' for the HttpListener. It serves on a background thread so the endless Serve loop cannot keep the
''' test run alive, and puts the server's address in FORUM_URL.
''' </summary>
Public Class LoginTests
    'The forum stand-in, on a free port of this machine, with one account in group 9 (Vip Member).
    Shared Sub New()
        Dim Free As New Sockets.TcpListener(IPAddress.Loopback, 0)
        Free.Start()
        Dim Port As String = CType(Free.LocalEndpoint, IPEndPoint).Port
        Free.Stop()
        Dim Listener As HttpListener = ForumLogin.Program.Listen(Port)
        Dim Forum As New Threading.Thread(Sub() ForumLogin.Program.Serve(Listener, {"bob:secret:9"}))
        Forum.IsBackground = True
        Forum.Start()
        Environment.SetEnvironmentVariable("FORUM_URL", "http://127.0.0.1:" & Port & "/forums/")
    End Sub

    <Fact>
    Public Sub GoodLoginShowsGroupEnablesOpenAndRemembersUsername()
        Using Form As New Form1()
            Form.Show()
            Form.UsernameTextBox.Text = "bob"
            Form.PasswordTextBox.Text = "secret"
            Form.OKButton.PerformClick()
            Assert.Equal("Vip Member", Form.Group.Text)
            Assert.Equal("bob", Form.UsernameLabel.Text)
            Assert.True(Form.LoggedInAsPanel.Visible)
            Assert.False(Form.LoginInfoPanel.Visible)
            Assert.True(Form.OpenButton.Enabled)
            Assert.Equal("bob", File.ReadAllText(Path.GetTempPath() & "\UsernameveldaLia.dat"))
        End Using
    End Sub

    <Fact>
    Public Sub WrongPasswordIsRefused()
        Using Form As New Form1()
            Form.UsernameTextBox.Text = "bob"
            ' The server answers with the invalid-login page because the MD5 of wrong differs from
            ' that of secret, so both labels stay empty.
            Assert.False(Form.Login("bob", "wrong"))
            Assert.Equal("", Form.Group.Text)
            Assert.Equal("", Form.UsernameLabel.Text)
        End Using
    End Sub
End Class
