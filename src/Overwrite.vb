''' <summary>
''' Dialog form that records yes or no when either button closes it; read the answer through
''' ReturnValue once the form has closed.
''' </summary>
Public Class Overwrite
    Private choice As Boolean = False

    Private Sub YesB_Click(sender As Object, e As EventArgs) Handles YesB.Click
        choice = True
        Me.Close()
    End Sub

    Private Sub NoB_Click(sender As Object, e As EventArgs) Handles NoB.Click
        choice = False
        Me.Close()
    End Sub

    Public Function ReturnValue() As Boolean
        ' Closing the form without a button leaves False.
        Return choice
    End Function

End Class
