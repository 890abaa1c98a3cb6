''' <summary>
''' Runs a fastboot bootloader unlock for a phone: the user picks or drops a .bin token file, then
''' the unlock button flashes it and sends oem unlock, while a second button reads the phone's
''' unlock code. Both actions follow the same path. They pause Main's polling loop with Closeloop,
''' call FastbootDevice to confirm the chosen device and bring it into fastboot, and run the
''' commands in a console window. When that window closes, they restart polling with Startloop. On
''' any failure, FastbootDevice has already shown a message and restarted polling before it returns
''' "", so callers only need to exit.
''' </summary>
Public Class BrandedOnePlus6TBootLoaderUnlocker

    Public Sub New()
        InitializeComponent()
        AddHandler CheckUnlockCodeB.Click, AddressOf CheckUnlockCodeB_Click
    End Sub

    Private Sub BootLoaderUnlockPageLink_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs) Handles BootLoaderUnlockPageLink.LinkClicked

        Process.Start("https://unlockbootloader.oneplus.com/unlock_token")

    End Sub

    Private Sub UnlockButton_Click(sender As Object, e As EventArgs) Handles UnlockButton.Click

        ' Polling stops before any check, so each early exit below has to call Startloop itself,
        ' or the loop would stay closed.
        Main.Closeloop()
        If TextBoxTokenPath.Text = "" Then
            MsgBox("No unlock_token.bin selected")
            Main.Startloop()
            Exit Sub
        End If

        ' A double quote would close the quoted token argument in the command line built below
        ' early, so such paths are refused.
        If TextBoxTokenPath.Text.Contains("""") Then
            MsgBox("Invalid unlock_token.bin path")
            Main.Startloop()
            Exit Sub
        End If

        Dim device As String = FastbootDevice()
        ' No Startloop is needed here, because FastbootDevice already restarted polling before it
        ' returned "".
        If device = "" Then
            Exit Sub
        End If
        ' Shell is called with wait set to True, so Startloop runs only after the user closes the
        ' console, which pause keeps open to show the output.
        Shell("cmd.exe /ctitle Bootloader Unlocker & @echo off & echo Unlocking Bootloader... & fastboot -s """ & device & """ flash cust-unlock """ & TextBoxTokenPath.Text & """ & fastboot -s """ & device & """ oem unlock & pause", AppWinStyle.NormalFocus, True)
        Main.Startloop()
    End Sub

    ''' <summary>
    ''' Checks the chosen phone and brings it to fastboot; returns its serial, or "" once the message
    ''' is shown and polling resumed.
    ''' </summary>
    Private Function FastbootDevice() As String
        ' Column 1 holds either the serial or one of the marker strings "nodevice", "nodevicef" or
        ' "Error", which are checked below.
        Dim device = Main.ReadDeviceInfo(1)
        If device = "nodevice" Then
            MsgBox("No device selected, please choose a device!!!")
            Main.Startloop()
            Return ""
        ElseIf device = "nodevicef" Then
            MsgBox("No device detected, please connect a device!!!")
            Main.Startloop()
            Return ""
        ElseIf device = "Error" Then
            MsgBox("Error")
            Main.Startloop()

            Return ""
        End If
        Dim type As String = Main.ReadDeviceInfo(2)

        ' An offline or unauthorized adb state is checked again through AdbState, and its answer
        ' replaces type before the mode branches below.
        If type = "adb offline" Or type = "adb unauthorized" Then

            Dim adbstate = New AdbState
            type = adbstate.Check(device)

        End If

        'ADB
        If type = "adb device" Or type = "adb recovery" Then
            Dim rebooter = New FastbootRebooter
            rebooter.ValueAssign(device)
            rebooter.ShowDialog()
            ' Only "no" aborts the action; "yes" or any other answer falls through to return the
            ' serial.
            Select Case rebooter.Chooser()
                Case "yes"

                Case "no"
                    MsgBox("Seems your device is " & type & " , in this mode you can't unlock the bootloader")
                    Main.Startloop()
                    Return ""

            End Select

        ElseIf type = "fastboot" Then


        ElseIf type = "offline" Or type = "unauthorized" Or type = "sideload" Then
            MsgBox("Seems your device is " & type & " , in this mode you can't unlock the bootloader")
            Main.Startloop()
            Return ""


        Else
            MsgBox(
                "Your phone is not in Adb or Fastboot mode"
            )
            Main.Startloop()
            Return ""
        End If
        Return device
    End Function

    ''' <summary>
    ''' Follows the same stop, check and restart path as the unlock button, but needs no token file.
    ''' </summary>
    Private Sub CheckUnlockCodeB_Click(sender As Object, e As EventArgs)
        Main.Closeloop()
        Dim device As String = FastbootDevice()
        If device = "" Then
            Exit Sub
        End If
        Shell("cmd.exe /ctitle Bootloader Unlocker & @echo off & echo Reading Unlock Code... & fastboot -s """ & device & """ oem get_unlock_code & pause", AppWinStyle.NormalFocus, True)
        Main.Startloop()
    End Sub

    Private Sub SelectToken_Click(sender As Object, e As EventArgs) Handles SelectToken.Click

        OpenFileDialogToken.DefaultExt = ".bin"
        OpenFileDialogToken.Filter = "File Image|*.bin"
        If OpenFileDialogToken.ShowDialog() <> DialogResult.OK Then Exit Sub
        ' The filter only limits what the dialog lists, so the extension of the chosen name is
        ' checked again here.
        If IO.Path.GetExtension(OpenFileDialogToken.FileName) = ".bin" Then
            TextBoxTokenPath.Text = OpenFileDialogToken.FileName
        Else
            MsgBox("Only .bin file allowed")
        End If
    End Sub

    Private Sub TextBoxTokenPath_DragDrop(sender As Object, e As DragEventArgs) Handles TextBoxTokenPath.DragDrop
        Dim array() As String = CType(e.Data.GetData(DataFormats.FileDrop), String())
        ' When several files are dropped, each .bin overwrites the previous path, so the last .bin
        ' wins, and every other file shows its own message.
        For Each path As String In array

            If IO.Path.GetExtension(path) = ".bin" Then
                TextBoxTokenPath.Text = path
            Else
                MsgBox("Only .bin file allowed")

            End If
        Next
    End Sub

    Private Sub TextBoxTokenPath_DragEnter(sender As Object, e As DragEventArgs) Handles TextBoxTokenPath.DragEnter
        ' The Copy effect is set only for file drops, so DragDrop fires only when file data is
        ' present.
        If e.Data.GetDataPresent(DataFormats.FileDrop) Then
            e.Effect = DragDropEffects.Copy
        End If
    End Sub


End Class
