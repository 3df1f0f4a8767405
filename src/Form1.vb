Imports System.Text
Imports System.IO
Imports System.Net
Imports System.Security.Cryptography
Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    Friend WithEvents OpenButton As Global.agast_war_V._1._0._0._0._0.DarkMatterButton
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents SaveButton As Global.agast_war_V._1._0._0._0._0.DarkMatterButton
    Friend WithEvents TabControl1 As System.Windows.Forms.TabControl
    Friend WithEvents Group As System.Windows.Forms.Label
    ''' <summary>
    ''' The failed-login count lives in this label's text, and OKButton_Click adds to it through
    ''' Visual Basic's implicit string-to-number conversion. Its text must therefore already parse
    ''' as a number, such as "0"; an empty text would make the first strike throw.
    ''' </summary>
    Friend WithEvents StrikesLabel As System.Windows.Forms.Label
    Friend WithEvents LoginInfoPanel As System.Windows.Forms.Panel
    Friend WithEvents PasswordTextBox As System.Windows.Forms.TextBox
    Friend WithEvents UsernameTextBox As System.Windows.Forms.TextBox
    Friend WithEvents LoggedInAsPanel As System.Windows.Forms.Panel
    Friend WithEvents UsernameLabel As System.Windows.Forms.Label
    Friend WithEvents TabControl2 As System.Windows.Forms.TabControl
    Friend WithEvents NumericUpDown36 As System.Windows.Forms.NumericUpDown
    Friend WithEvents NumericUpDown37 As System.Windows.Forms.NumericUpDown
    Friend WithEvents NumericUpDown38 As System.Windows.Forms.NumericUpDown
    Friend WithEvents NumericUpDown39 As System.Windows.Forms.NumericUpDown
    Friend WithEvents NumericUpDown40 As System.Windows.Forms.NumericUpDown
    Friend WithEvents NumericUpDown41 As System.Windows.Forms.NumericUpDown
    Friend WithEvents NumericUpDown42 As System.Windows.Forms.NumericUpDown
    Friend WithEvents NumericUpDown43 As System.Windows.Forms.NumericUpDown
    Friend WithEvents NumericUpDown44 As System.Windows.Forms.NumericUpDown
    Friend WithEvents NumericUpDown45 As System.Windows.Forms.NumericUpDown
    Friend WithEvents NumericUpDown46 As System.Windows.Forms.NumericUpDown
    Friend WithEvents NumericUpDown47 As System.Windows.Forms.NumericUpDown
    Friend WithEvents NumericUpDown48 As System.Windows.Forms.NumericUpDown
    Friend WithEvents NumericUpDown49 As System.Windows.Forms.NumericUpDown
    Friend WithEvents NumericUpDown50 As System.Windows.Forms.NumericUpDown

    ''' <summary>
    ''' Set only by OpenButton_Click, in the same step that enables SaveButton, and read back by
    ''' SaveButton_Click, so saving writes to the file that was last opened.
    ''' </summary>
    Dim FilePath As String
    ''' <summary>
    ''' A FORUM_URL environment variable overrides the built-in base address. Every request appends
    ''' a page name such as "login.php?do=login" directly, so an override must end with a slash as
    ''' well.
    ''' </summary>
    Dim ForumUrl As String = If(Environment.GetEnvironmentVariable("FORUM_URL"), "http://www.veldalia.com/forums/")
    ''' <summary>
    ''' Restores the last username from a file in the temp folder, which Login writes after each
    ''' forum reply that does not end the program. The password is never stored.
    ''' </summary>
    Private Sub Form1_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load
        'Set Login
        Dim ForUsername As String = Path.GetTempPath()
        ' The path is built the same way as the one Login writes to, so the file read here is the
        ' one saved on the previous run.
        If System.IO.File.Exists(ForUsername & "\UsernameveldaLia.dat") Then
            UsernameTextBox.Text = System.IO.File.ReadAllText(ForUsername & "\UsernameveldaLia.dat")
        End If
    End Sub
    'BEGIN LOGIN
    Private Sub OKButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OKButton.Click
        ' Login has no declared return type, so it returns Object: True, False, or Nothing when
        ' the request failed before any allowing match. GoodLogin is an Object and can hold all
        ' three.
        Dim GoodLogin = Login(UsernameTextBox.Text, PasswordTextBox.Text)
        If GoodLogin Is Nothing Then Exit Sub 'no answer from the forum (its error was shown): no strike
        ' Nothing was already handled, so this converts True or False. False covers any reply with
        ' no allowing phrase, such as a rejected password. Replies with a denied account status
        ' never get here, because Login ends the program first.
        If GoodLogin Then
            ' Processes pending window messages so the label and panel changes made inside Login
            ' are painted before the button state changes.
            Application.DoEvents()
            ' Each allowing branch in Login copies the typed username into UsernameLabel. This
            ' test is true only if that username was empty, in which case the Open button stays
            ' disabled.
            If UsernameLabel.Text = "" Then
                'IF not logged in
                OpenButton.Enabled = False
            Else
                'IF Logged in
                OpenButton.Enabled = True
            End If
        Else
            MsgBox("Wrong username or password")
            ' Adds one to the label's text; for example, "1" becomes 2 and is stored back as "2".
            StrikesLabel.Text += 1
            ' The thresholds are checked after the increment and only at 2, 4 and 5. The first and
            ' third failures therefore show just the generic message above.
            If StrikesLabel.Text = 2 Then
                StrikesLabel.ForeColor = Color.Orange
                MsgBox("Hello " & UsernameTextBox.Text & ", If you have forgotten your username or password, you can request to have your username emailed to you and to reset your password")
                Dim LostPasswordPage As New Process
                ' Hands the lost-password address to the process starter, which opens it with
                ' whatever the system associates with the URL.
                LostPasswordPage.StartInfo.FileName = ForumUrl & "login.php?do=lostpw"
                LostPasswordPage.Start()
            ElseIf StrikesLabel.Text = 4 Then
                StrikesLabel.ForeColor = Color.OrangeRed
                MsgBox("Hello " & UsernameTextBox.Text & ", You have used up 4/5 of your failed login quota!")
            ElseIf StrikesLabel.Text = 5 Then
                StrikesLabel.ForeColor = Color.Red
                ' On the fifth failure the lost-password page is opened and then End stops the
                ' whole application at once. The count is kept only in the label, so it is not
                ' carried to the next run.
                MsgBox("Hello " & UsernameTextBox.Text & ", You have used up your failed login quota! Please wait 15 minutes before trying again. Don't forget that the password is case sensitive.")
                Dim LostPasswordPage As New Process
                LostPasswordPage.StartInfo.FileName = ForumUrl & "login.php?do=lostpw"
                LostPasswordPage.Start()
                End
            End If
        End If
    End Sub
    ''' <summary>
    ''' Sends the username and a hashed password to the forum login page and reads the reply for a
    ''' "Thank you for logging in, &lt;name&gt;. (n)" phrase. The number n selects which group label
    ''' and panels are shown. Some branches allow the login, some end the program, and a reply with
    ''' no match leaves the result False.
    ''' </summary>
    Public Function Login(Username As String, Password As String)
        ' The forum is sent only the 32-character lowercase hex digest. The plain password field
        ' in the body is left empty.
        Password = MD5(Password)
        Dim AllowLogin As Boolean = False
        ' The username is URL-encoded but the hash is not, because hex digits never need escaping.
        ' The same digest fills both md5 fields.
        Dim LoginString As String = "vb_login_username=" & WebUtility.UrlEncode(Username) & "&vb_login_password=&s=&do=login&vb_login_md5password=" & Password & "&vb_login_md5password_utf=" & Password
        Try
            Dim request As HttpWebRequest = WebRequest.Create(ForumUrl & "login.php?do=login")
            request.Method = "POST"
            request.ContentType = "application/x-www-form-urlencoded"
            request.UserAgent = "-- vBulletin Vaidation  --"
            ' The character count equals the byte count only because the body is pure ASCII:
            ' UrlEncode percent-escapes non-ASCII username characters and the hash is hex. The
            ' StreamWriter's UTF-8 output then has one byte per character.
            request.ContentLength = LoginString.Length
            Dim requestWriter As StreamWriter = New StreamWriter(request.GetRequestStream())
            requestWriter.Write(LoginString)
            requestWriter.Flush()
            ' Closing the writer completes the request body. It must happen before GetResponse, or
            ' the request would still be waiting for the declared number of bytes.
            requestWriter.Close()
            ' GetResponse throws a WebException on error statuses and network failures. That jumps
            ' to the Catch block with AllowLogin still False, so the caller receives Nothing.
            Dim resp As HttpWebResponse = request.GetResponse()
            Dim sr As StreamReader = New StreamReader(resp.GetResponseStream())
            Dim results As String = sr.ReadToEnd()
            ' The phrase is built from UsernameTextBox.Text, not the Username parameter, and must
            ' appear exactly as typed, including letter case. The closing parenthesis keeps "(3)"
            ' from also matching "(33)" or "(34)". Branches are tested in order and the first
            ' match wins.
            If results.Contains("Thank you for logging in, " & UsernameTextBox.Text & ". (3)") Then
                'you are a 360member need to register or go to preference
                AllowLogin = False
                ' This branch and the next five (codes 3, 17, 8, 14, 4 and 32) show a refusal
                ' message and then call End. End terminates the process, so Login never returns
                ' for them and the username is not saved.
                AllowLogin = False
                Group.Text = "Account not activated"
                UsernameLabel.Text = UsernameTextBox.Text
                MsgBox("Awaiting Email Confirmation users are not allowed to use the full features of this tool")
                LoginInfoPanel.Visible = True
                LoggedInAsPanel.Visible = False
                End
            ElseIf results.Contains("Thank you for logging in, " & UsernameTextBox.Text & ". (17)") Then
                AllowLogin = False
                AllowLogin = False
                Group.Text = "Inactive Member"
                UsernameLabel.Text = UsernameTextBox.Text
                MsgBox("Inactive users are not allowed to use the full features of this tool")
                LoginInfoPanel.Visible = True
                LoggedInAsPanel.Visible = False
                End
            ElseIf results.Contains("Thank you for logging in, " & UsernameTextBox.Text & ". (8)") Then
                'you are banned
                AllowLogin = False
                Group.Text = "Banned Member"
                UsernameLabel.Text = UsernameTextBox.Text
                MsgBox("Banned users are not allowed to use the full features of this tool")
                LoginInfoPanel.Visible = True
                LoggedInAsPanel.Visible = False
                ' Close is requested before End. End then stops the program without waiting for
                ' the form's normal closing sequence.
                Me.Close()
                AllowLogin = False
                End
            ElseIf results.Contains("Thank you for logging in, " & UsernameTextBox.Text & ". (14)") Then
                'your are suspended
                AllowLogin = False
                Group.Text = "Suspended Member"
                UsernameLabel.Text = UsernameTextBox.Text
                MsgBox("Suspended users are not allowed to use the full features of this tool")
                LoginInfoPanel.Visible = True
                LoggedInAsPanel.Visible = False
                Me.Close()
                AllowLogin = False
                End
            ElseIf results.Contains("Thank you for logging in, " & UsernameTextBox.Text & ". (4)") Then
                'You are waiting for moderation
                AllowLogin = False
                AllowLogin = False
                Group.Text = "Moderated Member"
                UsernameLabel.Text = UsernameTextBox.Text
                MsgBox("Awaiting Moderation users are not allowed to use the full features of this tool")
                LoginInfoPanel.Visible = True
                LoggedInAsPanel.Visible = False
                Me.Close()
                End
            ElseIf results.Contains("Thank you for logging in, " & UsernameTextBox.Text & ". (32)") Then
                'Your account has been disabled
                AllowLogin = False
                AllowLogin = False
                Group.Text = "Disabled Member"
                UsernameLabel.Text = UsernameTextBox.Text
                MsgBox("Disabled users are not allowed to use the full features of this tool")
                LoginInfoPanel.Visible = True
                LoggedInAsPanel.Visible = False
                Me.Close()
                End
            ElseIf results.Contains("Thank you for logging in, " & UsernameTextBox.Text & ". (9)") Then
                'You are normal and Premium
                AllowLogin = True
                ' The allowing branches all follow this pattern: set AllowLogin, label the group,
                ' copy the username, hide the login panel and show the logged-in panel.
                AllowLogin = True
                Group.Text = "Vip Member"
                UsernameLabel.Text = UsernameTextBox.Text
                LoginInfoPanel.Visible = False
                LoggedInAsPanel.Visible = True
            ElseIf results.Contains("Thank you for logging in, " & UsernameTextBox.Text & ". (11)") Then
                'you are 3HDev
                AllowLogin = True
                AllowLogin = True
                Group.Text = "3H Dev"
                UsernameLabel.Text = UsernameTextBox.Text
                LoginInfoPanel.Visible = False
                LoggedInAsPanel.Visible = True
            ElseIf results.Contains("Thank you for logging in, " & UsernameTextBox.Text & ". (27)") Then
                'you are logged in Unknown group
                AllowLogin = True
                AllowLogin = True
                Group.Text = "Unknown group"
                UsernameLabel.Text = UsernameTextBox.Text
                ' Unlike most allowing branches, this one does not hide LoginInfoPanel, so both
                ' panels stay visible. The code 2 branch below behaves the same way.
                LoggedInAsPanel.Visible = True
            ElseIf results.Contains("Thank you for logging in, " & UsernameTextBox.Text & ". (30)") Then
                'you are Advertiser
                AllowLogin = True
                AllowLogin = True
                Group.Text = "Advertiser"
                UsernameLabel.Text = UsernameTextBox.Text
                LoginInfoPanel.Visible = False
                LoggedInAsPanel.Visible = True
            ElseIf results.Contains("Thank you for logging in, " & UsernameTextBox.Text & ". (15)") Then
                'you are a Developer
                AllowLogin = True
                AllowLogin = True
                Group.Text = "Developer"
                UsernameLabel.Text = UsernameTextBox.Text
                LoginInfoPanel.Visible = False
                LoggedInAsPanel.Visible = True
            ElseIf results.Contains("Thank you for logging in, " & UsernameTextBox.Text & ". (28)") Then
                'you are a GFX_Artist
                AllowLogin = True
                AllowLogin = True
                Group.Text = "GFX Artist"
                UsernameLabel.Text = UsernameTextBox.Text
                LoginInfoPanel.Visible = False
                LoggedInAsPanel.Visible = True
            ElseIf results.Contains("Thank you for logging in, " & UsernameTextBox.Text & ". (21)") Then
                AllowLogin = True
                AllowLogin = True
                Group.Text = "Haven Donator"
                UsernameLabel.Text = UsernameTextBox.Text
                LoginInfoPanel.Visible = False
                LoggedInAsPanel.Visible = True
            ElseIf results.Contains("Thank you for logging in, " & UsernameTextBox.Text & ". (23)") Then
                AllowLogin = True
                AllowLogin = True
                Group.Text = "Lite Developer"
                UsernameLabel.Text = UsernameTextBox.Text
                LoginInfoPanel.Visible = False
                LoggedInAsPanel.Visible = True
            ElseIf results.Contains("Thank you for logging in, " & UsernameTextBox.Text & ". (16)") Then
                AllowLogin = True
                AllowLogin = True
                Group.Text = "Member"
                UsernameLabel.Text = UsernameTextBox.Text
                LoginInfoPanel.Visible = False
                LoggedInAsPanel.Visible = True
            ElseIf results.Contains("Thank you for logging in, " & UsernameTextBox.Text & ". (20)") Then
                AllowLogin = True
                AllowLogin = True
                Group.Text = "News Chief"
                UsernameLabel.Text = UsernameTextBox.Text
                LoginInfoPanel.Visible = False
                LoggedInAsPanel.Visible = True
            ElseIf results.Contains("Thank you for logging in, " & UsernameTextBox.Text & ". (12)") Then
                AllowLogin = True
                AllowLogin = True
                Group.Text = "News Reporter"
                UsernameLabel.Text = UsernameTextBox.Text
                LoginInfoPanel.Visible = False
                LoggedInAsPanel.Visible = True
            ElseIf results.Contains("Thank you for logging in, " & UsernameTextBox.Text & ". (24)") Then
                AllowLogin = True
                AllowLogin = True
                Group.Text = "Pro Developer"
                UsernameLabel.Text = UsernameTextBox.Text
                LoginInfoPanel.Visible = False
                LoggedInAsPanel.Visible = True
            ElseIf results.Contains("Thank you for logging in, " & UsernameTextBox.Text & ". (29)") Then
                AllowLogin = True
                Group.Text = "Reverse Engineer"
                AllowLogin = True
                UsernameLabel.Text = UsernameTextBox.Text
                LoginInfoPanel.Visible = False
                LoggedInAsPanel.Visible = True
            ElseIf results.Contains("Thank you for logging in, " & UsernameTextBox.Text & ". (22)") Then
                AllowLogin = True
                AllowLogin = True
                Group.Text = "Senior Member"
                UsernameLabel.Text = UsernameTextBox.Text
                LoginInfoPanel.Visible = False
                LoggedInAsPanel.Visible = True
            ElseIf results.Contains("Thank you for logging in, " & UsernameTextBox.Text & ". (10)") Then
                AllowLogin = True
                AllowLogin = True
                Group.Text = "Shadow Member"
                UsernameLabel.Text = UsernameTextBox.Text
                LoginInfoPanel.Visible = False
                LoggedInAsPanel.Visible = True
            ElseIf results.Contains("Thank you for logging in, " & UsernameTextBox.Text & ". (31)") Then
                AllowLogin = True
                AllowLogin = True
                Group.Text = "Trainer Developer"
                UsernameLabel.Text = UsernameTextBox.Text
                LoginInfoPanel.Visible = False
                LoggedInAsPanel.Visible = True
            ElseIf results.Contains("Thank you for logging in, " & UsernameTextBox.Text & ". (6)") Then
                AllowLogin = True
                AllowLogin = True
                Group.Text = "Administrator"
                UsernameLabel.Text = UsernameTextBox.Text
                LoginInfoPanel.Visible = False
                LoggedInAsPanel.Visible = True
            ElseIf results.Contains("Thank you for logging in, " & UsernameTextBox.Text & ". (2)") Then
                AllowLogin = True
                AllowLogin = True
                Group.Text = "Junior Member"
                UsernameLabel.Text = UsernameTextBox.Text
                LoggedInAsPanel.Visible = True
            ElseIf results.Contains("Thank you for logging in, " & UsernameTextBox.Text & ". (7)") Then
                AllowLogin = True
                AllowLogin = True
                Group.Text = "Moderators"
                UsernameLabel.Text = UsernameTextBox.Text
                LoginInfoPanel.Visible = False
                LoggedInAsPanel.Visible = True
            ElseIf results.Contains("Thank you for logging in, " & UsernameTextBox.Text & ". (5)") Then
                AllowLogin = True
                AllowLogin = True
                Group.Text = "Super Moderator"
                UsernameLabel.Text = UsernameTextBox.Text
                LoginInfoPanel.Visible = False
                LoggedInAsPanel.Visible = True
            ElseIf results.Contains("Thank you for logging in, " & UsernameTextBox.Text & ". (33)") Then
                AllowLogin = True
                AllowLogin = True
                Group.Text = "Sexy Member"
                UsernameLabel.Text = UsernameTextBox.Text
                LoginInfoPanel.Visible = False
                LoggedInAsPanel.Visible = True
            ElseIf results.Contains("Thank you for logging in, " & UsernameTextBox.Text & ". (34)") Then
                AllowLogin = True
                AllowLogin = True
                Group.Text = "Renatus"
                UsernameLabel.Text = UsernameTextBox.Text
                LoginInfoPanel.Visible = False
                LoggedInAsPanel.Visible = True
            End If
            'save Login
            Dim ForUsername As String = Path.GetTempPath()
            ' Reached for every reply that did not end the program, including a rejected password.
            ' A mistyped username is therefore also remembered for the next run.
            IO.File.WriteAllText(ForUsername & "\UsernameveldaLia.dat", UsernameTextBox.Text)

            'end save
            resp.Close()
        Catch ex As Exception
            ' The exception message is shown for any failure in the block, whether it came from
            ' the network, from reading the reply or from writing the temp file.
            MessageBox.Show(ex.Message, "Error veldalia Login!", MessageBoxButtons.OK, MessageBoxIcon.Error)
            ' If the failure happened after an allowing branch, such as a temp-file write error,
            ' AllowLogin is already True. Execution then falls through and returns True instead of
            ' Nothing.
            If Not AllowLogin Then Return Nothing
        End Try
        Return AllowLogin
    End Function
    ''' <summary>
    ''' Produces the lowercase hex MD5 digest of the input's ASCII bytes. The 16 hash bytes become
    ''' 32 characters; for example, byte 10 becomes "0a" through the "x2" format.
    ''' </summary>
    Function MD5(Input As String) As String
        Dim Ascii As ASCIIEncoding = New ASCIIEncoding
        Dim HashBytes As Byte()
        Dim InputBytes As Byte()

        Dim HexHash As String = String.Empty
        ' ASCIIEncoding replaces every character outside 0–127 with "?". Two passwords that differ
        ' only in such characters therefore produce the same digest.
        InputBytes = Ascii.GetBytes(Input)
        Dim myMD5 As New MD5CryptoServiceProvider
        HashBytes = myMD5.ComputeHash(InputBytes)
        Dim HashByte As Byte
        For Each HashByte In HashBytes
            ' Each pass builds a new string. With only 16 bytes the repeated concatenation stays
            ' small.
            HexHash += HashByte.ToString("x2")
        Next
        Return HexHash
    End Function
    'END LOGIN
    Private Sub OpenButton_Click(sender As System.Object, e As System.EventArgs) Handles OpenButton.Click
        ' Reachable only after OKButton_Click has enabled the button following an allowed login.
        ' Cancelling the dialog changes nothing.
        Dim NewDialog As New OpenFileDialog
        NewDialog.Title = "Open Your Extracted File"
        If NewDialog.ShowDialog() = DialogResult.OK Then
            FilePath = NewDialog.FileName
            SaveButton.Enabled = True
            GroupBox1.Visible = True
            TabControl1.Visible = True
            TabControl2.Visible = True
            ' The editing controls are shown and the login panel hidden before the file is read,
            ' so they are visible by the time the read runs.
            LoginInfoPanel.Visible = False
            ReadstatsGameStats(FilePath)
        End If
    End Sub
    Private Sub SaveButton_Click(sender As System.Object, e As System.EventArgs) Handles SaveButton.Click
        ' Writes back to the path chosen in OpenButton_Click without asking again. The path is
        ' unset until a file has been opened, and SaveButton is enabled only at that same moment.
        WritestatsGameStats(FilePath)
    End Sub
End Class
