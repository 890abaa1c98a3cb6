' Records an Android device's screen over adb into an mp4 on the device. StartB_Click checks the
' video name, the selected device, its adb state, that the screenrecord binary exists and that the
' target folder exists, creating the folder when absent. It then launches adb screenrecord without
' waiting for it. StopB_Click ends that process, either when the user clicks Stop or when Timer1
' reaches 180 ticks. Both helper checks shell out to adb, redirect its output to a file in the
' working directory, scan that file and delete it.
Imports System.IO
Imports System.Windows.Forms

''' <summary>
''' Every exit from StartB_Click before recording starts, and the end of a recording, calls
''' Main.Startloop to undo the Main.Closeloop call made on entry.
''' </summary>
Public Class ScreenRecorder
    ''' <summary>
    ''' One Process object serves every recording. Its StartInfo is filled again on each start, and
    ''' StopB_Click kills whatever it last launched.
    ''' </summary>
    Dim recorder As New Process
    Private Sub StartB_Click(sender As Object, e As EventArgs) Handles StartB.Click
        Main.Closeloop()
        Dim VideoName As String = VideoNameBox.Text
        If VideoName = "" Then
            MsgBox("Please choose a videoname!!!")
            Main.Startloop()
            Return
        End If
        ' The name goes unquoted into the adb argument string and the device path, so only
        ' letters, digits, '-', '_' and '.' pass. For example, "clip_01" passes, while "my clip"
        ' fails on the space.
        For Each ch As Char In VideoName
            If Not (Char.IsLetterOrDigit(ch) OrElse ch = "-"c OrElse ch = "_"c OrElse ch = "."c) Then
                MsgBox("The video name may only contain letters, digits, '-', '_' and '.'")
                Main.Startloop()
                Return
            End If
        Next
        ' ReadDeviceInfo(1) yields either a device id or one of the sentinel strings tested below.
        Dim Device As String = Main.ReadDeviceInfo(1)
        If Device = "nodevice" Then
            MsgBox("No device selected, please choose a device!!!")
            Main.Startloop()
            Return
        ElseIf Device = "nodevicef" Then
            MsgBox("No device detected, please connect a device!!!")
            Main.Startloop()
            Return
        ElseIf Device = "Error" Then
            MsgBox("Error")
            Main.Startloop()
            Return
        End If
        Dim Devicestate = Main.ReadDeviceInfo(2)
        ' An offline or unauthorized state is queried again through AdbState, and its answer
        ' replaces the first reading.
        If Devicestate = "adb offline" Or Devicestate = "adb unauthorized" Then
            Dim stateCheck As New AdbState
            Devicestate = stateCheck.Check(Device)
        End If
        ' Only "adb device" falls through to recording, and every other value returns after
        ' restoring the loop.
        If Devicestate = "adb device" Then
        ElseIf Devicestate = "offline" Or Devicestate = "unauthorized" Or Devicestate = "sideload" Or Devicestate = "fastboot" Or Devicestate = "adb recovery" Then
            MsgBox("Seems your device is " & Devicestate & " , in this mode you can't install apks")
            Main.Startloop()
            Return
        Else
            MsgBox("Your phone is not in Adb or Fastboot mode")
            Main.Startloop()
            Return
        End If
        Dim Chkrecord As String = CheckScreenRecord(Device)
        If Chkrecord = "ok" Then

        Else
            MsgBox("Error trying to find screenrecord binary on your device")
            Main.Startloop()
            Return
        End If

        Dim ChkSRFolder As String = CheckScreenFolder(Device)
        If ChkSRFolder = "ok" Then

        ElseIf ChkSRFolder = "error" Then
            MsgBox("Error trying to read info from device")
            Main.Startloop()
            Return
        Else
            ' Any value other than "ok" or "error" means the folder was not found, so it is
            ' created, and the call waits for the shell to finish.
            Shell("cmd.exe /cadb -s " & Device & " shell mkdir /sdcard/VideoRecorded_tool", AppWinStyle.Hide, True)
        End If

        ' Start stays disabled until StopB_Click, so only one adb screenrecord runs through this
        ' field at a time.
        StartB.Enabled = False

        recorder.EnableRaisingEvents = False
        recorder.StartInfo.FileName = "adb.exe"
        ' A name such as "clip_01" produces /sdcard/VideoRecorded_tool/clip_01.mp4. The ".mp4" is
        ' appended even when the name already contains a dot.
        recorder.StartInfo.Arguments = "-s " & Device & " shell screenrecord /sdcard/VideoRecorded_tool/" & VideoName & ".mp4"
        recorder.StartInfo.UseShellExecute = True
        recorder.StartInfo.CreateNoWindow = False
        recorder.StartInfo.WindowStyle = ProcessWindowStyle.Hidden
        ' Start returns immediately, and the recording runs until the process is killed or ends by
        ' itself.
        recorder.Start()
        TimerLabel.Text = "0"
        Timer1.Enabled = True
        Timer1.Start()
        StopB.Enabled = True
    End Sub

    Private Sub StopB_Click(sender As Object, e As EventArgs) Handles StopB.Click
        StopB.Enabled = False
        ' adb may have ended by itself already (the phone was unplugged).
        If Not recorder.HasExited Then recorder.Kill()
        Timer1.Stop()
        Timer1.Enabled = False
        TimerLabel.Text = "0"
        StartB.Enabled = True
        Main.Startloop()
    End Sub
    ''' <summary>
    ''' The label doubles as the counter, since its text is converted to a number, incremented and
    ''' written back. At "180", a programmatic Stop click ends the recording.
    ''' </summary>
    Private Sub Timer1_Tick(sender As Object, e As EventArgs) Handles Timer1.Tick
        TimerLabel.Text = TimerLabel.Text + 1
        If TimerLabel.Text = "180" Then
            StopB.PerformClick()
        End If
    End Sub

    ''' <summary>
    ''' Returns "ok" if any output line names the folder, "no" if none does, and "error" if the
    ''' redirect file was never written.
    ''' </summary>
    Private Function CheckScreenFolder(id As String) As String
        Dim Temp As String = "no"
        Shell("cmd.exe /cadb -s " & id & " shell """ & "ls -d /sdcard/* | grep ""VideoRecorded_tool"" " & """ > videofoldercheck", AppWinStyle.Hide, True)
        If IO.File.Exists("videofoldercheck") = False Then
            MessageBox.Show("Error")
            Return "error"
        End If
        Dim lines() As String

        lines = IO.File.ReadAllLines("videofoldercheck")
        For i = 0 To lines.Length - 1
            If lines(i).Contains("VideoRecorded_tool") Then
                Temp = "ok"

                Exit For
            End If
        Next
        ' Deleting the output keeps a later call's File.Exists check from passing on stale output
        ' from this run.
        Try
            My.Computer.FileSystem.DeleteFile("videofoldercheck")
        Catch ex As Exception

        End Try
        Return Temp
    End Function

    ''' <summary>
    ''' Turns the current date-time text into a hyphen-separated form by replacing '/', ' ' and ':'
    ''' with '-'.
    ''' </summary>
    Private Function DateFix() As String
        Dim Temp As String
        Temp = Date.Now
        Temp = Temp.Replace("/", "-")
        Temp = Temp.Replace(" ", "-")
        Temp = Temp.Replace(":", "-")
        Return Temp
    End Function

    ''' <summary>
    ''' A missing output file returns "no" here rather than "error", so StartB_Click shows the same
    ''' binary-not-found message in both cases.
    ''' </summary>
    Private Function CheckScreenRecord(id As String) As String
        Dim Temp As String = "no"
        Shell("cmd.exe /cadb -s " & id & " shell which screenrecord > checksrceenrecord", AppWinStyle.Hide, True)
        If IO.File.Exists("checksrceenrecord") = False Then
            MessageBox.Show("Error")
            Return Temp
        End If
        Dim lines() As String

        lines = IO.File.ReadAllLines("checksrceenrecord")
        For i = 0 To lines.Length - 1
            If lines(i).Contains("screenrecord") Then
                Temp = "ok"

                Exit For
            End If
        Next
        Try
            My.Computer.FileSystem.DeleteFile("checksrceenrecord")
        Catch ex As Exception

        End Try
        Return Temp
    End Function

End Class
