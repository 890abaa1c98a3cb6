Imports System.IO
Imports System.Net
Imports System.Security.Cryptography
Imports System.IO.Compression
''' <summary>
''' Assembles one long cmd.exe command chain of adb and fastboot calls and runs it with Shell, to
''' boot or flash a recovery image on an Android device and/or install a root zip. On load, the form
''' refreshes the local text file "Recoverys/list" from the network and fills both combo boxes from
''' it. The checkbox and combo handlers keep the manual-path controls locked or unlocked to match
''' the chosen mode. FlashButton_Click checks the selections, resolves or downloads the needed files
''' through the name-finder and MD5Check helpers, reads the device state, and then builds and runs
''' the command. Each early return and the normal end of FlashButton_Click call Main.Startloop,
''' pairing the Main.Closeloop made on entry.
''' </summary>
Public Class NewRecoveryFlasherERooter
    ''' <summary>
    ''' Used only by ListUpdater, for a blocking DownloadFile of the list; inside FlashButton_Click,
    ''' local variables named downloader of type Downloader shadow this field.
    ''' </summary>
    Private WithEvents downloader As WebClient = New WebClient()

    Private Sub SelectMagisk_Click(sender As Object, e As EventArgs) Handles SelectMagisk.Click
        MagiskFileDialog.DefaultExt = ".zip"
        MagiskFileDialog.Filter = "File Zip|*.zip"
        ' Cancelling leaves whatever path was already in ManualMagiskBoxPath.
        If MagiskFileDialog.ShowDialog() <> DialogResult.OK Then Exit Sub
        ManualMagiskBoxPath.Text = MagiskFileDialog.FileName
    End Sub

    ''' <summary>
    ''' Choosing "MANUAL MODE" switches the recovery source to user-chosen files, so the image and
    ''' installer pickers and boxes become editable. Any other entry means the files come from the
    ''' list download, so those controls are locked and the MD5 option is offered instead.
    ''' </summary>
    Private Sub ComboTWRPs_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ComboTWRPs.SelectedIndexChanged
        If ComboTWRPs.SelectedItem = "MANUAL MODE" Then
            MD5Checkbox.Enabled = False 'Remove check... because you already selected a twrp you are sure that are right
            SelectTWRP.Enabled = True
            SelectInstaller.Enabled = True
            ManualBoxPath.Enabled = True
            InstallerBoxPath.Enabled = True
        Else
            MD5Checkbox.Enabled = True
            SelectTWRP.Enabled = False
            SelectInstaller.Enabled = False
            ManualBoxPath.Enabled = False
            InstallerBoxPath.Enabled = False
        End If
    End Sub

    ''' <summary>
    ''' Root controls only matter while RootBox is checked. In manual root-zip mode the path box and
    ''' picker are unlocked; otherwise the MD5 option is. Unchecking locks all of them and restores
    ''' the plain "Flash" caption.
    ''' </summary>
    Private Sub RootBox_CheckedChanged(sender As Object, e As EventArgs) Handles RootBox.CheckedChanged
        If RootBox.Checked = True Then
            ComboMagisk.Enabled = True
            FlashButton.Text = "Flash and Root"
            If ComboMagisk.SelectedItem = "MANUAL MODE" Then
                ManualMagiskBoxPath.Enabled = True
                SelectMagisk.Enabled = True
            Else
                MagiskMD5Checkbox.Enabled = True
            End If
        Else
            ComboMagisk.Enabled = False
            MagiskMD5Checkbox.Enabled = False
            FlashButton.Text = "Flash"
            If ManualMagiskBoxPath.Enabled = True Then
                ManualMagiskBoxPath.Enabled = False
            End If
            If SelectMagisk.Enabled = True Then
                SelectMagisk.Enabled = False
            End If
        End If

    End Sub

    Private Sub OnlyRootCheck_CheckedChanged(sender As Object, e As EventArgs) Handles OnlyRootCheck.CheckedChanged
        If OnlyRootCheck.Checked = True Then
            ' Unchecking RootBox here runs RootBox_CheckedChanged at once, which disables
            ' ComboMagisk and sets the caption to "Flash". The lines below therefore have to come
            ' after it, so they override both with the root-only settings.
            If RootBox.Checked = True Then
                RootBox.Checked = False
            End If
            ' Root-only mode skips the recovery step entirely, so the recovery-image controls, the
            ' boot-only option and RootBox itself are locked.
            SelectTWRP.Enabled = False
            ManualBoxPath.Enabled = False
            ComboTWRPs.Enabled = False
            FlashButton.Text = "Only Root"
            MD5Checkbox.Enabled = False
            BoxOnlyBootIt.Enabled = False
            RootBox.Enabled = False
            ComboMagisk.Enabled = True
            If ComboMagisk.SelectedItem = "MANUAL MODE" Then
                ManualMagiskBoxPath.Enabled = True
                SelectMagisk.Enabled = True
            Else
                MagiskMD5Checkbox.Enabled = True
            End If

        Else
            ' Leaving root-only mode restores the recovery controls according to the current
            ' ComboTWRPs selection, as ComboTWRPs_SelectedIndexChanged does. It locks the root-zip
            ' controls because RootBox stays unchecked.
            ComboTWRPs.Enabled = True
            FlashButton.Text = "Flash"
            BoxOnlyBootIt.Enabled = True
            RootBox.Enabled = True
            ComboMagisk.Enabled = False
            MagiskMD5Checkbox.Enabled = False
            If ManualMagiskBoxPath.Enabled = True Then
                ManualMagiskBoxPath.Enabled = False
            End If
            If SelectMagisk.Enabled = True Then
                SelectMagisk.Enabled = False
            End If
            If ComboTWRPs.SelectedItem = "MANUAL MODE" Then
                SelectTWRP.Enabled = True
                ManualBoxPath.Enabled = True
            Else
                MD5Checkbox.Enabled = True
            End If
        End If
    End Sub

    Private Sub SelectTWRP_Click(sender As Object, e As EventArgs) Handles SelectTWRP.Click
        ' TWRPFileDialog is shared with SelectInstaller_Click, so each button sets its own
        ' extension and filter before showing it; here only .img files are listed.
        TWRPFileDialog.DefaultExt = ".img"
        TWRPFileDialog.Filter = "File Image|*.img"
        If TWRPFileDialog.ShowDialog() <> DialogResult.OK Then Exit Sub
        ManualBoxPath.Text = TWRPFileDialog.FileName
    End Sub

    Private Sub SelectInstaller_Click(sender As Object, e As EventArgs) Handles SelectInstaller.Click
        ' Same dialog as SelectTWRP_Click, switched to .zip files for the installer package.
        TWRPFileDialog.DefaultExt = ".zip"
        TWRPFileDialog.Filter = "File Zip|*.zip"
        If TWRPFileDialog.ShowDialog() <> DialogResult.OK Then Exit Sub
        InstallerBoxPath.Text = TWRPFileDialog.FileName
    End Sub

    Private Sub ManualBoxPath_DragDrop(sender As Object, e As DragEventArgs) Handles ManualBoxPath.DragDrop
        ' Only file drops reach this handler, because ManualBoxPath_DragEnter sets a Copy effect
        ' only for FileDrop data. When several files are dropped, the loop leaves the last one in
        ' the box.
        Dim paths() As String = e.Data.GetData(DataFormats.FileDrop)
        For Each pathToHandle As String In paths
            ManualBoxPath.Text = pathToHandle
        Next
    End Sub

    Private Sub ManualBoxPath_DragEnter(sender As Object, e As DragEventArgs) Handles ManualBoxPath.DragEnter
        ' Unless Effect is set, the drop is refused, so data that is not a file list never reaches
        ' the matching DragDrop handler.
        If e.Data.GetDataPresent(DataFormats.FileDrop) Then
            e.Effect = DragDropEffects.Copy
        End If
    End Sub

    Private Sub ManualMagiskBoxPath_DragDrop(sender As Object, e As DragEventArgs) Handles ManualMagiskBoxPath.DragDrop
        ' As with ManualBoxPath, the last of several dropped files is the one kept.
        Dim paths() As String = e.Data.GetData(DataFormats.FileDrop)
        For Each pathToHandle As String In paths
            ManualMagiskBoxPath.Text = pathToHandle
        Next
    End Sub

    Private Sub ManualMagiskBoxPath_DragEnter(sender As Object, e As DragEventArgs) Handles ManualMagiskBoxPath.DragEnter
        If e.Data.GetDataPresent(DataFormats.FileDrop) Then
            e.Effect = DragDropEffects.Copy
        End If
    End Sub

    Private Sub InstallerBoxPath_DragDrop(sender As Object, e As DragEventArgs) Handles InstallerBoxPath.DragDrop
        Dim paths() As String = e.Data.GetData(DataFormats.FileDrop)
        For Each pathToHandle As String In paths
            InstallerBoxPath.Text = pathToHandle
        Next
    End Sub

    Private Sub InstallerBoxPath_DragEnter(sender As Object, e As DragEventArgs) Handles InstallerBoxPath.DragEnter
        If e.Data.GetDataPresent(DataFormats.FileDrop) Then
            e.Effect = DragDropEffects.Copy
        End If
    End Sub

    ''' <summary>
    ''' Builds the lowercase hex form of a hash, two characters per byte; for example, bytes 0xAB
    ''' and 0x01 give "ab01". MD5Check searches the downloaded checksum text for exactly this
    ''' lowercase form.
    ''' </summary>
    Private Function ToHexString(ByVal array() As Byte)
        Dim hex As String = ""
        For i = 0 To array.Length - 1
            hex += array(i).ToString("X2")
        Next
        Return hex.ToLower
    End Function

    ''' <summary>
    ''' Double-quote character used to wrap local paths and device shell arguments in the cmd.exe
    ''' command built by FlashButton_Click, so a path containing spaces stays one argument.
    ''' </summary>
    Dim quote As String = ControlChars.Quote
    ''' <summary>
    ''' Gives the local folder for a device's recovery files: the name is lowercased and all spaces
    ''' are removed, so "Phone X" gives "Recoverys/phonex/". The name finders and ListCreator build
    ''' their "device/" prefix with the same rule.
    ''' </summary>
    Private Function PathFinder(ByVal device As String) As String
        Return "Recoverys/" & Replace(device.ToLower, " ", "") & "/"
    End Function

    Private Function TWRPNameFinder(ByVal device As String) As String
        Dim twrp As String = "nothing"
        Dim lines As String() = File.ReadAllLines("Recoverys/list")
        For i = 0 To lines.Length - 1
            If lines(i).StartsWith(Replace(device.ToLower & "/", " ", "") & ComboTWRPs.Text & "\") Then
                ' Replace removes every occurrence of the prefix and of the entry text, not only
                ' the leading one; the result is whatever is left after both removals.
                twrp = Replace(lines(i), Replace(device.ToLower & "/", " ", ""), "")
                twrp = Replace(twrp, ComboTWRPs.Text & "\", "")
            End If
        Next
        ' The name later goes into local paths and into the cmd.exe command. A name that fails
        ' IsPlainFileName becomes the same "nothing" sentinel, and the caller then reports that
        ' the download is impossible.
        If twrp <> "nothing" AndAlso Not IsPlainFileName(twrp) Then
            twrp = "nothing"
        End If
        Return twrp
    End Function

    ''' <summary>
    ''' Accepts a name only if it is non-empty, is not "." or "..", and contains none of the
    ''' platform's invalid file-name characters (on Windows these include both slash kinds). It must
    ''' also contain none of &amp; | &lt; &gt; ^ % or either quote mark, which the command line
    ''' built in FlashButton_Click treats specially or uses for its own quoting.
    ''' </summary>
    Private Function IsPlainFileName(ByVal name As String) As Boolean
        If String.IsNullOrEmpty(name) OrElse name = "." OrElse name = ".." Then Return False
        If name.IndexOfAny(Path.GetInvalidFileNameChars()) >= 0 Then Return False
        Return name.IndexOfAny(New Char() {"&"c, "|"c, "<"c, ">"c, "^"c, "%"c, "'"c, """"c}) < 0
    End Function

    ''' <summary>
    ''' Same lookup as TWRPNameFinder, keyed on ComboMagisk.Text. FlashButton_Click passes "magisk",
    ''' so it matches lines starting "magisk/&lt;entry&gt;\" and returns the rest of the line, or
    ''' "nothing".
    ''' </summary>
    Private Function MagiskNameFinder(ByVal name As String) As String
        Dim magisk As String = "nothing"
        Dim lines As String() = File.ReadAllLines("Recoverys/list")
        For i = 0 To lines.Length - 1
            If lines(i).StartsWith(Replace(name.ToLower & "/", " ", "") & ComboMagisk.Text & "\") Then
                magisk = Replace(lines(i), Replace(name.ToLower & "/", " ", ""), "")
                magisk = Replace(magisk, ComboMagisk.Text & "\", "")
            End If
        Next
        If magisk <> "nothing" AndAlso Not IsPlainFileName(magisk) Then
            magisk = "nothing"
        End If
        Return magisk
    End Function

    ''' <summary>
    ''' Mirrors ComboTWRPs_SelectedIndexChanged for the root zip: manual mode unlocks the path box
    ''' and picker and locks the MD5 option, which applies only to downloaded files.
    ''' </summary>
    Private Sub ComboMagisk_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ComboMagisk.SelectedIndexChanged
        If ComboMagisk.SelectedItem = "MANUAL MODE" Then
            MagiskMD5Checkbox.Enabled = False
            SelectMagisk.Enabled = True
            ManualMagiskBoxPath.Enabled = True
        Else
            MagiskMD5Checkbox.Enabled = True
            SelectMagisk.Enabled = False
            ManualMagiskBoxPath.Enabled = False
        End If
    End Sub

    ''' <summary>
    ''' Works in a fixed order: input checks, root-zip resolution (download and MD5), device-name
    ''' check, recovery resolution (download, MD5, unzip), serial and connection-state checks, then
    ''' building and running the command. Any failure shows a message and returns.
    ''' </summary>
    Private Sub FlashButton_Click(sender As Object, e As EventArgs) Handles FlashButton.Click
        Main.Closeloop()
        Dim batchtowork As String = ""
        Dim magiskbatch As String = ""
        Dim fullpathfordownloadmagisk As String = ""
        Dim unlock As String = ""

        ' With nothing selected, SelectedItem is Nothing, and VB's comparison with "" treats
        ' Nothing as an empty string, so this test also catches an empty selection. A missing
        ' recovery is accepted only in root-only mode.
        If ComboTWRPs.SelectedItem = "" Then
            If OnlyRootCheck.Checked = True Then
                'Null
            Else
                MsgBox("No TWRP selected, please choose a TWRP!!!")
                Main.Startloop()
                Exit Sub
            End If
        Else
            'Null
        End If
        ' A root-zip entry is required whenever either root option is checked.
        If OnlyRootCheck.Checked = True Or RootBox.Checked = True Then
            If ComboMagisk.SelectedItem = "" Then
                MsgBox("No Magisk zip selected, please choose a Magisk zip!!!")
                Main.Startloop()
                Exit Sub
            Else
            End If
        Else
        End If
        ' Index 1 of Main.ReadDeviceInfo is the serial passed to every adb -s and fastboot -s call
        ' below. It is compared with its sentinel values only later, just before the state check.
        Dim serial As String = Main.ReadDeviceInfo(1)
        Dim adbstate As String
        'BATCH MAKE START
        '------ MAGISK
        If RootBox.Checked = True Or OnlyRootCheck.Checked = True Then
            Dim downloader As New Downloader()
            'Baselink for Magisk, needed only to download one
            Dim baselinks As String = ""
            Try
                ' The fetched text becomes the base address handed to the Downloader for the root
                ' zip. A failed request aborts only when the zip may need downloading; in manual
                ' mode baselinks simply stays empty and is never used.
                Dim baselink As HttpWebRequest = WebRequest.Create("http://downloads.example/MAGISK/baselink.txt")
                Dim response As HttpWebResponse = baselink.GetResponse()
                Dim reader As New StreamReader(response.GetResponseStream())
                baselinks = reader.ReadToEnd()
                response.Close()
            Catch
                If ComboMagisk.SelectedItem <> "MANUAL MODE" Then
                    MsgBox("Internet Connection Error")
                    Main.Startloop()
                    Exit Sub
                End If
            End Try
            'Using Manual Magisk?
            Dim fullpathformagisk As String
            Dim filenamemagisk As String
            ' Manual mode takes the user's file as it is, requiring only that a path is set and
            ' the file exists; no checksum step runs for it.
            If ComboMagisk.SelectedItem = "MANUAL MODE" Then 'YES
                fullpathformagisk = ManualMagiskBoxPath.Text
                If fullpathformagisk = "" Then
                    MsgBox("No magisk selected")
                    Main.Startloop()
                    Exit Sub
                Else
                    'Nothing
                End If
                If File.Exists(fullpathformagisk) = True Then
                    'Nothing
                Else
                    MsgBox("Unable to find magisk at " & fullpathformagisk)
                    Main.Startloop()
                    Exit Sub
                End If
                ' Only the bare file name is used on the device, because the zip is pushed to "/"
                ' and installed as "/<name>".
                filenamemagisk = Path.GetFileName(fullpathformagisk)
            Else 'NO
                If ComboMagisk.SelectedItem = "" Then
                    MsgBox("No magisk selected")
                    Main.Startloop()
                    Exit Sub
                End If
                filenamemagisk = MagiskNameFinder("magisk")
                If filenamemagisk = "nothing" Then
                    MsgBox("Unable to download magisk")
                    Main.Startloop()
                    Exit Sub
                End If
                ' Downloaded root zips are cached in the relative "Magisk/" folder. An existing
                ' file is reused without downloading, and the MD5 step below still checks it when
                ' that option is on.
                Dim filemagiskpath As String = "Magisk/"
                fullpathformagisk = filemagiskpath & filenamemagisk
                If File.Exists(fullpathformagisk) = True Then
                    'Nothing
                Else
                    downloader.ValueAssign(baselinks, filenamemagisk, filemagiskpath)
                    downloader.ShowDialog()
                    ' Only "go" continues: "delete" (the stop button) returns quietly, and any
                    ' other value is treated as an error. The file must still exist afterwards, so
                    ' the dialog result alone does not count as a finished download.
                    Dim result As String = downloader.ReturnValue
                    If result = "delete" Then 'Button Stop
                        Main.Startloop()
                        Exit Sub
                    ElseIf result = "go" Then
                        'Nothing
                    Else
                        MsgBox("Error")
                        Main.Startloop()
                        Exit Sub
                    End If
                    If File.Exists(fullpathformagisk) = True Then
                        'Nothing
                    Else
                        MsgBox("Error during the download, try again")
                        Main.Startloop()
                        Exit Sub
                    End If
                End If
                ' With the MD5 option unchecked, md5h starts as "yes" and the loop is skipped.
                ' With it checked, md5h starts empty and the loop runs at least once.
                Dim md5h As String = If(MagiskMD5Checkbox.Checked, "", "yes")
                While md5h IsNot "yes"
                    ' The loop repeats until the hash matches or the user accepts. "proceed" keeps
                    ' the file, "no" aborts, and "stop" deletes the cached zip and downloads it
                    ' again so the next pass checks the new copy. Any other reply repeats the
                    ' check and the dialog. An empty result from MD5Check also counts as
                    ' unverified.
                    md5h = MD5Check(fullpathformagisk, filenamemagisk)
                    If md5h = "yes" Then
                        'Nothing
                    Else
                        Dim md5notver As New MD5notVerified
                        md5notver.ShowDialog()
                        Dim reply As String = md5notver.ReadResult
                        If reply = "proceed" Then 'Button Proced
                            md5h = "yes"
                        ElseIf reply = "no" Then 'Button NO
                            Main.Startloop()
                            Exit Sub
                        ElseIf reply = "stop" Then 'Button Stop
                            If My.Computer.FileSystem.FileExists(filemagiskpath & filenamemagisk) Then
                                My.Computer.FileSystem.DeleteFile(filemagiskpath & filenamemagisk)
                            End If
                            'download
                            downloader.ValueAssign(baselinks, filenamemagisk, filemagiskpath)
                            ' The return value of this second download is not examined; only
                            ' whether the file exists decides if the loop continues.
                            downloader.ShowDialog()
                            If File.Exists(fullpathformagisk) = True Then
                                'Nothing
                            Else
                                MsgBox("Error during the download, try again")
                                Main.Startloop()
                                Exit Sub
                            End If
                        End If

                    End If
                End While
            End If
            ' This prefix decides how the root step joins the command. In root-only mode the root
            ' commands follow "cmd.exe /c" directly. After a recovery step they are chained with "
            ' & " and first wait for recovery, followed by a fixed 7-second TIMEOUT. The root
            ' commands then wait for recovery, push the zip to "/", run twrp install on it, and
            ' reboot into recovery.
            Dim rootafterboot As String = ""
            If OnlyRootCheck.Checked = True Then
                rootafterboot = ""
            Else
                If RootBox.Checked = True Then
                    rootafterboot = " & adb -s " & serial & " wait-for-recovery & TIMEOUT /T 7 /NOBREAK & "
                End If
            End If
            'push magisk
            magiskbatch = rootafterboot & "adb -s " & serial & " wait-for-recovery & echo Pushing Magisk.zip file... & adb -s " & serial & " push " & quote & fullpathformagisk & quote & " / & echo Flashing Magisk... & adb -s " & serial & " shell " & quote & "twrp install '/" & filenamemagisk & "'" & quote & " & echo Wait the Magisk.zip is flashed and then reboot & adb -s " & serial & " reboot recovery"
        Else
            magiskbatch = ""
        End If
        '-----------------------------EOF MAGISK
        '-----PUSHER
        Dim device As String = Main.ReadDeviceInfo(3)
        ' Index 3 of Main.ReadDeviceInfo is the device name. An empty value or any of "nodevicef",
        ' "nodevice" and "Error" means there is no usable device. The same name selects the
        ' recovery folder and list entries below.
        If device = "" Or device = "nodevicef" Or device = "nodevice" Or device = "Error" Then
            MsgBox("No device connected")
            Main.Startloop()
            Exit Sub
        Else
            Dim fullpathzip As String = ""
            Dim fullpath As String = ""
            Dim fullpathinstaller As String = ""
            Dim fullnametoflash As String = ""
            Dim fullnameinstallertoflash As String = ""
            Dim fullnametwrp As String = ""
            ' Root-only mode skips all recovery resolution, so fullpath, fullpathinstaller and
            ' fullnameinstallertoflash stay empty. They appear only in command parts that
            ' root-only mode never builds.
            If OnlyRootCheck.Checked = True Then
                'Null
            Else
                ' A manual recovery needs the image for fastboot boot and, unless the device is
                ' only being booted, also the installer zip to install.
                If ComboTWRPs.SelectedItem = "MANUAL MODE" Then
                    fullpath = ManualBoxPath.Text
                    If fullpath = "" Then
                        MsgBox("No twrp selected")
                        Main.Startloop()
                        Exit Sub
                    Else
                        'Nothing
                    End If
                    If File.Exists(fullpath) = True Then
                        'Nothing
                    Else
                        MsgBox("Unable to find recovery at " & fullpath)
                        Main.Startloop()
                        Exit Sub
                    End If
                    fullnametoflash = Path.GetFileName(fullpath)
                    fullpathinstaller = InstallerBoxPath.Text
                    If BoxOnlyBootIt.Checked = True Then
                        'Nothing
                    Else
                        If fullpathinstaller = "" Then
                            MsgBox("No twrp selected")
                            Main.Startloop()
                            Exit Sub
                        Else
                            'Nothing
                        End If
                        If File.Exists(fullpathinstaller) = True Then
                            'Nothing
                        Else
                            MsgBox("Unable to find recovery at " & fullpathinstaller)
                            Main.Startloop()
                            Exit Sub
                        End If
                    End If
                    fullnameinstallertoflash = Path.GetFileName(fullpathinstaller)
                Else
                    Dim downloader As New Downloader()
                    Dim baselink As String = "https://github.com/example-user/TOOL_ALL_IN_ONE_files/raw/master/TWRP/"
                    ' Downloaded recoveries live in the per-device folder from PathFinder. A
                    ' single "<name>.zip" is fetched and is expected to hold "<name>.img" (booted
                    ' with fastboot) and "<name>.img.zip" (pushed and installed). For name
                    ' "rec-32" and "Phone X", that gives "Recoverys/phonex/rec-32.zip",
                    ' "rec-32.img" and "rec-32.img.zip".
                    Dim filepath As String = PathFinder(device)
                    fullnametwrp = TWRPNameFinder(device)
                    If fullnametwrp = "nothing" Then
                        MsgBox("Unable to download recovery")
                        Main.Startloop()
                        Exit Sub
                    End If
                    fullpathzip = filepath & fullnametwrp & ".zip"
                    fullnameinstallertoflash = fullnametwrp & ".img.zip"
                    fullnametoflash = fullnametwrp & ".img"
                    fullpath = filepath & fullnametoflash
                    fullpathinstaller = filepath & fullnameinstallertoflash
                    ' A cached archive is reused; only a missing one is downloaded, and it must
                    ' exist once the Downloader dialog closes with "go".
                    If File.Exists(fullpathzip) Then 'File exist
                        'Nothing
                    Else
                        downloader.ValueAssign(baselink, fullnametwrp & ".zip", filepath)
                        downloader.ShowDialog()
                        Dim result As String = downloader.ReturnValue
                        If result = "delete" Then 'Button Stop
                            Main.Startloop()
                            Exit Sub
                        ElseIf result = "go" Then
                            'Null
                        Else
                            MsgBox("Error")
                            Main.Startloop()
                            Exit Sub
                        End If
                        If File.Exists(fullpathzip) = True Then
                            'Nothing
                        Else
                            MsgBox("Error during the download, try again")
                            Main.Startloop()
                            Exit Sub
                        End If
                    End If
                    'MD5 CHECK
                    Dim md5h As String = If(MD5Checkbox.Checked, "", "yes")
                    ' Same verification loop as for the root zip, this time checking the archive
                    ' against "<name>.zip.md5".
                    While md5h IsNot "yes"
                        md5h = MD5Check(fullpathzip, fullnametwrp & ".zip")
                        If md5h = "yes" Then
                            'Nothing
                        Else
                            Dim md5notver As New MD5notVerified
                            md5notver.ShowDialog()
                            Dim reply As String = md5notver.ReadResult
                            If reply = "proceed" Then 'Button Proced
                                md5h = "yes"
                            ElseIf reply = "no" Then 'Button NO
                                Main.Startloop()
                                Exit Sub
                            ElseIf reply = "stop" Then 'Button Stop
                                ' On "stop", the zip and both extracted files are deleted, so the
                                ' unzip step below runs again on the fresh archive instead of
                                ' keeping files taken from the rejected one.
                                If My.Computer.FileSystem.FileExists(filepath & fullnametwrp & ".zip") Then
                                    My.Computer.FileSystem.DeleteFile(filepath & fullnametwrp & ".zip")
                                End If
                                If My.Computer.FileSystem.FileExists(filepath & fullnametwrp & ".img") Then
                                    My.Computer.FileSystem.DeleteFile(filepath & fullnametwrp & ".img")
                                End If
                                If My.Computer.FileSystem.FileExists(filepath & fullnametwrp & ".img.zip") Then
                                    My.Computer.FileSystem.DeleteFile(filepath & fullnametwrp & ".img.zip")
                                End If
                                'download
                                downloader.ValueAssign(baselink, fullnametwrp & ".zip", filepath)
                                downloader.ShowDialog()
                                If File.Exists(fullpathzip) = True Then
                                    'Nothing
                                Else
                                    MsgBox("Error during the download, try again")
                                    Main.Startloop()
                                    Exit Sub
                                End If
                            End If

                        End If
                    End While
                    'UNZIPPER
                    If My.Computer.FileSystem.FileExists(fullpathzip) Then
                        ' Extraction is skipped only when both the image and the installer already
                        ' exist. Otherwise the archive is extracted into the device folder, and
                        ' any failure aborts.
                        If My.Computer.FileSystem.FileExists(fullpath) And My.Computer.FileSystem.FileExists(fullpathinstaller) Then
                            'Nothing
                        Else
                            Try
                                ZipFile.ExtractToDirectory(fullpathzip, filepath)
                            Catch
                                MsgBox("Unable to unzip the file")
                                Main.Startloop()
                                Exit Sub
                            End Try
                        End If
                    Else
                        MsgBox("Unable to find the file to be unzipped")
                        Main.Startloop()
                        Exit Sub
                    End If
                End If
            End If
            'Nubia Z17 Mini S oem unlocker
            If device = "Nubia Z17 Mini S" Then
                unlock = "fastboot -s " & serial & " oem nubia_unlock NUBIA_NX589J & "
            Else
                unlock = ""
            End If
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
                ' Index 2 is the connection state. A reported "adb offline" or "adb unauthorized"
                ' is checked again with AdbState.Check, whose answer replaces it before the
                ' branches below.
                adbstate = Main.ReadDeviceInfo(2)
                If adbstate = "adb offline" Or adbstate = "adb unauthorized" Then
                    Dim statecheck As New AdbState
                    adbstate = statecheck.Check(serial)
                End If
                ' From adb device or recovery mode, the recovery has to be booted through
                ' fastboot, so FastbootRebooter is shown. Root-only mode skips it, because its
                ' commands just wait for recovery over adb. Only the answer "no" aborts; any other
                ' answer continues.
                If adbstate = "adb device" Or adbstate = "adb recovery" Then
                    If OnlyRootCheck.Checked Then
                    Else
                        Dim rebootbootloader As New FastbootRebooter
                        rebootbootloader.ValueAssign(serial)
                        rebootbootloader.ShowDialog()
                        Dim reboot As String = rebootbootloader.Chooser
                        If reboot = "yes" Then

                        ElseIf reboot = "no" Then
                            MsgBox("Seems your device is " & adbstate & " , in this mode you can't flash a twrp and/or root your phone")
                            Main.Startloop()
                            Exit Sub
                        End If
                    End If
                ElseIf adbstate = "fastboot" Then
                    ' Root-only mode needs recovery over adb, so fastboot mode is refused for it.
                    ' For a recovery flash, fastboot is exactly the mode the boot command needs.
                    If OnlyRootCheck.Checked Then
                        MsgBox("Seems your device is " & adbstate & " , in this mode you can't root your phone with this option")
                        Main.Startloop()
                        Exit Sub
                    Else
                    End If
                ElseIf adbstate = "offline" Or adbstate = "unauthorized" Or adbstate = "sideload" Then
                    MsgBox("Seems your device is " & adbstate & " , in this mode you can't flash a twrp and/or root your phone")
                    Main.Startloop()
                    Exit Sub
                Else
                    ' Any state not matched above ends here, including any other answer from
                    ' AdbState.Check.
                    MsgBox("Your phone is not in Adb or Fastboot mode")
                    Main.Startloop()
                    Exit Sub
                End If
                'Variables to merge
                Dim cmdstartpath As String = "cmd.exe /c"
                ' The image is booted, not flashed: fastboot boot runs the recovery from the PC,
                ' and the installer zip is then pushed and installed from inside that booted
                ' recovery.
                Dim bootcommand As String = "fastboot -s " & serial & " boot "
                'REAL MAKER
                Dim pushfolder As String = ""
                Dim deletezip As String = ""
                'Pathmaker selection
                If MainMemoryBox.Checked = True Then
                    ' Destination of the installer zip on the device. The install and delete
                    ' commands reuse the same prefix, so the three places always agree.
                    pushfolder = "/"
                Else
                    pushfolder = "/sdcard/"
                End If
                If DeleteZipBox.Checked = True Then
                    ' Optional cleanup appended after the install: it waits for recovery again and
                    ' removes the pushed installer with rm -f. The path sits in single quotes
                    ' inside the double-quoted shell argument.
                    deletezip = " & adb -s " & serial & " wait-for-recovery & adb -s " & serial & " shell " & quote & "rm -f " & Chr(39) & pushfolder & fullnameinstallertoflash & Chr(39) & quote
                Else
                    deletezip = ""
                End If
                'Thing to do:
                If OnlyRootCheck.Checked Then
                    ' In root-only mode the command is just "cmd.exe /c" followed directly by the
                    ' root commands in magiskbatch.
                    batchtowork = cmdstartpath
                Else
                    If BoxOnlyBootIt.Checked Then
                        ' Boot-only: fastboot boots the image and nothing is installed. If RootBox
                        ' is checked, magiskbatch then starts with its own " & " and
                        ' wait-for-recovery.
                        batchtowork = cmdstartpath & "title Flashing TWRP & @echo off & echo Booting TWRP... & " & bootcommand & quote & fullpath & quote & " & echo Waiting the TWRP boots..."
                    Else
                        ' Full chain: boot the image, wait for recovery, pause 7 seconds, wait
                        ' again, push the installer zip, install it with the twrp command,
                        ' optionally delete it, then reboot into recovery. Commands joined by a
                        ' single & run one after another whether or not the previous one
                        ' succeeded.
                        batchtowork = cmdstartpath & "title Flashing TWRP & @echo off & echo Booting TWRP... & " & bootcommand & quote & fullpath & quote & " & echo Waiting the TWRP boots... & adb -s " & serial & " wait-for-recovery & TIMEOUT /T 7 /NOBREAK & adb -s " & serial & " wait-for-recovery & echo Pushing TWRP .zip file... & adb -s " & serial & " push " & quote & fullpathinstaller & quote & " " & pushfolder & " & echo Flashing TWRP... at the end of the process your phone will be rebooted in TWRP & adb -s " & serial & " shell " & quote & "twrp install '" & pushfolder & fullnameinstallertoflash & "'" & quote & deletezip & " & adb -s " & serial & " reboot recovery"
                    End If
                End If
                ' The trailing pause keeps the console open so its output can be read. With Wait
                ' set to True, Shell blocks this handler until that window closes, and only then
                ' does Main.Startloop run.
                Shell(batchtowork & magiskbatch & " & pause", AppWinStyle.NormalFocus, True)
                Main.Startloop()
            End If
        End If
    End Sub

    ''' <summary>
    ''' Hashes the local file with MD5 and looks for its lowercase hex form in the text downloaded
    ''' from "&lt;base&gt;&lt;recovery&gt;.md5". It returns "yes" when the hash appears anywhere in
    ''' that text, "" when the text is empty, and "no" when it differs or the request fails.
    ''' Contains is case-sensitive, so an uppercase checksum would not match. Opening the file is
    ''' outside the Try, so a missing file raises to the caller.
    ''' </summary>
    Private Function MD5Check(ByVal fullpath As String, ByVal recovery As String) As String
        Dim md5answer As String = ""
        Dim baselinkformd5 As String = "http://downloads.example/MD5/"
        Dim MD5Maker As MD5 = MD5.Create
        Dim HashMD5() As Byte
        Dim input As FileStream = File.OpenRead(fullpath)
        input.Position = 0
        HashMD5 = MD5Maker.ComputeHash(input)
        Dim hash As String = ToHexString(HashMD5)
        input.Close()
        Try
            Dim reqgetmd5 As HttpWebRequest = WebRequest.Create(baselinkformd5 & recovery & ".md5")
            Dim responseforgetmd5 As HttpWebResponse = reqgetmd5.GetResponse()
            Dim streamreaderforgetmd5 As New StreamReader(responseforgetmd5.GetResponseStream())
            Dim getmd5 As String = streamreaderforgetmd5.ReadToEnd()
            responseforgetmd5.Close()
            If getmd5.Contains(hash) Then
                md5answer = "yes"
            Else
                If getmd5 = "" Then
                    md5answer = ""
                Else
                    md5answer = "no"
                End If
            End If
        Catch
            md5answer = "no"
        End Try
        Return md5answer
    End Function

    ''' <summary>
    ''' If the list exists, its version is compared with the server's and the list is downloaded
    ''' again when they differ; if it is missing, it is downloaded. Network errors only show a
    ''' message. The list must exist afterwards, because both combos are filled from it; without it,
    ''' loading stops there.
    ''' </summary>
    Private Sub NewRecoveryFlasherERooter_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        If File.Exists("Recoverys/list") Then
            Dim res As String = ListUpdateChecker()

            If res = "noconn" Then
                MsgBox("Internet Connection Error")
            ElseIf res = "noupdate" Then
                'Nothing
            ElseIf res = "update" Then
                Dim resp As String = ListUpdater()
                If resp = "noconn" Then
                    MsgBox("Internet Connection Error")
                Else
                    If resp = "downloaded" Then
                        'NOTHING
                    End If
                End If


            Else
                'Null
            End If
        Else
            Dim lists As String = ListUpdater()
            If lists = "noconn" Then
                MsgBox("Internet Connection Error")
            ElseIf lists = "downloaded" Then
                'Nope
            Else

            End If

        End If
        If File.Exists("Recoverys/list") Then
            'Yes
        Else
            MsgBox("No file list found please reboot the tool")
            Exit Sub
        End If
        ' Fills ComboTWRPs with the entries for the connected device name and ComboMagisk with the
        ' entries under "magisk/".
        Dim devices As String = Main.ReadDeviceInfo(3)
        ListCreator(devices, 0)
        'Launch List creator for magisk
        ListCreator("magisk", 1)
        ' For "Generic Device", MANUAL MODE is preselected, provided the combo holds that entry.
        ' This raises ComboTWRPs_SelectedIndexChanged, which unlocks the manual path controls.
        If devices = "Generic Device" Then
            ComboTWRPs.SelectedItem = "MANUAL MODE"
        End If
    End Sub

    ''' <summary>
    ''' Adds to the chosen combo (0 for recovery, 1 for root zip) the entry text of every list line
    ''' containing "&lt;item&gt;/", with item lowercased and space-free. The entry is the text
    ''' between the first "/" and the first "\". For "phonex/3.2\rec-32", "\" is at position 11, so
    ''' Left keeps "phonex/3.2"; "/" is at 7, so Right keeps the last 3 characters, "3.2".
    ''' </summary>
    Private Sub ListCreator(ByVal item As String, ByVal combonumber As Integer)
        Dim lines As String() = System.IO.File.ReadAllLines("Recoverys/list")
        For i = 0 To lines.Length - 1
            ' Contains matches the prefix anywhere in a line, while the name finders require it at
            ' the start, so a listed entry can still fail to resolve later.
            If lines(i).Contains(Replace(item.ToLower & "/", " ", "")) Then
                Dim endpos As Integer = (InStr(lines(i), "\") - 1)
                Dim slashpos As Integer = (InStr(lines(i), "/"))
                Dim resultraw As String = Strings.Left(lines(i), endpos)
                Dim answer As String = Strings.Right(resultraw, resultraw.Length - slashpos)
                If combonumber = 0 Then
                    ComboTWRPs.Items.Add(answer)
                ElseIf combonumber = 1 Then
                    ComboMagisk.Items.Add(answer)
                End If
            End If
        Next
    End Sub

    ''' <summary>
    ''' Downloads the list synchronously over the shared WebClient, overwriting "Recoverys/list".
    ''' Returns "downloaded" on success, and "noconn" when no network is reported or the download
    ''' throws.
    ''' </summary>
    Private Function ListUpdater() As String
        Dim answer As String = "noconn"
        If My.Computer.Network.IsAvailable = True Then
            Try
                'Get the instructionlist
                downloader.DownloadFile(New Uri("http://downloads.example/TWRP/list2.txt"), "Recoverys/list")
                answer = "downloaded"
            Catch
                answer = "noconn"
            End Try
        Else
            'Null
        End If
        Return answer
    End Function

    ''' <summary>
    ''' Compares the whole server response with the first line of the local list: an exact match
    ''' gives "noupdate" and anything else gives "update". Reading the local file is inside the Try,
    ''' so a read failure or an empty file also yields "noconn", the same as having no network.
    ''' </summary>
    Private Function ListUpdateChecker() As String
        Dim answer As String = "noconn"
        If My.Computer.Network.IsAvailable = True Then
            Try
                'Here from the net
                Dim reqversion As HttpWebRequest = WebRequest.Create("http://downloads.example/TWRP/version.txt")
                Dim responseversion As HttpWebResponse = reqversion.GetResponse()
                Dim reader As StreamReader = New System.IO.StreamReader(responseversion.GetResponseStream())
                Dim newestversion As String = reader.ReadToEnd()
                responseversion.Close()

                'From the list
                Dim lines As String() = System.IO.File.ReadAllLines("Recoverys/list")


                If lines(0) = newestversion Then
                    answer = "noupdate"
                Else
                    answer = "update"
                End If
            Catch
                answer = "noconn"
            End Try
        Else
            'Null
        End If
        Return answer
    End Function

End Class
