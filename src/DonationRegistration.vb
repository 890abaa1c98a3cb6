Imports System.Net
Imports System.IO
Imports System.Security.Cryptography
Imports System.Text
Public Class DonationRegistration


    ''' <summary>
    ''' Validation runs in a fixed order and stops at the first failure, so empty fields are
    ''' reported before length or digit rules; for example, username "user" with password "abcdefgh"
    ''' passes the empty checks, then fails on the password length (8 is allowed, so it passes),
    ''' then on the username length, since 4 is under 6.
    ''' </summary>
    Private Sub CreateAccountB_Click(sender As Object, e As EventArgs) Handles CreateAccountB.Click
        If UsernameT.Text = "" Then
            MsgBox("No username entered, please enter a username")
            Exit Sub
        End If
        If PasswordT.Text = "" Then
            MsgBox("No password entered, please enter a password")
            Exit Sub
        End If
        If EmailT.Text = "" Then
            MsgBox("No email entered, please enter a email")
            Exit Sub
        End If
        If PasswordT.Text.Length < 8 Then
            MsgBox("The password entered is too short")
            Exit Sub
        End If
        If UsernameT.Text.Length < 6 Then
            MsgBox("The username entered is too short")
            Exit Sub
        End If
        ' The password must contain at least one ASCII digit 0 to 9; the Or chain is just ten
        ' Contains tests.
        If Not (PasswordT.Text.Contains("0") Or PasswordT.Text.Contains("1") Or PasswordT.Text.Contains("2") Or PasswordT.Text.Contains("3") Or PasswordT.Text.Contains("4") Or PasswordT.Text.Contains("5") Or PasswordT.Text.Contains("6") Or PasswordT.Text.Contains("7") Or PasswordT.Text.Contains("8") Or PasswordT.Text.Contains("9")) Then
            MsgBox("The password must contain numbers")
            Exit Sub
        End If
        ' All three values are hashed the same way, and the server lists are searched for these
        ' hashes, never for the raw text.
        Dim user As String = stringtomd5(UsernameT.Text)
        Dim pass As String = stringtomd5(PasswordT.Text)
        Dim email As String = stringtomd5(EmailT.Text)



        Dim result As String = "no"
        ' The hashed email must first appear in the donator list ("yes"); any other answer stops
        ' the registration.
        result = checkmail(email)
        If result = "yes" Then

        ElseIf result = "no" Then
            MsgBox("Seems your email is not in the Donator list, if you already made the donation contact the developer to developer@donations.example")
            Exit Sub
        ElseIf result = "internet" Then
            MsgBox("Seems you are having some problems with internet connection, check it and try again")
            Exit Sub
        Else
            MsgBox("Seems you are having others problem, close the tool and try it again")
            Exit Sub
        End If
        result = "no"
        ' The order here is reversed from the previous check: "yes" means the email is already
        ' registered and blocks the account, while "no" lets it continue.
        result = checkvalue(email)
        If result = "yes" Then
            MsgBox("Seems your email is already registered, if you don't remember you login username or password or you have not registered yet an account, contact the developer to developer@donations.example")
            Exit Sub
        ElseIf result = "no" Then

        ElseIf result = "internet" Then
            MsgBox("Seems you are having some problems with internet connection, check it and try again")
            Exit Sub
        Else
            MsgBox("Seems you are having others problem, close the tool and try it again")
            Exit Sub
        End If
        result = "no"
        ' The form values are posted to the server only after both list checks pass.
        result = writelogin(email, user, pass)
        If result = "internet" Then
            MsgBox("Seems you are having some problems with internet connection, check it and try again")
        ElseIf result = "no" Then
            MsgBox("Seems you are having others problem, close the tool and try it again")
        ElseIf result = "yes" Then
            MsgBox("Account Registered!!!")
            ' The login form gets the plain username and password, not the hashes, and its login
            ' is triggered before this form closes.
            DonationLogin.UsernameT.Text = UsernameT.Text
            DonationLogin.PasswordT.Text = PasswordT.Text
            DonationLogin.LoginB.PerformClick()
            Me.Close()
        Else
            MsgBox("Seems you are having others problem, close the tool and try it again")
        End If
    End Sub

    Private Sub DonationRegistration_KeyDown(sender As Object, e As KeyEventArgs) Handles Me.KeyDown
        ' This handler only sees Enter while a text box has focus because KeyPreview is turned on
        ' in the Load handler.
        If e.KeyCode = Keys.Enter Then
            CreateAccountB.PerformClick()
        End If

    End Sub

    ''' <summary>
    ''' Downloads a server text file and reports whether the hashed email occurs anywhere in it as a
    ''' substring, returning "yes" or "no"; any exception from the ping, request or read gives
    ''' "internet".
    ''' </summary>
    Private Function checkvalue(mail As String) As String
        Try
            ' The Boolean result of the ping is not checked, so only an exception from it leads to
            ' "internet".
            My.Computer.Network.Ping("www.google.it", 1500)
            Dim request As HttpWebRequest = WebRequest.Create("http://donations.example/TOOLALLINONE/rsion.txt")
            Dim response As HttpWebResponse = request.GetResponse()
            Dim read As New StreamReader(response.GetResponseStream())
            Dim body As String = read.ReadToEnd
            If body.Contains(mail) Then
                Return "yes"
            Else
                Return "no"
            End If

        Catch ex As Exception
            Return "internet"
        End Try

    End Function
    ''' <summary>
    ''' Works the same way as checkvalue but against the donator list page; here "yes" means the
    ''' email belongs to a donator.
    ''' </summary>
    Private Function checkmail(mail As String) As String
        Try
            My.Computer.Network.Ping("www.google.it", 1500)
            Dim request As HttpWebRequest = WebRequest.Create("http://donations.example/TOOLALLINONE/listid.html")
            Dim response As HttpWebResponse = request.GetResponse()
            Dim read As New StreamReader(response.GetResponseStream())
            Dim body As String = read.ReadToEnd
            If body.Contains(mail) Then
                Return "yes"
            Else
                Return "no"
            End If

        Catch ex As Exception
            Return "internet"
        End Try

    End Function
    ''' <summary>
    ''' An outer Try maps a ping exception to "internet", while the inner Try maps any upload or
    ''' decode failure to "no".
    ''' </summary>
    Private Function writelogin(mail As String, user As String, pass As String) As String
        Try
            My.Computer.Network.Ping("www.google.it", 1500)
            Dim post As New WebClient
            Try
                post.Headers.Add("Content-Type", "application/x-www-form-urlencoded")
                ' The hashes are hex digits only, so they are sent as form fields without URL
                ' encoding.
                Dim post_data As Byte() = Encoding.ASCII.GetBytes("email=" & mail & "&username=" & user & "&password=" & pass)
                Dim response_data As Byte() = post.UploadData("http://donations.example/TOOLALLINONE/search.php", "POST", post_data)
                Dim result As String = Encoding.ASCII.GetString(response_data)
                ' A reply containing "good" is the only success case, and that check comes before
                ' "bad"; on success this shows its own message, and the caller then shows a second
                ' one.
                If result.Contains("good") Then
                    MsgBox("Registration successfull")
                    Return "yes"
                ElseIf result.Contains("bad") Then
                    MsgBox("Unable to register the account")
                    Return "no"
                Else
                    MsgBox("Unable to register the account")
                    Return "no"
                End If
            Catch ex As Exception
                Debug.Print(ex.Message)
                MsgBox("Unable to register the account")
                Return "no"
            End Try
        Catch ex As Exception
            Return "internet"

        End Try

    End Function
    Private Function stringtomd5(content As String) As String
        ' Characters are swapped in sequence before hashing, so each later Replace also acts on
        ' the output of the earlier ones; "8" becomes two characters.
        content = content.Replace("1", "%")
        content = content.Replace("7", "a")
        content = content.Replace("2", "t")
        content = content.Replace("3", "z")
        content = content.Replace("4", "§")
        content = content.Replace("F", "]")
        content = content.Replace("5", "|")
        content = content.Replace("6", "=")
        content = content.Replace("8", "ar")
        content = content.Replace("9", "ç")
        content = content.Replace("O", "^")
        content = content.Replace("E", "£")
        content = content.Replace("@", "é")
        Dim md5 As New MD5CryptoServiceProvider
        Dim bytes As Byte()
        Dim hash As String = Nothing

        bytes = System.Text.Encoding.ASCII.GetBytes(content)
        bytes = md5.ComputeHash(bytes)

        ' MD5 yields 16 bytes, each written as two lowercase hex digits, giving a 32-character
        ' string; the hash starts as Nothing, which VB string concatenation treats as empty.
        For Each b As Byte In bytes
            hash += b.ToString("x2")
        Next
        Return hash
    End Function
    Private Sub DonationRegistration_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' Form-level key events need KeyPreview, so the Enter-to-submit shortcut works from any
        ' control.
        Me.KeyPreview = True
    End Sub
End Class
