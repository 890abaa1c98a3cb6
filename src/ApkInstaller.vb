Imports System.IO

Public Class ApkInstaller
    Dim vir As String = ControlChars.Quote

    Private Sub FileManager_Click(sender As Object, e As EventArgs) Handles FileManager.Click
        Dim coun As Integer = ApkList.Items.Count
        Dim apk As String

        ApkFileDialog.DefaultExt = ".apk"
        ApkFileDialog.Filter = "File Apk|*.apk"

        If ApkFileDialog.ShowDialog() <> DialogResult.OK Then Exit Sub

        For Each apk In ApkFileDialog.FileNames
            ' The comparison is case-sensitive, so only a lowercase ".apk" is added.
            If Path.GetExtension(apk) = ".apk" Then
                ApkList.Items.Add("")
                ApkList.Items.Item(coun).Checked = True
                ApkList.Items.Item(coun).SubItems.Add(apk)
                coun = coun + 1
            End If
        Next


    End Sub

    Private Sub CleanListB_Click(sender As Object, e As EventArgs) Handles CleanListB.Click
        Dim count As Integer = ApkList.Items.Count
        Dim tot As Integer = 0
        ' Holds count + 1 slots, so even a fully checked list fits.
        Dim iC() As Integer = New Integer(count) {}
        Dim ipp As Integer

        For i As Integer = 0 To count - 1 Step 1
            If ApkList.Items.Item(i).Checked = True Then iC(tot) = i : tot = tot + 1
        Next

        ' Removing from the highest index down keeps the lower stored indexes valid.
        For ipp = tot - 1 To 0 Step -1
            If ApkList.Items.Item(iC(ipp)).Checked = True Then ApkList.Items.Item(iC(ipp)).Remove()
        Next

    End Sub

    Private Sub ApkList_DragDrop(sender As Object, e As DragEventArgs) Handles ApkList.DragDrop
        Dim coun As Integer = ApkList.Items.Count
        Dim apk As String()

        apk = CType(e.Data.GetData(DataFormats.FileDrop), String())

        For Each apkPath As String In apk
            If Path.GetExtension(apkPath) = ".apk" Then
                ApkList.Items.Add("")
                ApkList.Items.Item(coun).Checked = True
                ApkList.Items.Item(coun).SubItems.Add(apkPath)
                coun = coun + 1
            End If
        Next
    End Sub

    Private Sub ApkList_DragEnter(sender As Object, e As DragEventArgs) Handles ApkList.DragEnter
        If e.Data.GetDataPresent(DataFormats.FileDrop) Then
            ' Without Copy the drop is refused, so DragDrop only sees file drops.
            e.Effect = DragDropEffects.Copy
        End If

    End Sub

    Private Sub InstallButton_Click(sender As Object, e As EventArgs) Handles InstallButton.Click

        Dim serient As String

        ' Every exit path below must call Main.Startloop again to undo this.
        Main.Closeloop()

        serient = Main.ReadDeviceInfo(1)

        If serient = "nodevice" Then
            MsgBox("No device selected, please choose a device!!!")
            Main.Startloop()
            Exit Sub
        ElseIf serient = "nodevicef" Then
            MsgBox("No device detected, please connect a device!!!")
            Main.Startloop()
            Exit Sub
        ElseIf serient = "Error" Then
            MsgBox("Error")
            Main.Startloop()
            Exit Sub
        End If

        Dim estat As String = Main.ReadDeviceInfo(2)
        Dim checkad As AdbState

        ' Only these two states are rechecked; the result of Check replaces estat.
        If estat = "adb offline" Or estat = "adb unauthorized" Then
            checkad = New AdbState
            estat = checkad.Check(serient)
        End If

        If estat = "adb device" Then
        ElseIf estat = "offline" Or estat = "unauthorized" Or estat = "sideload" Or estat = "fastboot" Or estat = "adb recovery" Then
            MsgBox("Seems your device is " + estat + " , in this mode you can't install apks")
            Main.Startloop()
            Exit Sub
        Else
            MsgBox("Your phone is not in Adb or Fastboot mode")
            Main.Startloop()
            Exit Sub
        End If

        Dim count As Integer = ApkList.Items.Count()
        Dim total = 0
        Dim cart As String
        Dim command As String = ""
        Dim OtherC As String = ""

        If (ForceBox.Checked = True) Then
            ' adb's -r reinstalls over an existing app; the trailing space separates it from the
            ' quoted path.
            OtherC = "-r "
        Else
            OtherC = ""
        End If

        command = "cmd.exe /cTITLE APK Installer & @echo off"

        For i As Integer = 0 To count - 1 Step 1
            If ApkList.Items.Item(i).Checked = True Then
                total = total + 1
                ' SubItems(0) is the empty checkbox column; index 1 holds the path.
                cart = ApkList.Items.Item(i).SubItems(1).Text
                Try
                    ' cmd.exe takes at most 8191 characters a line, so a long list runs in several consoles.
                    If command.Length > 7000 Then
                        Shell(command, AppWinStyle.NormalFocus, True)
                        command = "cmd.exe /cTITLE APK Installer & @echo off"
                    End If
                    ' Paths and serial are quoted so spaces survive; "&" runs each install even if
                    ' an earlier one fails.
                    command = command + " & echo Installing: " + vir + cart + vir + " & adb -s " + vir + serient + vir + " install " + OtherC + vir + cart + vir
                Catch
                    MsgBox("Too apks selected, please choose less apks")
                    Main.Startloop()
                    Exit Sub
                End Try
            End If
        Next

        If total = 0 Then
            MsgBox("No apk selected")
            Main.Startloop()
            Exit Sub
        End If

        ' Wait is True, so the form blocks until the console closes; the trailing pause keeps the
        ' window open until a key is pressed.
        Shell(command & " & pause", AppWinStyle.NormalFocus, True) 'Command full command line send to cmd.exe and execute

        Main.Startloop()
        Exit Sub

    End Sub

    Private Sub ApkInstaller_Load(sender As Object, e As EventArgs) Handles MyBase.Load
    End Sub
End Class
