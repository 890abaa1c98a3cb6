' Collects .apk paths into a checkable list from a file dialog or by drag-and-drop, removes
' checked rows, and installs checked rows on one device by running adb through cmd.exe. Each row
' has an empty first column and the path in subitem 1, which the install step reads back.
' Installing pauses Main's loop with Closeloop, reads the serial and state from
' Main.ReadDeviceInfo, and every exit path calls Startloop again.
Imports System.IO

Public Class ApkInstaller
    ''' <summary>
    ''' Wraps paths and the serial so that spaces inside them survive cmd parsing.
    ''' </summary>
    Dim quote As String = ControlChars.Quote

    Private Sub FileManager_Click(sender As Object, e As EventArgs) Handles FileManager.Click
        ' Starts at the current row count so that new rows are addressed after existing ones; with
        ' 3 rows, the first added file lands at index 3.
        Dim index As Integer = ApkList.Items.Count
        Dim apk As String

        ApkFileDialog.DefaultExt = ".apk"
        ApkFileDialog.Filter = "File Apk|*.apk"

        If ApkFileDialog.ShowDialog() <> DialogResult.OK Then Exit Sub

        For Each apk In ApkFileDialog.FileNames
            ' Only files whose extension equals ".apk" are added; other selected files are skipped
            ' silently.
            If Path.GetExtension(apk) = ".apk" Then
                ApkList.Items.Add("")
                ApkList.Items.Item(index).Checked = True
                ApkList.Items.Item(index).SubItems.Add(apk)
                index = index + 1
            End If
        Next


    End Sub

    Private Sub CleanListB_Click(sender As Object, e As EventArgs) Handles CleanListB.Click
        Dim count As Integer = ApkList.Items.Count
        Dim checkedCount As Integer = 0
        ' A VB upper bound of count gives count+1 slots, enough even when every row is checked.
        Dim checkedIndexes() As Integer = New Integer(count) {}
        Dim index As Integer

        For i As Integer = 0 To count - 1 Step 1
            If ApkList.Items.Item(i).Checked = True Then checkedIndexes(checkedCount) = i : checkedCount = checkedCount + 1
        Next

        ' Removes from the highest index down so that each removal leaves lower indexes still
        ' valid; with rows 1 and 3 checked, row 3 goes first and row 1 stays at 1.
        For index = checkedCount - 1 To 0 Step -1
            If ApkList.Items.Item(checkedIndexes(index)).Checked = True Then ApkList.Items.Item(checkedIndexes(index)).Remove()
        Next

    End Sub

    Private Sub ApkList_DragDrop(sender As Object, e As DragEventArgs) Handles ApkList.DragDrop
        Dim index As Integer = ApkList.Items.Count
        Dim apk As String()

        apk = CType(e.Data.GetData(DataFormats.FileDrop), String())

        For Each apkPath As String In apk
            If Path.GetExtension(apkPath) = ".apk" Then
                ApkList.Items.Add("")
                ApkList.Items.Item(index).Checked = True
                ApkList.Items.Item(index).SubItems.Add(apkPath)
                index = index + 1
            End If
        Next
    End Sub

    Private Sub ApkList_DragEnter(sender As Object, e As DragEventArgs) Handles ApkList.DragEnter
        If e.Data.GetDataPresent(DataFormats.FileDrop) Then
            ' Allowing Copy for file drops lets DragDrop fire; any other data gets no effect and
            ' cannot be dropped.
            e.Effect = DragDropEffects.Copy
        End If

    End Sub

    Private Sub InstallButton_Click(sender As Object, e As EventArgs) Handles InstallButton.Click

        Dim serial As String

        Main.Closeloop()

        ' Returns either a serial or one of the sentinel strings tested below.
        serial = Main.ReadDeviceInfo(1)

        If serial = "nodevice" Then
            MsgBox("No device selected, please choose a device!!!")
            Main.Startloop()
            Exit Sub
        ElseIf serial = "nodevicef" Then
            MsgBox("No device detected, please connect a device!!!")
            Main.Startloop()
            Exit Sub
        ElseIf serial = "Error" Then
            MsgBox("Error")
            Main.Startloop()
            Exit Sub
        End If

        Dim state As String = Main.ReadDeviceInfo(2)
        Dim stateCheck As AdbState

        ' Only these two states are rechecked; the result of Check replaces state.
        If state = "adb offline" Or state = "adb unauthorized" Then
            stateCheck = New AdbState
            state = stateCheck.Check(serial)
        End If

        ' Only "adb device" continues; the empty branch falls through to building commands.
        If state = "adb device" Then
        ElseIf state = "offline" Or state = "unauthorized" Or state = "sideload" Or state = "fastboot" Or state = "adb recovery" Then
            MsgBox("Seems your device is " + state + " , in this mode you can't install apks")
            Main.Startloop()
            Exit Sub
        Else
            MsgBox("Your phone is not in Adb or Fastboot mode")
            Main.Startloop()
            Exit Sub
        End If

        Dim count As Integer = ApkList.Items.Count()
        Dim total = 0
        Dim apkPath As String
        Dim command As String = ""
        Dim reinstall As String = ""

        If (ForceBox.Checked = True) Then
            ' The trailing space keeps the flag apart from the quoted path that follows.
            reinstall = "-r "
        Else
            reinstall = ""
        End If

        ' Each install is chained onto this one /c line with "&", so a single console runs them in
        ' sequence.
        command = "cmd.exe /cTITLE APK Installer & @echo off"

        For i As Integer = 0 To count - 1 Step 1
            If ApkList.Items.Item(i).Checked = True Then
                total = total + 1
                apkPath = ApkList.Items.Item(i).SubItems(1).Text
                Try
                    ' cmd.exe takes at most 8191 characters a line, so a long list runs in several consoles.
                    If command.Length > 7000 Then
                        ' Waiting for the console to close keeps batches in order; once the line
                        ' passes 7000 characters, it runs before the next apk is appended.
                        Shell(command, AppWinStyle.NormalFocus, True)
                        command = "cmd.exe /cTITLE APK Installer & @echo off"
                    End If
                    command = command + " & echo Installing: " + quote + apkPath + quote + " & adb -s " + quote + serial + quote + " install " + reinstall + quote + apkPath + quote
                Catch
                    MsgBox("Too apks selected, please choose less apks")
                    Main.Startloop()
                    Exit Sub
                End Try
            End If
        Next

        ' The command still holds its header when no row is checked, so total is the test for
        ' having anything to run.
        If total = 0 Then
            MsgBox("No apk selected")
            Main.Startloop()
            Exit Sub
        End If

        ' Only this last batch ends with pause, leaving its console open so the output can be
        ' read.
        Shell(command & " & pause", AppWinStyle.NormalFocus, True) 'Command full command line send to cmd.exe and execute

        Main.Startloop()
        Exit Sub

    End Sub

    Private Sub ApkInstaller_Load(sender As Object, e As EventArgs) Handles MyBase.Load
    End Sub
End Class
