Imports System.Net
Imports System.IO
Public Class DonationLogin
    Private Sub DonationB_Click(sender As Object, e As EventArgs) Handles DonationB.Click
        Main.DonationB.PerformClick()
    End Sub

    Private Sub LoginB_Click(sender As Object, e As EventArgs) Handles LoginB.Click
        If UsernameT.Text = "" Then
            MsgBox("No username entered, please enter a username")
        ElseIf PasswordT.Text = "" Then
            MsgBox("No password entered, please enter a password")
        Else
            Dim username, password As String
            ' Both fields get the same transform, so the remote list is matched against hashes,
            ' not typed text.
            username = stringtomd5(UsernameT.Text)
            password = stringtomd5(PasswordT.Text)
            checkvalue(username, password)
        End If
    End Sub


    Private Sub checkvalue(ByVal user As String, ByVal pass As String)


        Try


            ' The ping's result is ignored; only an exception it throws sends control to the catch
            ' below.
            My.Computer.Network.Ping("www.google.it", 1500)

            Dim request As HttpWebRequest = WebRequest.Create("http://app-accounts.example/TOOLALLINONE/rsion.txt")
            Dim response As HttpWebResponse = request.GetResponse
            Dim sr As New StreamReader(response.GetResponseStream)

            Dim content As String
            content = sr.ReadToEnd
            ' A match needs both hashes joined by one space, "user pass"; Contains also accepts
            ' them inside a longer line.
            If content.Contains(user & " " & pass) Then

                My.Settings.Username = UsernameT.Text
                My.Settings.Password = PasswordT.Text

                MsgBox("Login succesfull!!! This page will not appear anymore")
                Me.Close()
            Else

                MsgBox("Seems the username or password you have entered is wrong, if you don't remember your username or password you can try to contact the developer to check it")
                ' A failed match and a caught exception both leave the same placeholder in the
                ' settings.
                My.Settings.Username = "vuoto"
                My.Settings.Password = "vuoto"


            End If


        Catch ex As Exception

            MsgBox("It was impossible to login, it looks like you're having some internet connection problems, check your internet connection and try again")
            My.Settings.Username = "vuoto"
            My.Settings.Password = "vuoto"

        End Try

    End Sub
    ''' <summary>
    ''' Substitutes a fixed set of characters, encodes the result as ASCII, takes its MD5 hash and
    ''' returns it as 32 lowercase hex digits.
    ''' </summary>
    Private Function stringtomd5(ByVal content As String) As String

        ' Each Replace works on the previous output, but no replacement text holds a later search
        ' character, so order doesn't matter.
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

        Dim x As New System.Security.Cryptography.MD5CryptoServiceProvider()
        ' ASCII encoding turns each character above 127, such as §, ç, £ or é, into a question
        ' mark byte before hashing.
        Dim bs() As Byte = System.Text.Encoding.ASCII.GetBytes(content)
        bs = x.ComputeHash(bs)
        Dim s As System.Text.StringBuilder = New System.Text.StringBuilder()
        For Each b As Byte In bs
            ' "x2" writes each byte as two lowercase hex digits, padding with a leading zero, so
            ' 10 becomes "0a".
            s.Append(b.ToString("x2"))
        Next
        Dim output As String
        output = s.ToString

        Return output

    End Function

    Private Sub RegisterB_Click(sender As Object, e As EventArgs) Handles RegisterB.Click

        DonationRegistration.Show()
        DonationRegistration.BringToFront()

    End Sub

    Private Sub DonationLogin_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' KeyPreview lets the form see key presses before the focused control, so Enter anywhere
        ' triggers the login below.
        Me.KeyPreview = True
    End Sub

    Private Sub DonationLogin_KeyDown(sender As Object, e As KeyEventArgs) Handles MyBase.KeyDown
        If e.KeyCode = Keys.Enter Then
            LoginB.PerformClick()
        End If
    End Sub
End Class
