''' <summary>
''' Reports the user's choice through ReturnValues after the form closes. Each button stores
''' "delete", "use" or "stop" and then closes the form. Closing any other way keeps the previous
''' value, which starts as "stop".
''' </summary>
Public Class RomAlreadyExist
    Dim retval As String = "stop"
    Function ReturnValues() As String
        Return retval
    End Function

    Private Sub DeleteB_Click(sender As Object, e As EventArgs) Handles DeleteB.Click
        retval = "delete"
        Close()
    End Sub

    Private Sub UseB_Click(sender As Object, e As EventArgs) Handles UseB.Click
        retval = "use"
        Close()
    End Sub

    Private Sub StopB_Click(sender As Object, e As EventArgs) Handles StopB.Click
        retval = "stop"
        Close()
    End Sub
End Class
