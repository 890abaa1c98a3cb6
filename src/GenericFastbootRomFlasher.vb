' Lets the user pick or drop a zipped fastboot ROM and flash it onto the single connected device
' by running the ROM's own flash script in a console window. FlashB_Click does the work as one
' guarded sequence: it reads serial, state and model from Main, moves adb-mode devices to the
' bootloader through FastbootRebooter, and extracts the zip under a per-model folder. It then
' picks a flash script, copies adb and fastboot tools beside it, and launches cmd. The three other
' handlers only fill RomPath or open a download page.
Imports System.IO
Public Class GenericFastbootRomFlasher
    Private Sub DialogB_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DialogB.Click
        RomDialoger.DefaultExt = ".zip"
        RomDialoger.Filter = "File Zip|*.zip"
        ' A cancelled dialog leaves the box as it was.
        If RomDialoger.ShowDialog() <> DialogResult.OK Then Exit Sub
        RomPath.Text = RomDialoger.FileName
    End Sub

    Private Sub RomPath_DragEnter(ByVal sender As Object, ByVal e As System.Windows.Forms.DragEventArgs) Handles RomPath.DragEnter
        ' Only file drops are accepted; without setting Effect, Windows Forms refuses the drop and
        ' DragDrop never fires.
        If e.Data.GetDataPresent(DataFormats.FileDrop) Then
            e.Effect = DragDropEffects.Copy
        End If
    End Sub

    Private Sub RomPath_DragDrop(ByVal sender As Object, ByVal e As System.Windows.Forms.DragEventArgs) Handles RomPath.DragDrop
        Dim Files() As String
        Files = e.Data.GetData(DataFormats.FileDrop)

        ' With several files dropped, each one overwrites the box in turn, so the last name in the
        ' array is kept.
        For Each File As String In Files
            RomPath.Text = File
        Next
    End Sub

    Private Sub FlashB_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles FlashB.Click
        ' Main.Closeloop is paired with Main.Startloop, and each return path below calls Startloop
        ' before leaving so Main is always restored.
        Main.Closeloop()
        FlashB.Enabled = False
        FlashB.Text = "Flashing..."
        If RomPath.Text = "" Then
            MsgBox("Error, chose a rom")
            FlashB.Enabled = True
            FlashB.Text = "Flash Rom"
            Main.Startloop()
            Exit Sub
        End If
        If My.Computer.FileSystem.FileExists(RomPath.Text) = False Then
            MsgBox("Error, the rom selected doesn't exist")
            FlashB.Enabled = True
            FlashB.Text = "Flash Rom"
            Main.Startloop()
            Exit Sub
        End If
        ' More than one entry in Main.DeviceList stops the flash, since the script runs fastboot
        ' without choosing a serial.
        If Main.DeviceList.Items.Count > 1 Then
            MsgBox("Please unplug all android devices connected to this pc except the device where you want to flash the factory image")
            FlashB.Enabled = True
            FlashB.Text = "Flash Rom"
            Main.Startloop()
            Exit Sub
        End If
        Dim Serial As String
        ' ReadDeviceInfo(1) yields the serial, or one of the sentinel strings "nodevice",
        ' "nodevicef" or "Error" checked below.
        Serial = Main.ReadDeviceInfo(1)

        If Serial = "nodevice" Then
            MsgBox("No device selected, please choose a device!!!")
            FlashB.Enabled = True
            FlashB.Text = "Flash Rom"
            Main.Startloop()
            Exit Sub
        End If

        If Serial = "nodevicef" Then
            MsgBox("No device detected, please connect a device!!!")
            FlashB.Enabled = True
            FlashB.Text = "Flash Rom"
            Main.Startloop()
            Exit Sub
        End If

        If Serial = "Error" Then
            MsgBox("Error")
            FlashB.Enabled = True
            FlashB.Text = "Flash Rom"
            Main.Startloop()
            Exit Sub
        End If

        Dim State As String
        Dim ModelName As String
        State = Main.ReadDeviceInfo(2)

        ' An offline or unauthorized adb state is checked again by AdbState.Check, whose result
        ' can fall into any of the state branches below.
        If State = "adb offline" Or State = "adb unauthorized" Then
            Dim StateCheck As New AdbState
            State = StateCheck.Check(Serial)
        End If

        ModelName = Main.ReadDeviceInfo(3)

        ' For a device still running Android or recovery, FastbootRebooter asks the user and
        ' reboots it with the serial; any reply other than "no" continues to the flash.
        If State = "adb device" Or State = "adb recovery" Then

            ' Models whose name contains this string are not rebooted from here; the user must
            ' enter the bootloader by hand.
            If ModelName.Contains("AMAZFIT") Then
                MsgBox("Please reboot your device in bootloader mode and run again this operation")
                FlashB.Enabled = True
                FlashB.Text = "Flash Rom"
                Main.Startloop()
                Exit Sub
            End If
            Dim Rebooter As New FastbootRebooter
            Rebooter.ValueAssign(Serial)
            Rebooter.ShowDialog()

            Dim Reply As String
            Reply = Rebooter.Chooser

            If Reply = "yes" Then
                GoTo jump
            End If

            If Reply = "no" Then

                MsgBox("Seems your device is " + State + " , in this mode you can't unlock the bootloader")
                FlashB.Enabled = True
                FlashB.Text = "Flash Rom"
                Main.Startloop()
                Exit Sub
            End If

            GoTo jump
        End If

        If State = "fastboot" Then
            GoTo jump
        End If


        If State = "offline" Or State = "unauthorized" Or State = "sideload" Then

            MsgBox("Seems your device is " + State + " , in this mode you can't unlock the bootloader")
            FlashB.Enabled = True
            FlashB.Text = "Flash Rom"
            Main.Startloop()
            Exit Sub

        End If

        ' Reached only when the state matched none of the branches above, for example an empty or
        ' unknown string.
        MsgBox("Your phone is not in Adb or Fastboot mode")
        FlashB.Enabled = True
        FlashB.Text = "Flash Rom"
        Main.Startloop()
        Exit Sub

