' Lets the user pick a package-list text file, by dialog or drag and drop, and uninstalls the
' listed packages for user 0 on a connected Android device over adb. DebloatB_Click checks that
' the file exists and that its first line is the marker "toolallinonedebloater". It then pauses
' Main's loop with Closeloop and validates the device serial and state, calling Startloop before
' each exit after that point. The installed packages are written to a file named unins in the
' working directory. Each listed package found there is added to cmd lines that run in visible
' consoles.
Imports System.Text.RegularExpressions

Public Class Debloat
    ''' <summary>
    ''' Allows only letters, digits, dot, underscore, colon and hyphen, so a serial or package name
    ''' containing characters such as &amp; or | is rejected before being joined into cmd lines.
    ''' </summary>
    Private Shared ReadOnly SafeArg As New Regex("^[A-Za-z0-9._:\-]+$")

    Private Sub SelectDlist_Click(sender As Object, e As EventArgs) Handles SelectDlist.Click
        DListFileDialog.DefaultExt = ".txt"
        DListFileDialog.Filter = "File Image|*.txt"
        If DListFileDialog.ShowDialog() <> DialogResult.OK Then Exit Sub
        DListT.Text = DListFileDialog.FileName
    End Sub

    Private Sub DListT_DragDrop(sender As Object, e As DragEventArgs) Handles DListT.DragDrop
        ' Only the last dropped path stays in the box, since each pass overwrites the text.
        Dim files As String() = e.Data.GetData(DataFormats.FileDrop)

        For Each file As String In files
            DListT.Text = file
        Next
    End Sub

    Private Sub DListT_DragEnter(sender As Object, e As DragEventArgs) Handles DListT.DragEnter
        If e.Data.GetDataPresent(DataFormats.FileDrop) Then
            e.Effect = DragDropEffects.Copy
        End If
    End Sub

    Private Sub DebloatB_Click(sender As Object, e As EventArgs) Handles DebloatB.Click
        If My.Computer.FileSystem.FileExists(DListT.Text) = True Then
            'Valid Path
        Else
            MsgBox("File " & DListT.Text & " doesn't exist, try again!!!")
            Exit Sub
        End If
        Dim Packages As String() = IO.File.ReadAllLines(DListT.Text)
        If Packages.Length > 0 AndAlso Packages(0) = "toolallinonedebloater" Then
            'Valid list
        Else
            MsgBox("Seems that the file is not valid, use another one")
            Exit Sub
        End If
        ' Closeloop is paired with Startloop, and every exit path below calls Startloop again.
        Main.Closeloop()
        Dim serial As String
        serial = Main.ReadDeviceInfo(1)
        If serial = "nodevice" Then
            MsgBox("No device selected, please choose a device!!!")
            Main.Startloop()
            Exit Sub
        ElseIf serial = "nodevicef" Then
            MsgBox("No device detected, please connect a device!!!")
            Main.Startloop()
            Exit Sub
        ElseIf serial = "Error" Or Not SafeArg.IsMatch(If(serial, "")) Then
            MsgBox("Error")
            Main.Startloop()
            Exit Sub
        End If
        Dim state As String
        state = Main.ReadDeviceInfo(2)
        ' Offline or unauthorized states are rechecked through AdbState, and its result replaces
        ' state for the tests below.
        If state = "adb offline" Or state = "adb unauthorized" Then
            Dim stateCheck As AdbState = New AdbState
            state = stateCheck.Check(serial)
        End If
        If state = "adb device" Then
            'do nothing 
        ElseIf state = "offline" Or state = "unauthorized" Or state = "sideload" Or state = "fastboot" Or state = "adb recovery" Then
            MsgBox("Seems your device is " & state & " , in this mode you can't install apks")
            Main.Startloop()
            Exit Sub
        Else
            MsgBox("Your phone is not in Adb or Fastboot mode")
            Main.Startloop()
            Exit Sub
        End If
        Dim command, list As String
        command = "cmd.exe /c@echo off"
        ' The third argument True waits for adb to finish, so unins is complete before it is read.
        Shell("cmd.exe /cadb -s " & serial & " shell ""pm list packages | grep ''"" > unins", AppWinStyle.Hide, True)
        list = IO.File.ReadAllText("unins")
        For i = 1 To Packages.Length - 1
            ' Contains is a substring test on the whole listing, so a listed name that is part of
            ' a longer installed name also passes.
            If Packages(i) <> "" And list.Contains(Packages(i)) And SafeArg.IsMatch(Packages(i)) Then
                ' cmd.exe takes at most 8191 characters a line, so a long list runs in several consoles.
                If command.Length > 7000 Then
                    Shell(command, AppWinStyle.NormalFocus, True)
                    command = "cmd.exe /c@echo off"
                End If
                ' -k keeps app data and --user 0 removes the package for the primary user only;
                ' each entry adds an echo and an adb call, joined by &.
                command = command & " & echo " & "Uninstalling " & Packages(i) & "... & adb -s " & serial & " shell pm uninstall -k --user 0 " & Packages(i)
            End If
        Next
        ' The final batch runs even when no package matched, and pause keeps its console open.
        Shell(command & " & pause", AppWinStyle.NormalFocus, True)
        Main.Startloop()
    End Sub

    Private Sub AdvancedGuideB_Click(sender As Object, e As EventArgs) Handles AdvancedGuideB.Click
        Process.Start("https://guides.example/debloater-guide/")
    End Sub
End Class
