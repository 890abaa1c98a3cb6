Public Class CFolder

    ''' <summary>
    ''' Empty means no accepted name. ReturnValue gives "" if the form closes some other way.
    ''' </summary>
    Private newnames As String = ""
    Private Sub CreateB_Click(sender As Object, e As EventArgs) Handles CreateB.Click

        ' Each rejection clears newnames so an earlier name is never returned.
        If NewName.Text = "" Then
            MsgBox("Empty Name")
            newnames = ""
            Exit Sub
        ElseIf NewName.Text = ".." Or NewName.Text = "." Then
            MsgBox("Name not allowed")
            newnames = ""
            Exit Sub
        ElseIf NewName.Text.Contains("/") Then
            MsgBox("The name can't contain / char")
            newnames = ""
            Exit Sub
        End If

        newnames = NewName.Text
        Me.Close()

    End Sub
    Public Function ReturnValue() As String
        Return newnames
    End Function


End Class
