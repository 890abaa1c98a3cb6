''' <summary>
''' Opens the bootloader-unlock instructions web page in the default browser when the page button is
''' clicked.
''' </summary>
Public Class Zenfone6Unlock

    Private Sub ButtonPage_Click(sender As Object, e As EventArgs) Handles ButtonPage.Click
        System.Diagnostics.Process.Start("https://wiki.lineageos.org/devices/I01WD/install#unlocking-the-bootloader")
    End Sub
End Class
