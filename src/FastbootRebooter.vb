Public Class FastbootRebooter

    Public Sub ValueAssign(ByVal serial As String)
        id = serial
    End Sub
	
    Dim id As String = ""
    Dim choose As String = "no"

    ''' <summary>
    ''' Yes runs Main's bootloader reboot before recording the choice; Chooser returns no
    ''' unless Yes was clicked.
    ''' </summary>
    Private Sub YesButton_Click(sender As Object, e As EventArgs) Handles YesButton.Click
        Main.RebootBootloader_Click(sender, e)
        choose = "yes"

        Me.Close()
    End Sub

    Private Sub NoButton_Click(sender As Object, e As EventArgs) Handles NoButton.Click
        choose = "no"

        Me.Close()
    End Sub

    Public Function Chooser() As String
        Return choose
    End Function

End Class
