''' <summary>
''' Empties downloaded content folders chosen in a combo box, then recreates each one empty rather
''' than leaving it removed. For Recoverys and Factory_images, DeleteModelFolders reads the
''' DeviceList file. For each line it takes the text before the first slash, lowercases it and
''' strips spaces to get a subfolder name, so a line starting "Pixel 6/" gives
''' Factory_images/pixel6. Drivers and Magisk are cleared whole by DeleteFolder. "All" runs both
''' helpers over the four folders. Missing folders are skipped silently, paths are relative to the
''' working directory, and an empty selection only shows a prompt.
''' </summary>
Public Class DeleteFiles
    Private Sub DeleteB_Click(sender As Object, e As EventArgs) Handles DeleteB.Click
        If ComboDeleteChoose.SelectedItem = "" Then
            MsgBox("Please Choose an Option")
        ElseIf ComboDeleteChoose.SelectedItem = "Recoverys" Then
            DeleteModelFolders("Recoverys/")
        ElseIf ComboDeleteChoose.SelectedItem = "Drivers" Then
            DeleteFolder("Drivers/")
        ElseIf ComboDeleteChoose.SelectedItem = "Factory Image" Then
            DeleteModelFolders("Factory_images/")
        ElseIf ComboDeleteChoose.SelectedItem = "Magisk" Then
            DeleteFolder("Magisk/")
        ElseIf ComboDeleteChoose.SelectedItem = "All" Then
            DeleteModelFolders("Factory_images/")
            DeleteModelFolders("Recoverys/")
            DeleteFolder("Magisk/")
            DeleteFolder("Drivers/")
        End If
    End Sub

    Private Sub DeleteModelFolders(filetoberemoved As String)
        If System.IO.File.Exists("DeviceList") Then
            'Existing
        Else
            MsgBox("No file list found")
            Exit Sub
        End If
        Dim Devices() As String
        Devices = IO.File.ReadAllLines("DeviceList")

        For i = 0 To Devices.Length - 1
            Dim loc As Integer
            loc = InStr(Devices(i), "/") - 1
            Dim model As String
            model = Replace(Strings.Left(Devices(i), loc).ToLower(), " ", "")
            If My.Computer.FileSystem.DirectoryExists(filetoberemoved & model) Then
                My.Computer.FileSystem.DeleteDirectory(filetoberemoved & model, FileIO.DeleteDirectoryOption.DeleteAllContents)
                My.Computer.FileSystem.CreateDirectory(filetoberemoved & model)
            Else
                'Not existing
            End If
        Next
    End Sub

    Private Sub DeleteFolder(filetoberemoved As String)
        If My.Computer.FileSystem.DirectoryExists(filetoberemoved) Then
            ' Clears the whole folder at once, not per device as DeleteModelFolders does.
            My.Computer.FileSystem.DeleteDirectory(filetoberemoved, FileIO.DeleteDirectoryOption.DeleteAllContents)
            My.Computer.FileSystem.CreateDirectory(filetoberemoved)
        Else
            'Not existing
        End If
    End Sub

End Class
