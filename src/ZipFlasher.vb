' Drives a form that flashes up to five zip files onto an Android device in recovery through adb
' and TWRP commands. The flash button checks that the first zip exists on disk, along with each
' zip whose checkbox is ticked. It then asks Main which device is chosen and what state it is in,
' and proceeds only for "adb recovery". It chains wipe, push, install, delete and reboot steps
' into one cmd.exe command line, runs it and waits until the console window closes. The checkbox
' handlers keep the optional zip slots in a chain, while the browse and drag-drop handlers only
' fill the path boxes.
Imports System.IO.Compression
Imports System.Management
Public Class ZipFlasher

    ''' <summary>
    ''' Every path is validated before any device query, so a bad path is reported without touching
    ''' adb; each failure shows a message, calls Main.Startloop and returns.
    ''' </summary>
    Private Sub FlashB_Click(sender As Object, e As EventArgs) Handles FlashB.Click
        ' Each early return below and the normal end call Main.Startloop to pair with this call,
        ' so any new return path needs Startloop too.
        Main.Closeloop()
        ' An empty box counts as missing; slot one is required whatever the checkboxes say.
        If Zip1T.Text = "" Or My.Computer.FileSystem.FileExists(Zip1T.Text) = False Then
            MsgBox("The first zip doesn't exist")
            Main.Startloop()
            Exit Sub
        End If
        ' Optional slots are checked only when their box is ticked, so a stale path left in an
        ' unticked slot is ignored.
        If Name2Box.Checked Then
            'second
            If Zip2T.Text = "" Or My.Computer.FileSystem.FileExists(Zip2T.Text) = False Then
                MsgBox("The second zip doesn't exist")
                Main.Startloop()
                Exit Sub
            End If
        End If

        If Name3Box.Checked Then
            'Third
            If Zip3T.Text = "" Or My.Computer.FileSystem.FileExists(Zip3T.Text) = False Then
                MsgBox("The third zip doesn't exist")
                Main.Startloop()
                Exit Sub
            End If

        End If

        If Name4Box.Checked Then
            'Fourth
            If Zip4T.Text = "" Or My.Computer.FileSystem.FileExists(Zip4T.Text) = False Then
                MsgBox("The fourth zip doesn't exist")
                Main.Startloop()
                Exit Sub
            End If

        End If

        If Name5Box.Checked Then
            'fifth
            If Zip5T.Text = "" Or My.Computer.FileSystem.FileExists(Zip5T.Text) = False Then
                MsgBox("The fifth zip doesn't exist")
                Main.Startloop()
                Exit Sub
            End If

        End If
        'variables
        Dim selected As String
        Dim adbstate As String
        Dim mainmemory As String
        Dim bat1 As String
        'device selected
        selected = Main.ReadDeviceInfo(1)
        If selected = "nodevice" Then
            MsgBox("No device selected, please choose a device!!!")
            Main.Startloop()
            Exit Sub
        ElseIf selected = "nodevicef" Then
            MsgBox("No device detected, please connect a device!!!")
            Main.Startloop()
            Exit Sub
        ElseIf selected = "Error" Then
            MsgBox("Error")
            Main.Startloop()
            Exit Sub
        End If
        'check the device state
        adbstate = Main.ReadDeviceInfo(2)
        If adbstate = "adb offline" Or adbstate = "adb unauthorized" Then
            Dim stateCheck As New AdbState
            adbstate = stateCheck.Check(selected)
        End If
        ' Only recovery continues, because every command built below runs twrp in the device
        ' shell; the listed other modes and any unknown label return with a message.
        If adbstate = "adb recovery" Then
            ' Jumps to the label directly below; every other branch has already returned.
            GoTo flash
        ElseIf adbstate = "adb device" Or adbstate = "offline" Or adbstate = "unauthorized" Or adbstate = "sideload" Or adbstate = "fastboot" Then
            MsgBox("Seems your device is " & adbstate & " , in this mode you can't flash a zip")
            Main.Startloop()
            Exit Sub
        Else
            MsgBox("Your phone is not in Adb or Fastboot mode")
            Main.Startloop()
            Exit Sub
        End If
