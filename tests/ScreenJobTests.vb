Imports TOOL_ALL_IN_ONE

Public Class ScreenJobTests
    Private Function PhoneScreens() As String()
        Dim folder As String = PhoneFile("root/sdcard/Screenshots_tool")
        Return If(Directory.Exists(folder), Directory.GetFiles(folder, "*.png"), {})
    End Function

    <Fact>
    Public Sub TakesScreenshotsOnThePhoneAndIntoThePcFolder()
        Ui.Run(Sub()
                   Dim window As Main = StartMain("device")
                   Dim pc As String = NewFolder()
                   window.ScreenShootsTakerB.PerformClick()
                   Dim taker As ScreenShootsTaker = Forms.ScreenShootsTaker
                   taker.TakeFastScreenShootB.PerformClick()
                   Dim shot As String = Assert.Single(PhoneScreens())
                   Assert.StartsWith(ChrW(&H89) & "PNG", File.ReadAllText(shot, Text.Encoding.GetEncoding(28591)))
                   Assert.Equal("Screenshot saved in /sdcard/Screenshots_tool with name " & Path.GetFileName(shot), Said(0))
                   ' Take and import, removed from the phone.
                   File.Delete(shot)
                   taker.DestPathBox.Text = pc
                   taker.RemoveBox.Checked = True
                   taker.OpenFolderBox.Checked = False
                   taker.ScreenShootandImportB.PerformClick()
                   Assert.Single(Directory.GetFiles(pc, "*.png"))
                   Assert.Empty(PhoneScreens())
                   ' Into a folder that can't be written: the screenshot stays on the phone.
                   taker.DestPathBox.Text = "/proc"
                   taker.ScreenShootandImportB.PerformClick()
                   Assert.Single(PhoneScreens())
                   Assert.Equal("Error trying to import the screenshot, it is still on your device", Said.Last())
                   taker.DestPathBox.Text = pc
                   ' The folder is kept in the settings for the next start.
                   taker.Close()
                   Global.TOOL_ALL_IN_ONE.My.MySettings.Default.Reload()
                   window.ScreenShootsTakerB.PerformClick()
                   Assert.Equal(pc, Forms.ScreenShootsTaker.DestPathBox.Text)
               End Sub)
    End Sub

    <Fact>
    Public Sub ImportRefusesAnEmptyOrMissingFolder()
        Ui.Run(Sub()
                   Dim window As Main = StartMain("device")
                   window.ScreenShootsTakerB.PerformClick()
                   Dim taker As ScreenShootsTaker = Forms.ScreenShootsTaker
                   taker.DestPathBox.Text = ""
                   taker.ScreenShootandImportB.PerformClick()
                   taker.DestPathBox.Text = Path.Combine(NewFolder(), "gone")
                   taker.ScreenShootandImportB.PerformClick()
                   Assert.Equal({"No folder selected, please choose a folder!!!", "The folder selected doesn't exist, please choose a folder!!!"}, Said)
                   Assert.DoesNotContain("screencap", PhoneLog())
               End Sub)
    End Sub

    <Fact>
    Public Sub AdvancedImporterImportsAndRemovesTheCheckedScreenshots()
        Ui.Run(Sub()
                   Dim window As Main = StartMain("device")
                   Write(PhoneFile("root/sdcard/Screenshots_tool"), "a.png")
                   Write(PhoneFile("root/sdcard/Screenshots_tool"), "b.png")
                   Dim pc As String = NewFolder()
                   window.ScreenShootsTakerB.PerformClick()
                   Forms.ScreenShootsTaker.DestPathBox.Text = pc
                   Forms.ScreenShootsTaker.OnlyScreenshootsImporterB.PerformClick()
                   Dim importer As AdvancedScreenImporter = Forms.AdvancedScreenImporter
                   Assert.Equal({"a.png", "b.png"}, importer.ScreenList.Items.Cast(Of ListViewItem).Select(Function(i) i.SubItems(1).Text).OrderBy(Function(n) n))
                   importer.ImportB.PerformClick()
                   Assert.Equal("No Screenshots selected", Said.Last())
                   Dim first As ListViewItem = importer.ScreenList.Items.Cast(Of ListViewItem).First(Function(i) i.SubItems(1).Text = "a.png")
                   first.Checked = True
                   importer.RemoveBox.Checked = True
                   importer.OpenFolderBox.Checked = False
                   importer.ImportB.PerformClick()
                   Assert.True(File.Exists(Path.Combine(pc, "a.png")))
                   Assert.False(File.Exists(Path.Combine(pc, "b.png")))
                   Assert.Equal({"b.png"}, PhoneScreens().Select(Function(f) Path.GetFileName(f)))
                   Assert.Equal(1, importer.ScreenList.Items.Count)
               End Sub)
    End Sub

    <Fact>
    Public Sub RecordsTheScreenUntilStoppedOrAfter180Seconds()
        Ui.Run(Sub()
                   Dim window As Main = StartMain("device")
                   window.ScreenRecorderB.PerformClick()
                   Dim recorder As ScreenRecorder = Forms.ScreenRecorder
                   recorder.VideoNameBox.Text = "my clip"
                   recorder.StartB.PerformClick()
                   Assert.Equal("The video name may only contain letters, digits, '-', '_' and '.'", Said.Last())
                   recorder.VideoNameBox.Text = "clip"
                   recorder.StartB.PerformClick()
                   Dim video As String = PhoneFile("root/sdcard/VideoRecorded_tool/clip.mp4")
                   PumpUntil(Function() File.Exists(video) AndAlso New FileInfo(video).Length > 0)
                   ' The timer stops the recording when it reaches 180.
                   recorder.TimerLabel.Text = "179"
                   PumpUntil(Function() recorder.StartB.Enabled, 3)
                   Assert.Equal("0", recorder.TimerLabel.Text)
                   Pump(1500)
                   Dim size As Long = New FileInfo(video).Length
                   Pump(1500)
                   Assert.Equal(size, New FileInfo(video).Length)
                   Assert.True(window.PollTimer.Enabled)
                   Assert.Contains("adb -s " & Serial & " shell screenrecord /sdcard/VideoRecorded_tool/clip.mp4", PhoneLog())
                   ' adb ends by itself (the phone unplugged), then Stop.
                   recorder.StartB.PerformClick()
                   Process.Start("pkill", "-f ""shell screenrecord""").WaitForExit()
                   Pump(500)
                   recorder.StopB.PerformClick()
                   Assert.True(recorder.StartB.Enabled And window.PollTimer.Enabled)
               End Sub)
    End Sub
End Class
