''' <summary>
''' Lets the user pick one of three fastboot ROM flasher forms by button. Each handler shows the
''' chosen form, then closes this chooser.
''' </summary>
Public Class FastbootRomFlasherChooser

    Private Sub XiaomiB_Click(sender As Object, e As EventArgs) Handles XiaomiB.Click
        XiaomiFastbootRomFlasher.Show()
        Me.Close()
    End Sub

    Private Sub GenericB_Click(sender As Object, e As EventArgs) Handles GenericB.Click
        GenericFastbootRomFlasher.Show()
        Me.Close()
    End Sub

    Private Sub GoogleB_Click(sender As Object, e As EventArgs) Handles GoogleB.Click
        GoogleFastbootRomFlasher.Show()
        Me.Close()
    End Sub
End Class
