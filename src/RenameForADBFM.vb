Public Class RenameForADBFM
    Dim oldnames As String = ""
    Dim newnames As String = ""
    Private Sub RenameForADBFM_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        OldName.Text = oldnames
    End Sub

    ''' <summary>
    ''' Call before showing, since the old name reaches the text box only at Load.
    ''' </summary>
    Public Sub LoadProp(name As String)
        oldnames = name
    End Sub

    Function ReturnName() As String
        Return newnames
    End Function

    ''' <summary>
    ''' A rejected name keeps the dialog open with an empty result, and closing it another way also
    ''' returns empty.
    ''' </summary>
    Private Sub RenameB_Click(sender As Object, e As EventArgs) Handles RenameB.Click
        If NewName.Text = "" Then
            MsgBox("Empty Name")
            newnames = ""
        ElseIf NewName.Text = ".." Or NewName.Text = "." Then
            MsgBox("Name not allowed")
            newnames = ""
        ElseIf NewName.Text.Contains("/") Then
            MsgBox("The name can't contain / char")
            newnames = ""
        Else
            newnames = NewName.Text
            Close()
        End If
    End Sub
End Class
