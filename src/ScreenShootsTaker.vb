' Captures screenshots on a connected Android device by running adb through cmd.exe and can pull
' them into a folder on the PC. Both capture buttons follow the same path: stop Main's loop, read
' the selected device and its state from Main.ReadDeviceInfo, confirm screencap exists and that
' /sdcard/Screenshots_tool exists (creating it when missing), name the file from the current time,
' then run screencap. Each early exit and the normal end call Main.Startloop to restart the loop
' stopped at the start. The destination folder is kept in My.Settings.ScreenFolder, loaded on Load
' and saved on Closing. The two check helpers send adb output to a temporary file in the working
' directory, scan it, then delete it.
Imports System.ComponentModel

Public Class ScreenShootsTaker
    Private Sub FolderChooser_Click(sender As Object, e As EventArgs) Handles FolderChooser.Click
        ' A cancelled dialog leaves the box as it was.
        If FolderChooserDialog.ShowDialog() <> DialogResult.OK Then Exit Sub
        DestPathBox.Text = FolderChooserDialog.SelectedPath
    End Sub

    Private Sub ScreenShootsTaker_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' Any failure reading the setting is swallowed, so the form still opens and the box keeps
        ' its designer value.
        Try
            DestPathBox.Text = My.Settings.ScreenFolder
        Catch
        End Try
    End Sub

    Private Sub ScreenShootsTaker_Closing(sender As Object, e As CancelEventArgs) Handles MyBase.Closing
        ' Saved on every close, even when empty, so the next Load restores exactly what was in the
        ' box.
        My.Settings.ScreenFolder = DestPathBox.Text
        My.Settings.Save()
    End Sub

    Private Sub TakeFastScreenShootB_Click(sender As Object, e As EventArgs) Handles TakeFastScreenShootB.Click
        ' Main's loop stays stopped while adb runs, so every return path below calls Startloop
        ' again.
        Main.Closeloop()
        Dim State As String
        Dim Device As String
        Dim Sfolder As String
        Dim screen As String
        Dim ScreencapCheck As String

        ' Index 1 yields either a device serial or one of the sentinels "nodevice", "nodevicef" or
        ' "Error".
        Device = Main.ReadDeviceInfo(1)
        If Device = "nodevice" Then
            MsgBox("No device selected, please choose a device!!!")
            Main.Startloop()
        ElseIf Device = "nodevicef" Then
            MsgBox("No device detected, please connect a device!!!")
            Main.Startloop()
        ElseIf Device = "Error" Then
            MsgBox("Error")
            Main.Startloop()
        Else
            State = Main.ReadDeviceInfo(2)
            ' Only these two states are rechecked through AdbState.Check, whose answer can be a
            ' bare state such as "offline" that the next branch handles.
            If State = "adb offline" Or State = "adb unauthorized" Then
                Dim StateCheck As New AdbState
                State = StateCheck.Check(Device)
            End If

            ' Only "adb device" and "adb recovery" go on; any other string stops the capture.
            If State = "adb device" Or State = "adb recovery" Then
                'continua con la funzione
            ElseIf State = "offline" Or State = "unauthorized" Or State = "sideload" Or State = "fastboot" Then
                MsgBox("Seems your device is " + State + " , in this mode you can't install apks")
                Main.Startloop()
                Exit Sub
            Else
                MsgBox("Your phone is not in Adb or Fastboot mode")
                Main.Startloop()
                Exit Sub
            End If

            ScreencapCheck = CheckScreencap(Device)
            If ScreencapCheck = "ok" Then
            Else
                MsgBox("Error trying to find screencap binary on your device")
                Main.Startloop()
                Exit Sub
            End If

            ' The result is "ok", "no" (folder missing, so mkdir creates it) or "error" (no output
            ' file), and only "error" aborts.
            Sfolder = CheckScreenFolder(Device)
            If Sfolder = "ok" Then
                'dajè creata
            Else
                If Sfolder = "error" Then
                    MsgBox("Error trying to read info from device")
                    Main.Startloop()
                    Exit Sub
                Else
                    'creiamola
                    Shell("cmd.exe /cadb -s " + Device + " shell mkdir /sdcard/Screenshots_tool", vbHide, True)
                End If
            End If


            ' The timestamp becomes the file name on the device and, when imported, on the PC.
            screen = DateFix()

            ' Passing True to Shell waits for adb to finish, and the inner quotes hand the whole
            ' screencap command to the device shell.
            Shell("cmd.exe /cadb -s " + Device + " shell """ + "screencap -p /sdcard/Screenshots_tool/" + screen + ".png" + """", vbHide, True)
            MsgBox("Screenshot saved in /sdcard/Screenshots_tool with name " + screen + ".png")

            Main.Startloop()
        End If
    End Sub
    Private Function CheckScreenFolder(ByVal id As String) As String
        Dim ScreenFolder As String = "no"
        ' The redirect sits outside the quoted remote command, so cmd.exe writes the listing to a
        ' local file relative to the current directory.
        Shell("cmd.exe /cadb -s " + id + " shell """ + "ls -d /sdcard/* | grep " + """" + "Screenshots_tool" + """ " + """" + " > screenfoldercheck", vbHide, True)
        ' A missing file means no output at all, reported as "error" so the caller can tell it
        ' apart from "no".
        If IO.File.Exists("screenfoldercheck") = False Then
            MessageBox.Show("Error")
            Return "error"
        Else
            Dim sr() As String = IO.File.ReadAllLines("screenfoldercheck")
            For i = 0 To sr.Length - 1
                ' Any line containing the name counts, so a folder whose name only contains
                ' "Screenshots_tool" also matches.
                If sr(i).Contains("Screenshots_tool") Then
                    ScreenFolder = "ok"
                    Exit For
                End If
            Next
            Try
                ' Deleted so the next check can't read stale output; a failed delete is ignored.
                My.Computer.FileSystem.DeleteFile("screenfoldercheck")
            Catch

            End Try
            Return ScreenFolder
        End If
    End Function

    Private Function DateFix() As String
        Dim PreparedDate As String
        ' CStr follows the current culture, so only "/", space and ":" are replaced; "d/m/y h:m:s"
        ' becomes "d-m-y-h-m-s".
        PreparedDate = CStr(DateTime.Now)

        PreparedDate = PreparedDate.Replace("/", "-")
        PreparedDate = PreparedDate.Replace(" ", "-")
        PreparedDate = PreparedDate.Replace(":", "-")

        Return PreparedDate
    End Function

    Private Function CheckScreencap(ByVal id As String) As String
        Dim ScreencapCheck As String = "no"
        ' The output of "which screencap" goes to a local file; a missing file returns "no", which
        ' the caller treats the same as a missing binary.
        Shell("cmd.exe /cadb -s " + id + " shell which screencap > checksrceencap", vbHide, True)
        If IO.File.Exists("checksrceencap") = False Then
            MessageBox.Show("Error")
            Return ScreencapCheck
        Else
            Dim sr() As String = IO.File.ReadAllLines("checksrceencap")
            For i = 0 To sr.Length - 1
                If sr(i).Contains("screencap") Then
                    ScreencapCheck = "ok"
                    Exit For
                End If
            Next
            Try
                My.Computer.FileSystem.DeleteFile("checksrceencap")
            Catch

            End Try
            Return ScreencapCheck
        End If
    End Function

    Private Sub ScreenShootandImportB_Click(sender As Object, e As EventArgs) Handles ScreenShootandImportB.Click
        Main.Closeloop()
        ' Read once, so the checks, the pull and the final message all use the same path.
        Dim DestPath As String = DestPathBox.Text

        If DestPath = "" Then
            MsgBox("No folder selected, please choose a folder!!!")
            Main.Startloop()
            Exit Sub
        End If

        If Not IO.Directory.Exists(DestPath) Then
            MsgBox("The folder selected doesn't exist, please choose a folder!!!")
            Main.Startloop()
            Exit Sub
        End If


        Dim State As String
        Dim Device As String
        Dim Sfolder As String
        Dim screen As String
        Dim ScreencapCheck As String

        Device = Main.ReadDeviceInfo(1)
        If Device = "nodevice" Then
            MsgBox("No device selected, please choose a device!!!")
            Main.Startloop()
        ElseIf Device = "nodevicef" Then
            MsgBox("No device detected, please connect a device!!!")
            Main.Startloop()
        ElseIf Device = "Error" Then
            MsgBox("Error")
            Main.Startloop()
        Else
            State = Main.ReadDeviceInfo(2)
            If State = "adb offline" Or State = "adb unauthorized" Then
                Dim StateCheck As New AdbState
                State = StateCheck.Check(Device)
            End If

            If State = "adb device" Or State = "adb recovery" Then
                'continua con la funzione
            ElseIf State = "offline" Or State = "unauthorized" Or State = "sideload" Or State = "fastboot" Then
                MsgBox("Seems your device is " + State + " , in this mode you can't install apks")
                Main.Startloop()
                Exit Sub
            Else
                MsgBox("Your phone is not in Adb or Fastboot mode")
                Main.Startloop()
                Exit Sub
            End If

            ScreencapCheck = CheckScreencap(Device)
            If ScreencapCheck = "ok" Then
            Else
                MsgBox("Error trying to find screencap binary on your device")
                Main.Startloop()
                Exit Sub
            End If

            Sfolder = CheckScreenFolder(Device)
            If Sfolder = "ok" Then
                'dajè creata
            Else
                If Sfolder = "error" Then
                    MsgBox("Error trying to read info from device")
                    Main.Startloop()
                    Exit Sub
                Else
                    'creiamola
                    Shell("cmd.exe /cadb -s " + Device + " shell mkdir /sdcard/Screenshots_tool", vbHide, True)
                End If
            End If


            screen = DateFix()

            ' A single cmd.exe runs screencap and then, after "&", adb pull into DestPath; a
            ' trailing backslash is doubled so it can't escape the closing quote, e.g. C:\Shots\
            ' becomes "C:\Shots\\".
            Shell("cmd.exe /cadb -s " + Device + " shell """ + "screencap -p /sdcard/Screenshots_tool/" + screen + ".png" + """" + " & adb -s " + Device + " pull /sdcard/Screenshots_tool/" + screen + ".png """ + DestPath + If(DestPath.EndsWith("\"), "\", "") + """", vbHide, True)
            ' Success is judged only by the expected file existing in DestPath afterwards, so a
            ' file already there with the same name also counts.
            Dim pulled As Boolean = IO.File.Exists(IO.Path.Combine(DestPath, screen + ".png"))
            If RemoveBox.Checked And pulled Then
                ' Runs only after the pull has returned, since Shell waits for it, and only when the
                ' copy is on the PC.
                Shell("cmd.exe /cadb -s " + Device + " shell """ + "rm /sdcard/Screenshots_tool/" + screen + ".png" + """", vbHide, True)
            Else
            End If
            ' When OpenFolderBox is checked, Explorer opens instead of any message, so a failed
            ' pull shows no warning.
            If OpenFolderBox.Checked Then
                Shell("cmd.exe /cExplorer.exe " + """" + DestPath + """", vbHide, True)
            ElseIf pulled Then
                MsgBox("Screenshot saved in " + IO.Path.Combine(DestPath, screen + ".png"))
            Else
                MsgBox("Error trying to import the screenshot, it is still on your device")
            End If


            Main.Startloop()
        End If
    End Sub

    Private Sub OnlyScreenshootsImporterB_Click(sender As Object, e As EventArgs) Handles OnlyScreenshootsImporterB.Click
        ' Show followed by BringToFront also raises the importer when it is already open.
        AdvancedScreenImporter.Show()
        AdvancedScreenImporter.BringToFront()
    End Sub
End Class
