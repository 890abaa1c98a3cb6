' Lets the user pick a factory image zip and flash it to a single connected device by running the
' image's own flash-all.bat. The flash handler checks, in order, the chosen path, the number of
' listed devices, the serial, the connection state and the model, each read through
' Main.ReadDeviceInfo. It then unpacks the zip into a folder per model under the application's
' directory, adds the adb and fastboot tool files, and starts the script. Main.Closeloop is called
' first, and every early exit turns the button back on and calls Main.Startloop before leaving.
Imports System.IO

Public Class GoogleFastbootRomFlasher
    'Event Handler
    Private Sub DownloadB_Click(sender As Object, e As EventArgs) Handles DownloadB.Click
        ' Index 3 gives the model name; the sentinel strings tested below mark the no-device and
        ' error cases.
        Dim Devicetype As String = Main.ReadDeviceInfo(3)
        If Devicetype = "" Or Devicetype = "nodevicef" Or Devicetype = "nodevice" Or Devicetype = "Error" Then
            MsgBox("No device connected")
        Else
            ' Each known model maps to a page anchor, so the images page opens at that model's
            ' section; an unlisted model keeps the empty anchor and the page opens at the top.
            Dim Anchor As String = ""
            If Devicetype = "Nexus 6P" Then
                Anchor = "#angler"
            ElseIf Devicetype = "Nexus 5X" Then
                Anchor = "#bullhead"
            ElseIf Devicetype = "Nexus 6" Then
                Anchor = "#shamu"
            ElseIf Devicetype = "Nexus 4" Then
                Anchor = "#mako"
            ElseIf Devicetype = "Nexus 5" Then
                Anchor = "#hammerhead"
            ElseIf Devicetype = "Pixel" Then
                Anchor = "#sailfish"
            ElseIf Devicetype = "Pixel 2" Then
                Anchor = "#walleye"
            ElseIf Devicetype = "Pixel XL" Then
                Anchor = "#marlin"
            ElseIf Devicetype = "Pixel 2XL" Then
                Anchor = "#taimen"
            ElseIf Devicetype = "Pixel 3" Then
                Anchor = "#blueline"
            ElseIf Devicetype = "Pixel 3XL" Then
                Anchor = "#crosshatch"
            ElseIf Devicetype = "Pixel 3a" Then
                Anchor = "#sargo"
            ElseIf Devicetype = "Pixel 3a XL" Then
                Anchor = "#bonito"
            Else
                Anchor = ""
            End If
            System.Diagnostics.Process.Start("https://developers.google.com/android/images" & Anchor)
        End If
    End Sub

    Private Sub DialogB_Click(sender As Object, e As EventArgs) Handles DialogB.Click
        ' Extension and filter are set again on each click, so the dialog only lists zip files.
        RomDialoger.DefaultExt = ".zip"
        RomDialoger.Filter = "File Zip|*.zip"
        ' A cancelled dialog leaves the box as it was.
        If RomDialoger.ShowDialog() <> DialogResult.OK Then Exit Sub
        RomPath.Text = RomDialoger.FileName
    End Sub

    Private Sub RomPath_DragEnter(sender As Object, e As DragEventArgs) Handles RomPath.DragEnter
        ' The Copy effect is set only for file drops; any other data keeps the default effect, so
        ' the drop is refused.
        If e.Data.GetDataPresent(DataFormats.FileDrop) Then
            e.Effect = DragDropEffects.Copy
        End If
    End Sub

    Private Sub RomPath_DragDrop(sender As Object, e As DragEventArgs) Handles RomPath.DragDrop
        Dim DragDropFiles() As String
        DragDropFiles = e.Data.GetData(DataFormats.FileDrop)

        ' Only one path fits in the box, so when several files are dropped the last one wins.
        For Each DragDropFile As String In DragDropFiles
            RomPath.Text = DragDropFile
        Next
    End Sub

    Private Sub FlashB_Click(sender As Object, e As EventArgs) Handles FlashB.Click
        ' Closeloop comes first and its matching Startloop runs on every exit, so the two calls
        ' stay paired.
        Main.Closeloop()
        FlashB.Enabled = False
        FlashB.Text = "Flashing..."
        If RomPath.Text = "" Then
            MsgBox("Error, chose a rom")
            FlashB.Enabled = True
            FlashB.Text = "Flash Rom"
            Main.Startloop()
            Exit Sub
        Else
        End If

        If Not My.Computer.FileSystem.FileExists(RomPath.Text) Then
            MsgBox("Error, the rom selected doesn't exist")
            FlashB.Enabled = True
            FlashB.Text = "Flash Rom"
            Main.Startloop()
            Exit Sub
        Else
        End If

        ' More than one entry in the main device list stops the flash, so the single device read
        ' below is the one the script will reach.
        If Main.DeviceList.Items.Count > 1 Then
            MsgBox("Please unplug all android devices connected to this pc except the device where you want to flash the factory image")
            FlashB.Enabled = True
            FlashB.Text = "Flash Rom"
            Main.Startloop()
            Exit Sub
        Else
        End If


        'Read device
        Dim Serial As String = Main.ReadDeviceInfo(1)
        If Serial = "nodevice" Then
            MsgBox("No device selected, please choose a device!!!")
            FlashB.Enabled = True
            FlashB.Text = "Flash Rom"
            Main.Startloop()
            Exit Sub
        ElseIf Serial = "nodevicef" Then
            MsgBox("No device detected, please connect a device!!!")
            FlashB.Enabled = True
            FlashB.Text = "Flash Rom"
            Main.Startloop()
            Exit Sub
        ElseIf Serial = "Error" Then
            MsgBox("Error")
            FlashB.Enabled = True
            FlashB.Text = "Flash Rom"
            Main.Startloop()
            Exit Sub
        Else
        End If

        'Read device machinestate
        Dim Devicemachinestate As String = Main.ReadDeviceInfo(2)
        ' An offline or unauthorized adb state is checked again for this serial, and the returned
        ' state takes the place of the first reading.
        If Devicemachinestate = "adb offline" Or Devicemachinestate = "adb unauthorized" Then
            Dim AdbStateCheck As New AdbState
            Devicemachinestate = AdbStateCheck.Check(Serial)
        End If

        ' A normal or recovery adb state needs the device in fastboot first. The dialog gets the
        ' serial before it opens, and its Chooser value is read once the modal dialog has closed.
        ' "yes" goes on, "no" stops here, and any other value also goes on.
        If Devicemachinestate = "adb device" Or Devicemachinestate = "adb recovery" Then
            Dim question As New FastbootRebooter
            question.ValueAssign(Serial)
            question.ShowDialog()
            Dim response As String = question.Chooser
            If response = "yes" Then

            ElseIf response = "no" Then
                MsgBox("Seems your device is " & Devicemachinestate & " , in this mode you can't unlock the bootloader")
                FlashB.Enabled = True
                FlashB.Text = "Flash Rom"
                Main.Startloop()
                Exit Sub
            End If
        ElseIf Devicemachinestate = "fastboot" Then
        ElseIf Devicemachinestate = "offline" Or Devicemachinestate = "unauthorized" Or Devicemachinestate = "sideload" Then
            MsgBox("Seems your device is " & Devicemachinestate & " , in this mode you can't unlock the bootloader")
            FlashB.Enabled = True
            FlashB.Text = "Flash Rom"
            Main.Startloop()
            Exit Sub
        Else
            MsgBox("Your phone is not in Adb or Fastboot mode")
            FlashB.Enabled = True
            FlashB.Text = "Flash Rom"
            Main.Startloop()
            Exit Sub
        End If

        'Read device type
        Dim Devicetype As String = Main.ReadDeviceInfo(3)
        If Devicetype = "" Or Devicetype = "nodevicef" Or Devicetype = "nodevice" Or Devicetype = "Error" Then
            MsgBox("No device connected")
            FlashB.Enabled = True
            FlashB.Text = "Flash Rom"
            Main.Startloop()
            Exit Sub
        Else
        End If

        'Actually Start
        Dim PathRomAbsolute As String = RomPath.Text
        Dim FilenameRomZip As String = Path.GetFileName(RomPath.Text)
        ' InStr counts from 1 and starts looking at character 12, so a hyphen in the first 11
        ' characters is skipped. For "device-abc123.456-factory-0a1b.zip" the first hyphen at or
        ' after 12 is at 18, and Substring(0, 17) yields "device-abc123.456". A name with no such
        ' hyphen, or one shorter than 12 characters, gives 0 and aborts.
        Dim position As Integer = InStr(12, FilenameRomZip, "-")
        If position < 1 Then
            MsgBox("Unable to read the rom name, please be sure you selected the right fastboot rom")
            FlashB.Enabled = True
            FlashB.Text = "Flash Rom"
            Main.Startloop()
            Exit Sub
        End If
        Dim FilenameRom As String = FilenameRomZip.Substring(0, position - 1)
        ' The model name is lowercased and its spaces removed, so "Pixel 3a XL" becomes the folder
        ' "pixel3axl". Each check below expects the zip to unpack into a folder named FilenameRom
        ' inside this one.
        Dim PathRomDestination As String = Application.StartupPath & "/Factory_images/" & Replace(Devicetype.ToLower, " ", "") & "/"

        ' An earlier unpack of the same image leaves this folder behind. The dialog's answer
        ' chooses between stopping, deleting and unpacking again, or reusing the folder as it is.
        If My.Computer.FileSystem.DirectoryExists(PathRomDestination & FilenameRom) Then
            Dim ExtractDestinationCheck As New RomAlreadyExist
            ExtractDestinationCheck.ShowDialog()
            Dim ExtractResponse As String = ExtractDestinationCheck.ReturnValues
            If ExtractResponse = "stop" Then
                FlashB.Enabled = True
                FlashB.Text = "Flash Rom"
                Main.Startloop()
                Exit Sub
            ElseIf ExtractResponse = "delete" Then
                ' The old folder is deleted before unpacking, so the extractor's "baseexist"
                ' result does not stop this path.
                My.Computer.FileSystem.DeleteDirectory(PathRomDestination & FilenameRom, FileIO.DeleteDirectoryOption.DeleteAllContents)
                Dim ExtractCheck As New ZipExtractor
                ExtractCheck.AssignValues(PathRomAbsolute, PathRomDestination)
                ExtractCheck.ShowDialog()
                Dim ExtractCheckStatus As String = ExtractCheck.ReturnValues
                ' Only "ok" goes on; the other known statuses abort with a message. Here an
                ' unknown status also goes on.
                If ExtractCheckStatus = "ok" Then

                ElseIf ExtractCheckStatus = "error" Then
                    MsgBox("Error trying to unzip the rom")
                    FlashB.Enabled = True
                    FlashB.Text = "Flash Rom"
                    Main.Startloop()
                    Exit Sub
                ElseIf ExtractCheckStatus = "basenotexist" Then
                    MsgBox("File zip doesn't exist")
                    FlashB.Enabled = True
                    FlashB.Text = "Flash Rom"
                    Main.Startloop()
                    Exit Sub
                ElseIf ExtractCheckStatus = "baseexist" Then
                    MsgBox("Destination Folder already exist")
                    FlashB.Enabled = True
                    FlashB.Text = "Flash Rom"
                    Main.Startloop()
                    Exit Sub
                Else
                End If
            ElseIf ExtractResponse = "use" Then

            Else
                MsgBox("Error trying to understand what you want to do")
                FlashB.Enabled = True
                FlashB.Text = "Flash Rom"
                Main.Startloop()
                Exit Sub
            End If
        Else
            ' With no earlier folder the zip is always unpacked. Unlike the delete path, an
            ' unknown status here aborts.
            Dim ExtractCheck As New ZipExtractor
            ExtractCheck.AssignValues(PathRomAbsolute, PathRomDestination)
            ExtractCheck.ShowDialog()
            Dim ExtractCheckStatus As String = ExtractCheck.ReturnValues
            If ExtractCheckStatus = "ok" Then

            ElseIf ExtractCheckStatus = "error" Then
                MsgBox("Error trying to unzip the rom")
                FlashB.Enabled = True
                FlashB.Text = "Flash Rom"
                Main.Startloop()
                Exit Sub
            ElseIf ExtractCheckStatus = "basenotexist" Then
                MsgBox("File zip doesn't exist")
                FlashB.Enabled = True
                FlashB.Text = "Flash Rom"
                Main.Startloop()
                Exit Sub
            ElseIf ExtractCheckStatus = "baseexist" Then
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

        Dim Scriptname As String = "flash-all.bat"
        ' And, not AndAlso, is used, so all 13 checks run; if any one file is missing, the whole
        ' set is copied.
        If My.Computer.FileSystem.FileExists(PathRomDestination & FilenameRom & "/adb.exe") And My.Computer.FileSystem.FileExists(PathRomDestination & FilenameRom & "/fastboot.exe") And My.Computer.FileSystem.FileExists(PathRomDestination & FilenameRom & "/AdbWinApi.dll") And My.Computer.FileSystem.FileExists(PathRomDestination & FilenameRom & "/AdbWinUsbApi.dll") And My.Computer.FileSystem.FileExists(PathRomDestination & FilenameRom & "/libwinpthread-1.dll") And My.Computer.FileSystem.FileExists(PathRomDestination & FilenameRom & "/dmtracedump.exe") And My.Computer.FileSystem.FileExists(PathRomDestination & FilenameRom & "/etc1tool.exe") And My.Computer.FileSystem.FileExists(PathRomDestination & FilenameRom & "/hprof-conv.exe") And My.Computer.FileSystem.FileExists(PathRomDestination & FilenameRom & "/make_f2fs.exe") And My.Computer.FileSystem.FileExists(PathRomDestination & FilenameRom & "/mke2fs.conf") And My.Computer.FileSystem.FileExists(PathRomDestination & FilenameRom & "/mke2fs.exe") And My.Computer.FileSystem.FileExists(PathRomDestination & FilenameRom & "/source.properties") And My.Computer.FileSystem.FileExists(PathRomDestination & FilenameRom & "/sqlite3.exe") Then

        Else
            ' All files are copied from the application folder with overwrite on, so stale copies
            ' are replaced. The first copy that fails aborts the flash and skips the rest.
            Try
                My.Computer.FileSystem.CopyFile(Application.StartupPath & "/adb.exe", PathRomDestination & FilenameRom & "/adb.exe", overwrite:=True)
                My.Computer.FileSystem.CopyFile(Application.StartupPath & "/fastboot.exe", PathRomDestination & FilenameRom & "/fastboot.exe", overwrite:=True)
                My.Computer.FileSystem.CopyFile(Application.StartupPath & "/AdbWinApi.dll", PathRomDestination & FilenameRom & "/AdbWinApi.dll", overwrite:=True)
                My.Computer.FileSystem.CopyFile(Application.StartupPath & "/AdbWinUsbApi.dll", PathRomDestination & FilenameRom & "/AdbWinUsbApi.dll", overwrite:=True)
                My.Computer.FileSystem.CopyFile(Application.StartupPath & "/libwinpthread-1.dll", PathRomDestination & FilenameRom & "/libwinpthread-1.dll", overwrite:=True)
                My.Computer.FileSystem.CopyFile(Application.StartupPath & "/dmtracedump.exe", PathRomDestination & FilenameRom & "/dmtracedump.exe", overwrite:=True)
                My.Computer.FileSystem.CopyFile(Application.StartupPath & "/etc1tool.exe", PathRomDestination & FilenameRom & "/etc1tool.exe", overwrite:=True)
                My.Computer.FileSystem.CopyFile(Application.StartupPath & "/hprof-conv.exe", PathRomDestination & FilenameRom & "/hprof-conv.exe", overwrite:=True)
                My.Computer.FileSystem.CopyFile(Application.StartupPath & "/make_f2fs.exe", PathRomDestination & FilenameRom & "/make_f2fs.exe", overwrite:=True)
                My.Computer.FileSystem.CopyFile(Application.StartupPath & "/mke2fs.conf", PathRomDestination & FilenameRom & "/mke2fs.conf", overwrite:=True)
                My.Computer.FileSystem.CopyFile(Application.StartupPath & "/mke2fs.exe", PathRomDestination & FilenameRom & "/mke2fs.exe", overwrite:=True)
                My.Computer.FileSystem.CopyFile(Application.StartupPath & "/source.properties", PathRomDestination & FilenameRom & "/source.properties", overwrite:=True)
                My.Computer.FileSystem.CopyFile(Application.StartupPath & "/sqlite3.exe", PathRomDestination & FilenameRom & "/sqlite3.exe", overwrite:=True)
            Catch ex As Exception
                MsgBox("Unable to copy adb and fastboot files into the rom folder: " & ex.Message)
                FlashB.Enabled = True
                FlashB.Text = "Flash Rom"
                Main.Startloop()
                Exit Sub
            End Try
        End If

        ' The script has to be in the top level of the unpacked folder, since the command below
        ' changes into that folder and runs it by name.
        If My.Computer.FileSystem.FileExists(PathRomDestination & FilenameRom & "/" & Scriptname) Then

        Else
            MsgBox("Unable to find " & Scriptname & " script, needed to flash the rom, please be sure you selected the right fastboot rom")
            FlashB.Enabled = True
            FlashB.Text = "Flash Rom"
            Main.Startloop()
            Exit Sub
        End If

        ' For this one model an extra fastboot unlock command runs first. Wait is True with
        ' timeout -1, so the form blocks until that console closes.
        If Devicetype = "Pixel 2XL" Then
            Shell("cmd.exe /cfastboot flashing unlock_critical", AppWinStyle.NormalFocus, True, -1)
        Else

        End If

        ' The console title is set, echo turned off, the working directory changed to the quoted
        ' image folder (the path may contain spaces), and the script run. Wait is False, so the
        ' button comes back and Startloop runs while the script is still flashing.
        Shell("cmd.exe /ctitle Google Fastboot Rom Flasher & @echo off && cd " & ControlChars.Quote & PathRomDestination & FilenameRom & "\" & ControlChars.Quote & " && " & Scriptname, AppWinStyle.NormalFocus, False, -1)
        FlashB.Enabled = True
        FlashB.Text = "Flash Rom"
        Main.Startloop()
    End Sub

End Class
