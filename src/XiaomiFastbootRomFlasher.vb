''' <summary>
''' Lets the user pick a ROM folder, open two download pages, and start the folder's flash script in
''' a command window. FlashB_Click does the work: it calls Main.Closeloop, disables the button, then
''' runs a chain of checks on the folder, the device list, the serial, state and model from
''' Main.ReadDeviceInfo, and the script and tool files. Each failed check shows a message, restores
''' the button and calls Main.Startloop before returning, so every Closeloop at the start is matched
''' by a Startloop. When all checks pass, missing tools are copied in from the program's own folder
''' and the chosen script is launched without waiting for it.
''' </summary>
Public Class XiaomiFastbootRomFlasher

    Private Sub DialogB_Click(sender As Object, e As EventArgs) Handles DialogB.Click
        ' A cancelled dialog leaves the box as it was.
        If RomPathDialoger.ShowDialog() <> DialogResult.OK Then Exit Sub
        ' The path is not validated here; FlashB_Click checks that it is non-empty and exists
        ' before using it.
        RomPath.Text = RomPathDialoger.SelectedPath
    End Sub
    '-----------------------------------------------------------------------------------------------------
    Private Sub DownloadChinaB_Click(sender As Object, e As EventArgs) Handles DownloadChinaB.Click
        ' Passing an address to Process.Start has the shell open it with its default handler;
        ' nothing waits for or checks the result.
        Process.Start("http://www.miui.com/shuaji-393.html")
    End Sub
    '-----------------------------------------------------------------------------------------------------
    Private Sub DownloadGlobalB_Click(sender As Object, e As EventArgs) Handles DownloadGlobalB.Click
        ' Same pattern as the other download button: the shell opens the address and the form
        ' carries on at once.
        Process.Start("http://en.miui.com/a-234.html")
    End Sub
    '-----------------------------------------------------------------------------------------------------
    Private Sub FlashB_Click(sender As Object, e As EventArgs) Handles FlashB.Click
        '-------
        'basic checks (selected folder exist, rom selected, right files, etc..)
        Main.Closeloop() 'read at the end.
        ' The button stays disabled while the checks run so a second click cannot start another
        ' run; each early exit and the normal end re-enable it and put back its text.
        FlashB.Enabled = False
        FlashB.Text = "Flashing..."
        ' An empty path is rejected before the existence test, which gives the user a more
        ' specific message.
        If RomPath.Text = "" Then
            MsgBox("Error, chose a rom")
            FlashB.Enabled = True
            FlashB.Text = "Flash Rom"
            Main.Startloop()
            Exit Sub
        End If
        If My.Computer.FileSystem.DirectoryExists(RomPath.Text) = False Then
            MsgBox("Error, the rom folder selected doesn't exist")
            FlashB.Enabled = True
            FlashB.Text = "Flash Rom"
            Main.Startloop()
            Exit Sub
        End If
        '2. check only one android device connected
        If Main.DeviceList.Items.Count > 1 Then
            ' Only more than one entry is rejected here; an empty list is not stopped by this
            ' check.
            MsgBox("Please unplug all android devices connected to this pc except the device where you want to flash the factory image")
            FlashB.Enabled = True
            FlashB.Text = "Flash Rom"
            Main.Startloop()
            Exit Sub
        End If
        '3. check selected device is the same of the one connected
        Dim serial As String 'id of the device
        ' The value from ReadDeviceInfo(1) is tested against three sentinel strings below before
        ' it is used as the serial for AdbState and FastbootRebooter.
        serial = Main.ReadDeviceInfo(1)
        'check connected device
        If serial = "nodevice" Then
            MsgBox("No device selected, please choose a device!!!")
            FlashB.Enabled = True
            FlashB.Text = "Flash Rom"
            Main.Startloop()
            Exit Sub
        End If
        If serial = "nodevicef" Then
            MsgBox("No device detected, please connect a device!!!")
            FlashB.Enabled = True
            FlashB.Text = "Flash Rom"
            Main.Startloop()
            Exit Sub
        End If
        If serial = "Error" Then
            MsgBox("Error")
            FlashB.Enabled = True
            FlashB.Text = "Flash Rom"
            Main.Startloop()
            Exit Sub
        End If
        '3. read device state
        Dim devstate As String 'here we store the mode the device are
        ' ReadDeviceInfo(2) is compared against the "adb ..." strings and the plain fastboot,
        ' offline, unauthorized and sideload strings in the branches below.
        devstate = Main.ReadDeviceInfo(2)
        If devstate = "adb offline" Or devstate = "adb unauthorized" Then
            'try to reactive adb
            Dim check As New AdbState
            ' The result of Check replaces devstate, so the recovered state runs through the same
            ' branches; for example "adb unauthorized" that comes back as "adb device" leads to
            ' the reboot prompt, while one that stays "adb unauthorized" falls to the
            ' not-in-Adb-or-Fastboot message.
            devstate = check.Check(serial)
        End If
        If devstate = "adb device" Or devstate = "adb recovery" Then
            ' In adb or recovery mode the user is asked through FastbootRebooter. Only "no" stops
            ' here; any other Chooser value goes on to the model check.
            Dim ask As New FastbootRebooter
            ' The serial is handed over before the modal ShowDialog, and Chooser is read only
            ' after the dialog has closed.
            ask.ValueAssign(serial)
            ask.ShowDialog()
            Dim choose As String = ask.Chooser
            If choose = "yes" Then
                '4. everything ok
            ElseIf choose = "no" Then
                MsgBox("Seems your device is " & devstate & " , in this mode you can't unlock the bootloader")
                FlashB.Enabled = True
                FlashB.Text = "Flash Rom"
                Main.Startloop()
                Exit Sub
            End If
        Else
            '4. device in wrong mode
            If devstate = "fastboot" Then
                'ok, next step
            ElseIf devstate = "offline" Or devstate = "unauthorized" Or devstate = "sideload" Then
                ' The plain offline, unauthorized and sideload strings, without the "adb" prefix,
                ' stop the run here.
                MsgBox("Seems your device is " & devstate & " , in this mode you can't unlock the bootloader")
                FlashB.Enabled = True
                FlashB.Text = "Flash Rom"
                Main.Startloop()
                Exit Sub
            Else
                'nothing is ok or impossible to tell what's going on
                MsgBox("Your phone is not in Adb or Fastboot mode")
                FlashB.Enabled = True
                FlashB.Text = "Flash Rom"
                Main.Startloop()
                Exit Sub
            End If
        End If
        '5. check if the model is known
        Dim model As String
        ' An empty model or any of the sentinels is treated as no device.
        model = Main.ReadDeviceInfo(3)
        If model = "" Or model = "nodevicef" Or model = "nodevice" Or model = "Error" Then
            MsgBox("No device connected")
            FlashB.Enabled = True
            FlashB.Text = "Flash Rom"
            Main.Startloop()
            Exit Sub
        End If
        '5. Check if all the essential files and scripts are there
        Dim flashallver As String = "flash_all.bat"
        ' flashallver starts as flash_all.bat; choosing AllR keeps that name without checking the
        ' file here, while the other two choices test the folder first.
        Dim rompathver As String = RomPath.Text
        If AllR.Checked = True Then
            flashallver = "flash_all.bat"
        Else
            If AllDataR.Checked = True Then
                ' With AllDataR checked and only flash_all_except_storage.bat present, the first
                ' test fails and the second selects that script; with neither file present the run
                ' stops.
                If My.Computer.FileSystem.FileExists(rompathver & "/flash_all_except_data.bat") = True Then
                    flashallver = "flash_all_except_data.bat"
                ElseIf My.Computer.FileSystem.FileExists(rompathver & "/flash_all_except_storage.bat") = True Then
                    flashallver = "flash_all_except_storage.bat"
                Else
                    MsgBox("Error, unable to find the flash_all_except_data.bat or flash_all_except_storage.bat")
                    FlashB.Enabled = True
                    FlashB.Text = "Flash Rom"
                    Main.Startloop()
                    Exit Sub
                End If
            Else
                ' With neither AllR nor AllDataR checked, flash_all.bat has to exist in the
                ' folder.
                If My.Computer.FileSystem.FileExists(rompathver & "/flash_all.bat") = True Then
                    flashallver = "flash_all.bat"
                Else
                    MsgBox("Error, unable to find the flash_all.bat")
                    FlashB.Enabled = True
                    FlashB.Text = "Flash Rom"
                    Main.Startloop()
                    Exit Sub
                End If
            End If
        End If
        'check for all the adb and fastboot files
        If My.Computer.FileSystem.FileExists(rompathver & "/adb.exe") = True And _
            My.Computer.FileSystem.FileExists(rompathver & "/fastboot.exe") = True And _
            My.Computer.FileSystem.FileExists(rompathver & "/AdbWinApi.dll") = True And _
            My.Computer.FileSystem.FileExists(rompathver & "/AdbWinUsbApi.dll") = True And _
            My.Computer.FileSystem.FileExists(rompathver & "/libwinpthread-1.dll") = True And _
            My.Computer.FileSystem.FileExists(rompathver & "/dmtracedump.exe") = True And _
            My.Computer.FileSystem.FileExists(rompathver & "/etc1tool.exe") = True And _
            My.Computer.FileSystem.FileExists(rompathver & "/hprof-conv.exe") = True And _
            My.Computer.FileSystem.FileExists(rompathver & "/make_f2fs.exe") = True And _
            My.Computer.FileSystem.FileExists(rompathver & "/mke2fs.conf") = True And _
            My.Computer.FileSystem.FileExists(rompathver & "/mke2fs.exe") = True And _
            My.Computer.FileSystem.FileExists(rompathver & "/source.properties") = True And _
            My.Computer.FileSystem.FileExists(rompathver & "/sqlite3.exe") = True Then
            'everything is fine
        Else
            'we need to add some binaries
            Try
                ' If even one of the thirteen files is missing, all thirteen are copied from
                ' Application.StartupPath with overwrite on, which replaces any copies already in
                ' the ROM folder. An exception partway through leaves the files copied before it
                ' in place.
                My.Computer.FileSystem.CopyFile(Application.StartupPath & "/adb.exe", rompathver & "/adb.exe", overwrite:=True)
                My.Computer.FileSystem.CopyFile(Application.StartupPath & "/fastboot.exe", rompathver & "/fastboot.exe", overwrite:=True)
                My.Computer.FileSystem.CopyFile(Application.StartupPath & "/AdbWinApi.dll", rompathver & "/AdbWinApi.dll", overwrite:=True)
                My.Computer.FileSystem.CopyFile(Application.StartupPath & "/AdbWinUsbApi.dll", rompathver & "/AdbWinUsbApi.dll", overwrite:=True)
                My.Computer.FileSystem.CopyFile(Application.StartupPath & "/libwinpthread-1.dll", rompathver & "/libwinpthread-1.dll", overwrite:=True)
                My.Computer.FileSystem.CopyFile(Application.StartupPath & "/dmtracedump.exe", rompathver & "/dmtracedump.exe", overwrite:=True)
                My.Computer.FileSystem.CopyFile(Application.StartupPath & "/etc1tool.exe", rompathver & "/etc1tool.exe", overwrite:=True)
                My.Computer.FileSystem.CopyFile(Application.StartupPath & "/hprof-conv.exe", rompathver & "/hprof-conv.exe", overwrite:=True)
                My.Computer.FileSystem.CopyFile(Application.StartupPath & "/make_f2fs.exe", rompathver & "/make_f2fs.exe", overwrite:=True)
                My.Computer.FileSystem.CopyFile(Application.StartupPath & "/mke2fs.conf", rompathver & "/mke2fs.conf", overwrite:=True)
                My.Computer.FileSystem.CopyFile(Application.StartupPath & "/mke2fs.exe", rompathver & "/mke2fs.exe", overwrite:=True)
                My.Computer.FileSystem.CopyFile(Application.StartupPath & "/source.properties", rompathver & "/source.properties", overwrite:=True)
                My.Computer.FileSystem.CopyFile(Application.StartupPath & "/sqlite3.exe", rompathver & "/sqlite3.exe", overwrite:=True)
            Catch ex As Exception
                ' The message carries the exception text so the user can see which copy failed and
                ' why.
                MsgBox("Unable to copy adb and fastboot files into the rom folder: " & ex.Message)
                FlashB.Enabled = True
                FlashB.Text = "Flash Rom"
                Main.Startloop()
                Exit Sub
            End Try
        End If
        ' This final test mainly covers the AllR choice, whose script name was never checked
        ' against the folder above.
        If My.Computer.FileSystem.FileExists(rompathver & "/" & flashallver) = True Then
            'everything is fine, proceding
        Else
            MsgBox("Unable to find " & flashallver & " script, needed to flash the rom, please be sure you selected the right path")
            FlashB.Enabled = True
            FlashB.Text = "Flash Rom"
            Main.Startloop()
            Exit Sub
        End If
        '6. Running the flash_all.bat script
        Dim flashInfo As New ProcessStartInfo("cmd.exe", "/ctitle Xiaomi Fastboot Rom Flasher & @echo off && " & flashallver)
        flashInfo.WorkingDirectory = rompathver
        flashInfo.WindowStyle = ProcessWindowStyle.Normal
        ' Process.Start returns once the window is started, so the button is re-enabled and
        ' Startloop is called while the script may still be running.
        Process.Start(flashInfo)
        FlashB.Enabled = True
        FlashB.Text = "Flash Rom"
        Main.Startloop()
    End Sub
    '-----------------------------------------------------------------------------------------------------
    Private Sub XiaomiFastbootRomFlasher_Load(sender As Object, e As EventArgs) Handles MyBase.Load

    End Sub
End Class
