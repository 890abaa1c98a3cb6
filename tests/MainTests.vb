Imports TOOL_ALL_IN_ONE

Public Class MainTests
    <Fact>
    Public Sub ListsThePhoneAndReadsTheChosenOne()
        Ui.Run(Sub()
                   Dim window As Main = StartMain("device", choose:=False)
                   Assert.Equal(Serial, window.DeviceList.Items(0).Text)
                   Assert.Equal("nodevice", window.ReadDeviceInfo(1))
                   window.DeviceList.Items(0).Selected = True
                   Assert.Equal(Serial, window.ReadDeviceInfo(1))
                   Assert.Equal("adb device", window.ReadDeviceInfo(2))
                   Assert.Equal("Pixel 3a", window.ReadDeviceInfo(3))
                   ' A mode change shows at the next poll, and the phone stays chosen.
                   SetPhone("mode", "fastboot")
                   PumpUntil(Function() window.ReadDeviceInfo(2) = "fastboot")
                   Assert.Equal("Pixel 3a", window.ReadDeviceInfo(3))
                   ' Outside the bootloader fastboot -s would wait for ever: the hand-chosen model is given.
                   SetPhone("mode", "sideload")
                   PumpUntil(Function() window.ReadDeviceInfo(2) = "sideload")
                   window.model2 = "OnePlus 6T"
                   File.Delete(PhoneFile("log"))
                   Assert.Equal("OnePlus 6T", window.ReadDeviceInfo(3))
                   Assert.DoesNotContain("fastboot -s", PhoneLog())
                   SetPhone("mode", "none")
                   PumpUntil(Function() window.ReadDeviceInfo(1) = "nodevicef")
               End Sub)
    End Sub

    <Fact>
    Public Sub EveryToolButtonOpensItsWindow()
        Ui.Run(Sub()
                   Dim window As Main = StartMain("device")
                   Dim tools As New Dictionary(Of Button, String) From {
                       {window.DeviceChooserB, "DeviceChooser"}, {window.ApkInstallerB, "ApkInstaller"},
                       {window.DebloatB, "Debloat"}, {window.ScreenShootsTakerB, "ScreenShootsTaker"},
                       {window.ScreenRecorderB, "ScreenRecorder"}, {window.RecoveryFlasherB, "RecoveryFlasherGenericChooser"},
                       {window.ZipFlasherB, "ZipFlasher"}, {window.FastbootRomFlasherB, "FastbootRomFlasherChooser"},
                       {window.DataEraserB, "DataEraser"}, {window.OnePlus6TB, "OnePlus6TBootLoaderChoice"},
                       {window.Zenfone6UnlockB, "Zenfone6Unlock"}, {window.DeleteFilesB, "DeleteFiles"},
                       {window.AdvancedOptionsB, "AdvancedOptions"}}
                   For Each tool In tools
                       tool.Key.PerformClick()
                       Assert.Contains(tool.Value, Application.OpenForms.Cast(Of Form).Select(Function(f) f.Name))
                   Next
                   ' The login window is shown at start while no donator is logged in.
                   Assert.Contains("DonationLogin", Application.OpenForms.Cast(Of Form).Select(Function(f) f.Name))
               End Sub)
    End Sub

    <Fact>
    Public Sub LoginWindowShowsAgainAfterTheSettingsAreSavedAtTheirDefaults()
        Ui.Run(Sub()
                   ' A first start has no saved settings; Mono saves the untouched defaults blank.
                   File.Delete(Configuration.ConfigurationManager.OpenExeConfiguration(Configuration.ConfigurationUserLevel.PerUserRoamingAndLocal).FilePath)
                   Dim settings = Global.TOOL_ALL_IN_ONE.My.MySettings.Default
                   settings.Reload()
                   settings.Save()
                   settings.Reload()
                   SetPhone("mode", "device")
                   Forms.Main.Show()
                   Assert.True(Forms.DonationLogin.Visible)
               End Sub)
    End Sub
End Class