jump:

        ' ModelName builds the destination folder, so an empty or sentinel value would put the
        ' extraction in the wrong place.
        If ModelName = "" Or ModelName = "nodevicef" Or ModelName = "nodevice" Or ModelName = "Error" Then
            MsgBox("No device connected")
            FlashB.Enabled = True
            FlashB.Text = "Flash Rom"
            Main.Startloop()
            Exit Sub
        End If

        Dim FFw As String = RomPath.Text
        ' Dropping the last four characters removes ".zip": "C:\roms\my-rom.zip" becomes "my-rom"
        ' as the folder name.
        Dim FFwname As String = Path.GetFileName(FFw.Substring(0, FFw.Length - 4))
        ' Spaces are removed and letters lowered, so model "My Phone X" gives StartupPath +
        ' "/Factory_images/myphonex/".
        Dim Destdir As String = Application.StartupPath + "/Factory_images/" + (Replace(ModelName.ToLower, " ", "")) + "/"


        ' An earlier extraction of the same zip for the same model is found here, and
        ' RomAlreadyExist returns "stop", "delete" or "use".
        If My.Computer.FileSystem.DirectoryExists(Destdir + FFwname) Then
            Dim RomAlready As New RomAlreadyExist
            RomAlready.ShowDialog()
            Dim Chooser As String
            Chooser = RomAlready.ReturnValues

            If Chooser = "stop" Then
                FlashB.Enabled = True
                FlashB.Text = "Flash Rom"
                Main.Startloop()
                Exit Sub

            ElseIf Chooser = "delete" Then
                ' The old folder is removed with its whole contents before extracting again;
                ' ZipExtractor reports "baseexist" if the target is still there.
                My.Computer.FileSystem.DeleteDirectory(Destdir + FFwname, FileIO.DeleteDirectoryOption.DeleteAllContents)

                Dim Extractor As New ZipExtractor
                Extractor.AssignValues(FFw, Destdir + FFwname)
                Extractor.ShowDialog()

                Dim ExtractResult As String
                ExtractResult = Extractor.ReturnValues

                If ExtractResult = "ok" Then


                ElseIf ExtractResult = "error" Then
                    MsgBox("Error trying to unzip the rom")
                    FlashB.Enabled = True
                    FlashB.Text = "Flash Rom"
                    Main.Startloop()
                    Exit Sub

                ElseIf ExtractResult = "basenotexist" Then
                    MsgBox("File zip doesn't exist")
                    FlashB.Enabled = True
                    FlashB.Text = "Flash Rom"
                    Main.Startloop()
                    Exit Sub


                ElseIf ExtractResult = "baseexist" Then
                    MsgBox("Destination Folder already exist")
                    FlashB.Enabled = True
                    FlashB.Text = "Flash Rom"
                    Main.Startloop()
                    Exit Sub


                End If
            ElseIf Chooser = "use" Then


            Else
                MsgBox("Error trying to understand what you want to do")
                FlashB.Enabled = True
                FlashB.Text = "Flash Rom"
                Main.Startloop()
                Exit Sub

            End If
        Else
            ' ZipExtractor shows its own dialog and returns "ok", "error", "basenotexist" or
            ' "baseexist" through ReturnValues; any other value stops here.
            Dim Extractor As New ZipExtractor
            Extractor.AssignValues(FFw, Destdir + FFwname)
            Extractor.ShowDialog()

            Dim ExtractResult As String
            ExtractResult = Extractor.ReturnValues

            If ExtractResult = "ok" Then


            ElseIf ExtractResult = "error" Then
                MsgBox("Error trying to unzip the rom")
                FlashB.Enabled = True
                FlashB.Text = "Flash Rom"
                Main.Startloop()
                Exit Sub

            ElseIf ExtractResult = "basenotexist" Then
                MsgBox("File zip doesn't exist")
                FlashB.Enabled = True
                FlashB.Text = "Flash Rom"
                Main.Startloop()
                Exit Sub


            ElseIf ExtractResult = "baseexist" Then
                MsgBox("Destination Folder already exist")
                FlashB.Enabled = True
                FlashB.Text = "Flash Rom"
                Main.Startloop()
                Exit Sub

            Else
                MsgBox("Error generic")
                FlashB.Enabled = True
                FlashB.Text = "Flash Rom"
                Main.Startloop()
                Exit Sub
            End If
        End If


        ' Checked in order flash-all.exe, flash-all.bat, flash_all.bat, flashall.bat; the first
        ' one found wins, and if none exists the method returns.
        Dim Script As String = "flash-all.bat"


        If My.Computer.FileSystem.FileExists(Destdir + FFwname + "\flash-all.exe") Then
            Script = "flash-all.exe"
        Else
            If My.Computer.FileSystem.FileExists(Destdir + FFwname + "\flash-all.bat") Then
                Script = "flash-all.bat"
            Else
                If My.Computer.FileSystem.FileExists(Destdir + FFwname + "\flash_all.bat") Then
                    Script = "flash_all.bat"
                Else
                    If My.Computer.FileSystem.FileExists(Destdir + FFwname + "\flashall.bat") Then
                        Script = "flashall.bat"
                    Else
                        MsgBox("Error: flash-all.exe or flash-all.bat or flash_all.bat or flashall.bat not found!!!")
                        FlashB.Enabled = True
                        FlashB.Text = "Flash Rom"
                        Main.Startloop()
                        Exit Sub
                    End If
                End If
            End If

        End If

        Dim Wipestring As String = ""
        Dim Rebootstring As String = ""


        If WipeBox.Checked Then

            ' The leading "&&" makes cmd run the wipe only when the previous command exits with
            ' success, and the reboot string below chains the same way.
            Wipestring = " && fastboot -w"


        Else
            Wipestring = ""

        End If


        If RebootBox.Checked Then

            Rebootstring = " && fastboot reboot"


        Else
            Rebootstring = ""

        End If


        ' The tools are copied only when at least one of these thirteen files is missing, and then
        ' all of them are written with overwrite on. And evaluates every check instead of stopping
        ' at the first false.
        If My.Computer.FileSystem.FileExists(Destdir + FFwname + "/adb.exe") And
            My.Computer.FileSystem.FileExists(Destdir + FFwname + "/fastboot.exe") And
            My.Computer.FileSystem.FileExists(Destdir + FFwname + "/AdbWinApi.dll") And
            My.Computer.FileSystem.FileExists(Destdir + FFwname + "/AdbWinUsbApi.dll") And
            My.Computer.FileSystem.FileExists(Destdir + FFwname + "/libwinpthread-1.dll") And
            My.Computer.FileSystem.FileExists(Destdir + FFwname + "/dmtracedump.exe") And
            My.Computer.FileSystem.FileExists(Destdir + FFwname + "/etc1tool.exe") And
            My.Computer.FileSystem.FileExists(Destdir + FFwname + "/hprof-conv.exe") And
            My.Computer.FileSystem.FileExists(Destdir + FFwname + "/make_f2fs.exe") And
            My.Computer.FileSystem.FileExists(Destdir + FFwname + "/mke2fs.conf") And
            My.Computer.FileSystem.FileExists(Destdir + FFwname + "/mke2fs.exe") And
            My.Computer.FileSystem.FileExists(Destdir + FFwname + "/source.properties") And
            My.Computer.FileSystem.FileExists(Destdir + FFwname + "/sqlite3.exe") Then
        Else
            Try
                ' The tools come from the program folder so the script's fastboot calls find
                ' fastboot.exe in its working directory.
                My.Computer.FileSystem.CopyFile(Application.StartupPath + "/adb.exe", Destdir + FFwname + "/adb.exe", True)
                My.Computer.FileSystem.CopyFile(Application.StartupPath + "/fastboot.exe", Destdir + FFwname + "/fastboot.exe", True)
                My.Computer.FileSystem.CopyFile(Application.StartupPath + "/AdbWinApi.dll", Destdir + FFwname + "/AdbWinApi.dll", True)
                My.Computer.FileSystem.CopyFile(Application.StartupPath + "/AdbWinUsbApi.dll", Destdir + FFwname + "/AdbWinUsbApi.dll", True)
                My.Computer.FileSystem.CopyFile(Application.StartupPath + "/libwinpthread-1.dll", Destdir + FFwname + "/libwinpthread-1.dll", True)
                My.Computer.FileSystem.CopyFile(Application.StartupPath + "/dmtracedump.exe", Destdir + FFwname + "/dmtracedump.exe", True)
                My.Computer.FileSystem.CopyFile(Application.StartupPath + "/etc1tool.exe", Destdir + FFwname + "/etc1tool.exe", True)
                My.Computer.FileSystem.CopyFile(Application.StartupPath + "/hprof-conv.exe", Destdir + FFwname + "/hprof-conv.exe", True)
                My.Computer.FileSystem.CopyFile(Application.StartupPath + "/make_f2fs.exe", Destdir + FFwname + "/make_f2fs.exe", True)
                My.Computer.FileSystem.CopyFile(Application.StartupPath + "/mke2fs.conf", Destdir + FFwname + "/mke2fs.conf", True)
                My.Computer.FileSystem.CopyFile(Application.StartupPath + "/mke2fs.exe", Destdir + FFwname + "/mke2fs.exe", True)
                My.Computer.FileSystem.CopyFile(Application.StartupPath + "/source.properties", Destdir + FFwname + "/source.properties", True)
                My.Computer.FileSystem.CopyFile(Application.StartupPath + "/sqlite3.exe", Destdir + FFwname + "/sqlite3.exe", True)
            Catch ex As Exception
                MsgBox("Unable to copy adb and fastboot files into the rom folder: " & ex.Message)
                FlashB.Enabled = True
                FlashB.Text = "Flash Rom"
                Main.Startloop()
                Exit Sub
            End Try
        End If


        ' The chosen script is checked once more after the copy, just before launch.
        If My.Computer.FileSystem.FileExists(Destdir + FFwname + "/" + Script) Then

        Else
            MsgBox("Unable to find " + Script + " script, needed to flash the rom, please be sure you selected the right fastboot rom")
            FlashB.Enabled = True
            FlashB.Text = "Flash Rom"
            Main.Startloop()
            Exit Sub

        End If

        ' With both boxes ticked and flash-all.bat chosen, cmd runs "flash-all.bat && fastboot -w
        ' && fastboot reboot && pause", and pause keeps the window open at the end.
        Dim flashInfo As New ProcessStartInfo("cmd.exe", "/ctitle Generic Fastboot Rom Flasher & @echo off && " + Script + Wipestring + Rebootstring + " && pause")
        ' The working directory is the extracted ROM folder, which is where the script and the
        ' copied tools live.
        flashInfo.WorkingDirectory = Path.GetFullPath(Destdir + FFwname)
        flashInfo.UseShellExecute = False
        ' UseShellExecute off with CreateNoWindow off gives cmd its own visible console.
        flashInfo.CreateNoWindow = False
        ' Process.Start does not wait, so the button is re-enabled while flashing is still going
        ' on in the console.
        Process.Start(flashInfo)

        FlashB.Enabled = True
        FlashB.Text = "Flash Rom"
        Main.Startloop()

    End Sub
    Private Sub DownloadB_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DownloadB.Click
        ' Process.Start is given a web address here, so the download page opens in the system's
        ' default handler.
        Process.Start("https://roms.example/fastboot-roms/")
    End Sub


End Class
