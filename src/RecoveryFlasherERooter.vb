Imports System.IO

Public Class RecoveryFlasherERooter
    ''' <summary>
    ''' Double-quote character used to wrap serials, local file paths and the device-side install
    ''' command when the command lines below are built.
    ''' </summary>
    Dim quote As String = ControlChars.Quote
    ''' <summary>
    ''' Shared WebClient used only by ListUpdater; its synchronous DownloadFile writes straight over
    ''' the local list file.
    ''' </summary>
    Private WithEvents listdownloader As New Net.WebClient

    ''' <summary>
    ''' Sets up the form in a fixed order: refresh or fetch the list file, stop if it is still
    ''' absent, fill both combo boxes from it, then restrict the flashing options by the model read
    ''' from Main. The combos are filled after the update so they reflect the newest list.
    ''' </summary>
    Private Sub RecoveryFlasherERooter_Load(sender As Object, e As EventArgs) Handles MyBase.Load

        ' With a local list present, the first line is checked against the remote version text,
        ' and the file is downloaded again only when they differ. Without a local list, a download
        ' is tried straight away.
        If File.Exists("Recoverys/list") Then
            Dim result As String = ListUpdateChecker()
            If result = "noconn" Then
                MsgBox("Internet Connection Error")
            ElseIf result = "noupdate" Then
            ElseIf result = "update" Then
                result = ListUpdater()
                If result = "noconn" Then
                    MsgBox("Internet Connection Error")
                ElseIf result = "downloaded" Then
                End If
            End If
        Else
            Dim result As String = ListUpdater()
            If result = "noconn" Then
                MsgBox("Internet Connection Error")
            ElseIf result = "downloaded" Then
            End If
        End If

        ' A failed first download leaves no list file, and every later lookup reads this file, so
        ' the form stops here with empty combos.
        If File.Exists("Recoverys/list") Then
        Else
            MsgBox("No file list found please reboot the tool")
            Exit Sub
        End If

        ' The value read with index 3 is treated as the model name throughout this class: it
        ' selects the recovery entries in the list and is compared against fixed model strings.
        Dim model As String = Main.ReadDeviceInfo(3)
        ListCreator(model, 0)
        ListCreator("magisk", 1)
        ' For the first group of models, rooting is turned off entirely. For the second group,
        ' rooting and both boot options are turned off. For the third group, boot-only is forced,
        ' and BoxOnlyBootIt_CheckedChanged keeps it forced. Any other model keeps the designer
        ' defaults.
        If model = "AMAZFIT Pace" Or model = "AMAZFIT Stratos" Or model = "AMAZFIT Verge" Then
            RootBox.Enabled = False
            OnlyRootCheck.Enabled = False
        ElseIf model = "Xiaomi Mi Mix 3" Or model = "Lenovo Z6 Pro" Or model = "Lenovo K10 Note-Z6 Youth" Then
            RootBox.Enabled = False
            BoxOnlyBootIt.Enabled = False
            BoxAndBootIt.Enabled = False
        ElseIf model = "OnePlus 7T" Or model = "OnePlus 7T Pro" Or model = "OnePlus 8" Or model = "OnePlus 8 Pro" Then
            BoxOnlyBootIt.Checked = True
        ElseIf model = "Generic Device" Then
            ' Generic devices start in manual mode, where the user supplies the image path through
            ' SelectTWRP or drag and drop.
            ComboTWRPs.SelectedItem = "MANUAL MODE"
        End If


    End Sub

    ''' <summary>
    ''' Adds one combo entry for each list line that contains the lowercased, space-free item
    ''' followed by "/". The entry is the text between that slash and the first backslash.
    ''' combonumber 0 fills ComboTWRPs and 1 fills ComboMagisk; any other value adds nothing.
    ''' </summary>
    Private Sub ListCreator(ByVal item As String, ByVal combonumber As Integer)
        Dim list() As String = File.ReadAllLines("Recoverys/list")
        For i As Integer = 0 To list.Length - 1
            ' Contains, not StartsWith, is used here, so a line matches wherever the "name/" text
            ' appears in it. Compare the StartsWith lookups in TWRPNameFinder and
            ' MagiskNameFinder.
            If list(i).Contains(Replace(item.ToLower + "/", " ", "")) = True Then
                ' InStr is 1-based. For the line "genericdevice/v1\image.img", the backslash is at
                ' 17, so endpos is 16, and the slash is at 14.
                Dim endpos As Integer = InStr(list(i), "\") - 1
                Dim slashpos As Integer = InStr(list(i), "/")
                ' Continuing the example: Left keeps "genericdevice/v1", and Right keeps its last
                ' 16 − 14 = 2 characters, "v1". That becomes the combo entry.
                Dim name As String = Microsoft.VisualBasic.Left(list(i), endpos)
                name = Microsoft.VisualBasic.Right(name, name.Length - slashpos)
                If combonumber = 0 Then
                    ComboTWRPs.Items.Add(name)
                ElseIf combonumber = 1 Then
                    ComboMagisk.Items.Add(name)
                End If

            End If
        Next
    End Sub
    ''' <summary>
    ''' Returns "downloaded" when the list file was written and "noconn" when the network is
    ''' unavailable or the download throws. Load uses only these two values.
    ''' </summary>
    Private Function ListUpdater() As String
        Dim reply As String = "noconn"
        If My.Computer.Network.IsAvailable = True Then
            Try
                listdownloader.DownloadFile("https://github.com/obtelor/TOOL_ALL_IN_ONE_files/raw/master/TWRP/list", "Recoverys/list")
                reply = "downloaded"
            Catch
                reply = "noconn"
            End Try
        End If
        Return reply
    End Function

    ''' <summary>
    ''' Returns "noupdate" when the local list's first line equals the remote version text exactly,
    ''' and "update" otherwise. It returns "noconn" when there is no network or when any step
    ''' throws, including an empty local list where index 0 does not exist.
    ''' </summary>
    Private Function ListUpdateChecker() As String
        Dim reply As String = "noconn"
        If My.Computer.Network.IsAvailable = True Then
            Try
                Dim request As Net.HttpWebRequest = Net.HttpWebRequest.Create("https://github.com/obtelor/TOOL_ALL_IN_ONE_files/raw/master/TWRP/version.txt")
                Dim response As Net.HttpWebResponse = request.GetResponse()
                Dim sr As StreamReader = New StreamReader(response.GetResponseStream())
                Dim newestversion As String = sr.ReadToEnd()
                response.Close()

                Dim recoverylist() As String = File.ReadAllLines("Recoverys/list")
                ' The comparison is plain string equality with the whole response body. Any extra
                ' character in the body, such as a trailing line break, makes the result "update".
                If recoverylist(0) = newestversion Then
                    reply = "noupdate"
                Else
                    reply = "update"
                End If
            Catch
                reply = "noconn"
            End Try
        End If
        Return reply
    End Function

    ''' <summary>
    ''' Switches the form between root-only and flash modes. Checking the box clears RootBox first.
    ''' That raises RootBox_CheckedChanged, whose unchecked branch disables ComboMagisk and sets the
    ''' button text. The lines after it then re-enable ComboMagisk and set "Only Root", so this
    ''' order must be kept.
    ''' </summary>
    Private Sub OnlyRootCheck_CheckedChanged(sender As Object, e As EventArgs) Handles OnlyRootCheck.CheckedChanged

        Dim model As String = Main.ReadDeviceInfo(3)

        If OnlyRootCheck.Checked = True Then
            If RootBox.Checked = True Then
                RootBox.Checked = False
            End If
            SelectTWRP.Enabled = False
            ManualBoxPath.Enabled = False
            ComboTWRPs.Enabled = False
            FlashButton.Text = "Only Root"
            MD5Checkbox.Enabled = False
            BoxAndBootIt.Enabled = False
            BoxOnlyBootIt.Enabled = False
            RootBox.Enabled = False
            ' In root-only mode, only the Magisk controls stay usable. Manual mode enables the
            ' path box and browse button. A list entry enables its MD5 checkbox instead.
            ComboMagisk.Enabled = True
            If ComboMagisk.SelectedItem = "MANUAL MODE" Then
                ManualMagiskBoxPath.Enabled = True
                SelectMagisk.Enabled = True

            Else
                MagiskMD5Checkbox.Enabled = True
            End If
        Else
            ComboTWRPs.Enabled = True
            FlashButton.Text = "Flash"
            ' On leaving root-only mode, the second group of models from Load keeps RootBox and
            ' BoxOnlyBootIt disabled. Every other model gets both boot options and RootBox back.
            If model = "Xiaomi Mi Mix 3" Or model = "Lenovo Z6 Pro" Or model = "Lenovo K10 Note-Z6 Youth" Then
                RootBox.Enabled = False
                BoxOnlyBootIt.Enabled = False
            Else
                BoxAndBootIt.Enabled = True
                BoxOnlyBootIt.Enabled = True
                RootBox.Enabled = True
            End If

            ComboMagisk.Enabled = False
            MagiskMD5Checkbox.Enabled = False
            If ManualMagiskBoxPath.Enabled = True Then
                ManualMagiskBoxPath.Enabled = False
            End If
            If SelectMagisk.Enabled = True Then
                SelectMagisk.Enabled = False
            End If
            ' Restores the recovery controls that match the current ComboTWRPs choice, with the
            ' same split as ComboTWRPs_SelectedIndexChanged.
            If ComboTWRPs.SelectedItem = "MANUAL MODE" Then
                SelectTWRP.Enabled = True
                ManualBoxPath.Enabled = True
            Else
                MD5Checkbox.Enabled = True
            End If
        End If

    End Sub

    ''' <summary>
    ''' Turning root on always leaves one boot option checked. BoxAndBootIt is checked unless
    ''' boot-only already is. The root command built in FlashButton_Click waits for the device to
    ''' come up in recovery after the fastboot step.
    ''' </summary>
    Private Sub RootBox_CheckedChanged(sender As Object, e As EventArgs) Handles RootBox.CheckedChanged

        If RootBox.Checked = True Then
            ComboMagisk.Enabled = True
            FlashButton.Text = "Flash and Root"
            If BoxOnlyBootIt.Checked = True Then
            Else
                BoxAndBootIt.Checked = True
            End If
            ' The Magisk controls follow the same manual-versus-list rule as
            ' ComboMagisk_SelectedIndexChanged.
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

    ''' <summary>
    ''' BoxOnlyBootIt and BoxAndBootIt act as a pair where checking one clears the other. The
    ''' unchecked branches do nothing, so the handlers stop after one round.
    ''' </summary>
    Private Sub BoxOnlyBootIt_CheckedChanged(sender As Object, e As EventArgs) Handles BoxOnlyBootIt.CheckedChanged

        Dim model As String = Main.ReadDeviceInfo(3)

        ' For the third group of models, unchecking is undone. Trace: checking BoxAndBootIt clears
        ' BoxOnlyBootIt. This handler re-checks it, and the nested call clears BoxAndBootIt again,
        ' so boot-only always ends up selected.
        If model = "OnePlus 7T" Or model = "OnePlus 7T Pro" Or model = "OnePlus 8" Or model = "OnePlus 8 Pro" Then
            If BoxOnlyBootIt.Checked = False Then
                BoxOnlyBootIt.Checked = True
            End If
        End If

        If BoxOnlyBootIt.Checked = True Then
            BoxAndBootIt.Checked = False
        Else

        End If

    End Sub

    ''' <summary>
    ''' Checking this option clears BoxOnlyBootIt, which runs that handler in turn.
    ''' </summary>
    Private Sub BoxAndBootIt_CheckedChanged(sender As Object, e As EventArgs) Handles BoxAndBootIt.CheckedChanged

        If BoxAndBootIt.Checked = True Then
            BoxOnlyBootIt.Checked = False
        Else

        End If

    End Sub

    ''' <summary>
    ''' Manual mode swaps the MD5 check for a local path, because MD5Check looks up the remote hash
    ''' by the list file name.
    ''' </summary>
    Private Sub ComboTWRPs_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ComboTWRPs.SelectedIndexChanged

        If ComboTWRPs.SelectedItem = "MANUAL MODE" Then
            MD5Checkbox.Enabled = False
            SelectTWRP.Enabled = True
            ManualBoxPath.Enabled = True
        Else
            MD5Checkbox.Enabled = True
            SelectTWRP.Enabled = False
            ManualBoxPath.Enabled = False
        End If

    End Sub

    ''' <summary>
    ''' Fills ManualBoxPath from a file dialog limited to .img files. A cancelled dialog leaves the
    ''' box unchanged.
    ''' </summary>
    Private Sub SelectTWRP_Click(sender As Object, e As EventArgs) Handles SelectTWRP.Click

        TWRPFileDialog.DefaultExt = ".img"
        TWRPFileDialog.Filter = "File Image|*.img"
        If TWRPFileDialog.ShowDialog() <> DialogResult.OK Then Exit Sub

        ManualBoxPath.Text = TWRPFileDialog.FileName

    End Sub

    ''' <summary>
    ''' When several files are dropped, each one overwrites the text in turn, so only the last
    ''' dropped path remains.
    ''' </summary>
    Private Sub ManualBoxPath_DragDrop(sender As Object, e As DragEventArgs) Handles ManualBoxPath.DragDrop

        Dim droppedfiles() As String = e.Data.GetData(DataFormats.FileDrop)
        For Each droppedfile In droppedfiles
            ManualBoxPath.Text = droppedfile
        Next

    End Sub

    ''' <summary>
    ''' The effect is set only for file drops. Other data keeps the default no-drop effect, so
    ''' DragDrop does not run for it.
    ''' </summary>
    Private Sub ManualBoxPath_DragEnter(sender As Object, e As DragEventArgs) Handles ManualBoxPath.DragEnter

        If e.Data.GetDataPresent(DataFormats.FileDrop) Then
            e.Effect = DragDropEffects.Copy
        End If

    End Sub

    ''' <summary>
    ''' Builds the lowercase hex form of a hash, two digits per byte. For example, bytes AB and 01
    ''' give "AB01", which becomes "ab01".
    ''' </summary>
    Private Function ToHexString(array() As Byte)
        Dim hex As String = ""
        Dim s As Integer
        For s = 0 To array.Length - 1
            hex &= array(s).ToString("X2")
        Next
        ' Lowercasing matters because MD5Check finds this text in the remote file with a
        ' case-sensitive Contains.
        Return hex.ToLower
    End Function

    ''' <summary>
    ''' Runs the whole operation: validate the selections, obtain and optionally verify the Magisk
    ''' zip and the recovery image, check the device's connection state, then run one chained
    ''' cmd.exe command and wait for it. Main.Closeloop is called first, and each return path below
    ''' calls Main.Startloop before leaving.
    ''' </summary>
    Private Sub FlashButton_Click(sender As Object, e As EventArgs) Handles FlashButton.Click

        Main.Closeloop()

        Dim magiskCommand As String = ""
        Dim flashCommand As String = ""
        Dim waitRecovery As String = ""
        Dim unlock As String = ""

        ' An empty recovery choice is allowed only in root-only mode, where no image is flashed.
        If ComboTWRPs.SelectedItem = "" Then
            If OnlyRootCheck.Checked = True Then

            Else
                MsgBox("No TWRP selected, please choose a TWRP!!!")
                Main.Startloop()
                Exit Sub
            End If
        End If

        ' Either root option needs a Magisk choice. The same check is repeated inside the
        ' list-mode branch.
        If OnlyRootCheck.Checked = True Or RootBox.Checked = True Then
            If ComboMagisk.SelectedItem = "" Then
                MsgBox("No Magisk zip selected, please choose a Magisk zip!!!")
                Main.Startloop()
                Exit Sub
            End If
        End If

        ' The value read with index 1 is used as the device serial. It may instead hold one of the
        ' sentinel strings tested further down.
        Dim serial As String = Main.ReadDeviceInfo(1)

        If RootBox.Checked = True Or OnlyRootCheck.Checked = True Then

            Dim imagepath As String
            Dim rootnamefile As String
            Dim magiskdownloader As New Downloader
            Dim pathmagisk As String = "https://github.com/obtelor/TOOL_ALL_IN_ONE_files/raw/master/MAGISK/"

            ' In manual mode the chosen file is used as it is, with no download and no MD5 step.
            ' Its bare file name is the name it gets on the device.
            If ComboMagisk.SelectedItem = "MANUAL MODE" Then
                imagepath = ManualMagiskBoxPath.Text
                If imagepath = "" Then
                    MsgBox("No magisk selected")
                    Main.Startloop()
                    Exit Sub
                ElseIf File.Exists(imagepath) = False Then
                    MsgBox("Unable to find magisk at " & imagepath)
                    Main.Startloop()
                    Exit Sub
                Else
                    rootnamefile = Path.GetFileName(imagepath)
                End If
            Else
                If ComboMagisk.SelectedItem = "" Then
                    MsgBox("No magisk selected")
                    Main.Startloop()
                    Exit Sub
                End If

                ' Looks up the file name for the selected Magisk entry. "nothing" means no list
                ' line matched.
                rootnamefile = MagiskNameFinder("magisk")
                If rootnamefile = "nothing" Then
                    MsgBox("Unable to download magisk")
                    Main.Startloop()
                    Exit Sub
                End If
                Dim pathrootfile As String = "Magisk/"
                imagepath = pathrootfile & rootnamefile
                ' A download happens only when the file is not already cached under Magisk/. An
                ' existing file is reused and goes straight to verification.
                If File.Exists(imagepath) = False Then
                    magiskdownloader.ValueAssign(pathmagisk, rootnamefile, pathrootfile)
                    magiskdownloader.ShowDialog()
                    Dim ret As String = magiskdownloader.ReturnValue()
                    ' The downloader reports "delete" to abort quietly and "go" to continue. Any
                    ' other value is treated as an error. The file must also exist afterwards.
                    If ret = "delete" Then
                        Main.Startloop()
                        Exit Sub
                    ElseIf ret = "go" Then
                    Else
                        MsgBox("Error")
                        Main.Startloop()
                        Exit Sub
                    End If
                    If File.Exists(imagepath) = True Then
                    Else
                        MsgBox("Error during the download, try again")
                        Main.Startloop()
                        Exit Sub
                    End If
                End If

                ' When MD5 checking is off, the loop starts already satisfied and is skipped.
                ' Otherwise the hash is rechecked after each re-download until it matches or the
                ' user proceeds or aborts.
                Dim Allow2 As String = If(MagiskMD5Checkbox.Checked, "", "yes")
                While Allow2 IsNot "yes"
                    Allow2 = MD5Check(imagepath, rootnamefile)
                    If Allow2 = "yes" Then

                    Else
                        Dim md5notver As New MD5notVerified
                        md5notver.ShowDialog()
                        Dim returnstr As String = md5notver.ReadResult()
                        ' In the verification dialog, "proceed" accepts the unverified file and
                        ' "no" aborts. "stop" deletes the cached file and downloads it again, and
                        ' the loop then rechecks the new copy. Any other result loops and checks
                        ' again.
                        If returnstr = "proceed" Then
                            Allow2 = "yes"
                        Else
                            If returnstr = "no" Then
                                Main.Startloop()
                                Exit Sub
                            ElseIf returnstr = "stop" Then
                                If My.Computer.FileSystem.FileExists(pathrootfile & rootnamefile) = True Then
                                    My.Computer.FileSystem.DeleteFile(pathrootfile & rootnamefile)
                                End If
                                magiskdownloader.ValueAssign(pathmagisk, rootnamefile, pathrootfile)
                                magiskdownloader.ShowDialog()
                                If File.Exists(imagepath) = True Then
                                Else
                                    MsgBox("Error during the download, try again")
                                    Main.Startloop()
                                    Exit Sub
                                End If
                            End If
                        End If
                    End If
                End While
            End If

            ' Root-only starts the Magisk steps directly, because the connection check further
            ' down lets root-only continue only from recovery. After a flash or boot, the command
            ' first waits for recovery and then pauses 7 seconds.
            If OnlyRootCheck.Checked = True Then
                waitRecovery = ""
            ElseIf RootBox.Checked = True Then
                waitRecovery = " & adb -s " & CmdQuote(serial) & " wait-for-recovery & TIMEOUT /T 7 /NOBREAK & "
            End If

            ' The Magisk steps are appended to the flash command with cmd "&", so each runs after
            ' the previous one whatever its result. They push the zip to the device root and run
            ' the recovery's install on "/" plus the zip name. The device path is single-quoted
            ' inside the double-quoted shell argument.
            magiskCommand = waitRecovery & "adb -s " & CmdQuote(serial) & " wait-for-recovery & echo Pushing Magisk.zip file... & adb -s " & CmdQuote(serial) & " push " & quote & imagepath & quote & " / & echo Flashing Magisk... & adb -s " & CmdQuote(serial) & " shell " & quote & "twrp install " & DeviceShellQuote("/" & rootnamefile) & quote & " & echo Wait the Magisk.zip is flashed and then reboot"
        Else
            magiskCommand = ""
        End If

        ' Read again here, after any downloads, so a device lost meanwhile is reported before a
        ' recovery image is fetched.
        Dim model As String = Main.ReadDeviceInfo(3)
        If model = "" Or model = "nodevicef" Or model = "nodevice" Or model = "Error" Then
            MsgBox("No device connected")
            Main.Startloop()
        Else
            Dim imagepath As String = ""
            Dim deviceimage As String = ""
            ' Root-only leaves imagepath empty; the flash command built later does not use it in
            ' that mode.
            If OnlyRootCheck.Checked = True Then

            Else
                If ComboTWRPs.SelectedItem = "MANUAL MODE" Then
                    imagepath = ManualBoxPath.Text
                    If imagepath = "" Then
                        MsgBox("No twrp selected")
                        Main.Startloop()
                        Exit Sub
                    ElseIf File.Exists(imagepath) = False Then
                        MsgBox("Unable to find recovery at " & imagepath)
                        Main.Startloop()
                        Exit Sub
                    Else
                        deviceimage = Path.GetFileName(imagepath)
                    End If

                Else
                    Dim twrpdownloader As New Downloader
                    Dim pathdevice As String = "https://github.com/obtelor/TOOL_ALL_IN_ONE_files/raw/master/TWRP/"
                    ' Cached recovery images sit in a per-model folder, for example
                    ' "Recoverys/genericdevice/" for "Generic Device".
                    Dim recoveryFolder As String = PathFinder(model)
                    deviceimage = TWRPNameFinder(model)

                    If deviceimage = "nothing" Then
                        MsgBox("Unable to download recovery")
                        Main.Startloop()
                        Exit Sub
                    End If

                    ' The cache check, download outcomes and MD5 loop below follow the same rules
                    ' as the Magisk branch above.
                    imagepath = recoveryFolder & deviceimage

                    If File.Exists(imagepath) = False Then
                        twrpdownloader.ValueAssign(pathdevice, deviceimage, recoveryFolder)
                        twrpdownloader.ShowDialog()
                        Dim ret As String = twrpdownloader.ReturnValue()
                        If ret = "delete" Then
                            Main.Startloop()
                            Exit Sub
                        ElseIf ret = "go" Then
                        Else
                            MsgBox("Error")
                            Main.Startloop()
                            Exit Sub
                        End If
                        If File.Exists(imagepath) = True Then
                        Else
                            MsgBox("Error during the download, try again")
                            Main.Startloop()
                            Exit Sub
                        End If
                    End If


                    Dim Allow As String = If(MD5Checkbox.Checked, "", "yes")
                    While Allow IsNot "yes"
                        Allow = MD5Check(imagepath, deviceimage)
                        If Allow = "yes" Then

                        Else
                            Dim md5notver As New MD5notVerified
                            md5notver.ShowDialog()
                            Dim returnstr As String = md5notver.ReadResult()
                            If returnstr = "proceed" Then
                                Allow = "yes"
                            Else
                                If returnstr = "no" Then
                                    Main.Startloop()
                                    Exit Sub
                                ElseIf returnstr = "stop" Then
                                    If My.Computer.FileSystem.FileExists(recoveryFolder & deviceimage) = True Then
                                        My.Computer.FileSystem.DeleteFile(recoveryFolder & deviceimage)
                                    End If
                                    twrpdownloader.ValueAssign(pathdevice, deviceimage, recoveryFolder)
                                    twrpdownloader.ShowDialog()
                                    If File.Exists(imagepath) = True Then
                                    Else
                                        MsgBox("Error during the download, try again")
                                        Main.Startloop()
                                        Exit Sub
                                    End If
                                End If
                            End If
                        End If
                    End While
                End If
            End If

            ' For this one model, an unlock command is placed before the flash commands.
            If model = "Nubia Z17 Mini S" Then
                unlock = "fastboot -s " & CmdQuote(serial) & " oem nubia_unlock NUBIA_NX589J & "
            Else
                unlock = ""
            End If

            ' These sentinel serials are checked only now, after any downloads, so files may
            ' already be cached when the operation stops here.
            If serial = "nodevice" Then
                MsgBox("No device selected, please choose a device!!!")
                Main.Startloop()
            ElseIf serial = "nodevicef" Then
                MsgBox("No device detected, please connect a device!!!")
                Main.Startloop()
            ElseIf serial = "Error" Then
                MsgBox("Error")
                Main.Startloop()
            Else
                ' The value read with index 2 is the connection state. The offline and
                ' unauthorized adb states get a fresh reading from AdbState, because they may have
                ' changed since Main last read them.
                Dim TypeOfConnection As String = Main.ReadDeviceInfo(2)
                If TypeOfConnection = "adb offline" Or TypeOfConnection = "adb unauthorized" Then
                    Dim stateCheck As New AdbState
                    TypeOfConnection = stateCheck.Check(serial)
                End If
                ' From normal adb, root-only is refused. Flashing is refused for models whose name
                ' contains "AMAZFIT". Other models are offered a reboot to the bootloader. Only
                ' the reply "no" stops; any other reply continues to the fastboot commands.
                If TypeOfConnection = "adb device" Then
                    If OnlyRootCheck.Checked = True Then
                        MsgBox("Seems your device is " & TypeOfConnection & " , in this mode you can't only flash root, please reboot in recovery mode")
                        Main.Startloop()
                        Exit Sub
                    Else
                        If model.Contains("AMAZFIT") = True Then
                            MsgBox("Please reboot your device in bootloader mode and run again this operation")
                            Main.Startloop()
                            Exit Sub
                        End If
                        Dim rebooter As New FastbootRebooter
                        rebooter.ValueAssign(serial)
                        rebooter.ShowDialog()
                        Dim reply As String = rebooter.Chooser()
                        If reply = "yes" Then

                        ElseIf reply = "no" Then
                            MsgBox("Seems your device is " & TypeOfConnection & " , in this mode you can't flash a twrp and/or root your phone")
                            Main.Startloop()
                            Exit Sub
                        End If
                    End If
                ElseIf TypeOfConnection = "adb recovery" Then
                    ' From recovery, root-only proceeds at once because its commands begin by
                    ' waiting for recovery. Flashing follows the same rules as the adb case above.
                    If OnlyRootCheck.Checked = True Then

                    Else
                        If model.Contains("AMAZFIT") = True Then
                            MsgBox("Please reboot your device in bootloader mode and run again this operation")
                            Main.Startloop()
                            Exit Sub
                        End If
                        Dim rebooter As New FastbootRebooter
                        rebooter.ValueAssign(serial)
                        rebooter.ShowDialog()
                        Dim reply As String = rebooter.Chooser()
                        If reply = "yes" Then

                        ElseIf reply = "no" Then
                            MsgBox("Seems your device is " & TypeOfConnection & " , in this mode you can't flash a twrp and/or root your phone")
                            Main.Startloop()
                            Exit Sub
                        End If
                    End If
                ElseIf TypeOfConnection = "fastboot" Then
                    ' From fastboot, flashing proceeds, but root-only is refused because its first
                    ' command waits for recovery.
                    If OnlyRootCheck.Checked = True Then
                        MsgBox("Seems your device is " & TypeOfConnection & " , in this mode you can't root your phone with this option")
                        Main.Startloop()
                        Exit Sub
                    End If
                ElseIf TypeOfConnection = "offline" Or TypeOfConnection = "unauthorized" Or TypeOfConnection = "sideload" Then
                    MsgBox("Seems your device is " & TypeOfConnection & " , in this mode you can't flash a twrp and/or root your phone")
                    Main.Startloop()
                    Exit Sub
                Else
                    MsgBox("Your phone is not in Adb or Fastboot mode")
                    Main.Startloop()
                    Exit Sub
                End If

                ' Exactly one command form is chosen. Root-only has no fastboot step, boot-only
                ' boots the image without flashing, and the combined option flashes the image and
                ' then boots the same one. With neither box checked, the image is only flashed.
                Dim flashRecovery As String = "fastboot -s " & CmdQuote(serial) & " flash recovery "
                Dim cmdStart As String = "cmd.exe /c"
                Dim bootCommand As String = "fastboot -s " & CmdQuote(serial) & " boot "
                If OnlyRootCheck.Checked = True Then
                    flashCommand = cmdStart
                Else
                    If BoxOnlyBootIt.Checked = True Then
                        flashCommand = cmdStart & bootCommand & quote & imagepath & quote
                    Else
                        If BoxAndBootIt.Checked = True Then
                            flashCommand = cmdStart & unlock & flashRecovery & quote & imagepath & quote & " & " & bootCommand & quote & imagepath & quote
                        Else
                            flashCommand = cmdStart & unlock & flashRecovery & quote & imagepath & quote
                        End If
                    End If
                End If

                ' " & pause" keeps the console open so the output can be read. With the wait
                ' argument True, this handler blocks until that window closes, and only then is
                ' Main.Startloop called.
                Shell(flashCommand & magiskCommand & " & pause",
                          AppWinStyle.NormalFocus, True)

                Main.Startloop()
            End If
        End If

    End Sub

    ''' <summary>
    ''' Wraps a value in double quotes for cmd after removing any double quotes inside it, so it
    ''' stays one argument. For example, ab"c becomes "abc".
    ''' </summary>
    Private Function CmdQuote(ByVal value As String) As String
        Return quote & value.Replace(quote, "") & quote
    End Function

    ''' <summary>
    ''' Single-quotes a path for the device shell. Inner single quotes become '\'' and double quotes
    ''' are removed so the outer cmd quoting is not broken. For example, /it's.zip becomes
    ''' '/it'\''s.zip'.
    ''' </summary>
    Private Function DeviceShellQuote(ByVal value As String) As String
        Return "'" & value.Replace(quote, "").Replace("'", "'\''") & "'"
    End Function

    ''' <summary>
    ''' Lowercases the model and removes its spaces, the same key used in the list file, to form the
    ''' cache folder.
    ''' </summary>
    Private Function PathFinder(ByVal device As String) As String

        Return "Recoverys/" & Replace(device.ToLower, " ", "") & "/"

    End Function

    ''' <summary>
    ''' Returns the recovery file name for the current ComboTWRPs text, or "nothing" when no line
    ''' matches. When several lines match, the last one wins.
    ''' </summary>
    Private Function TWRPNameFinder(ByVal device As String) As String

        Dim RECnamefile As String = "nothing"

        Dim list() As String = File.ReadAllLines("Recoverys/list")
        For i As Integer = 0 To list.Length - 1
            ' For example, with "Generic Device" and the text "v1", the prefix is
            ' "genericdevice/v1\". The line "genericdevice/v1\image.img" then loses
            ' "genericdevice/" and "v1\", leaving "image.img".
            If list(i).StartsWith(Replace(device.ToLower & "/", " ", "") & ComboTWRPs.Text & "\") = True Then
                RECnamefile = Replace(list(i), Replace(device.ToLower & "/", " ", ""), "")
                RECnamefile = Replace(RECnamefile, ComboTWRPs.Text & "\", "")
            End If
        Next

        Return RECnamefile

    End Function

    ''' <summary>
    ''' Works the same way as TWRPNameFinder, using the Magisk key and ComboMagisk text.
    ''' </summary>
    Private Function MagiskNameFinder(ByVal name As String) As String

        Dim Magisknamefile As String = "nothing"

        Dim list() As String = File.ReadAllLines("Recoverys/list")
        For i As Integer = 0 To list.Length - 1
            If list(i).StartsWith(Replace(name.ToLower & "/", " ", "") & ComboMagisk.Text & "\") = True Then
                Magisknamefile = Replace(list(i), Replace(name.ToLower & "/", " ", ""), "")
                Magisknamefile = Replace(Magisknamefile, ComboMagisk.Text & "\", "")
            End If
        Next

        Return Magisknamefile

    End Function

    ''' <summary>
    ''' Fills ManualMagiskBoxPath from a file dialog limited to .zip files. A cancelled dialog
    ''' leaves the box unchanged.
    ''' </summary>
    Private Sub SelectMagisk_Click(sender As Object, e As EventArgs) Handles SelectMagisk.Click

        MagiskFileDialog.DefaultExt = ".zip"
        MagiskFileDialog.Filter = "File Zip|*.zip"
        If MagiskFileDialog.ShowDialog() <> DialogResult.OK Then Exit Sub

        ManualMagiskBoxPath.Text = MagiskFileDialog.FileName

    End Sub

    ''' <summary>
    ''' As with ManualBoxPath, the last of several dropped files is the one kept.
    ''' </summary>
    Private Sub ManualMagiskBoxPath_DragDrop(sender As Object, e As DragEventArgs) Handles ManualMagiskBoxPath.DragDrop

        Dim droppedfiles() As String = e.Data.GetData(DataFormats.FileDrop)
        For Each droppedfile In droppedfiles
            ManualMagiskBoxPath.Text = droppedfile
        Next

    End Sub

    ''' <summary>
    ''' Accepts only file drops, so other dragged data is refused.
    ''' </summary>
    Private Sub ManualMagiskBoxPath_DragEnter(sender As Object, e As DragEventArgs) Handles ManualMagiskBoxPath.DragEnter

        If e.Data.GetDataPresent(DataFormats.FileDrop) Then
            e.Effect = DragDropEffects.Copy
        End If

    End Sub

    ''' <summary>
    ''' Manual mode disables MD5 checking, because MD5Check finds the remote hash by list file name.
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
    ''' Hashes the local file and looks for that hash in the remote .md5 file named after the list
    ''' file name. It returns "yes" on a match, an empty string when the remote text is empty, and
    ''' "no" on a mismatch or any failure during the request.
    ''' </summary>
    Private Function MD5Check(ByVal fullpath As String, ByVal recovery As String) As String

        Dim reply As String = ""
        Dim pathmd5 As String = "https://github.com/obtelor/TOOL_ALL_IN_ONE_files/raw/master/MD5/"
        Dim check As System.Security.Cryptography.MD5 = System.Security.Cryptography.MD5.Create()
        Dim bytehash As Byte()
        ' The file is opened and hashed outside the Try, so a failure here is not turned into
        ' "no".
        Dim imagestream As FileStream = File.OpenRead(fullpath)
        imagestream.Position = 0
        bytehash = check.ComputeHash(imagestream)
        Dim hash = ToHexString(bytehash)
        imagestream.Close()
        Try
            ' The remote name is the list file name plus ".md5", for example "image.img.md5".
            Dim request As Net.HttpWebRequest = Net.HttpWebRequest.Create(pathmd5 & recovery & ".md5")
            Dim response As Net.HttpWebResponse = request.GetResponse()
            Dim sr As StreamReader = New StreamReader(response.GetResponseStream())
            Dim md5text = sr.ReadToEnd()
            response.Close()

            ' Contains lets the remote file carry more than the bare hash, such as a file name
            ' after it.
            If md5text.Contains(hash) Then
                reply = "yes"
            ElseIf md5text = "" Then
                reply = ""
            Else
                reply = "no"
            End If

        Catch
            ' A missing remote hash file or a network error counts as a mismatch, so the caller
            ' shows its verification dialog.
            reply = "no"
        End Try

        Return reply

    End Function

End Class
