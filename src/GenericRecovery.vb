''' <summary>
''' Each button shows one of two flasher forms, RecoveryFlasherERooter or NewRecoveryFlasherERooter,
''' and then closes this form.
''' </summary>
Public Class GenericRecovery

    Private Sub NormalB_Click(sender As Object, e As EventArgs) Handles NormalB.Click
        My.Forms.RecoveryFlasherERooter.Show()
        Me.Close()
    End Sub

    Private Sub OtherB_Click(sender As Object, e As EventArgs) Handles OtherB.Click
        My.Forms.NewRecoveryFlasherERooter.Show()
        Me.Close()
    End Sub

End Class
