''' <summary>
''' Lists the PNG screenshots in /sdcard/Screenshots_tool on the selected Android device and copies
''' the checked ones to a local folder with adb pull, optionally deleting them from the phone and
''' opening the folder in Explorer. Each handler pauses the main form's loop with Closeloop,
''' validates the device serial and adb state through Main.ReadDeviceInfo, and calls Startloop
''' before each early return and at its end. Device output is captured by redirecting shell commands
''' into temporary files in the working directory, which are read and then deleted. Loading runs the
''' list refresh, and importing refreshes the list again when done.
''' </summary>
Public Class AdvancedScreenImporter
    Private Sub AdvancedScreenImporter_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' The destination starts as the path from the screenshot form; DialogButton can replace
        ' it.
        Destbox.Text = My.Forms.ScreenShootsTaker.DestPathBox.Text
        ' Calling the handler directly fills the list as soon as the form opens, with the same
        ' device checks as the button.
        CheckB_Click(CheckB, EventArgs.Empty)
    End Sub

    Private Sub CheckB_Click(sender As Object, e As EventArgs) Handles CheckB.Click
        My.Forms.Main.Closeloop()
        Dim serial As String
        ' ReadDeviceInfo(1) yields either a serial or one of the sentinels tested below; the
        ' serial goes into cmd command lines, so IsSafeArgument must accept it too.
        serial = My.Forms.Main.ReadDeviceInfo(1)
        If serial = "nodevice" Then
            MsgBox("No device selected, please choose a device!!!")
            My.Forms.Main.Startloop()
            Return
        ElseIf serial = "nodevicef" Then
            MsgBox("No device detected, please connect a device!!!")
            My.Forms.Main.Startloop()
            Return
        ElseIf serial = "Error" Or Not IsSafeArgument(serial) Then
            MsgBox("Error")
            My.Forms.Main.Startloop()
            Return
        End If

        Dim adbstate As String
        adbstate = My.Forms.Main.ReadDeviceInfo(2)
        If adbstate = "adb offline" Or adbstate = "adb unauthorized" Then
            'there could be problems where the state detection results as offline while the device is online and viceversa 
            'so we need to check it again
            Dim check = New AdbState
            adbstate = check.Check(serial)
        End If
        ' Only "adb device" and "adb recovery" continue; the unprefixed states get a specific
        ' message and anything else the generic one.
        If adbstate = "adb device" Or adbstate = "adb recovery" Then
        Else
            If adbstate = "offline" Or adbstate = "unauthorized" Or adbstate = "sideload" Or adbstate = "fastboot"
                MsgBox("Seems your device is " + adbstate + " , in this mode you can't install apks")
                My.Forms.Main.Startloop()
                Return
            Else
                MsgBox("Your phone is not in Adb or Fastboot mode")
                My.Forms.Main.Startloop()
                Return
            End If
        End If

        Dim name As String = ""
        Dim count As Integer = 0
        ScreenList.Items.Clear()
        ' The final True makes Shell wait, so the redirected file is complete before it is read;
        ' quoting the remote command lets the glob expand on the device.
        Shell("cmd.exe /c" + "adb -s " + serial + " shell " + """" + "ls -d /sdcard/Screenshots_tool/*.png" + """" + " > " + "screencheck", AppWinStyle.Hide, True)
        Dim lines() As String = System.IO.File.ReadAllLines("screencheck")
        Dim i As Integer
        For i = 0 To lines.Length - 1
            If lines(i) = "" Then
                Continue For
            End If
            ' Keeps only the file name, e.g. "/sdcard/Screenshots_tool/a.png" becomes "a.png".
            name = lines(i).Replace("/sdcard/Screenshots_tool/", "")
            ' The empty first column carries the checkbox; the name goes into SubItems(1), which
            ' ImportB reads back.
            ScreenList.Items.Add("")
            ' count is the number of items actually added, because blank lines are skipped and i would
            ' drift. For example, if lines = {"a.png", "", "b.png"}, the items get indexes 0 and
            ' 1.
            ScreenList.Items(count).SubItems.Add(name)
            count = count + 1
        Next
        ' A failed delete is ignored; the next refresh overwrites the file anyway.
        If My.Computer.FileSystem.FileExists("screencheck") Then
            Try
                My.Computer.FileSystem.DeleteFile("screencheck")
            Catch
            End Try
        End If
        My.Forms.Main.Startloop()
    End Sub

    Private Sub DialogButton_Click(sender As Object, e As EventArgs) Handles DialogButton.Click
        ' Cancelling leaves the current destination unchanged.
        If FolderChooserDialog.ShowDialog() <> DialogResult.OK Then Return
        Destbox.Text = FolderChooserDialog.SelectedPath
    End Sub

    Private Sub ImportB_Click(sender As Object, e As EventArgs) Handles ImportB.Click
        My.Forms.Main.Closeloop()
        Dim dir As String
        dir = Destbox.Text
        ' The local folder is validated before any adb call is made.
        If dir = "" Then
            MsgBox("No folder selected, please choose a folder!!!")
            My.Forms.Main.Startloop()
            Return
        ElseIf System.IO.Directory.Exists(dir) = False Then
            MsgBox("The folder selected doesn't exist, please choose a folder!!!")
            My.Forms.Main.Startloop()
            Return
        End If
        Dim serial As String
        serial = My.Forms.Main.ReadDeviceInfo(1)
        If serial = "nodevice" Then
            MsgBox("No device selected, please choose a device!!!")
            My.Forms.Main.Startloop()
            Return
        ElseIf serial = "nodevicef" Then
            MsgBox("No device detected, please connect a device!!!")
            My.Forms.Main.Startloop()
            Return
        ElseIf serial = "Error" Or Not IsSafeArgument(serial) Then
            MsgBox("Error")
            My.Forms.Main.Startloop()
            Return
        End If

        Dim adbstate As String
        adbstate = My.Forms.Main.ReadDeviceInfo(2)
        If adbstate = "adb offline" Or adbstate = "adb unauthorized" Then
            'there could be problems where the state detection results as offline while the device is online and viceversa 
            'so we need to check it again
            Dim check = New AdbState
            adbstate = check.Check(serial)
        End If
        If adbstate = "adb device" Or adbstate = "adb recovery" Then
        Else
            If adbstate = "offline" Or adbstate = "unauthorized" Or adbstate = "sideload" Or adbstate = "fastboot"
                MsgBox("Seems your device is " + adbstate + " , in this mode you can't install apks")
                My.Forms.Main.Startloop()
                Return
            Else
                MsgBox("Your phone is not in Adb or Fastboot mode")
                My.Forms.Main.Startloop()
                Return
            End If
        End If

        Dim fc As String
        ' Any result other than "ok", including "error" and "no", stops the import.
        fc = CheckScreenFolder(serial)
        If fc = "ok" Then

        Else
            MsgBox("Error trying to find tool screen folder")
            My.Forms.Main.Startloop()
            Return
        End If

        Dim screenshot As String = ""
        Dim count As Integer = 0
        Dim amount As Integer
        amount = ScreenList.Items.Count
        For i = 0 To amount - 1
            If (ScreenList.Items(i).Checked) Then
                count = count + 1
                screenshot = ScreenList.Items(i).SubItems(1).Text
                ' A rejected name is still counted, so "No Screenshots selected" appears
                ' only when nothing was checked.
                If Not IsSafeArgument(screenshot) Then
                    Continue For
                End If
                ' When dir ends with "\", another "\" is appended, so C:\shots\ is passed as
                ' "C:\shots\\" and the trailing backslash cannot escape the closing quote.
                Shell("cmd.exe /c" + "adb -s " + serial + " pull " + "/sdcard/Screenshots_tool/" + screenshot + " " + """" + dir + If(dir.EndsWith("\"), "\", "") + """", AppWinStyle.Hide, True)
                ' Removed from the phone only once its copy is on the PC.
                If RemoveBox.Checked = True And System.IO.File.Exists(System.IO.Path.Combine(dir, screenshot)) Then
                    Shell("cmd.exe /c" + "adb -s " + serial + " shell " + """" + "rm /sdcard/Screenshots_tool/" + screenshot + """", AppWinStyle.Hide, True)
                Else

                End If
            End If
        Next
        ' With nothing checked, the list is refreshed and the method returns without opening
        ' Explorer.
        If count = 0 Then
            MsgBox("No Screenshots selected")
            CheckB.PerformClick()
            My.Forms.Main.Startloop()
            Return
        End If
        If OpenFolderBox.Checked = True Then
            Shell("cmd.exe /c" + "Explorer.exe " + """" + dir + """", AppWinStyle.Hide, True)
        Else
            MsgBox("Screenshots saved in " + dir + screenshot)
        End If
        ' Refreshing shows the device folder after any removals.
        CheckB.PerformClick()
        My.Forms.Main.Startloop()
    End Sub

    ''' <summary>
    ''' Returns "ok" when any line of the grep-filtered listing contains Screenshots_tool, "no" when
    ''' none does, and "error" when the output file was not created.
    ''' </summary>
    Private Function CheckScreenFolder(id As String) As String
        Dim result As String = "no"
        Shell("cmd.exe /c" + "adb -s " + id + " shell " + """" + "ls -d /sdcard/* | grep ""Screenshots_tool"" " + """" + " > " + "screenfoldercheck", AppWinStyle.Hide, True)
        If System.IO.File.Exists("screenfoldercheck") = False Then
            MessageBox.Show("Error")
            Return "error"
        Else
            Dim lines() As String = System.IO.File.ReadAllLines("screenfoldercheck")
            Dim i As Integer
            For i = 0 To lines.Length - 1
                If (lines(i).Contains("Screenshots_tool")) Then
                    result = "ok"
                    Exit For
                End If
            Next
        End If
        ' Reached only after the file was read; the "error" path returns earlier, when there is no
        ' file to delete.
        Try
            My.Computer.FileSystem.DeleteFile("screenfoldercheck")
        Catch
        End Try
        Return result
    End Function

    ''' <summary>
    ''' Empty or null input counts as acceptable; otherwise any quote, cmd or shell metacharacter,
    ''' CR or LF rejects the value, e.g. "shot_1.png" passes and "a&amp;b.png" fails.
    ''' </summary>
    Private Function IsSafeArgument(value As String) As Boolean
        If String.IsNullOrEmpty(value) Then
            Return True
        End If
        Return value.IndexOfAny(New Char() {""""c, "&"c, "|"c, "<"c, ">"c, "^"c, "%"c, ";"c, "$"c, "`"c, "'"c, ControlChars.Cr, ControlChars.Lf}) < 0
    End Function
End Class
