''' <summary>
''' Closes as soon as either button is clicked, storing "file" or "folder" for callers to read
''' through ReturnValue afterwards.
''' </summary>
Public Class FileOrFolder

    Dim choice As String = ""

    Public Function ReturnValue() As String
        ' Still empty if the form closed without either button being clicked.
        Return choice
    End Function

    Private Sub FolderB_Click(sender As Object, e As EventArgs) Handles FolderB.Click
        choice = "folder"
        Me.Close()
    End Sub

    Private Sub FileB_Click(sender As Object, e As EventArgs) Handles FileB.Click
        choice = "file"
        Me.Close()
    End Sub
End Class
