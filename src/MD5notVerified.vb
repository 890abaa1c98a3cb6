''' <summary>
''' Dialog that records which button closed it as a string, read afterwards through ReadResult: skip
''' gives "proceed", reset "stop", stop "no".
''' </summary>
Public Class MD5notVerified

    Private result As String = "proceed"

    Private Sub SkipButton_Click(sender As Object, e As EventArgs) Handles SkipButton.Click
        result = "proceed"
        Me.Close()
    End Sub

    Public Function ReadResult() As String
        Return result
    End Function

    Private Sub ResetButton_Click(sender As Object, e As EventArgs) Handles ResetButton.Click
        result = "stop"
        Me.Close()
    End Sub

    Private Sub MD5notVerified_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' Closing the form other than by these three buttons leaves "proceed".
        result = "proceed"
    End Sub

    Private Sub StopButton_Click(sender As Object, e As EventArgs) Handles StopButton.Click
        result = "no"
        Me.Close()
    End Sub

End Class
