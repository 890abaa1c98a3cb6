Public Class AdvancedOptions
    ''' <summary>
    ''' Holds a double-quote character, used to wrap file paths in the shell commands so a path with
    ''' spaces reaches fastboot or adb as one argument.
    ''' </summary>
    Private quote As String = ControlChars.Quote

    Private Sub FreeAdbTerminal_Click(sender As Object, e As EventArgs) Handles FreeAdbTerminal.Click
        ' "/k" keeps the console open for typing commands after the title and clear-screen steps.
        Shell("cmd.exe /kecho off & TITLE Fastboot and Adb Terminal & cls & echo write yours commands", AppWinStyle.NormalFocus)
    End Sub

    Private Sub XdaLink_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs) Handles XdaLink.LinkClicked
        System.Diagnostics.Process.Start("http://forum.xda-developers.com/android/software/tool-tool-one-driversunlocktwrpfactory-t3358711")
    End Sub

    Private Sub AdvancedOptions_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        LabelVersion.Text = "Version: " & My.Application.Info.Version.ToString
    End Sub

    Private Sub ADBFileManager_Click(sender As Object, e As EventArgs)

    End Sub

    Private Sub FManagerP_Click(sender As Object, e As EventArgs) Handles FManagerP.Click
        FDialogP.DefaultExt = ".img"
        FDialogP.Filter = "File Image|*.img"
        ' A cancelled dialog leaves the box as it was.
        If FDialogP.ShowDialog() <> DialogResult.OK Then Exit Sub
        FilePathBox.Text = FDialogP.FileName
    End Sub

    Private Sub FilePathBox_DragDrop(sender As Object, e As DragEventArgs) Handles FilePathBox.DragDrop
        ' If several files are dropped, the last one wins.
        Dim arr() As String = e.Data.GetData(DataFormats.FileDrop)
        For Each file As String In arr
            FilePathBox.Text = file
        Next
    End Sub

    Private Sub FilePathBox_DragEnter(sender As Object, e As DragEventArgs) Handles FilePathBox.DragEnter
        ' Only file drops are accepted; other data is refused.
        If e.Data.GetDataPresent(DataFormats.FileDrop) = True Then
            e.Effect = DragDropEffects.Copy
        End If
    End Sub

    Private Sub FManagerS_Click(sender As Object, e As EventArgs) Handles FManagerS.Click
        FDialogS.DefaultExt = ".zip"
        FDialogS.Filter = "File Zip|*.zip"
        If FDialogS.ShowDialog() <> DialogResult.OK Then Exit Sub
        ZipPathBox.Text = FDialogS.FileName
    End Sub

    Private Sub ZipPathBox_DragDrop(sender As Object, e As DragEventArgs) Handles ZipPathBox.DragDrop
        Dim arr() As String = e.Data.GetData(DataFormats.FileDrop)
        For Each file As String In arr
            ZipPathBox.Text = file
        Next
    End Sub

    Private Sub ZipPathBox_DragEnter(sender As Object, e As DragEventArgs) Handles ZipPathBox.DragEnter
        If e.Data.GetDataPresent(DataFormats.FileDrop) = True Then
            e.Effect = DragDropEffects.Copy
        End If
    End Sub

    Private Sub FlashPartitionB_Click(sender As Object, e As EventArgs) Handles FlashPartitionB.Click
        ' The loop is stopped before the device is queried, and every return below restarts it.
        Main.Closeloop()

        ' Gives the selected serial, or one of the markers "nodevice", "nodevicef" or "Error"; any
        ' other value is used as the serial for "-s".
        Dim serial As String = Main.ReadDeviceInfo(1)
        If serial = "nodevice" Then
            MsgBox("No device selected, please choose a device!!!")
            Main.Startloop()
            Return
        ElseIf serial = "nodevicef" Then
            MsgBox("No device detected, please connect a device!!!")
            Main.Startloop()
            Return
        ElseIf serial = "Error" Then
            MsgBox("Error")
            Main.Startloop()
            Return
        Else

            Dim state As String = Main.ReadDeviceInfo(2)

            ' An offline or unauthorized state is checked again for this serial, and the result
            ' replaces the state.
            If state = "adb offline" Or state = "adb unauthorized" Then
                Dim stateCheck As New AdbState
                state = stateCheck.Check(serial)
            End If

            ' In adb or recovery mode the user is offered a reboot to fastboot; the flash goes
            ' ahead only after "yes".
            If state = "adb device" Or state = "adb recovery" Then

                Dim rebooter As New FastbootRebooter

                rebooter.ValueAssign(serial)
                rebooter.ShowDialog()
                Dim reboot As String = rebooter.Chooser

                If reboot = "yes" Then
                ElseIf reboot = "no" Then
                    MsgBox("Seems your device is " & state & " , in this mode you can't flash a partition")
                    Main.Startloop()
                    Return
                End If

            ElseIf state = "fastboot" Then
            ElseIf state = "offline" Or state = "unauthorized" Or state = "sideload" Then
                MsgBox("Seems your device is " & state & " , in this mode you can't flash a partition")
                Main.Startloop()
                Return
            Else
                MsgBox("Your phone is not in Adb or Fastboot mode")
                Main.Startloop()
                Return
            End If

            Dim partition As String = PartNameBox.Text
            Dim imagePath As String = FilePathBox.Text

            ' The placeholder text counts as empty.
            If partition = "" Or partition = "Partition Name" Then
                MsgBox("No partition writed")
                Main.Startloop()
                Return
            End If

            ' The partition name is put into the command line without quotes, so only letters,
            ' digits, underscore and hyphen are allowed; a space or "&" would split the argument
            ' or start another command.
            If Not System.Text.RegularExpressions.Regex.IsMatch(partition, "^[A-Za-z0-9_-]+$") Then
                MsgBox("Invalid partition name")
                Main.Startloop()
                Return
            End If

            If imagePath = "" Or imagePath = "File Path" Then
                MsgBox("No file selected")
                Main.Startloop()
                Return
            End If


            If System.IO.File.Exists(imagePath) = False Then
                MsgBox("The selected file doesn't exist")
                Main.Startloop()
                Return
            End If

            ' "/c" closes the window when fastboot exits. Shell does not wait, so the loop
            ' restarts while flashing is still running.
            Shell("cmd.exe /cfastboot -s " + serial + " flash " + partition + " " + quote + imagePath + quote, AppWinStyle.NormalFocus)

            Main.Startloop()
            Return
        End If
    End Sub

    Private Sub FlashSideloadB_Click(sender As Object, e As EventArgs) Handles FlashSideloadB.Click

        Dim serial As String = Main.ReadDeviceInfo(1)
        If serial = "nodevice" Then
            MsgBox("No device selected, please choose a device!!!")
            Main.Startloop()
            Return
        ElseIf serial = "nodevicef" Then
            MsgBox("No device detected, please connect a device!!!")
            Main.Startloop()
            Return
        ElseIf serial = "Error" Then
            MsgBox("Error")
            Main.Startloop()
            Return
        Else

            Dim state As String = Main.ReadDeviceInfo(2)

            If state = "adb offline" Or state = "adb unauthorized" Then
                Dim stateCheck As New AdbState
                state = stateCheck.Check(serial)
            End If

            ' Sideload is allowed only when the device is already in sideload mode.
            If state = "sideload" Then
            ElseIf state = "offline" Or state = "unauthorized" Or state = "adb recovery" Or state = "adb device" Or state = "fastboot" Then
                MsgBox("Seems your device is " & state & " , in this mode you can't use sideload option")
                Main.Startloop()
                Return
            Else
                MsgBox("Your phone is not in Adb or Fastboot mode")
                Main.Startloop()
                Return
            End If

            Dim zipPath As String = ZipPathBox.Text

            If zipPath = "" Or zipPath = ".Zip File" Then
                MsgBox("No file selected")
                Main.Startloop()
                Return
            End If

            If System.IO.File.Exists(zipPath) = False Then
                MsgBox("The selected file doesn't exist")
                Main.Startloop()
                Return
            End If

            ' "& pause" keeps the window open after sideload ends, so the output can be read
            ' before "/c" closes it.
            Shell("cmd.exe /cadb -s " & serial & " sideload " & quote & zipPath & quote & " & pause", AppWinStyle.NormalFocus)

            Main.Startloop()
            Return
        End If
    End Sub

    Private Sub ContactB_Click(sender As Object, e As EventArgs) Handles ContactB.Click

        ContactForm.Show()
        ContactForm.BringToFront()
    End Sub

    Private Sub WideAdb_Click(sender As Object, e As EventArgs) Handles WideAdb.Click
        WideAdbManager.Show()
        WideAdbManager.BringToFront()
    End Sub

    Private Sub OpenToolFolderB_Click(sender As Object, e As EventArgs) Handles OpenToolFolderB.Click

        ' "." is the process working directory. Wait blocks only until cmd has launched explorer.
        Shell("cmd.exe /cexplorer .", AppWinStyle.Hide, True)
    End Sub

    Private Sub DeleteFilesB_Click(sender As Object, e As EventArgs) Handles DeleteFilesB.Click
        DeleteFiles.Show()
        DeleteFiles.BringToFront()
    End Sub

    Private Sub ADBFMB_Click(sender As Object, e As EventArgs) Handles ADBFMB.Click
        ADBFileManager.Show()
        ADBFileManager.BringToFront()
    End Sub
End Class
