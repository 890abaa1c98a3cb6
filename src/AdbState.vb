Public Class AdbState
    Function Check(ByVal id As String) As String
        Dim state As String
        Dim lines As String()
        state = "error statecheck"
        ' The serial is pasted into a cmd.exe line, so ids with shell metacharacters or line
        ' breaks are refused.
        If id IsNot Nothing AndAlso id.IndexOfAny(New Char() {"&"c, "|"c, "<"c, ">"c, "^"c, """"c, "%"c, "("c, ")"c, ControlChars.Cr, ControlChars.Lf}) >= 0 Then
            Check = "error"
            Exit Function
        End If
        ' Waiting for cmd to exit means adbcheck is fully written before it is read.
        Shell("cmd.exe /cadb -s " & id & " get-state > adbcheck", AppWinStyle.Hide, True)
        If Not IO.File.Exists("adbcheck") Then
            Check = "error"
            Exit Function
        End If
        lines = IO.File.ReadAllLines("adbcheck")
        Try
            My.Computer.FileSystem.DeleteFile("adbcheck")
        Catch
        End Try
        ' Each line overwrites state, so the last line decides; with no lines, "error statecheck"
        ' is returned. A phone back online reads as Main.ReadDeviceInfo(2) gives it, "adb device" or
        ' "adb recovery", which the callers compare.
        For index = 0 To lines.Length - 1
            If lines(index).Contains("device") Then
                state = "adb device"
            ElseIf lines(index).Contains("recovery") Then
                state = "adb recovery"
            ElseIf lines(index).Contains("offline") Then
                state = "offline"
            ElseIf lines(index).Contains("unauthorized") Then
                state = "unauthorized"
            ElseIf lines(index).Contains("sideload") Then
                state = "sideload"
            Else
                state = "error statecheck"
            End If
        Next
        Check = state
    End Function
End Class