flash:
        ' Quoted once here so every adb -s argument in the command line stays one token for
        ' cmd.exe.
        selected = ControlChars.Quote & selected & ControlChars.Quote
        ' cmd.exe /c runs the rest of the string; each later step is appended as "& command", so
        ' steps run in order whether or not an earlier one fails.
        bat1 = "cmd.exe /ctitle Zip Flasher & @echo off "
        'Wipes
        If WipeDataBox.Checked = True Then
            bat1 += "& echo Wiping Data... & adb -s " & selected & " shell twrp wipe data "
        End If
        If WipeCacheBox.Checked = True Then
            bat1 += "& echo Wiping Cache... & adb -s " & selected & " shell twrp wipe cache "
        End If
        If WipeDalvikBox.Checked = True Then
            bat1 += "& echo Wiping Dalvik Cache... & adb -s " & selected & " shell twrp wipe dalvik "
        End If
        'Zips
        'first
        mainmemory = ""
        ' The folder is both the push destination and the prefix DevicePath uses for install and
        ' rm, so the two stay in step; it ends in a slash so a file name can follow.
        If MainMemoryBox.Checked = True Then
            mainmemory = "/"
        Else
            mainmemory = "/sdcard/"
        End If
        ' Each zip goes push, install, then optional rm before the next zip starts; the local path
        ' is double-quoted so spaces survive cmd and adb push.
        bat1 += "& echo Pushing First Zip... & adb -s " & selected & " push " & ControlChars.Quote & Zip1T.Text & ControlChars.Quote & " " & mainmemory & " & echo Flashing First Zip... & adb -s " & selected & " shell twrp install " & DevicePath(mainmemory, Zip1T.Text) & " & echo First Zip Flashed "
        ' Removes the pushed copy right after its install, using the same device path the install
        ' used.
        If DeleteFilesBox.Checked = True Then
            bat1 += "& echo Deleting First Zip... & adb -s " & selected & " shell rm -f " & DevicePath(mainmemory, Zip1T.Text) & " "
        End If
        'second
        If Name2Box.Checked = True Then
            ' Slots two to five repeat the first slot's sequence, reusing the same folder and
            ' delete setting.
            bat1 += "& echo Pushing Second Zip... & adb -s " & selected & " push " & ControlChars.Quote & Zip2T.Text & ControlChars.Quote & " " & mainmemory & " & echo Flashing Second Zip... & adb -s " & selected & " shell twrp install " & DevicePath(mainmemory, Zip2T.Text) & " & echo Second Zip Flashed "
            If DeleteFilesBox.Checked = True Then
                bat1 += "& echo Deleting Second Zip... & adb -s " & selected & " shell rm -f " & DevicePath(mainmemory, Zip2T.Text) & " "
            End If

        End If
        'third
        If Name3Box.Checked = True Then
            bat1 += "& echo Pushing Third Zip... & adb -s " & selected & " push " & ControlChars.Quote & Zip3T.Text & ControlChars.Quote & " " & mainmemory & " & echo Flashing Third Zip... & adb -s " & selected & " shell twrp install " & DevicePath(mainmemory, Zip3T.Text) & " & echo Third Zip Flashed "
            If DeleteFilesBox.Checked = True Then
                bat1 += "& echo Deleting Third Zip... & adb -s " & selected & " shell rm -f " & DevicePath(mainmemory, Zip3T.Text) & " "
            End If

        End If
        'fourth
        If Name4Box.Checked = True Then
            bat1 += "& echo Pushing Fourth Zip... & adb -s " & selected & " push " & ControlChars.Quote & Zip4T.Text & ControlChars.Quote & " " & mainmemory & " & echo Flashing Fourth Zip... & adb -s " & selected & " shell twrp install " & DevicePath(mainmemory, Zip4T.Text) & " & echo Fourth Zip Flashed "
            If DeleteFilesBox.Checked = True Then
                bat1 += "& echo Deleting Fourth Zip... & adb -s " & selected & " shell rm -f " & DevicePath(mainmemory, Zip4T.Text) & " "
            End If

        End If

        'fifth
        If Name5Box.Checked = True Then
            bat1 += "& echo Pushing Fifth Zip... & adb -s " & selected & " push " & ControlChars.Quote & Zip5T.Text & ControlChars.Quote & " " & mainmemory & " & echo Flashing Fifth Zip... & adb -s " & selected & " shell twrp install " & DevicePath(mainmemory, Zip5T.Text) & " & echo Fifth Zip Flashed "
            If DeleteFilesBox.Checked = True Then
                bat1 += "& echo Deleting Fifth Zip... & adb -s " & selected & " shell rm -f " & DevicePath(mainmemory, Zip5T.Text) & " "
            End If

        End If
        ' Reboot is appended last so it follows every install and delete.
        If RebootBox.Checked = True Then
            bat1 += "& echo Rebooting... & adb -s " & selected & " reboot "
        End If
        ' pause keeps the console open so the output can be read; with Wait set to True, Shell
        ' blocks this handler until the window closes, so Startloop runs only afterwards.
        bat1 += "& pause"
        Shell(bat1, AppWinStyle.NormalFocus, True)
        Main.Startloop()
    End Sub

    'Path on the phone, single-quoted for the device shell and double-quoted for cmd.exe
    Private Function DevicePath(folder As String, localFile As String) As String
        ' Only the file name of the local path is kept. Example: folder "/sdcard/" and
        ' "C:\roms\it's.zip" give /sdcard/it's.zip, returned as "'/sdcard/it'\''s.zip'", where
        ' '\'' closes the single quotes, adds an escaped quote and reopens them.
        Dim remote As String = folder & System.IO.Path.GetFileName(localFile)
        Return ControlChars.Quote & "'" & remote.Replace("'", "'\''") & "'" & ControlChars.Quote
    End Function

    ''' <summary>
    ''' All browse buttons share one FileDialoger, so the zip filter is set again on each click; a
    ''' cancelled dialog leaves the box unchanged.
    ''' </summary>
    Private Sub Dialog1B_Click(sender As Object, e As EventArgs) Handles Dialog1B.Click
        FileDialoger.DefaultExt = ".zip"
        FileDialoger.Filter = "File Zip|*.zip"
        If FileDialoger.ShowDialog() = DialogResult.OK Then
            Zip1T.Text = FileDialoger.FileName
        End If
    End Sub

    Private Sub Dialog2B_Click(sender As Object, e As EventArgs) Handles Dialog2B.Click
        FileDialoger.DefaultExt = ".zip"
        FileDialoger.Filter = "File Zip|*.zip"
        If FileDialoger.ShowDialog() = DialogResult.OK Then
            Zip2T.Text = FileDialoger.FileName
        End If
    End Sub

    Private Sub Dialog3B_Click(sender As Object, e As EventArgs) Handles Dialog3B.Click
        FileDialoger.DefaultExt = ".zip"
        FileDialoger.Filter = "File Zip|*.zip"
        If FileDialoger.ShowDialog() = DialogResult.OK Then
            Zip3T.Text = FileDialoger.FileName
        End If
    End Sub

    Private Sub Dialog4B_Click(sender As Object, e As EventArgs) Handles Dialog4B.Click
        FileDialoger.DefaultExt = ".zip"
        FileDialoger.Filter = "File Zip|*.zip"
        If FileDialoger.ShowDialog() = DialogResult.OK Then
            Zip4T.Text = FileDialoger.FileName
        End If
    End Sub

    Private Sub Dialog5B_Click(sender As Object, e As EventArgs) Handles Dialog5B.Click
        FileDialoger.DefaultExt = ".zip"
        FileDialoger.Filter = "File Zip|*.zip"
        If FileDialoger.ShowDialog() = DialogResult.OK Then
            Zip5T.Text = FileDialoger.FileName
        End If
    End Sub

    ''' <summary>
    ''' Unticking cascades: clearing Name3Box fires its own handler, which disables slot three and
    ''' clears Name4Box, and so on, so a later slot can't stay ticked once an earlier one is
    ''' cleared.
    ''' </summary>
    Private Sub Name2Box_CheckedChanged(sender As Object, e As EventArgs) Handles Name2Box.CheckedChanged
        If Name2Box.Checked = True Then
            Zip2T.Enabled = True
            Dialog2B.Enabled = True
            ' Ticking only enables the next checkbox; it doesn't tick it.
            Name3Box.Enabled = True
        Else
            Zip2T.Enabled = False
            Dialog2B.Enabled = False
            Name3Box.Enabled = False
            Name3Box.Checked = False
            Name4Box.Checked = False
            Name5Box.Checked = False
        End If
    End Sub

    Private Sub Name3Box_CheckedChanged(sender As Object, e As EventArgs) Handles Name3Box.CheckedChanged
        If Name3Box.Checked = True Then
            Zip3T.Enabled = True
            Dialog3B.Enabled = True
            Name4Box.Enabled = True
        Else
            Zip3T.Enabled = False
            Dialog3B.Enabled = False
            Name4Box.Enabled = False
            Name4Box.Checked = False
            Name5Box.Checked = False

        End If
    End Sub

    Private Sub Name4Box_CheckedChanged(sender As Object, e As EventArgs) Handles Name4Box.CheckedChanged
        If Name4Box.Checked = True Then
            Zip4T.Enabled = True
            Dialog4B.Enabled = True
            Name5Box.Enabled = True
        Else
            Zip4T.Enabled = False
            Dialog4B.Enabled = False
            Name5Box.Enabled = False
            Name5Box.Checked = False
        End If
    End Sub

    ''' <summary>
    ''' Last slot, so there is no further checkbox to enable or clear.
    ''' </summary>
    Private Sub Name5Box_CheckedChanged(sender As Object, e As EventArgs) Handles Name5Box.CheckedChanged
        If Name5Box.Checked = True Then
            Zip5T.Enabled = True
            Dialog5B.Enabled = True
        Else
            Zip5T.Enabled = False
            Dialog5B.Enabled = False
        End If
    End Sub

    ''' <summary>
    ''' Only file-list drops get the Copy effect; other dragged data is given no effect here.
    ''' </summary>
    Private Sub Zip1T_DragEnter(sender As Object, e As DragEventArgs) Handles Zip1T.DragEnter
        If e.Data.GetDataPresent(DataFormats.FileDrop) Then
            e.Effect = DragDropEffects.Copy
        End If
    End Sub

    ''' <summary>
    ''' GetData returns an Object that is implicitly converted to a String array; the loop
    ''' overwrites the box for each file, so when several files are dropped the last one wins.
    ''' </summary>
    Private Sub Zip1T_DragDrop(sender As Object, e As DragEventArgs) Handles Zip1T.DragDrop
        Dim files() As String = e.Data.GetData(DataFormats.FileDrop)
        For Each Path As String In files
            Zip1T.Text = Path
        Next
    End Sub

    Private Sub Zip2T_DragEnter(sender As Object, e As DragEventArgs) Handles Zip2T.DragEnter
        If e.Data.GetDataPresent(DataFormats.FileDrop) Then
            e.Effect = DragDropEffects.Copy
        End If
    End Sub

    Private Sub Zip2T_DragDrop(sender As Object, e As DragEventArgs) Handles Zip2T.DragDrop
        Dim files() As String = e.Data.GetData(DataFormats.FileDrop)
        For Each Path As String In files
            Zip2T.Text = Path

        Next
    End Sub

    Private Sub Zip3T_DragEnter(sender As Object, e As DragEventArgs) Handles Zip3T.DragEnter
        If e.Data.GetDataPresent(DataFormats.FileDrop) Then
            e.Effect = DragDropEffects.Copy
        End If
    End Sub

    Private Sub Zip3T_DragDrop(sender As Object, e As DragEventArgs) Handles Zip3T.DragDrop
        Dim files() As String = e.Data.GetData(DataFormats.FileDrop)
        For Each Path As String In files
            Zip3T.Text = Path
        Next
    End Sub

    Private Sub Zip4T_DragEnter(sender As Object, e As DragEventArgs) Handles Zip4T.DragEnter
        If e.Data.GetDataPresent(DataFormats.FileDrop) Then
            e.Effect = DragDropEffects.Copy
        End If
    End Sub

    Private Sub Zip4T_DragDrop(sender As Object, e As DragEventArgs) Handles Zip4T.DragDrop
        Dim files() As String = e.Data.GetData(DataFormats.FileDrop)
        For Each Path As String In files
            Zip4T.Text = Path
        Next
    End Sub

    Private Sub Zip5T_DragEnter(sender As Object, e As DragEventArgs) Handles Zip5T.DragEnter
        If e.Data.GetDataPresent(DataFormats.FileDrop) Then
            e.Effect = DragDropEffects.Copy
        End If
    End Sub

    ''' <summary>
    ''' Same last-file-wins rule as the other slots; the path isn't checked here, only later by
    ''' FlashB_Click.
    ''' </summary>
    Private Sub Zip5T_DragDrop(sender As Object, e As DragEventArgs) Handles Zip5T.DragDrop
        Dim files() As String = e.Data.GetData(DataFormats.FileDrop)
        For Each Path As String In files
            Zip5T.Text = Path
        Next
    End Sub
End Class
