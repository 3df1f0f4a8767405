'Stand-in for the forum's sign-in page (login.php) on 127.0.0.1, for runs and tests on this machine.
'Arguments: the port, then accounts as name:password:group. It checks the MD5 of the password
'for real and answers only for the accounts it was given. It runs until stopped.

Public Module Program
    Sub Main(ByVal args As String())
        Serve(Listen(args(0)), args.Skip(1).ToArray())
    End Sub

    Function Listen(ByVal Port As String) As HttpListener
        Dim Listener As New HttpListener()
        Listener.Prefixes.Add("http://127.0.0.1:" & Port & "/forums/")
        Listener.Start()
        Return Listener
    End Function

    Sub Serve(ByVal Listener As HttpListener, ByVal Accounts As String())
        Do
            Dim Context As HttpListenerContext = Listener.GetContext()
            Dim Page As String = "Lost your password? Ask the forum's staff to reset it."
            If Context.Request.HttpMethod = "POST" AndAlso Context.Request.QueryString("do") = "login" Then
                Dim Fields = HttpUtility.ParseQueryString(New IO.StreamReader(Context.Request.InputStream).ReadToEnd())
                Page = Answer(Fields("vb_login_username"), Fields("vb_login_md5password"), Accounts)
            End If
            Dim Bytes As Byte() = Encoding.UTF8.GetBytes("<html><body>" & Page & "</body></html>")
            Context.Response.OutputStream.Write(Bytes, 0, Bytes.Length)
            Context.Response.Close()
        Loop
    End Sub

    Function Answer(ByVal Username As String, ByVal Md5Password As String, ByVal Accounts As String()) As String
        For Each Account As String In Accounts
            Dim Parts As String() = Account.Split(":"c)
            Dim Hash As Byte() = MD5.Create().ComputeHash(Encoding.UTF8.GetBytes(Parts(1)))
            If Parts(0) = Username AndAlso BitConverter.ToString(Hash).Replace("-", "").ToLower() = Md5Password Then
                Return "Thank you for logging in, " & Parts(0) & ". (" & Parts(2) & ")"
            End If
        Next
        Return "You have entered an invalid username or password."
    End Function
End Module
