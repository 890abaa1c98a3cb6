Public Class Main

    ' The model chosen by hand in DeviceChooser, used when the phone's product is not in DeviceList.
    Public model2 As String = ""
    ' Set to "delete" when a download is cancelled.
    Public fileyes As String = ""

    Private Sub Main_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' DeviceList is fetched once when it is missing; FastFileDownloader skips a file that exists.
        Dim listdownloader As New FastFileDownloader
        listdownloader.Download("http://downloads.example/", "DeviceList", "")
        RefreshDevices()
        Startloop()
        ' Mono's settings store saves an untouched default as blank, so a blank name is not logged in either.
        If My.Settings.Username = "vuoto" Or My.Settings.Username = "" Then
            DonationLogin.Show()
            DonationLogin.BringToFront()
        End If
    End Sub

    ''' <summary>
    ''' Pauses the device poll while a tool talks to the phone.
    ''' </summary>
    Public Sub Closeloop()
        PollTimer.Stop()
    End Sub

    Public Sub Startloop()
        PollTimer.Start()
    End Sub

    Private Sub PollTimer_Tick(sender As Object, e As EventArgs) Handles PollTimer.Tick
        RefreshDevices()
    End Sub

    ''' <summary>
    ''' Runs adb or fastboot without a console and returns what it printed on both streams, or "" when
    ''' it can't be started or fails.
    ''' </summary>
    Private Function RunTool(ByVal tool As String, ByVal arguments As String) As String
        Try
            Dim info As New ProcessStartInfo(tool, arguments)
            info.UseShellExecute = False
            info.CreateNoWindow = True
            info.RedirectStandardOutput = True
            info.RedirectStandardError = True
            Using runner As Process = Process.Start(info)
                Dim errors = runner.StandardError.ReadToEndAsync()
                Dim output As String = runner.StandardOutput.ReadToEnd()
                runner.WaitForExit()
                Return If(runner.ExitCode = 0, output & errors.Result, "")
            End Using
        Catch
            Return ""
        End Try
    End Function

    ''' <summary>
    ''' Refills DeviceList from "adb devices" and "fastboot devices"; the chosen serial stays chosen.
    ''' The mode column holds the strings ReadDeviceInfo(2) gives to the tools.
    ''' </summary>
    Private Sub RefreshDevices()
        Dim rows As New List(Of String())
        For Each line As String In RunTool("adb", "devices").Split(ControlChars.Lf)
            Dim words() As String = line.Trim().Split(ControlChars.Tab)
            If words.Length = 2 Then
                rows.Add({words(0), If(words(1) = "sideload", "sideload", "adb " & words(1))})
            End If
        Next
        For Each line As String In RunTool("fastboot", "devices").Split(ControlChars.Lf)
            Dim words() As String = line.Trim().Split(ControlChars.Tab)
            If words.Length = 2 Then
                rows.Add({words(0), "fastboot"})
            End If
        Next
        Dim chosen As String = ""
        If DeviceList.SelectedItems.Count > 0 Then
            chosen = DeviceList.SelectedItems(0).Text
        End If
        DeviceList.BeginUpdate()
        DeviceList.Items.Clear()
        For Each row As String() In rows
            DeviceList.Items.Add(New ListViewItem(row)).Selected = (row(0) = chosen)
        Next
        DeviceList.EndUpdate()
    End Sub

    ''' <summary>
    ''' 1: the chosen phone's serial, 2: its mode, 3: its model name. With no phone listed "nodevicef",
    ''' with none chosen "nodevice", and "Error" when reading fails.
    ''' </summary>
    Public Function ReadDeviceInfo(ByVal info As Integer) As String
        Try
            If DeviceList.Items.Count = 0 Then
                Return "nodevicef"
            ElseIf DeviceList.SelectedItems.Count = 0 Then
                Return "nodevice"
            End If
            Dim row As ListViewItem = DeviceList.SelectedItems(0)
            If info = 1 Then
                Return row.Text
            ElseIf info = 2 Then
                Return row.SubItems(1).Text
            End If
            ' The phone is asked in the mode it is in now: a tool may have rebooted it while the poll is paused.
            ' fastboot -s waits for a phone that is not in the bootloader, so it is asked only for a listed one.
            Dim product As String = RunTool("adb", "-s " & row.Text & " shell getprop ro.product.device").Trim()
            If product = "" AndAlso RunTool("fastboot", "devices").Contains(row.Text & ControlChars.Tab) Then
                For Each line As String In RunTool("fastboot", "-s " & row.Text & " getvar product").Split(ControlChars.Lf)
                    If line.StartsWith("product:") Then
                        product = Mid(line, 9).Trim()
                    End If
                Next
            End If
            ' DeviceList lines read "Model Name/product".
            If product <> "" And IO.File.Exists("DeviceList") Then
                For Each line As String In IO.File.ReadAllLines("DeviceList")
                    If line.EndsWith("/" & product) Then
                        Return Strings.Left(line, InStr(line, "/") - 1)
                    End If
                Next
            End If
            Return model2
        Catch
            Return "Error"
        End Try
    End Function

    ''' <summary>
    ''' Also run by FastbootRebooter's Yes while that dialog is modal, when this window's button can't
    ''' be pressed.
    ''' </summary>
    Public Sub RebootBootloader_Click(sender As Object, e As EventArgs) Handles RebootBootloader.Click
        Dim serial As String = ReadDeviceInfo(1)
        If serial = "nodevice" Then
            MsgBox("No device selected, please choose a device!!!")
        ElseIf serial = "nodevicef" Then
            MsgBox("No device detected, please connect a device!!!")
        ElseIf serial = "Error" Then
            MsgBox("Error")
        ElseIf ReadDeviceInfo(2) = "fastboot" Then
            Shell("cmd.exe /cfastboot -s " & serial & " reboot-bootloader", AppWinStyle.Hide, True)
        Else
            Shell("cmd.exe /cadb -s " & serial & " reboot bootloader", AppWinStyle.Hide, True)
        End If
    End Sub

    Private Sub DonationB_Click(sender As Object, e As EventArgs) Handles DonationB.Click
        Process.Start("http://donations.example/TOOLALLINONE/")
    End Sub

    Private Sub DeviceChooserB_Click(sender As Object, e As EventArgs) Handles DeviceChooserB.Click
        DeviceChooser.Show()
        DeviceChooser.BringToFront()
    End Sub

    Private Sub ApkInstallerB_Click(sender As Object, e As EventArgs) Handles ApkInstallerB.Click
        ApkInstaller.Show()
        ApkInstaller.BringToFront()
    End Sub

    Private Sub DebloatB_Click(sender As Object, e As EventArgs) Handles DebloatB.Click
        Debloat.Show()
        Debloat.BringToFront()
    End Sub

    Private Sub ScreenShootsTakerB_Click(sender As Object, e As EventArgs) Handles ScreenShootsTakerB.Click
        ScreenShootsTaker.Show()
        ScreenShootsTaker.BringToFront()
    End Sub

    Private Sub ScreenRecorderB_Click(sender As Object, e As EventArgs) Handles ScreenRecorderB.Click
        ScreenRecorder.Show()
        ScreenRecorder.BringToFront()
    End Sub

    Private Sub RecoveryFlasherB_Click(sender As Object, e As EventArgs) Handles RecoveryFlasherB.Click
        RecoveryFlasherGenericChooser.Show()
        RecoveryFlasherGenericChooser.BringToFront()
    End Sub

    Private Sub ZipFlasherB_Click(sender As Object, e As EventArgs) Handles ZipFlasherB.Click
        ZipFlasher.Show()
        ZipFlasher.BringToFront()
    End Sub

    Private Sub FastbootRomFlasherB_Click(sender As Object, e As EventArgs) Handles FastbootRomFlasherB.Click
        FastbootRomFlasherChooser.Show()
        FastbootRomFlasherChooser.BringToFront()
    End Sub

    Private Sub DataEraserB_Click(sender As Object, e As EventArgs) Handles DataEraserB.Click
        DataEraser.Show()
        DataEraser.BringToFront()
    End Sub

    Private Sub OnePlus6TB_Click(sender As Object, e As EventArgs) Handles OnePlus6TB.Click
        OnePlus6TBootLoaderChoice.Show()
        OnePlus6TBootLoaderChoice.BringToFront()
    End Sub

    Private Sub Zenfone6UnlockB_Click(sender As Object, e As EventArgs) Handles Zenfone6UnlockB.Click
        Zenfone6Unlock.Show()
        Zenfone6Unlock.BringToFront()
    End Sub

    Private Sub DeleteFilesB_Click(sender As Object, e As EventArgs) Handles DeleteFilesB.Click
        DeleteFiles.Show()
        DeleteFiles.BringToFront()
    End Sub

    Private Sub AdvancedOptionsB_Click(sender As Object, e As EventArgs) Handles AdvancedOptionsB.Click
        AdvancedOptions.Show()
        AdvancedOptions.BringToFront()
    End Sub
End Class
