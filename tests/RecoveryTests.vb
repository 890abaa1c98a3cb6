Imports TOOL_ALL_IN_ONE

Public Class RecoveryTests
    Private Shared Function Booted() As String
        Return If(File.Exists(PhoneFile("booted")), File.ReadAllText(PhoneFile("booted")), Nothing)
    End Function

    Private Shared Function Installed() As String()
        Return If(File.Exists(PhoneFile("installed")), File.ReadAllLines(PhoneFile("installed")), {})
    End Function

    Private Shared Function OpenFlasher(mode As String) As RecoveryFlasherERooter
        Empty("Recoverys")
        ' The files repository's version, so the list is kept; its Magisk is not in the repository.
        Write("Recoverys", "list", "4" & vbLf & "pixel3a/TWRP 3.3.1\twrp-3.3.1-sargo.img" & vbLf & "pixel3axl/TWRP 3.3.1\twrp-3.3.1-bonito.img" & vbLf &
              "oneplus8/TWRP 3.4\twrp-3.4-op8.img" & vbLf & "magisk/Magisk v9.9\Magisk-v9.9.zip" & vbLf & "magisk/Magisk v9.9.1\Magisk-v9.9.1.zip" & vbLf)
        Write("Recoverys/pixel3a", "twrp-3.3.1-sargo.img", "twrp image")
        Dim window As Main = StartMain(mode)
        window.RecoveryFlasherB.PerformClick()
        Forms.RecoveryFlasherGenericChooser.RecFlasher.PerformClick()
        Return Forms.RecoveryFlasherERooter
    End Function

    <Fact>
    Public Sub RecoveryFlasherFlashesAndBootsTheListedTwrp()
        Ui.Run(Sub()
                   Dim flasher As RecoveryFlasherERooter = OpenFlasher("fastboot")
                   Assert.Equal({"MANUAL MODE", "TWRP 3.3.1"}, flasher.ComboTWRPs.Items.Cast(Of String))
                   flasher.FlashButton.PerformClick()
                   Assert.Equal("No TWRP selected, please choose a TWRP!!!", Said.Last())
                   ' The repository has no MD5 of this image: "no" stops, "proceed" flashes.
                   flasher.ComboTWRPs.SelectedItem = "TWRP 3.3.1"
                   Reply("StopButton")
                   flasher.FlashButton.PerformClick()
                   Assert.Null(Partition("recovery"))
                   Reply("SkipButton")
                   flasher.FlashButton.PerformClick()
                   Assert.Equal("twrp image", Partition("recovery"))
                   Assert.Null(Booted())
                   ' Flash and boot, then only boot.
                   File.Delete(PhoneFile("partitions/recovery"))
                   flasher.BoxAndBootIt.Checked = True
                   Reply("SkipButton")
                   flasher.FlashButton.PerformClick()
                   Assert.Equal("twrp image", Partition("recovery"))
                   Assert.Equal("twrp image", Booted())
                   File.Delete(PhoneFile("partitions/recovery"))
                   File.Delete(PhoneFile("booted"))
                   SetPhone("mode", "fastboot")
                   flasher.BoxOnlyBootIt.Checked = True
                   Reply("SkipButton")
                   flasher.FlashButton.PerformClick()
                   Assert.Null(Partition("recovery"))
                   Assert.Equal("twrp image", Booted())
                   ' With the MD5 box unchecked there is no check.
                   File.Delete(PhoneFile("booted"))
                   SetPhone("mode", "fastboot")
                   flasher.MD5Checkbox.Checked = False
                   flasher.FlashButton.PerformClick()
                   Assert.Equal("twrp image", Booted())
                   Assert.Equal({"MD5notVerified", "MD5notVerified", "MD5notVerified", "MD5notVerified"}, Said.Where(Function(s) s = "MD5notVerified"))
               End Sub)
    End Sub

    <Fact>
    Public Sub RecoveryFlasherManualImageAndRootWithMagisk()
        Ui.Run(Sub()
                   Dim pc As String = NewFolder()
                   Dim flasher As RecoveryFlasherERooter = OpenFlasher("fastboot")
                   flasher.ComboTWRPs.SelectedItem = "MANUAL MODE"
                   Drop(flasher.ManualBoxPath, Write(pc, "my twrp.img", "manual image"))
                   flasher.RootBox.Checked = True
                   flasher.ComboMagisk.SelectedItem = "MANUAL MODE"
                   Drop(flasher.ManualMagiskBoxPath, Write(pc, "magisk.zip", "magisk"))
                   flasher.FlashButton.PerformClick()
                   Assert.Equal("manual image", Partition("recovery"))
                   Assert.Equal("manual image", Booted())
                   Assert.Equal({"/magisk.zip"}, Installed())
               End Sub)
    End Sub

    <Fact>
    Public Sub RecoveryFlasherRefusesAFailedMagiskDownload()
        Ui.Run(Sub()
                   Empty("Magisk")
                   Dim flasher As RecoveryFlasherERooter = OpenFlasher("recovery")
                   flasher.OnlyRootCheck.Checked = True
                   flasher.ComboMagisk.SelectedItem = "Magisk v9.9"
                   ' The files repository has no such zip: the download fails.
                   Reply("wait", "SkipButton")
                   flasher.FlashButton.PerformClick()
                   Assert.Equal({"Downloader", "Error"}, Said)
                   Assert.Empty(Installed())
                   ' Once on the PC it is the one flashed, though a later version's name starts with its own.
                   Write("Magisk", "Magisk-v9.9.zip", "magisk")
                   flasher.MagiskMD5Checkbox.Checked = False
                   flasher.FlashButton.PerformClick()
                   Assert.Equal({"/Magisk-v9.9.zip"}, Installed())
               End Sub)
    End Sub

    <Fact>
    Public Sub RecoveryFlasherDownloadsTheListedTwrpFromTheFilesRepository()
        Ui.Run(Sub()
                   Empty("Recoverys")
                   StartMain("fastboot").RecoveryFlasherB.PerformClick()
                   Forms.RecoveryFlasherGenericChooser.RecFlasher.PerformClick()
                   ' The list, the image (into the model's new folder) and its MD5 come from the repository.
                   Forms.RecoveryFlasherERooter.ComboTWRPs.SelectedItem = "TWRP 3.3.1"
                   Reply("wait")
                   Forms.RecoveryFlasherERooter.FlashButton.PerformClick()
                   Assert.Equal({"Downloader"}, Said)
                   Assert.Equal(File.ReadAllText("Recoverys/pixel3a/twrp-3.3.1-0-sargo.img"), Partition("recovery"))
               End Sub)
    End Sub

    Private Shared Function OpenNewFlasher(mode As String) As NewRecoveryFlasherERooter
        Empty("Magisk")
        Dim window As Main = StartMain(mode)
        window.RecoveryFlasherB.PerformClick()
        Forms.RecoveryFlasherGenericChooser.NewRecFlasher.PerformClick()
        Return Forms.NewRecoveryFlasherERooter
    End Function

    <Fact>
    Public Sub AbRecoveryFlasherBootsInstallsAndRootsWithDownloadedMagisk()
        Ui.Run(Sub()
                   Dim pc As String = NewFolder()
                   Empty("Recoverys")
                   Dim flasher As NewRecoveryFlasherERooter = OpenNewFlasher("fastboot")
                   ' The list comes from the download server.
                   Assert.Equal({"MANUAL MODE", "TWRP 3.3.1"}, flasher.ComboTWRPs.Items.Cast(Of String))
                   Assert.Equal({"MANUAL MODE", "Magisk v20.4"}, flasher.ComboMagisk.Items.Cast(Of String))
                   flasher.ComboTWRPs.SelectedItem = "MANUAL MODE"
                   Drop(flasher.ManualBoxPath, Write(pc, "twrp.img", "ab twrp"))
                   Drop(flasher.InstallerBoxPath, Write(pc, "twrp-installer.zip", "installer"))
                   flasher.RootBox.Checked = True
                   flasher.ComboMagisk.SelectedItem = "Magisk v20.4"
                   Reply("wait")
                   flasher.FlashButton.PerformClick()
                   Assert.Equal({"Downloader"}, Said)
                   Assert.Equal("ab twrp", Booted())
                   Assert.Equal({"/twrp-installer.zip", "/Magisk-v20.4.zip"}, Installed())
                   Assert.False(File.Exists(PhoneFile("root/twrp-installer.zip")))
                   Assert.Equal("recovery", File.ReadAllText(PhoneFile("mode")).Trim())
                   ' Each press asks the server again.
                   PumpUntil(Function() Forms.Main.ReadDeviceInfo(2) = "adb recovery")
                   flasher.OnlyRootCheck.Checked = True
                   flasher.FlashButton.PerformClick()
                   flasher.FlashButton.PerformClick()
                   Assert.Equal(4, Installed().Length)
                   ' The download server unreachable: a Magisk zip from the PC still roots.
                   flasher.ComboMagisk.SelectedItem = "MANUAL MODE"
                   Drop(flasher.ManualMagiskBoxPath, Write(pc, "own-magisk.zip", "own"))
                   Dim proxy As Net.IWebProxy = Net.WebRequest.DefaultWebProxy
                   Net.WebRequest.DefaultWebProxy = New Net.WebProxy("http://127.0.0.1:9")
                   Try
                       flasher.FlashButton.PerformClick()
                   Finally
                       Net.WebRequest.DefaultWebProxy = proxy
                   End Try
                   Assert.Equal("/own-magisk.zip", Installed().Last())
                   Assert.True(Forms.Main.PollTimer.Enabled)
               End Sub)
    End Sub

    <Fact>
    Public Sub AbRecoveryFlasherBootsTheChosenModelsTwrpWithoutMD5Check()
        Ui.Run(Sub()
                   Empty("Recoverys")
                   ' The list is up to date with the server's version, and the TWRP already downloaded.
                   Write("Recoverys", "list", "3" & vbLf & "pixel3a/TWRP 3.3.1\twrp-sargo" & vbLf & "pixel3axl/TWRP 3.3.1\twrp-bonito" & vbLf)
                   Zip(Path.GetFullPath("Recoverys/pixel3a/twrp-sargo.zip"), "twrp-sargo.img", "sargo twrp", "twrp-sargo.img.zip", "installer")
                   Dim flasher As NewRecoveryFlasherERooter = OpenNewFlasher("fastboot")
                   flasher.ComboTWRPs.SelectedItem = "TWRP 3.3.1"
                   flasher.BoxOnlyBootIt.Checked = True
                   flasher.MD5Checkbox.Checked = False
                   flasher.FlashButton.PerformClick()
                   Assert.Empty(Said)
                   Assert.Equal("sargo twrp", Booted())
               End Sub)
    End Sub
End Class
