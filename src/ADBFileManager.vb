''' <summary>
''' Browses and edits an Android device's file system over adb from a Windows form. ShowB_Click
''' normalises the path typed in PathText, and LoadPath lists it through `ls -lAL` into WindowView
''' with folder and file icons. Selection events keep newpath as the listed folder and nextpath as
''' the target of the next action, which Enter, the menus, the shortcuts and drag-and-drop all read.
''' Copy and cut only record the item in tobechanged, and PastItem later dispatches it to a copy or
''' move helper. Each device operation checks the device with CheckStatus, pauses Main's loop with
''' Closeloop and restarts it with Startloop, and most refresh the view through ShowB afterwards.
''' </summary>
Public Class ADBFileManager
    ''' <summary>
    ''' Full device path that Enter, Delete, the menus, paste and drag-and-drop act on: the selected
    ''' item, the parent folder for "..", or the listed folder when nothing is selected. It is empty
    ''' when ".." from a top-level folder is selected, and the key handlers treat that as nothing to
    ''' act on.
    ''' </summary>
    Private nextpath As String = "" 'Path to next open
    ''' <summary>
    ''' Set only by LoadPath, so it always holds the folder currently listed in WindowView.
    ''' </summary>
    Private newpath As String = "" 'Current path
    ''' <summary>
    ''' Index of the last item whose selection changed; OpenFolder reads this item rather than
    ''' SelectedItems.
    ''' </summary>
    Private selectedIndex As Integer = 0
    Private selected As Boolean = False 'Item is selected from file view
    ''' <summary>
    ''' Slot 0 holds the item's full path, slot 1 holds "0" for a folder or "1" for a file, and slot
    ''' 2 holds the action ("copy", "cut", "delete" or "rename"). The values stay after a paste, so
    ''' pasting again repeats the same action.
    ''' </summary>
    Private tobechanged(3) As String 'Selected item from fileview
    ''' <summary>
    ''' True after an item is deselected; the key handlers then ignore Enter, Delete, Ctrl+C and
    ''' Ctrl+X.
    ''' </summary>
    Private emptyspace As Boolean = True 'File view is empty or not

    Private Sub ADBFileManager_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        PathText.Text = "/sdcard"
        ' The listing is shown on load by running the same handler as the refresh button.
        ShowB_Click(ShowB, EventArgs.Empty)
    End Sub
    Private Sub ShowB_Click(sender As Object, e As EventArgs) Handles ShowB.Click
        ' Resolves a trailing ".." or "." textually before listing. For example,
        ' "/sdcard/Download/.." splits into four parts; it is 19 characters long, minus 2 for
        ' "..", 8 for "Download" and 2 slashes, which gives Left 7 = "/sdcard".
        Dim path = PathText.Text.Split("/")
        Dim final As String = path(path.Length - 1)
        If final = ".." Then
            If path.Length > 2 Then
                ' For "/sdcard/.." the length works out to 10-2-6-2 = 0, so the text becomes
                ' empty, and PathText_TextChanged then turns it into "/".
                PathText.Text = Strings.Left(PathText.Text, PathText.Text.Length - final.Length - path(path.Length - 2).Length - 2)
            Else 'Protect it
                If PathText.Text = "/.." Then
                    PathText.Text = "/"
                Else
                    ' With exactly two parts, such as "x/..", the ".." and two more characters are
                    ' removed.
                    PathText.Text = Strings.Left(PathText.Text, PathText.Text.Length - final.Length - 2)
                End If
            End If
        ElseIf final = "." Then
            ' "/sdcard/." loses its last two characters and becomes "/sdcard".
            PathText.Text = Strings.Left(PathText.Text, PathText.Text.Length - 2)
        End If

        ' The path is normalised before the device check, so PathText is updated even when no
        ' device is ready.
        If Not CheckStatus() Then
            Return
        End If
        ' CheckStatus restarts Main's loop before it returns True, so the loop is paused again
        ' here for the listing.
        Main.Closeloop()
        Dim id As String = Main.ReadDeviceInfo(1)
        LoadPath(id)
        Main.Startloop()
    End Sub

    'Escapes single quotes so a path can be placed inside '...' in the device shell
    Private Function EscapeQuote(value As String) As String
        ' A Nothing value passes through unchanged; any other value becomes safe between single
        ' quotes.
        If value Is Nothing Then
            Return value
        End If
        ' Each quote ends the quoted run, adds an escaped quote and reopens the run: it's becomes
        ' it'\''s.
        Return value.Replace("'", "'\''")
    End Function

    'Quotes a value as one argument on a Windows command line
    Private Function QuoteArg(value As String) As String
        ' Follows the standard Windows argument rules: backslashes are doubled only before a quote
        ' or the closing quote. For example, a"b gives "a\"b", x\" gives "x\\\"", and C:\a b\
        ' gives "C:\a b\\".
        Dim sb As New System.Text.StringBuilder()
        sb.Append(""""c)
        Dim backslashes As Integer = 0
        For Each c As Char In If(value, "")
            If c = "\"c Then
                backslashes += 1
                Continue For
            End If
            If c = """"c Then
                ' Doubles the backslashes that came before the quote and adds one more to escape
                ' the quote itself.
                sb.Append("\"c, backslashes * 2 + 1)
            ElseIf backslashes > 0 Then
                sb.Append("\"c, backslashes)
            End If
            sb.Append(c)
            backslashes = 0
        Next
        ' Trailing backslashes are doubled so that the closing quote is not escaped.
        If backslashes > 0 Then sb.Append("\"c, backslashes * 2)
        sb.Append(""""c)
        Return sb.ToString()
    End Function

    'Runs adb without a console and writes the chosen output streams to a file
    Private Sub RunAdb(arguments As String, outputFile As String, captureOutput As Boolean, captureError As Boolean)
        ' Assumes adb can be found on the PATH or in the working directory; if it cannot, Start
        ' raises the Win32Exception handled below.
        Dim info As New System.Diagnostics.ProcessStartInfo("adb", arguments)
        info.UseShellExecute = False
        info.CreateNoWindow = True
        info.RedirectStandardOutput = True
        info.RedirectStandardError = True
        info.StandardOutputEncoding = System.Text.Encoding.UTF8
        info.StandardErrorEncoding = System.Text.Encoding.UTF8
        Dim outText As String = ""
        Dim errText As String = ""
        Try
            Using p As System.Diagnostics.Process = System.Diagnostics.Process.Start(info)
                ' Standard error is read asynchronously while standard output is read
                ' synchronously. If both were read one after the other, a full pipe could block
                ' adb and this call forever.
                Dim errTask = p.StandardError.ReadToEndAsync()
                outText = p.StandardOutput.ReadToEnd()
                p.WaitForExit()
                errText = errTask.Result
            End Using
        Catch ex As System.ComponentModel.Win32Exception
            ' The launch failure message is treated like adb error text, so callers report it as
            ' they would a failed command.
            errText = ex.Message
        End Try
        Dim text As String = ""
        If captureOutput Then text &= outText
        If captureError Then text &= errText
        ' Writes the captured text to a file relative to the working directory, replacing any
        ' earlier content; the file is created even when nothing was captured.
        IO.File.WriteAllText(outputFile, text)
    End Sub

    ''' <summary>
    ''' Lists the folder in PathText on the device whose serial is id, then rebuilds WindowView with
    ''' ".." first and one item per listing line. Each file gets a tooltip with its size.
    ''' </summary>
    Private Sub LoadPath(id As String)

        Dim apath As String = PathText.Text
        newpath = PathText.Text
        WindowView.Items.Clear()
        ' ".." gets the second-to-last image, the same one folders receive through
        ' ImageList.Images.Count - filetype.
        WindowView.Items.Add("..", ImageList.Images.Count - 2)
        ' -l gives the long format, -A leaves out "." and "..", and -L follows symbolic links.
        ' Both output streams are captured, so error lines show up among the entries.
        RunAdb("-s " & QuoteArg(id) & " shell " & QuoteArg("ls -lAL '" & EscapeQuote(apath) & "'"), "checkdir", True, True)

        If Not IO.File.Exists("checkdir") Then
            MsgBox("Unable to find checkdir")
            Return
        End If
        Dim lines() As String = IO.File.ReadAllLines("checkdir")
        Dim nq As Integer = lines.Length - 1
        For q As Integer = 0 To nq
            Dim filename As String = ""
            Dim filetype As Integer = 1 '1 is File 2 is Folder
            Dim filesize As Double = Nothing
            'Solve 1 problem
            If lines(q).Contains("Permission denied") Or lines(q).Contains("No such file or directory") Then
                ' Error lines become plain file items, named by stripping the "ls: //" prefix and
                ' the error suffix; their size stays 0.
                filename = lines(q).Replace("ls: //", "").Replace(": Permission denied", "").Replace(": No such file or directory", "")
                filetype = 1
            Else
                ' Blank lines and the "total" summary line are not entries.
                If lines(q).Replace(" ", "") = "" Or lines(q).StartsWith("total ") Then
                    Continue For
                End If
                'Solve 2 problem
                Dim l As Integer = lines(q).Length - 1
                ' Double spaces are collapsed until none are left, so a single-space split yields
                ' fixed field positions. The line's length bounds the number of passes.
                For y As Integer = 0 To l
                    If lines(q).Contains("  ") Then
                        lines(q) = lines(q).Replace("  ", " ")
                    Else
                        Exit For
                    End If
                Next

                ' In the long format, field 0 holds the permissions, field 4 the size in bytes,
                ' fields 5 and 6 the date and time, and fields 7 and onward the name.
                Dim Files() As String = Split(lines(q), " ")
                ' Only a leading "d" counts as a folder; links, devices and other types are
                ' treated as files.
                If Strings.Left(Files(0), 1) = "d" Then
                    filetype = 2 ' means folder
                Else
                    filetype = 1 ' means file
                    'Bytes
                    If (IsNumeric(Files(4))) Then
                        ' A non-numeric size leaves filesize at Nothing, which for a Double is 0,
                        ' so the tooltip shows "0.00 B".
                        filesize = Files(4)
                    End If
                End If
                ' A name containing spaces is rebuilt from every field from 7 onward, joined by
                ' single spaces, so runs of spaces in a name come back as one space.
                For i As Integer = 7 To Files.Length - 1
                    If i = 7 Then
                        filename = Files(i)
                    Else
                        filename &= " " & Files(i)
                    End If
                Next
            End If
            Dim item As New ListViewItem
            item.Name = filename
            item.Text = filename
            If filetype = 1 Then
                item.ToolTipText = "Name: " & filename & vbNewLine & "Size: " & BytesToHigh(filesize)
            Else
                item.ToolTipText = "Name: " & filename
            End If

            ' Files (1) get the last image and folders (2) the one before it.
            item.ImageIndex = ImageList.Images.Count - filetype
            WindowView.Items.Add(item)
        Next

        ' Refreshing clears the selection, so the empty-space menu is shown and nextpath points at
        ' the listed folder.
        WindowView.ContextMenuStrip = MenuStripEmpty
        nextpath = PathText.Text
    End Sub
    ''' <summary>
    ''' Divides by 1024 while the value is at least 950, up to four times, and labels the result by
    ''' the number of divisions. 1,000,000 becomes 976.5625 and then 0.9537, which reads "0.95 MB";
    ''' 500 reads "500.00 B".
    ''' </summary>
    Private Function BytesToHigh(filesize As Double) As String
        Dim count As Integer = 0
        For index As Integer = 0 To 3
            ' size up!!!
            If filesize >= 950 Then
                filesize = filesize / 1024
                count = count + 1
            Else
                Exit For
            End If
        Next
        Dim sysize As String = ""
        If count = 0 Then
            sysize = "B"
        ElseIf count = 1 Then
            sysize = "KB"
        ElseIf count = 2 Then
            sysize = "MB"
        ElseIf count = 3 Then
            sysize = "GB"
        Else
            ' Reached only when the value is still 950 or more after three divisions and is
            ' divided a fourth time.
            sysize = "E"
        End If
        Return filesize.ToString("0.00") & " " & sysize
    End Function
    Private Sub PathText_TextChanged(sender As Object, e As EventArgs) Handles PathText.TextChanged
        ' Assigning Text inside its own TextChanged raises the event again, so a "///" is reduced
        ' on successive passes. The caret is moved to the end because the assignment resets it.
        If PathText.Text = "" Then
            PathText.Text = "/"
            PathText.SelectionStart = PathText.Text.Length
        ElseIf PathText.Text.Contains("//") Then
            PathText.Text = PathText.Text.Replace("//", "/")
            PathText.SelectionStart = PathText.Text.Length
        End If
    End Sub
    Private Sub WindowView_DoubleClick(sender As Object, e As EventArgs) Handles WindowView.DoubleClick
        OpenFolder()
    End Sub
    Private Sub OpenFolder()
        ' An item with image index 0 counts as a folder, the same test setfile and PastItem use.
        ' Opening one relies on nextpath, which ItemSelectionChanged already set to that item's
        ' path.
        If WindowView.Items(selectedIndex).ImageIndex = 0 Then
            PathText.Text = nextpath
            ShowB.PerformClick()
        Else
            MsgBox("You can't open files")
        End If
    End Sub
    Private Sub WindowView_ItemSelectionChanged(sender As Object, e As ListViewItemSelectionChangedEventArgs) Handles WindowView.ItemSelectionChanged
        ' ItemSelectionChanged fires for both selection and deselection. The ".." branch computes
        ' the parent of the listed folder either way.
        If e.Item.Text = ".." Then
            ' InStrRev gives the 1-based position of the last "/": for "/sdcard/Download" that is
            ' 8, so Left 7 = "/sdcard". For "/sdcard" it is 1, which gives "".
            Dim backslash As String = InStrRev(newpath, "/")
            nextpath = Strings.Left(newpath, backslash - 1)
            If nextpath = "/" Then
                nextpath = ""
            End If
            emptyspace = False
            WindowView.ContextMenuStrip = Nothing 'Destroy context menu
        ElseIf e.Item.Selected = False Then
            ' A deselection, for example a click on empty space, points nextpath back at the
            ' listed folder so that paste and new folder act there.
            emptyspace = True
            nextpath = newpath
            WindowView.ContextMenuStrip = MenuStripEmpty 'Add context menu
        Else
            ' For newpath "/sdcard" and item "Music" this gives "/sdcard/Music". When "/" is
            ' listed the result starts with "//", which PathText collapses when the folder is
            ' opened.
            nextpath = newpath & "/" & e.Item.Text
            emptyspace = False
            WindowView.ContextMenuStrip = MenuStripItem 'Add context menu
        End If
        selectedIndex = e.ItemIndex
    End Sub

    ''' <summary>
    ''' Copies a file into the folder apath2 on the device. The destination checked for overwrite is
    ''' apath2 plus the source's file name.
    ''' </summary>
    Private Sub CopyFile(apath As String, apath2 As String)
        If Not CheckStatus() Then
            Return
        End If
        Main.Closeloop()
        Dim id As String = Main.ReadDeviceInfo(1)
        ' A declined or failed overwrite check ends the copy; the loop is restarted here because
        ' no refresh follows.
        If Overwrite(apath2 & "/" & IO.Path.GetFileName(apath), id, apath) = False Then
            Main.Startloop()
            Return
        End If
        ' cp prints nothing on success, so any captured line in the scratch file is taken as a
        ' failure.
        RunAdb("-s " & QuoteArg(id) & " shell " & QuoteArg("cp -f '" & EscapeQuote(apath) & "' '" & EscapeQuote(apath2) & "'"), "copyfile", True, True)
        If Not IO.File.Exists("copyfile") Then
        Else
            Dim lines() As String = IO.File.ReadAllLines("copyfile")
            If lines.Length = 0 Then
                'Do Nothing
            Else
                MsgBox("Got an error copying the file")
            End If
            IO.File.Delete("copyfile")
        End If
        ' The refresh runs through ShowB_Click, which checks the device again and does its own
        ' loop pausing.
        ShowB.PerformClick()
        Main.Startloop()
    End Sub
    Private Sub MoveFile(apath As String, apath2 As String)
        If Not CheckStatus() Then
            Return
        End If
        Main.Closeloop()
        Dim id As String = Main.ReadDeviceInfo(1)
        If Overwrite(apath2 & "/" & IO.Path.GetFileName(apath), id, apath) = False Then
            Main.Startloop()
            Return
        End If
        RunAdb("-s " & QuoteArg(id) & " shell " & QuoteArg("mv -f '" & EscapeQuote(apath) & "' '" & EscapeQuote(apath2) & "'"), "movefile", True, True)
        If Not IO.File.Exists("movefile") Then
        Else
            Dim lines() As String = IO.File.ReadAllLines("movefile")
            If lines.Length = 0 Then
                'Do Nothing
            Else
                MsgBox("Got an error moving the file")
            End If
            IO.File.Delete("movefile")
        End If
        ShowB.PerformClick()
        Main.Startloop()
    End Sub
    ''' <summary>
    ''' Recursive version of CopyFile; the name checked for overwrite is the last "/" segment of
    ''' apath.
    ''' </summary>
    Private Sub CopyDir(apath As String, apath2 As String)
        If Not CheckStatus() Then
            Return
        End If
        Main.Closeloop()
        Dim id As String = Main.ReadDeviceInfo(1)
        Dim split = apath.Split("/")
        Dim path = split(split.Length - 1)

        If Overwrite(apath2 & "/" & path, id, apath) = False Then
            Main.Startloop()
            Return
        End If
        ' With -r, cp copies the folder and its contents into apath2 under the same name.
        RunAdb("-s " & QuoteArg(id) & " shell " & QuoteArg("cp -rf '" & EscapeQuote(apath) & "' '" & EscapeQuote(apath2) & "'"), "copydir", True, True)
        If Not IO.File.Exists("copydir") Then
        Else
            Dim lines() As String = IO.File.ReadAllLines("copydir")
            If lines.Length = 0 Then
                'Do Nothing
            Else
                MsgBox("Got an error copying the file")
            End If
            IO.File.Delete("copydir")
        End If
        ShowB.PerformClick()
        Main.Startloop()
    End Sub
    ''' <summary>
    ''' Moves a folder into apath2 with mv -f. Any output counts as an error, the same as in the
    ''' copy helpers.
    ''' </summary>
    Private Sub MoveDir(apath As String, apath2 As String)
        If Not CheckStatus() Then
            Return
        End If
        Main.Closeloop()
        Dim id As String = Main.ReadDeviceInfo(1)
        Dim split = apath.Split("/")
        Dim path = split(split.Length - 1)
        If Overwrite(apath2 & "/" & path, id, apath) = False Then
            Main.Startloop()
            Return
        End If
        RunAdb("-s " & QuoteArg(id) & " shell " & QuoteArg("mv -f '" & EscapeQuote(apath) & "' '" & EscapeQuote(apath2) & "'"), "movedir", True, True)
        If Not IO.File.Exists("movedir") Then
        Else
            Dim lines() As String = IO.File.ReadAllLines("movedir")
            If lines.Length = 0 Then
                'Do Nothing
            Else
                MsgBox("Got an error moving the file")
            End If
            IO.File.Delete("movedir")
        End If
        ShowB.PerformClick()
        Main.Startloop()
    End Sub
    ''' <summary>
    ''' adb push copies a local file or folder (wpath) to the device path apath.
    ''' </summary>
    Private Sub PushFile(apath As String, wpath As String) 'This is import from pc option
        If Not CheckStatus() Then
            Return
        End If
        Main.Closeloop()
        Dim id As String = Main.ReadDeviceInfo(1)
        ' Shell runs adb in a visible, focused window and waits for it to finish. No output is
        ' captured, so a failed push shows no message.
        Shell("adb -s " & QuoteArg(id) & " push " & QuoteArg(wpath) & " " & QuoteArg(apath), AppWinStyle.NormalFocus, True)
        ShowB.PerformClick()
        Main.Startloop()
    End Sub
    Private Sub PullFile(apath As String, wpath As String) 'This is Export to pc option
        If Not CheckStatus() Then
            Return
        End If
        Main.Closeloop()
        Dim id As String = Main.ReadDeviceInfo(1)
        ' adb pull copies the device path apath into the local folder wpath; no refresh follows
        ' because the device side is unchanged.
        Shell("adb -s " & QuoteArg(id) & " pull " & QuoteArg(apath) & " " & QuoteArg(wpath), AppWinStyle.NormalFocus, True)
        Main.Startloop()
    End Sub
    ''' <summary>
    ''' Removes a file or a whole folder tree with rm -rf. There is no confirmation and no overwrite
    ''' check.
    ''' </summary>
    Private Sub DeleteFile(apath As String)
        If Not CheckStatus() Then
            Return
        End If
        Main.Closeloop()
        Dim id As String = Main.ReadDeviceInfo(1)
        ' Only standard error is captured, so the scratch file stays empty on success.
        RunAdb("-s " & QuoteArg(id) & " shell " & QuoteArg("rm -rf '" & EscapeQuote(apath) & "'"), "deletefile", False, True)
        If Not IO.File.Exists("deletefile") Then
        Else
            Dim lines() As String = IO.File.ReadAllLines("deletefile")
            If lines.Length = 0 Then
                'Do Nothing
            Else
                ' Only the first permission or missing-path line produces a message; other error
                ' text gets none.
                For i As Integer = 0 To lines.Length - 1
                    If lines(i).ToLower.Contains("permission denied") Then
                        MsgBox("Unable to delete File or Folder, permission denied")
                        Exit For
                    ElseIf lines(i).ToLower.Contains("no such file or directory") Then
                        MsgBox("Unable to delete File or Folder, no such file or directory")
                        Exit For
                    End If
                Next
            End If
            IO.File.Delete("deletefile")
        End If
        ShowB.PerformClick()
        Main.Startloop()
    End Sub
    Private Sub RenameFile(apath As String, apath2 As String)
        If Not CheckStatus() Then
            Return
        End If
        Main.Closeloop()
        Dim id As String = Main.ReadDeviceInfo(1)
        ' The full new path is checked and apath is passed as the source, so renaming an item to
        ' its own name skips the removal step inside Overwrite.
        If Overwrite(apath2, id, apath) = False Then
            Main.Startloop()
            Return
        End If
        RunAdb("-s " & QuoteArg(id) & " shell " & QuoteArg("mv -f '" & EscapeQuote(apath) & "' '" & EscapeQuote(apath2) & "'"), "rename", True, True)
        If Not IO.File.Exists("rename") Then
        Else
            Dim lines() As String = IO.File.ReadAllLines("rename")
            If lines.Length = 0 Then
                'Do Nothing
            Else
                MsgBox("Got an error renaming the file")
            End If
            IO.File.Delete("rename")
        End If
        ShowB.PerformClick()
        Main.Startloop()
    End Sub
    Private Sub CreateDirectory(apath As String)
        If Not CheckStatus() Then
            Return
        End If
        Main.Closeloop()
        Dim id As String = Main.ReadDeviceInfo(1)
        ' No source is passed, so if an existing file or folder at apath is confirmed for
        ' overwrite, it is removed before mkdir runs.
        If Overwrite(apath, id) = False Then
            Main.Startloop()
            Return
        End If
        ' Only standard error is captured, and only an "exists" message produces a dialog.
        RunAdb("-s " & QuoteArg(id) & " shell " & QuoteArg("mkdir '" & EscapeQuote(apath) & "'"), "createdir", False, True)
        If Not IO.File.Exists("createdir") Then
        Else
            Dim lines() As String = IO.File.ReadAllLines("createdir")
            If lines.Length = 0 Then
                'Do Nothing
            Else
                For i As Integer = 0 To lines.Length - 1
                    If lines(i).ToLower.Contains("file exists") Or lines(i).ToLower.Contains("file already exists") Then
                        MsgBox("Directory already exist!")
                        Exit For
                    End If
                Next
            End If
            IO.File.Delete("createdir")
        End If
        ShowB.PerformClick()
        Main.Startloop()
    End Sub
    ''' <summary>
    ''' Returns "error" when CheckStatus fails, "fexist" for an existing regular file, "dexist" for
    ''' an existing folder, and "ok" when neither exists.
    ''' </summary>
    Private Function CheckExistentDestination(dpath As String) As String
        If Not CheckStatus() Then
            Return "error"
        End If
        Main.Closeloop()
        Dim id As String = Main.ReadDeviceInfo(1)
        ' echo runs only when test succeeds, so the word "exist" in the output means the file is
        ' there. Standard error is not captured, so shell errors cannot be confused with a match.
        RunAdb("-s " & QuoteArg(id) & " shell " & QuoteArg("test -f '" & EscapeQuote(dpath) & "' && echo 'exist'"), "checkexistentdest", True, False)
        If IO.File.Exists("checkexistentdest") Then
            Dim lines() As String = IO.File.ReadAllLines("checkexistentdest")
            For Each line As String In lines
                If line = "exist" Then
                    Main.Startloop()
                    Return "fexist"
                End If
            Next
            IO.File.Delete("checkexistentdest")
        End If
        ' The folder test runs only after the file test found nothing. It reuses the same scratch
        ' file, which RunAdb overwrites.
        RunAdb("-s " & QuoteArg(id) & " shell " & QuoteArg("test -d '" & EscapeQuote(dpath) & "' " & " && echo 'exist'"), "checkexistentdest", True, False)
        If IO.File.Exists("checkexistentdest") Then
            Dim lines() As String = IO.File.ReadAllLines("checkexistentdest")
            For Each line As String In lines
                If line = "exist" Then
                    Main.Startloop()
                    Return "dexist"
                End If
            Next
            IO.File.Delete("checkexistentdest")
        End If
        Main.Startloop()
        Return "ok"
    End Function
    ''' <summary>
    ''' Returns True when the destination is free, or when the user agrees to replace it. It returns
    ''' False for no device, for a declined dialog, or for an unexpected status.
    ''' </summary>
    Private Function Overwrite(apath As String, id As String, Optional source As String = Nothing) As Boolean
        Dim status As String = CheckExistentDestination(apath)
        If status = "ok" Then
            Return True
        ElseIf status = "error" Then
            MsgBox("No device Found")
            Return False
        ElseIf status = "fexist" Or status = "dexist" Then
            ' The Overwrite dialog's ReturnValue carries the user's choice after the modal dialog
            ' closes.
            Dim question As New Overwrite
            question.ShowDialog()
            Dim value As Boolean = question.ReturnValue
            If value = True Then
                ' The existing destination is removed before the copy or move runs, unless it is the
                ' item itself; declining leaves both untouched.
                If apath <> source Then Shell("adb -s " & QuoteArg(id) & " shell " & QuoteArg("rm -rf '" & EscapeQuote(apath) & "'"), vbHide, True)
            ElseIf value = False Then
                Return False
            Else
                MsgBox("Error of choice")
                Return False
            End If
        Else
            MsgBox("Error")
            Return False
        End If
        Return True
    End Function

    ''' <summary>
    ''' Returns True only when a device is selected and reports adb or recovery mode. Main's loop is
    ''' running again on every return path, so callers pause it again afterwards.
    ''' </summary>
    Private Function CheckStatus() As Boolean
        Main.Closeloop()
        Dim id As String = Main.ReadDeviceInfo(1)
        If id = "nodevice" Then
            MsgBox("No device selected, please choose a device!!!")
            Main.Startloop()
            Return False
        ElseIf id = "nodevicef" Then
            MsgBox("No device detected, please connect a device!!!")
            Main.Startloop()
            Return False
        ElseIf id = "Error" Then
            MsgBox("Error")
            Main.Startloop()
            Return False
        End If
        ' ReadDeviceInfo(1) holds the serial or one of the sentinels "nodevice", "nodevicef" and
        ' "Error"; index 2 holds the connection state.
        Dim status As String = Main.ReadDeviceInfo(2)
        'Bug:the first time you run Me.StartADBShell it will give you $" adb offline" so we need to repeat to take adb offline
        If status = "adb offline" Or status = "adb unauthorized" Then
            Dim state As New AdbState
            status = state.Check(id)
        End If
        ' Only these two states pass. The recognised non-adb states get a message naming the
        ' state, and anything else gets the generic one.
        If status = "adb device" Or status = "adb recovery" Then
            'Do nothing
        Else
            If status = "offline" Or status = "unauthorized" Or status = "sideload" Or status = "fastboot" Then
                MsgBox("Seems your device is " & status & " , in this mode you can't install apks")
                Main.Startloop()
                Return False
            Else
                MsgBox("Your phone is not in Adb or Fastboot mode")
                Main.Startloop()
                Return False
            End If
        End If
        Main.Startloop()
        Return True
    End Function

    'All events of header ToolStripMenuItem
    Private Sub CopyStripMenuItem_Click(sender As Object, e As EventArgs) Handles CopyStripMenuItem.Click
        ' Copy and cut only record the selection; nothing runs on the device until a paste.
        setfile("copy")
    End Sub
    Private Sub CutToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles CutToolStripMenuItem.Click
        setfile("cut")
    End Sub
    Private Sub DeleteToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles DeleteToolStripMenuItem.Click
        setfile("delete")
        ' Deletion runs at once on the recorded path, with no confirmation.
        DeleteFile(tobechanged(0))
    End Sub
    Private Sub RenameToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles RenameToolStripMenuItem.Click
        setfile("rename")
        Dim t As New RenameForADBFM
        t.LoadProp(IO.Path.GetFileName(tobechanged(0)))
        t.ShowDialog()
        Dim newname As String = t.ReturnName
        If newname = "" Then
            'Do Nothing
        Else
            ' GetDirectoryName returns Windows separators, which are turned back into "/":
            ' "/sdcard/a.txt" renamed to "b.txt" gives "\sdcard" and then "/sdcard/b.txt".
            RenameFile(tobechanged(0), (IO.Path.GetDirectoryName(tobechanged(0)) & "/" & newname).Replace("\", "/"))
        End If
    End Sub
    ''' <summary>
    ''' Requires at least one selected item, because it reads SelectedItems(0) to record whether the
    ''' item is a folder.
    ''' </summary>
    Private Sub setfile(method As String)
        ' Also replaces any backslash followed by a space with a plain space.
        tobechanged(0) = nextpath.Replace("\ ", " ")
        If WindowView.SelectedItems(0).ImageIndex = 0 Then
            tobechanged(1) = "0" 'Folder
        Else
            tobechanged(1) = "1" 'File
        End If
        tobechanged(2) = method
    End Sub
    'All Events of right click
    Private Sub PasteToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles PasteToolStripMenuItem.Click
        PastItem()
    End Sub
    Private Sub PastItem()
        ' Taken before the call because the refresh inside the operation reloads the view and
        ' changes nextpath.
        ' A selected file is no folder: the paste then goes into the current folder.
        Dim destination As String = If(WindowView.SelectedItems.Count > 0 AndAlso WindowView.SelectedItems(0).ImageIndex <> 0, newpath, nextpath)
        ' Only copy or cut with a recorded type dispatches; a recorded "delete" or "rename", or an
        ' empty record, gets the message instead.
        If (tobechanged(1) = "0" And tobechanged(2) = "cut") Then
            MoveDir(tobechanged(0), destination)
        ElseIf (tobechanged(1) = "1" And tobechanged(2) = "cut") Then
            MoveFile(tobechanged(0), destination)
        ElseIf (tobechanged(1) = "0" And tobechanged(2) = "copy") Then
            CopyDir(tobechanged(0), destination)
        ElseIf (tobechanged(1) = "1" And tobechanged(2) = "copy") Then
            CopyFile(tobechanged(0), destination)
        Else
            MsgBox("No files to be copied")
        End If
    End Sub
    Private Sub CreateNewFolderToolStripMenuItem1_Click(sender As Object, e As EventArgs) Handles CreateNewFolderToolStripMenuItem1.Click
        Dim folderDialog As New CFolder
        folderDialog.ShowDialog()
        Dim folder As String = folderDialog.ReturnValue
        ' An empty name or one containing "/" is rejected, so the folder is always created
        ' directly inside nextpath.
        If folder = "" Or folder.Contains("/") Then
            MsgBox("Error in the new name file")
            Return
        End If
        ' nextpath is the selected folder, or the listed folder when nothing is selected, so the
        ' new folder lands there.
        CreateDirectory(nextpath & "/" & folder)
    End Sub
    Private Sub ExportToPcToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles ExportToPcToolStripMenuItem.Click
        'Pull'
        Dim pcpath As String = ""
        ' Exports the selected item, or the listed folder when nothing is selected.
        Dim phonepath = nextpath
        If FolderBrowserDialog.ShowDialog() <> DialogResult.OK Then Return
        pcpath = FolderBrowserDialog.SelectedPath
        PullFile(phonepath, pcpath)
    End Sub
    Private Sub ImportFromPcToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles ImportFromPcToolStripMenuItem.Click
        'Push
        Dim pcpath As String = ""
        Dim phonepath = nextpath
        Dim chooser As New FileOrFolder
        chooser.ShowDialog()
        ' The FileOrFolder dialog returns "" when cancelled, or "folder" or "file" to choose which
        ' picker opens.
        Dim choice As String = chooser.ReturnValue
        If choice = "" Then
            Return
        ElseIf choice = "folder" Then
            If FolderBrowserDialog.ShowDialog() <> DialogResult.OK Then Return
            pcpath = FolderBrowserDialog.SelectedPath
        ElseIf choice = "file" Then
            If OpenFileDialog.ShowDialog() <> DialogResult.OK Then Return
            pcpath = OpenFileDialog.FileName
        Else
            MsgBox("Error")
            Return
        End If
        PushFile(phonepath, pcpath)
    End Sub

    Private Sub WindowView_KeyDown(sender As Object, e As KeyEventArgs) Handles WindowView.KeyDown
        'NOTE: It doesn't support CREATE NEW FOLDER KEY | we never use F2 so we don't add that
        If e.KeyCode = Keys.Enter Then
            ' Enter on nothing selected, or after a deselection, does nothing; otherwise it opens
            ' the item when it is a folder.
            If nextpath = "" Or emptyspace = True Then
                Return
            End If
            OpenFolder()
        ElseIf e.KeyCode = Keys.Cancel Or e.KeyCode = Keys.Delete Then
            ' Delete, copy and cut need a real item: nothing is done on empty space, on "..", or
            ' with nothing selected.
            If nextpath = "" Or emptyspace = True Or WindowView.SelectedItems.Count = 0 OrElse WindowView.SelectedItems(0).Text = ".." Then
                Return
            End If
            setfile("delete")
            DeleteFile(tobechanged(0))
        ElseIf e.KeyCode = Keys.C AndAlso e.Modifiers = Keys.Control Then
            ' Same guard as Delete; setfile would fail here without a selected item.
            If nextpath = "" Or emptyspace = True Or WindowView.SelectedItems.Count = 0 OrElse WindowView.SelectedItems(0).Text = ".." Then
                Return
            End If
            setfile("copy")
        ElseIf e.KeyCode = Keys.X AndAlso e.Modifiers = Keys.Control Then
            If nextpath = "" Or emptyspace = True Or WindowView.SelectedItems.Count = 0 OrElse WindowView.SelectedItems(0).Text = ".." Then
                Return
            End If
            setfile("cut")
        ElseIf e.KeyCode = Keys.V AndAlso e.Modifiers = Keys.Control Then
            ' Paste is refused when nextpath is empty or ends in "..".
            Dim path = nextpath.Split("/")
            Dim final As String = path(path.Length - 1)
            If nextpath = "" Or final = ".." Then
                Return
            End If
            PastItem()
        End If
    End Sub
    Private Sub ADBFileManager_KeyDown(sender As Object, e As KeyEventArgs) Handles Me.KeyDown
        ' Enter anywhere on the form refreshes the listing, unless the path box is empty.
        If e.KeyCode = Keys.Enter Then
            If PathText.Text = "" Then
                Return
            End If
            ShowB.PerformClick()
        End If
    End Sub
    Private Sub PathText_KeyDown(sender As Object, e As KeyEventArgs) Handles PathText.KeyDown
        If e.KeyCode = Keys.Enter Then
            If PathText.Text = "" Then
                Return
            End If
            ShowB.PerformClick()
        End If
    End Sub

    Private Sub WindowView_DragEnter(sender As Object, e As DragEventArgs) Handles WindowView.DragEnter
        ' Only file drops from Explorer are accepted, shown with the copy cursor.
        If e.Data.GetDataPresent(DataFormats.FileDrop) Then
            e.Effect = DragDropEffects.Copy
        End If
    End Sub
    Private Sub WindowView_DragDrop(sender As Object, e As DragEventArgs) Handles WindowView.DragDrop
        ' The target is read once, because each push refreshes the view, and the refresh resets
        ' nextpath to the listed folder.
        Dim destination As String = nextpath
        Dim paths() As String = e.Data.GetData(DataFormats.FileDrop)
        ' Each dropped path is pushed separately, with its own device check, adb window and
        ' refresh.
        For Each path As String In paths
            PushFile(destination, path)
        Next
    End Sub
End Class
