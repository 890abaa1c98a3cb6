Imports TOOL_ALL_IN_ONE

Public Class AdbJobTests
    <Fact>
    Public Sub ApkInstallerInstallsTheCheckedApks()
        Ui.Run(Sub()
                   Dim window As Main = StartMain("device")
                   Dim folder As String = NewFolder()
                   window.ApkInstallerB.PerformClick()
                   Dim installer As ApkInstaller = Forms.ApkInstaller
                   Drop(installer.ApkList, Write(folder, "com.one.apk", "v1"), Write(folder, "notes.txt"), Write(folder, "com.two.apk", "v1"))
                   Assert.Equal(2, installer.ApkList.Items.Count)
                   installer.InstallButton.PerformClick()
                   Assert.Equal({"com.one", "com.two"}, File.ReadAllLines(PhoneFile("packages")))
                   ' A second plain install fails; with force it reinstalls (-r).
                   Write(folder, "com.one.apk", "v2")
                   installer.ApkList.Items(1).Checked = False
                   installer.InstallButton.PerformClick()
                   Assert.Equal("v1", File.ReadAllText(PhoneFile("apps/com.one.apk")))
                   installer.ForceBox.Checked = True
                   installer.InstallButton.PerformClick()
                   Assert.Equal("v2", File.ReadAllText(PhoneFile("apps/com.one.apk")))
                   ' Clean list removes the checked rows.
                   installer.CleanListB.PerformClick()
                   Assert.Equal(1, installer.ApkList.Items.Count)
                   installer.ApkList.Items(0).Checked = False
                   installer.InstallButton.PerformClick()
                   Assert.Equal({"No apk selected"}, Said)
               End Sub)
    End Sub

    <Fact>
    Public Sub DebloatUninstallsTheListedPackagesThePhoneHas()
        Ui.Run(Sub()
                   Dim window As Main = StartMain("device")
                   File.WriteAllLines(PhoneFile("packages"), {"com.keep", "com.bloat.one", "com.bloat.two"})
                   Dim folder As String = NewFolder()
                   window.DebloatB.PerformClick()
                   Dim debloater As Debloat = Forms.Debloat
                   Drop(debloater.DListT, Write(folder, "list.txt", "toolallinonedebloater" & vbLf & "com.bloat.one" & vbLf & "com.absent" & vbLf & "com.bloat.two"))
                   debloater.DebloatB.PerformClick()
                   Assert.Equal({"com.keep"}, File.ReadAllLines(PhoneFile("packages")))
                   Assert.DoesNotContain("com.absent", PhoneLog())
                   ' A list longer than one cmd.exe line takes.
                   Dim many As String() = Enumerable.Range(1, 100).Select(Function(n) "com.example.bloatware.app" & n).ToArray()
                   File.WriteAllLines(PhoneFile("packages"), many)
                   Drop(debloater.DListT, Write(folder, "long.txt", "toolallinonedebloater" & vbLf & String.Join(vbLf, many)))
                   debloater.DebloatB.PerformClick()
                   Assert.Empty(File.ReadAllLines(PhoneFile("packages")))
               End Sub)
    End Sub

    <Fact>
    Public Sub DebloatRefusesAFileWithoutTheMarkerOrMissing()
        Ui.Run(Sub()
                   Dim window As Main = StartMain("device")
                   Dim folder As String = NewFolder()
                   window.DebloatB.PerformClick()
                   Dim debloater As Debloat = Forms.Debloat
                   debloater.DListT.Text = Write(folder, "list.txt", "com.bloat.one")
                   debloater.DebloatB.PerformClick()
                   debloater.DListT.Text = Path.Combine(folder, "missing.txt")
                   debloater.DebloatB.PerformClick()
                   Assert.Equal({"Seems that the file is not valid, use another one", "File " & debloater.DListT.Text & " doesn't exist, try again!!!"}, Said)
                   Assert.DoesNotContain("uninstall", PhoneLog())
               End Sub)
    End Sub

    <Fact>
    Public Sub AnOfflinePhoneIsCheckedAgainBeforeItIsRefused()
        Ui.Run(Sub()
                   Dim window As Main = StartMain("offline")
                   Dim folder As String = NewFolder()
                   window.ApkInstallerB.PerformClick()
                   Drop(Forms.ApkInstaller.ApkList, Write(folder, "com.one.apk"))
                   ' Still unauthorized when checked again: refused.
                   SetPhone("mode", "unauthorized")
                   Forms.ApkInstaller.InstallButton.PerformClick()
                   Assert.Equal({"Your phone is not in Adb or Fastboot mode"}, Said)
                   ' Online again by the time it is checked: installed.
                   SetPhone("mode", "device")
                   Forms.ApkInstaller.InstallButton.PerformClick()
                   Assert.Equal({"com.one"}, File.ReadAllLines(PhoneFile("packages")))
               End Sub)
    End Sub
End Class
