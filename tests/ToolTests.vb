Imports TOOL_ALL_IN_ONE

Public Class ToolTests
    <Fact>
    Public Sub DeleteFilesEmptiesTheChosenFolders()
        Ui.Run(Sub()
                   For Each folder As String In {"Factory_images", "Drivers"}
                       If Directory.Exists(folder) Then Directory.Delete(folder, True)
                   Next
                   Empty("Recoverys")
                   Empty("Magisk")
                   Write("Recoverys", "list", "pixel3a/twrp.img\x")
                   Write("Recoverys/pixel3a", "twrp.img")
                   Write("Recoverys/unlisted", "twrp.img")
                   Write("Factory_images/oneplus8", "rom/flash-all.bat")
                   Write("Magisk", "magisk.zip")
                   Write("Drivers", "driver.exe")
                   Dim window As Main = StartMain("device")
                   window.DeleteFilesB.PerformClick()
                   Dim deleter As DeleteFiles = Forms.DeleteFiles
                   deleter.DeleteB.PerformClick()
                   Assert.Equal({"Please Choose an Option"}, Said)
                   deleter.ComboDeleteChoose.SelectedItem = "Recoverys"
                   deleter.DeleteB.PerformClick()
                   Assert.Empty(Directory.GetFileSystemEntries("Recoverys/pixel3a"))
                   Assert.True(File.Exists("Recoverys/unlisted/twrp.img") And File.Exists("Recoverys/list"))
                   Assert.True(File.Exists("Magisk/magisk.zip"))
                   deleter.ComboDeleteChoose.SelectedItem = "All"
                   deleter.DeleteB.PerformClick()
                   Assert.Empty(Directory.GetFileSystemEntries("Factory_images/oneplus8"))
                   Assert.Empty(Directory.GetFileSystemEntries("Magisk"))
                   Assert.Empty(Directory.GetFileSystemEntries("Drivers"))
               End Sub)
    End Sub

    <Fact>
    Public Sub DeviceChooserSetsTheModelOfAnUnlistedPhone()
        Ui.Run(Sub()
                   SetPhone("product", "homebrew")
                   Dim window As Main = StartMain("device")
                   Assert.Equal("", window.ReadDeviceInfo(3))
                   window.DeviceChooserB.PerformClick()
                   Dim chooser As DeviceChooser = Forms.DeviceChooser
                   Assert.Equal("Generic Device", chooser.ComboBox1.Items(0))
                   Assert.Contains("OnePlus 8 Pro", chooser.ComboBox1.Items.Cast(Of String))
                   chooser.SetButton.PerformClick()
                   Assert.Equal({"No device selected"}, Said)
                   chooser.ComboBox1.SelectedItem = "OnePlus 8 Pro"
                   chooser.SetButton.PerformClick()
                   Assert.Equal("OnePlus 8 Pro", window.ReadDeviceInfo(3))
               End Sub)
    End Sub

    <Fact>
    Public Sub MissingDeviceListIsFetchedAtStart()
        Ui.Run(Sub()
                   File.Move("DeviceList", "DeviceList.kept")
                   Try
                       Dim window As Main = StartMain("device")
                       Assert.Empty(Said)
                       Assert.Equal(File.ReadAllText("DeviceList.kept"), File.ReadAllText("DeviceList"))
                       Assert.Equal("Pixel 3a", window.ReadDeviceInfo(3))
                   Finally
                       File.Delete("DeviceList")
                       File.Move("DeviceList.kept", "DeviceList")
                   End Try
               End Sub)
    End Sub

    <Fact>
    Public Sub DonatorLoginAndRegistrationAreRefusedWithoutTheService()
        Ui.Run(Sub()
                   Dim window As Main = StartMain("device")
                   Dim login As DonationLogin = Forms.DonationLogin
                   Assert.True(login.Visible)
                   login.LoginB.PerformClick()
                   login.UsernameT.Text = "donator"
                   login.LoginB.PerformClick()
                   login.PasswordT.Text = "secret123"
                   login.LoginB.PerformClick()
                   Assert.Equal({"No username entered, please enter a username", "No password entered, please enter a password",
                                 "It was impossible to login, it looks like you're having some internet connection problems, check your internet connection and try again"}, Said)
                   Assert.Equal("vuoto", Global.TOOL_ALL_IN_ONE.My.MySettings.Default.Username)
                   Said.Clear()
                   login.RegisterB.PerformClick()
                   Dim registration As DonationRegistration = Forms.DonationRegistration
                   For Each entry In {({"", "password1", "me@mail.example"}), ({"donator", "", "me@mail.example"}), ({"donator", "password1", ""}),
                                      ({"donator", "short1", "me@mail.example"}), ({"dono", "password1", "me@mail.example"}),
                                      ({"donator", "password", "me@mail.example"}), ({"donator", "password1", "me@mail.example"})}
                       registration.UsernameT.Text = entry(0)
                       registration.PasswordT.Text = entry(1)
                       registration.EmailT.Text = entry(2)
                       registration.CreateAccountB.PerformClick()
                   Next
                   Assert.Equal({"No username entered, please enter a username", "No password entered, please enter a password",
                                 "No email entered, please enter a email", "The password entered is too short", "The username entered is too short",
                                 "The password must contain numbers", "Seems you are having some problems with internet connection, check it and try again"}, Said)
                   Assert.Equal("vuoto", Global.TOOL_ALL_IN_ONE.My.MySettings.Default.Username)
               End Sub)
    End Sub
End Class
