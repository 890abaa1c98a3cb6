Imports TOOL_ALL_IN_ONE

Public Class FileManagerTests
    Private Shared Function Item(manager As ADBFileManager, name As String) As ListViewItem
        Return manager.WindowView.Items.Cast(Of ListViewItem).First(Function(i) i.Text = name)
    End Function

    ''' <summary>Chooses one item in the view, or none (the empty space) when name is "".</summary>
    Private Shared Sub Pick(manager As ADBFileManager, name As String)
        manager.WindowView.SelectedItems.Clear()
        If name <> "" Then Item(manager, name).Selected = True
    End Sub

    Private Shared Function Sdcard(name As String) As String
        Return PhoneFile("root/sdcard/" & name)
    End Function

    Private Shared Function OpenManager() As ADBFileManager
        Dim window As Main = StartMain("device")
        window.AdvancedOptionsB.PerformClick()
        Forms.AdvancedOptions.ADBFMB.PerformClick()
        Return Forms.ADBFileManager
    End Function

    <Fact>
    Public Sub BrowsesAndChangesThePhoneFiles()
        Ui.Run(Sub()
                   Write(PhoneFile("root/sdcard/Download"), "song.mp3", "tune")
                   Write(PhoneFile("root/sdcard"), "a.txt", "hello")
                   Dim manager As ADBFileManager = OpenManager()
                   Assert.Equal("/sdcard", manager.PathText.Text)
                   Assert.Equal({"..", "Download", "a.txt"}, manager.WindowView.Items.Cast(Of ListViewItem).Select(Function(i) i.Text))
                   Assert.Equal({0, 0, 1}, manager.WindowView.Items.Cast(Of ListViewItem).Select(Function(i) i.ImageIndex))
                   Assert.Contains("Size: 5.00 B", Item(manager, "a.txt").ToolTipText)
                   ' Open a folder, and back with "..".
                   Pick(manager, "Download")
                   Raise(manager.WindowView, "OnDoubleClick", EventArgs.Empty)
                   Assert.Equal("/sdcard/Download", manager.PathText.Text)
                   Assert.Equal({"..", "song.mp3"}, manager.WindowView.Items.Cast(Of ListViewItem).Select(Function(i) i.Text))
                   Pick(manager, "..")
                   Raise(manager.WindowView, "OnDoubleClick", EventArgs.Empty)
                   Assert.Equal("/sdcard", manager.PathText.Text)
                   ' New folder and rename.
                   Pick(manager, "")
                   Reply("NewName=Docs", "CreateB")
                   manager.CreateNewFolderToolStripMenuItem1.PerformClick()
                   Assert.True(Directory.Exists(Sdcard("Docs")))
                   Pick(manager, "a.txt")
                   Reply("NewName=b.txt", "RenameB")
                   manager.RenameToolStripMenuItem.PerformClick()
                   Assert.Equal("hello", File.ReadAllText(Sdcard("b.txt")))
                   Assert.False(File.Exists(Sdcard("a.txt")))
                   ' Copy a file into a folder, then again: the overwrite is asked and accepted.
                   Pick(manager, "b.txt")
                   manager.CopyStripMenuItem.PerformClick()
                   Pick(manager, "Docs")
                   manager.PasteToolStripMenuItem.PerformClick()
                   Assert.True(File.Exists(Sdcard("Docs/b.txt")))
                   Assert.True(File.Exists(Sdcard("b.txt")))
                   Pick(manager, "Docs")
                   Reply("YesB")
                   manager.PasteToolStripMenuItem.PerformClick()
                   Assert.Equal("Overwrite", Said.Last())
                   Assert.True(File.Exists(Sdcard("Docs/b.txt")))
                   ' Cut a folder into another; cut a file whose name exists there and refuse the overwrite.
                   Pick(manager, "Download")
                   manager.CutToolStripMenuItem.PerformClick()
                   Pick(manager, "Docs")
                   manager.PasteToolStripMenuItem.PerformClick()
                   Assert.True(File.Exists(Sdcard("Docs/Download/song.mp3")))
                   Assert.False(Directory.Exists(Sdcard("Download")))
                   Pick(manager, "b.txt")
                   manager.CutToolStripMenuItem.PerformClick()
                   Pick(manager, "Docs")
                   Reply("NoB")
                   manager.PasteToolStripMenuItem.PerformClick()
                   Assert.True(File.Exists(Sdcard("b.txt")))
                   ' Delete.
                   Pick(manager, "b.txt")
                   manager.DeleteToolStripMenuItem.PerformClick()
                   Assert.False(File.Exists(Sdcard("b.txt")))
                   Assert.Equal({"..", "Docs"}, manager.WindowView.Items.Cast(Of ListViewItem).Select(Function(i) i.Text))
                   ' A folder pasted into the folder it is in, overwrite accepted: nothing happens, it stays.
                   Pick(manager, "Docs")
                   manager.CopyStripMenuItem.PerformClick()
                   Pick(manager, "")
                   Reply("YesB")
                   manager.PasteToolStripMenuItem.PerformClick()
                   Assert.True(File.Exists(Sdcard("Docs/b.txt")))
               End Sub)
    End Sub

    <Fact>
    Public Sub KeysPasteListingAndTypedPathStayInBounds()
        Ui.Run(Sub()
                   Write(PhoneFile("root/sdcard/docs"), "n.txt", "note")
                   Write(PhoneFile("root/sdcard"), "a-total.txt", "a")
                   Write(PhoneFile("root/sdcard"), "b.txt", "bee")
                   Dim manager As ADBFileManager = OpenManager()
                   Dim press = Sub(key As Keys) Raise(manager.WindowView, "OnKeyDown", New KeyEventArgs(key))
                   ' Only ls's "total" header is left out.
                   Assert.Equal({"..", "a-total.txt", "b.txt", "docs"}, manager.WindowView.Items.Cast(Of ListViewItem).Select(Function(i) i.Text))
                   ' A paste with a file selected goes into the current folder, where a-total.txt is: asked, refused.
                   Pick(manager, "a-total.txt")
                   press(Keys.C Or Keys.Control)
                   Pick(manager, "b.txt")
                   Reply("NoB")
                   press(Keys.V Or Keys.Control)
                   Assert.Equal({"Overwrite"}, Said)
                   Assert.Equal("bee", File.ReadAllText(Sdcard("b.txt")))
                   ' Delete at once after opening a folder (nothing selected), then on "..": nothing is deleted.
                   Pick(manager, "docs")
                   Raise(manager.WindowView, "OnDoubleClick", EventArgs.Empty)
                   press(Keys.Delete)
                   Pick(manager, "..")
                   press(Keys.Delete)
                   Assert.True(File.Exists(Sdcard("docs/n.txt")))
                   ' A folder cut and pasted into itself: the phone's mv fails, and that is said.
                   Pick(manager, "..")
                   Raise(manager.WindowView, "OnDoubleClick", EventArgs.Empty)
                   Pick(manager, "docs")
                   press(Keys.X Or Keys.Control)
                   Raise(manager.WindowView, "OnDoubleClick", EventArgs.Empty)
                   press(Keys.V Or Keys.Control)
                   Assert.Equal("Got an error moving the file", Said.Last())
                   Assert.True(File.Exists(Sdcard("docs/n.txt")))
                   ' A path typed into the emptied box.
                   manager.PathText.Text = ""
                   For Each typed As Char In "/sdcard/docs"
                       manager.PathText.SelectedText = typed
                   Next
                   Assert.Equal("/sdcard/docs", manager.PathText.Text)
               End Sub)
    End Sub

    <Fact>
    Public Sub MovesFilesBetweenThePcAndThePhone()
        Ui.Run(Sub()
                   Write(PhoneFile("root/sdcard"), "photo.jpg", "jpeg")
                   Dim pc As String = NewFolder()
                   Dim manager As ADBFileManager = OpenManager()
                   ' Export to a PC folder.
                   Pick(manager, "photo.jpg")
                   manager.FolderBrowserDialog.SelectedPath = pc
                   manager.ExportToPcToolStripMenuItem.PerformClick()
                   Assert.Equal("jpeg", File.ReadAllText(Path.Combine(pc, "photo.jpg")))
                   ' Import a PC folder, and drop files onto the view.
                   Write(pc, "album/one.jpg")
                   Pick(manager, "")
                   manager.FolderBrowserDialog.SelectedPath = Path.Combine(pc, "album")
                   Reply("FolderB")
                   manager.ImportFromPcToolStripMenuItem.PerformClick()
                   Assert.True(File.Exists(Sdcard("album/one.jpg")))
                   ' The folder chooser cancelled: nothing is pushed.
                   Directory.Delete(Sdcard("album"), True)
                   Reply("FolderB", "Cancel")
                   manager.ImportFromPcToolStripMenuItem.PerformClick()
                   Assert.False(Directory.Exists(Sdcard("album")))
                   Pick(manager, "")
                   Drop(manager.WindowView, Write(pc, "x.txt"), Write(pc, "y.txt"))
                   Assert.True(File.Exists(Sdcard("x.txt")) And File.Exists(Sdcard("y.txt")))
               End Sub)
    End Sub

    <Fact>
    Public Sub RefusesAPhoneInFastboot()
        Ui.Run(Sub()
                   SetPhone("mode", "fastboot")
                   Dim window As Main = StartMain("fastboot")
                   window.AdvancedOptionsB.PerformClick()
                   Forms.AdvancedOptions.ADBFMB.PerformClick()
                   Assert.Equal({"Seems your device is fastboot , in this mode you can't install apks"}, Said)
                   Assert.DoesNotContain("adb -s", PhoneLog())
               End Sub)
    End Sub
End Class
