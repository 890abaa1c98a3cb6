''' <summary>
''' Erases user data on the selected device with fastboot, but only once the device's serial and
''' state pass checks. Both values come from Main.ReadDeviceInfo. Adb states of offline or
''' unauthorized are re-checked through AdbState, and adb states then pass through the
''' FastbootRebooter dialog first.
''' </summary>
Public Class DataEraser
    Private Sub BackButton_Click(sender As Object, e As EventArgs) Handles BackButton.Click
        Me.Close()
    End Sub


    Private Sub WipeButton_Click(sender As Object, e As EventArgs) Handles WipeButton.Click
        Dim deviceserial As String = Main.ReadDeviceInfo(1)
        If deviceserial = "nodevice" Then
            MsgBox("No device selected, please choose a device!!!")
            Return
        End If
        If deviceserial = "nodevicef" Then
            MsgBox("No device detected, please connect a device!!!")
            Return
        End If
        If deviceserial = "Error" Then
            MsgBox("Error")
            Return
        End If
        Dim state As String
        state = Main.ReadDeviceInfo(2)
        If state = "adb offline" Or state = "adb unauthorized" Then
            Dim adbstateobj As New AdbState
            ' The rechecked state replaces the old one, so the branches below test the new value.
            state = adbstateobj.Check(deviceserial)
        End If
        If state = "adb device" Or state = "adb recovery" Then
            Dim rebooter As New FastbootRebooter
            rebooter.ValueAssign(deviceserial)
            rebooter.ShowDialog()
            ' ShowDialog blocks until the dialog closes, so Chooser is read after the user
            ' answers; only "no" stops here, and any other reply goes on to the wipe.
            Dim reply As String = rebooter.Chooser()
            If reply = "yes" Then
            Else
                If reply = "no" Then
                    MsgBox("Seems your device is " & state & " , in this mode you can't unlock the bootloader")
                    Return
                End If
            End If
        Else
            If state = "fastboot" Then
            Else
                If state = "offline" Or state = "unauthorized" Or state = "sideload" Then
                    MsgBox("Seems your device is " & state & " , in this mode you can't unlock the bootloader")
                    Return
                End If
                MsgBox("Your phone is not in Adb or Fastboot mode")
                Return
            End If
        End If
        ' Only letters, digits and the characters . _ : - may reach the command line, so a serial
        ' holding a space or & is refused.
        If deviceserial Is Nothing OrElse Not System.Text.RegularExpressions.Regex.IsMatch(deviceserial, "^[A-Za-z0-9._:\-]+$") Then
            MsgBox("Error")
            Return
        End If
        ' Shell does not wait, so the form closes while the console runs; pause keeps that window
        ' open.
        Shell("cmd.exe /cfastboot -s " & deviceserial & " -w & pause", AppWinStyle.NormalFocus, False)
        Me.Close()
    End Sub
End Class
