Imports TOOL_ALL_IN_ONE

Public Class FlashingTests
    Private Shared Function Opened() As String
        Return If(File.Exists(PhoneFile("opened")), File.ReadAllText(PhoneFile("opened")), "")
    End Function

    <Fact>
    Public Sub RebootsTheChosenPhoneToTheBootloader()
        Ui.Run(Sub()
                   Dim window As Main = StartMain("device")
                   window.RebootBootloader.PerformClick()
                   Assert.Equal("fastboot", File.ReadAllText(PhoneFile("mode")).Trim())
                   window.DeviceList.SelectedItems.Clear()
                   window.RebootBootloader.PerformClick()
                   Assert.Equal({"No device selected, please choose a device!!!"}, Said)
               End Sub)
    End Sub

    <Fact>
    Public Sub DataEraserWipesAfterTheOfferedReboot()
        Ui.Run(Sub()
                   Write(PhoneFile("root/data"), "app.db")
                   Dim window As Main = StartMain("device")
                   window.DataEraserB.PerformClick()
                   Reply("NoButton")
                   Forms.DataEraser.WipeButton.PerformClick()
                   Assert.Equal({"FastbootRebooter", "Seems your device is adb device , in this mode you can't unlock the bootloader"}, Said)
                   Assert.True(File.Exists(PhoneFile("root/data/app.db")))
                   window.DataEraserB.PerformClick()
                   Reply("YesButton")
                   Forms.DataEraser.WipeButton.PerformClick()
                   PumpUntil(Function() Not File.Exists(PhoneFile("root/data/app.db")), 5)
                   Assert.Contains("adb -s " & Serial & " reboot bootloader" & vbLf & "fastboot -s " & Serial & " -w", PhoneLog())
               End Sub)
    End Sub

    <Fact>
    Public Sub AdvancedOptionsFlashesAPartitionAndSideloads()
        Ui.Run(Sub()
                   Dim pc As String = NewFolder()
                   Dim window As Main = StartMain("fastboot")
                   window.AdvancedOptionsB.PerformClick()
                   Dim options As AdvancedOptions = Forms.AdvancedOptions
                   Assert.Equal("Version: " & Reflection.Assembly.GetEntryAssembly().GetName().Version.ToString(), options.LabelVersion.Text)
                   options.PartNameBox.Text = "boot loader"
                   Drop(options.FilePathBox, Write(pc, "boot.img", "kernel"))
                   options.FlashPartitionB.PerformClick()
                   options.PartNameBox.Text = "boot"
                   options.FilePathBox.Text = ""
                   options.FlashPartitionB.PerformClick()
                   Assert.Equal({"Invalid partition name", "No file selected"}, Said)
                   options.FilePathBox.Text = Path.Combine(pc, "boot.img")
                   options.FlashPartitionB.PerformClick()
                   PumpUntil(Function() Partition("boot") = "kernel")
                   ' Sideload needs a phone in sideload mode.
                   Drop(options.ZipPathBox, Write(pc, "update.zip", "ota"))
                   options.FlashSideloadB.PerformClick()
                   Assert.Equal("Seems your device is fastboot , in this mode you can't use sideload option", Said.Last())
                   SetPhone("mode", "sideload")
                   PumpUntil(Function() window.ReadDeviceInfo(2) = "sideload")
                   options.FlashSideloadB.PerformClick()
                   PumpUntil(Function() File.Exists(PhoneFile("sideloaded/update.zip")))
               End Sub)
    End Sub

    <Fact>
    Public Sub AdvancedOptionsOpensTheToolFolderAndItsWindows()
        Ui.Run(Sub()
                   Dim window As Main = StartMain("device")
                   window.AdvancedOptionsB.PerformClick()
                   Forms.AdvancedOptions.OpenToolFolderB.PerformClick()
                   Assert.Equal(".", Opened().Trim())
                   Forms.AdvancedOptions.ContactB.PerformClick()
                   Forms.AdvancedOptions.DeleteFilesB.PerformClick()
                   Assert.Contains("ContactForm", Application.OpenForms.Cast(Of Form).Select(Function(f) f.Name))
                   Assert.Contains("DeleteFiles", Application.OpenForms.Cast(Of Form).Select(Function(f) f.Name))
               End Sub)
    End Sub

    <Fact>
    Public Sub XiaomiFlasherRunsTheRomScriptWithTheTools()
        Ui.Run(Sub()
                   SetPhone("product", "perseus")
                   Dim rom As String = NewFolder()
                   Write(rom, "images/boot.img", "miui boot")
                   Write(rom, "images/system.img", "miui system")
                   Dim window As Main = StartMain("fastboot")
                   window.FastbootRomFlasherB.PerformClick()
                   Forms.FastbootRomFlasherChooser.XiaomiB.PerformClick()
                   Dim flasher As XiaomiFastbootRomFlasher = Forms.XiaomiFastbootRomFlasher
                   flasher.RomPath.Text = rom
                   flasher.FlashB.PerformClick()
                   Assert.Equal({"Unable to find flash_all.bat script, needed to flash the rom, please be sure you selected the right path"}, Said)
                   Write(rom, "flash_all.bat", "fastboot %* flash boot %~dp0images\boot.img" & vbCrLf & "fastboot %* flash system %~dp0images\system.img" & vbCrLf)
                   Write(rom, "flash_all_except_data.bat", "fastboot %* flash system %~dp0images\system.img" & vbCrLf)
                   flasher.AllDataR.Checked = True
                   flasher.FlashB.PerformClick()
                   PumpUntil(Function() Partition("system") = "miui system")
                   Assert.Null(Partition("boot"))
                   Assert.True(File.Exists(Path.Combine(rom, "AdbWinApi.dll")) And File.Exists(Path.Combine(rom, "sqlite3.exe")))
                   flasher.AllR.Checked = True
                   flasher.FlashB.PerformClick()
                   PumpUntil(Function() Partition("boot") = "miui boot")
                   ' From adb mode the offered reboot to the bootloader is taken, then the script runs.
                   File.Delete(PhoneFile("partitions/boot"))
                   SetPhone("mode", "device")
                   PumpUntil(Function() window.ReadDeviceInfo(2) = "adb device")
                   Reply("YesButton")
                   flasher.FlashB.PerformClick()
                   PumpUntil(Function() Partition("boot") = "miui boot")
                   Assert.Equal({"FastbootRebooter"}, Said.Skip(1))
               End Sub)
    End Sub

    <Fact>
    Public Sub GenericFlasherExtractsAndRunsTheRomScript()
        Ui.Run(Sub()
                   Dim images As String = Path.Combine(Application.StartupPath, "Factory_images")
                   If Directory.Exists(images) Then Directory.Delete(images, True)
                   Write(PhoneFile("root/data"), "app.db")
                   Dim romzip As String = Zip(Path.Combine(NewFolder(), "myrom.zip"), "flash-all.bat", "fastboot flash boot boot.img", "boot.img", "generic boot")
                   Dim window As Main = StartMain("fastboot")
                   window.FastbootRomFlasherB.PerformClick()
                   Forms.FastbootRomFlasherChooser.GenericB.PerformClick()
                   Dim flasher As GenericFastbootRomFlasher = Forms.GenericFastbootRomFlasher
                   Drop(flasher.RomPath, romzip)
                   flasher.WipeBox.Checked = True
                   flasher.RebootBox.Checked = True
                   flasher.FlashB.PerformClick()
                   Dim extracted As String = Path.Combine(images, "pixel3a", "myrom")
                   Assert.True(File.Exists(Path.Combine(extracted, "fastboot.exe")))
                   PumpUntil(Function() File.ReadAllText(PhoneFile("mode")).Trim() = "device")
                   Assert.Equal("generic boot", Partition("boot"))
                   Assert.False(File.Exists(PhoneFile("root/data/app.db")))
                   ' The same zip again: stop, use the extracted files, or extract it anew.
                   SetPhone("mode", "fastboot")
                   File.Delete(PhoneFile("partitions/boot"))
                   Write(extracted, "boot.img", "edited boot")
                   flasher.WipeBox.Checked = False
                   flasher.RebootBox.Checked = False
                   Reply("StopB")
                   flasher.FlashB.PerformClick()
                   Pump(500)
                   Assert.Null(Partition("boot"))
                   Reply("UseB")
                   flasher.FlashB.PerformClick()
                   PumpUntil(Function() Partition("boot") = "edited boot")
                   Reply("DeleteB")
                   flasher.FlashB.PerformClick()
                   PumpUntil(Function() Partition("boot") = "generic boot")
                   Assert.Equal({"RomAlreadyExist", "RomAlreadyExist", "RomAlreadyExist"}, Said.Where(Function(s) s <> "ZipExtractor"))
               End Sub)
    End Sub

    <Fact>
    Public Sub GoogleFlasherExtractsTheFactoryImageAndRunsFlashAll()
        Ui.Run(Sub()
                   Dim images As String = Path.Combine(Application.StartupPath, "Factory_images")
                   If Directory.Exists(images) Then Directory.Delete(images, True)
                   Dim pc As String = NewFolder()
                   Dim window As Main = StartMain("fastboot")
                   window.FastbootRomFlasherB.PerformClick()
                   Forms.FastbootRomFlasherChooser.GoogleB.PerformClick()
                   Dim flasher As GoogleFastbootRomFlasher = Forms.GoogleFastbootRomFlasher
                   flasher.RomPath.Text = Zip(Path.Combine(pc, "sargofactory.zip"), "x", "y")
                   flasher.FlashB.PerformClick()
                   Assert.Equal({"Unable to read the rom name, please be sure you selected the right fastboot rom"}, Said)
                   flasher.RomPath.Text = Zip(Path.Combine(pc, "sargo-abc123-factory.zip"), "sargo-abc123/flash-all.bat", "fastboot flash bootloader bootloader-sargo.img", "sargo-abc123/bootloader-sargo.img", "pixel bootloader")
                   flasher.FlashB.PerformClick()
                   PumpUntil(Function() Partition("bootloader") = "pixel bootloader")
                   Assert.True(File.Exists(Path.Combine(images, "pixel3a", "sargo-abc123", "adb.exe")))
                   ' The same zip again, extracted anew after Delete; then a second ROM of the model beside it.
                   File.Delete(PhoneFile("partitions/bootloader"))
                   Reply("DeleteB")
                   flasher.FlashB.PerformClick()
                   PumpUntil(Function() Partition("bootloader") = "pixel bootloader")
                   flasher.RomPath.Text = Zip(Path.Combine(pc, "sargo-def456-factory.zip"), "sargo-def456/flash-all.bat", "fastboot flash bootloader bootloader-sargo.img", "sargo-def456/bootloader-sargo.img", "new bootloader")
                   flasher.FlashB.PerformClick()
                   PumpUntil(Function() Partition("bootloader") = "new bootloader")
                   Assert.Equal({"RomAlreadyExist"}, Said.Skip(1).Where(Function(s) s <> "ZipExtractor"))
               End Sub)
    End Sub

    <Fact>
    Public Sub GoogleFlasherUnlocksCriticalOnAPixel2XL()
        Ui.Run(Sub()
                   SetPhone("product", "taimen")
                   Dim window As Main = StartMain("fastboot")
                   window.FastbootRomFlasherB.PerformClick()
                   Forms.FastbootRomFlasherChooser.GoogleB.PerformClick()
                   Dim flasher As GoogleFastbootRomFlasher = Forms.GoogleFastbootRomFlasher
                   flasher.RomPath.Text = Zip(Path.Combine(NewFolder(), "taimen-abc123-factory.zip"), "taimen-abc123/flash-all.bat", "fastboot flash radio radio.img", "taimen-abc123/radio.img", "radio")
                   flasher.FlashB.PerformClick()
                   PumpUntil(Function() Partition("radio") = "radio")
                   Assert.Contains("fastboot flashing unlock_critical" & vbLf & "fastboot flash radio", PhoneLog())
               End Sub)
    End Sub

    <Fact>
    Public Sub ZipFlasherInstallsTheZipsInRecovery()
        Ui.Run(Sub()
                   Write(PhoneFile("root/data"), "app.db")
                   Dim pc As String = NewFolder()
                   Dim window As Main = StartMain("device")
                   window.ZipFlasherB.PerformClick()
                   Dim flasher As ZipFlasher = Forms.ZipFlasher
                   flasher.Zip1T.Text = Write(pc, "rom.zip")
                   flasher.Zip2T.Text = Write(pc, "gapps.zip")
                   flasher.Zip3T.Text = Write(pc, "unused.zip")
                   flasher.Name2Box.Checked = True
                   flasher.FlashB.PerformClick()
                   Assert.Equal({"Seems your device is adb device , in this mode you can't flash a zip"}, Said)
                   SetPhone("mode", "recovery")
                   PumpUntil(Function() window.ReadDeviceInfo(2) = "adb recovery")
                   flasher.WipeDataBox.Checked = True
                   flasher.RebootBox.Checked = True
                   flasher.FlashB.PerformClick()
                   Assert.Equal({"/sdcard/rom.zip", "/sdcard/gapps.zip"}, File.ReadAllLines(PhoneFile("installed")))
                   Assert.Empty(Directory.GetFileSystemEntries(PhoneFile("root/sdcard")))
                   Assert.False(File.Exists(PhoneFile("root/data/app.db")))
                   Assert.Equal("device", File.ReadAllText(PhoneFile("mode")).Trim())
               End Sub)
    End Sub

    <Fact>
    Public Sub OnePlus6TUnlocksNormalAndBranded()
        Ui.Run(Sub()
                   Dim pc As String = NewFolder()
                   Dim window As Main = StartMain("fastboot")
                   window.OnePlus6TB.PerformClick()
                   Forms.OnePlus6TBootLoaderChoice.NormalUnlockB.PerformClick()
                   Assert.True(File.Exists(PhoneFile("unlocked")))
                   File.Delete(PhoneFile("unlocked"))
                   window.OnePlus6TB.PerformClick()
                   Forms.OnePlus6TBootLoaderChoice.BrandedUnlockB.PerformClick()
                   Dim unlocker As BrandedOnePlus6TBootLoaderUnlocker = Forms.BrandedOnePlus6TBootLoaderUnlocker
                   Drop(unlocker.TextBoxTokenPath, Write(pc, "unlock_token.BIN"), Write(pc, "token.txt"))
                   Assert.Equal({"Only .bin file allowed", "Only .bin file allowed"}, Said)
                   Drop(unlocker.TextBoxTokenPath, Write(pc, "unlock_token.bin", "token"))
                   unlocker.UnlockButton.PerformClick()
                   Assert.Equal("token", Partition("cust-unlock"))
                   Assert.True(File.Exists(PhoneFile("unlocked")))
               End Sub)
    End Sub
End Class
