''' <summary>
''' Lists "Generic Device" and each DeviceList line's text before its first slash in a combo box;
''' Set copies the choice to Main.model2 and closes.
''' </summary>
Public Class DeviceChooser

    Private Sub DeviceChooser_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ComboBox1.Items.Add("Generic Device")
        If Not System.IO.File.Exists("DeviceList") Then
            MsgBox("No file list found")
            Main.model2 = "unkown"
            Me.Close()
        Else
            Dim lines() As String, position As Integer
            lines = System.IO.File.ReadAllLines("DeviceList")
            For indice = 0 To lines.Length - 1
                If lines(indice).Contains("/") Then

                    ' InStr is 1-based, so for "abc/def" it gives 4 and Left keeps 3 characters,
                    ' "abc"; a leading slash yields an empty entry.
                    position = InStr(lines(indice), "/") - 1
                    ComboBox1.Items.Add(Strings.Left(lines(indice), position))
                End If
            Next
        End If
    End Sub

    Private Sub SetButton_Click(sender As Object, e As EventArgs) Handles SetButton.Click
        If ComboBox1.SelectedItem = "" Then
            MsgBox("No device selected")
        Else
            Main.model2 = ComboBox1.SelectedItem
            Me.Close()
        End If
    End Sub
End Class
