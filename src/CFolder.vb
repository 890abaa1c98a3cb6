''' <summary>
''' Asks for a new folder name. CreateB accepts a name that is not empty, not "." or "..", and
''' contains no "/", stores it and closes the form. The caller then reads it through ReturnValue,
''' which gives "" if the form was closed without an accepted name.
''' </summary>
Public Class CFolder

    Private chosenName As String = ""
    Private Sub CreateB_Click(sender As Object, e As EventArgs) Handles CreateB.Click

        ' Each rejection clears chosenName so an earlier name is never returned.
        If NewName.Text = "" Then
            MsgBox("Empty Name")
            chosenName = ""
            Exit Sub
        ElseIf NewName.Text = ".." Or NewName.Text = "." Then
            MsgBox("Name not allowed")
            chosenName = ""
            Exit Sub
        ElseIf NewName.Text.Contains("/") Then
            MsgBox("The name can't contain / char")
            chosenName = ""
            Exit Sub
        End If

        chosenName = NewName.Text
        Me.Close()

    End Sub
    Public Function ReturnValue() As String
        Return chosenName
    End Function


End Class
