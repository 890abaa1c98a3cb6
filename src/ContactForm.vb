''' <summary>
''' Each button hands a fixed target to the shell, which opens either the default mail client or a
''' web form in the browser.
''' </summary>
Public Class ContactForm
    Private Sub SendMail_Click(sender As Object, e As EventArgs) Handles SendMail.Click
        Diagnostics.Process.Start("mailto:help@support.example")
    End Sub


    Private Sub GoogleFormOpener_Click(sender As Object, e As EventArgs) Handles GoogleFormOpener.Click
        Diagnostics.Process.Start("https://forms.example/new-device")
    End Sub
End Class
