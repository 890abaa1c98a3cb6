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
                   SetPhone("mode", "none")
                   PumpUntil(Function() window.ReadDeviceInfo(1) = "nodevicef")
               End Sub)
    End Sub
End Class
