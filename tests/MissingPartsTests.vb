Imports TOOL_ALL_IN_ONE

Public Class MissingPartsTests
    <Fact>
    Public Sub WideAdbPutsTheToolFolderOnThePath()
        Ui.Run(Sub()
                   Dim window As Main = StartMain("device")
                   window.AdvancedOptionsB.PerformClick()
                   Forms.AdvancedOptions.WideAdb.PerformClick()
                   Forms.WideAdbManager.SetButton.PerformClick()
                   Dim saved As String = File.ReadAllText(PhoneFile("environment"))
                   Assert.StartsWith("PATH=", saved)
                   Assert.EndsWith(";" & Application.StartupPath & vbLf, saved)
               End Sub)
    End Sub

    <Fact>
    Public Sub CheckUnlockCodeAsksTheBrandedPhoneForItsCode()
        Ui.Run(Sub()
                   Dim window As Main = StartMain("fastboot")
                   window.OnePlus6TB.PerformClick()
                   Forms.OnePlus6TBootLoaderChoice.BrandedUnlockB.PerformClick()
                   Dim unlocker = Forms.BrandedOnePlus6TBootLoaderUnlocker
                   unlocker.CheckUnlockCodeB.PerformClick()
                   Assert.Contains("fastboot -s " & Serial & " oem get_unlock_code", PhoneLog())
                   ' With no phone chosen the handler refuses, as the unlock does.
                   window.DeviceList.SelectedItems.Clear()
                   File.Delete(PhoneFile("log"))
                   unlocker.CheckUnlockCodeB.PerformClick()
                   Pump(200)
                   Assert.Equal({"No device selected, please choose a device!!!"}, Said)
                   Assert.DoesNotContain("get_unlock_code", PhoneLog())
               End Sub)
    End Sub
End Class
