''' <summary>
''' Asks for a new name. Call LoadProp before the form loads so the current name appears in OldName,
''' and read ReturnName after the form closes. The rename button rejects empty text, ".", "..", and
''' any text containing "/" by showing a message and leaving the form open. Only accepted text
''' closes the form and is returned; otherwise ReturnName gives an empty string.
''' </summary>
Public Class RenameForADBFM
    Dim currentName As String = ""
    Dim chosenName As String = ""
    Private Sub RenameForADBFM_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        OldName.Text = currentName
    End Sub

    Public Sub LoadProp(name As String)
        currentName = name
    End Sub

    Function ReturnName() As String
        Return chosenName
    End Function

    Private Sub RenameB_Click(sender As Object, e As EventArgs) Handles RenameB.Click
        If NewName.Text = "" Then
            MsgBox("Empty Name")
            chosenName = ""
        ElseIf NewName.Text = ".." Or NewName.Text = "." Then
            MsgBox("Name not allowed")
            chosenName = ""
        ElseIf NewName.Text.Contains("/") Then
            MsgBox("The name can't contain / char")
            chosenName = ""
        Else
            chosenName = NewName.Text
            Close()
        End If
    End Sub
End Class
