''' <summary>
''' Lets the user pick one of two flasher forms: each button shows that form's default instance,
''' brings it to the front, then closes this chooser.
''' </summary>
Public Class RecoveryFlasherGenericChooser

    Private Sub NewRecFlasher_Click(sender As Object, e As EventArgs) Handles NewRecFlasher.Click
        NewRecoveryFlasherERooter.Show()
        NewRecoveryFlasherERooter.BringToFront()
        Close()
    End Sub

    Private Sub RecFlasher_Click(sender As Object, e As EventArgs) Handles RecFlasher.Click
        RecoveryFlasherERooter.Show()
        RecoveryFlasherERooter.BringToFront()
        Close()
    End Sub
End Class
