''' <summary>
''' Offers two ways to unlock the bootloader: run fastboot "oem unlock" on the selected device
''' directly, or hand off to the branded unlocker form. The direct path pauses Main's loop and reads
''' the device's serial and state from Main. A device in adb or recovery goes through the
''' FastbootRebooter prompt first, and then fastboot runs in a visible console. Every exit of the
''' direct path calls Main.Startloop, so it stays paired with the Closeloop at its start.
''' </summary>
Public Class OnePlus6TBootLoaderChoice

    Private Sub NormalUnlockB_Click(sender As Object, e As EventArgs) Handles NormalUnlockB.Click
        Main.Closeloop()
        Dim serial As String = Main.ReadDeviceInfo(1)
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
        Else
            Dim devstate As String = Main.ReadDeviceInfo(2)

            ' An offline or unauthorized adb state is checked once more through AdbState, and that
            ' result replaces devstate before the mode is chosen below.
            If devstate = "adb offline" Or devstate = "adb unauthorized" Then
                Dim checker As New AdbState
                devstate = checker.Check(serial)
            End If

            If devstate = "adb device" Or devstate = "adb recovery" Then
                Dim fastbootswitcher As New FastbootRebooter
                fastbootswitcher.ValueAssign(serial)
                fastbootswitcher.ShowDialog()
                Dim reply As String = fastbootswitcher.Chooser
                ' Only "no" aborts here; "yes" or any other reply falls through to the unlock with
                ' the same serial.
                If reply = "yes" Then
                Else
                    If reply = "no" Then
                        MsgBox("Seems your device is " & devstate & " , in this mode you can't unlock the bootloader")
                        Main.Startloop()
                        Exit Sub
                    End If
                End If
            ElseIf devstate = "fastboot" Then
                ' Do nothing
            ElseIf devstate = "offline" Or devstate = "unauthorized" Or devstate = "sideload" Then
                MsgBox("Seems your device is " & devstate & " , in this mode you can't unlock the bootloader")
                Main.Startloop()
                Exit Sub
            Else
                MsgBox("Your phone is not in Adb or Fastboot mode")
                Main.Startloop()
                Exit Sub
            End If

            ' The serial is pasted into a cmd.exe command line, so any of these cmd metacharacters in it
            ' aborts before Shell runs.
            If serial IsNot Nothing AndAlso serial.IndexOfAny("&|<>^""%()".ToCharArray()) >= 0 Then
                MsgBox("Error")
                Main.Startloop()
                Exit Sub
            End If

            ' Shell waits (True) until the console closes after its pause, so Startloop runs only
            ' once the user dismisses that window.
            Shell("cmd.exe /ctitle Bootloader Unlocker & @echo off & echo Unlocking Bootloader... & fastboot -s " & serial & " oem unlock & pause", AppWinStyle.NormalFocus, True)
            Main.Startloop()

        End If
    End Sub

    Private Sub BrandedUnlockB_Click(sender As Object, e As EventArgs) Handles BrandedUnlockB.Click
        BrandedOnePlus6TBootLoaderUnlocker.Show()
        BrandedOnePlus6TBootLoaderUnlocker.BringToFront()
        ' The branded path never calls Closeloop, so it has no matching Startloop and only swaps
        ' this chooser for the other form.
        Me.Close()
    End Sub

End Class
