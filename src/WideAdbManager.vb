Public Class WideAdbManager

    Private Sub SetButton_Click(sender As Object, e As EventArgs) Handles SetButton.Click
        ' setx keeps the user's PATH with the tool folder, where adb and fastboot are, at its end.
        Shell("cmd.exe /csetx PATH ""%PATH%;" & Application.StartupPath & """ & pause", AppWinStyle.NormalFocus, True)
    End Sub
End Class
