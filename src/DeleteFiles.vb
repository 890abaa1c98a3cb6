Public Class DeleteFiles
    Private Sub DeleteB_Click(sender As Object, e As EventArgs) Handles DeleteB.Click
        If ComboDeleteChoose.SelectedItem = "" Then
            MsgBox("Please Choose an Option")
        ElseIf ComboDeleteChoose.SelectedItem = "Recoverys" Then
            d("Recoverys/")
        ElseIf ComboDeleteChoose.SelectedItem = "Drivers" Then
            DeleteFolder("Drivers/")
        ElseIf ComboDeleteChoose.SelectedItem = "Factory Image" Then
            d("Factory_images/")
        ElseIf ComboDeleteChoose.SelectedItem = "Magisk" Then
            DeleteFolder("Magisk/")
        ElseIf ComboDeleteChoose.SelectedItem = "All" Then
            ' With no DeviceList, each of these two calls shows its own message, and the folder
            ' steps still run.
            d("Factory_images/")
            d("Recoverys/")
            DeleteFolder("Magisk/")
            DeleteFolder("Drivers/")
        End If
    End Sub

    Private Sub d(filetoberemoved As String)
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
            ' Each DeviceList line must contain "/"; without one loc is -1 and Left throws.
            loc = InStr(Devices(i), "/") - 1
            Dim fullproduct As String
            ' Example: "Pixel 6 Pro/x" gives "pixel6pro", so "Recoverys/pixel6pro" is cleared.
            fullproduct = Replace(Strings.Left(Devices(i), loc).ToLower(), " ", "")
            If My.Computer.FileSystem.DirectoryExists(filetoberemoved & fullproduct) Then
                ' Recreated empty, so the folder still exists afterwards.
                My.Computer.FileSystem.DeleteDirectory(filetoberemoved & fullproduct, FileIO.DeleteDirectoryOption.DeleteAllContents)
                My.Computer.FileSystem.CreateDirectory(filetoberemoved & fullproduct)
            Else
                'Not existing
            End If
        Next
    End Sub

    Private Sub DeleteFolder(filetoberemoved As String)
        If My.Computer.FileSystem.DirectoryExists(filetoberemoved) Then
            ' Clears the whole folder at once, not per device as d does.
            My.Computer.FileSystem.DeleteDirectory(filetoberemoved, FileIO.DeleteDirectoryOption.DeleteAllContents)
            My.Computer.FileSystem.CreateDirectory(filetoberemoved)
        Else
            'Not existing
        End If
    End Sub

End Class
