''' <summary>The Analyze dialog, through frmAnalyze opened on the main list's selection.</summary>
Public Class AnalyzeTests
    Implements IDisposable

    ''' <summary>
    ''' The same path names both the per-user key under HKEY_CURRENT_USER and the machine-wide one
    ''' under HKEY_LOCAL_MACHINE.
    ''' </summary>
    Private Const ShellFoldersPath As String = "Software\Microsoft\Windows\CurrentVersion\Explorer\Shell Folders"
    Private Const CurrentVersionPath As String = "SOFTWARE\Microsoft\Windows\CurrentVersion"
    ''' <summary>
    ''' xUnit makes a new instance for each test, so each test gets its own folder, and every path
    ''' the tests expect is built under it.
    ''' </summary>
    Private ReadOnly root As String = NewTempFolder()
    Private main As frmMain

    Public Sub New()
        ResetPrograms()
        ' blnRegBackuped is shared state that the backup test sets to True; it is cleared so that
        ' each test starts as if no backup had been made.
        blnRegBackuped = False
    End Sub

    ''' <summary>Points the folders that Windows keeps in the registry into the test's own folder.</summary>
    Private Sub SetFolders()
        Dim user As RegistryKey = Registry.CurrentUser.CreateSubKey(ShellFoldersPath)
        Dim common As RegistryKey = Registry.LocalMachine.CreateSubKey(ShellFoldersPath)
        ' Each value points at a folder under root that Folder has just made, so the scan finds an
        ' existing folder of every kind.
        user.SetValue("Programs", Folder("Programs"))
        user.SetValue("Desktop", Folder("Desktop"))
        user.SetValue("AppData", Folder("AppData"))
        common.SetValue("Common Programs", Folder("CommonPrograms"))
        common.SetValue("Common Desktop", Folder("CommonDesktop"))
        common.SetValue("Common AppData", Folder("CommonAppData"))
        Dim currentVersion As RegistryKey = Registry.LocalMachine.CreateSubKey(CurrentVersionPath)
        currentVersion.SetValue("ProgramFilesDir", Folder("ProgramFiles"))
        ' Saved now: Mono otherwise saves a changed key when a scan closes it, and a scan that Stop
        ' aborts while saving may leave the key's file open.
        For Each key As RegistryKey In New RegistryKey() {user, common, currentVersion}
            key.Flush()
        Next
    End Sub

    ''' <summary>
    ''' CreateDirectory makes any missing parents and does nothing when the folder exists, so the
    ''' same folder can be asked for twice.
    ''' </summary>
    Private Function Folder(ByVal relative As String) As String
        Dim full As String = Path.Combine(root, relative)
        Directory.CreateDirectory(full)
        Return full
    End Function

    Private Function MakeFile(ByVal relative As String) As String
        Dim full As String = Path.Combine(root, relative)
        Directory.CreateDirectory(Path.GetDirectoryName(full))
        File.WriteAllText(full, "left behind")
        Return full
    End Function

    ''' <summary>A program "Widget" with leftovers of each kind, and decoys that must not be found.</summary>
    Private Sub MakeWidgetLeftovers()
        SetFolders()
        MakeFile("install/Widget/widget.dll")
        ' WIDGET is expected as a match despite its case, while Widget Two beside it is a decoy
        ' that must not be listed.
        Folder("ProgramFiles/WIDGET")
        Folder("ProgramFiles/Widget Two")
        Folder("AppData/widget")
        Folder("CommonAppData/Other")
        ' Widget.lnk in a vendor folder is expected as a StartMenu row; Readme.lnk beside it, and
        ' widget.txt, which is not a shortcut, are decoys.
        MakeFile("Programs/Acme/Widget.lnk")
        MakeFile("Programs/Acme/Readme.lnk")
        MakeFile("Programs/widget.txt")
        ' For this folder the test expects Widget Tools itself as the StartMenu row, not the
        ' shortcut inside it.
        MakeFile("CommonPrograms/Widget Tools/Widget.lnk")
        MakeFile("Desktop/Widget.lnk")
        MakeFile("Desktop/Other.lnk")
        ' My widget.lnk is expected too, so on the desktops the name need only appear within the
        ' file name, in any case.
        MakeFile("CommonDesktop/My widget.lnk")
        ' The expected FileInfo row is bin/widget.exe without the ,0 icon index that DisplayIcon
        ' carries.
        AddProgram("WidgetApp", "DisplayName", "Widget", "UninstallString", "widget-uninstall", _
                   "InstallLocation", Path.Combine(root, "install", "Widget"), "DisplayIcon", MakeFile("bin/widget.exe") & ",0")
        ' Only the keys' existence matters, so they are closed at once; Acme\Widget and
        ' HKEY_CURRENT_USER's Software\WIDGET are expected, and WidgetExtra is not.
        Registry.LocalMachine.CreateSubKey("SOFTWARE\Acme\Widget").Close()
        Registry.LocalMachine.CreateSubKey("SOFTWARE\WidgetExtra").Close()
        Registry.CurrentUser.CreateSubKey("Software\WIDGET").Close()
    End Sub

    ''' <summary>Opens the Analyze dialog on the program selected in the main list, as Uninstall does.</summary>
    Private Function OpenAnalyze(ByVal name As String) As frmAnalyze
        ' The row is selected before frmAnalyze is made because the dialog opens on the main
        ' list's selection; the window is kept in the field so Dispose can close it.
        main = StartMain()
        Row(main.livUninstaller, name).Selected = True
        Dim dialog As New frmAnalyze
        dialog.Show()
        Return dialog
    End Function

    Private Function Analyze(ByVal name As String) As frmAnalyze
        Dim dialog As frmAnalyze = OpenAnalyze(name)
        Scan(dialog)
        Return dialog
    End Function

    ''' <summary>Presses Analyze and waits until the scan has ended.</summary>
    Private Shared Sub Scan(ByVal dialog As frmAnalyze)
        ' The click returns while the scan runs on its own thread; the caption reads Analyze again
        ' once the scan ends, and DoEvents lets the list take its last updates.
        dialog.btnAnalyze.PerformClick()
        Assert.True(WaitFor(Function() dialog.btnAnalyze.Text = "Analyze"))
        Application.DoEvents()
    End Sub

    Private Shared Function Rows(ByVal dialog As frmAnalyze) As String()
        ' Each row becomes its kind and its path, such as shortcut <root>/desktop/widget.lnk;
        ' lower-casing and sorting make the check blind to case and to the order of the scan.
        Return dialog.livSummary.Items.Cast(Of ListViewItem)().Select(Function(lvi) (lvi.SubItems(2).Text & " " & lvi.Text).ToLower()).OrderBy(Function(t) t).ToArray()
    End Function

    <Fact>
    Public Sub Analyze_FindsEachKindOfLeftoverAsACheckedRow()
        MakeWidgetLeftovers()
        Dim dialog As frmAnalyze = Analyze("Widget")
        Dim expected As String() = {
            "FileInfo " & Path.Combine(root, "bin/widget.exe"),
            "FolderInfo " & Path.Combine(root, "AppData/widget"),
            "FolderInfo " & Path.Combine(root, "install/Widget"),
            "FolderInfo " & Path.Combine(root, "ProgramFiles/WIDGET"),
            "RegistryInfo HKEY_CURRENT_USER\Software\WIDGET",
            "RegistryInfo HKEY_LOCAL_MACHINE\SOFTWARE\Acme\Widget",
            "RegistryInfo HKEY_LOCAL_MACHINE\" & UninstallKeyPath & "\WidgetApp",
            "Shortcut " & Path.Combine(root, "CommonDesktop/My widget.lnk"),
            "Shortcut " & Path.Combine(root, "Desktop/Widget.lnk"),
            "StartMenu " & Path.Combine(root, "CommonPrograms/Widget Tools"),
            "StartMenu " & Path.Combine(root, "Programs/Acme/Widget.lnk")}
        Assert.Equal(expected.Select(Function(t) t.ToLower()).OrderBy(Function(t) t).ToArray(), Rows(dialog))
        ' Every row that is found starts checked.
        Assert.All(dialog.livSummary.Items.Cast(Of ListViewItem)(), Sub(lvi) Assert.True(lvi.Checked))
        Assert.True(dialog.btnRemove.Enabled)
        ' A second press of Analyze in the same dialog lists the same rows, the found folders too.
        Dim firstScan As String() = Rows(dialog)
        Scan(dialog)
        Assert.Equal(firstScan, Rows(dialog))
        dialog.Close()
    End Sub

    <Fact>
    Public Sub Analyze_WithNothingLeftAndNoFoldersSetSaysSoAndCloses()
        AddProgram("Gone", "DisplayName", "Gone", "UninstallString", "g", "InstallLocation", "/no/such/folder")
        Dim dialog As frmAnalyze = OpenAnalyze("Gone")
        ' The subkey is deleted after the dialog has opened on Gone but before the scan, so the
        ' scan finds neither the folder nor the subkey.
        Registry.LocalMachine.DeleteSubKeyTree(UninstallKeyPath & "\Gone")
        ' The scan runs on a thread of its own, but the dialog's controls change on the dialog's thread.
        Dim changedOn As New List(Of Threading.Thread)
        ' The assertion below expects two caption changes, one at the scan's start and one at its
        ' end, both on the test thread that made the dialog.
        AddHandler dialog.btnAnalyze.TextChanged, Sub() changedOn.Add(Threading.Thread.CurrentThread)
        Using answers As New DialogAnswers("OK")
            dialog.btnAnalyze.PerformClick()
            Assert.True(WaitFor(Function() Not dialog.Visible))
            Assert.Equal("Analysis complete. The associated file and registry key were not found.", answers.Messages.Single())
        End Using
        Assert.Equal(New Threading.Thread() {Threading.Thread.CurrentThread, Threading.Thread.CurrentThread}, changedOn.ToArray())
        Assert.Equal(0, dialog.livSummary.Items.Count)
    End Sub

    <Fact>
    Public Sub Remove_DeletesTheCheckedRowsAndCountsWhatStayed()
        MakeWidgetLeftovers()
        Dim dialog As frmAnalyze = Analyze("Widget")
        Dim gone As String = Path.Combine(root, "Desktop/Widget.lnk")
        ' Because the shortcut is already gone, its checked row stays and is the one counted as
        ' unremoved; the unchecked HKEY_CURRENT_USER row also stays but is not counted.
        File.Delete(gone)
        dialog.livSummary.Items.Cast(Of ListViewItem)().First(Function(lvi) lvi.Text.StartsWith("HKEY_CURRENT_USER")).Checked = False
        Using answers As New DialogAnswers("No", "OK")
            dialog.btnRemove.PerformClick()
            Assert.Equal(2, answers.Messages.Count)
            Assert.Contains("backup", answers.Messages(0))
            Assert.Equal("1 checked entries were unremoved.", answers.Messages(1))
        End Using
        Assert.Equal(New String() {"registryinfo hkey_current_user\software\widget", "shortcut " & gone.ToLower()}, Rows(dialog))
        Assert.False(Directory.Exists(Path.Combine(root, "install/Widget")))
        Assert.False(Directory.Exists(Path.Combine(root, "CommonPrograms/Widget Tools")))
        Assert.False(File.Exists(Path.Combine(root, "bin/widget.exe")))
        Assert.False(File.Exists(Path.Combine(root, "Programs/Acme/Widget.lnk")))
        ' Remove deletes only the listed shortcut, not the Acme folder that holds it.
        Assert.True(File.Exists(Path.Combine(root, "Programs/Acme/Readme.lnk")))
        Assert.Null(Registry.LocalMachine.OpenSubKey("SOFTWARE\Acme\Widget"))
        Assert.NotNull(Registry.CurrentUser.OpenSubKey("Software\Widget"))
        ' The main window still reads the Uninstall key once the program's subkey is gone from it.
        main.MenuRefresh.PerformClick()
        Assert.Empty(Names(main.livUninstaller))
        dialog.Close()
    End Sub

    <Fact>
    Public Sub Open_ShowsAFilesFolderAndAFolderInExplorer()
        MakeWidgetLeftovers()
        Dim explorerFolder As String = NewTempFolder()
        Dim opened As String = Path.Combine(explorerFolder, "opened.txt")
        ' A fake explorer.exe, put first on PATH, appends its arguments as one line to opened.txt,
        ' so each Open leaves one line to check.
        File.WriteAllText(Path.Combine(explorerFolder, "explorer.exe"), "#!/bin/sh" & vbLf & "echo ""$*"" >> '" & opened & "'" & vbLf)
        Process.Start("chmod", "+x " & Path.Combine(explorerFolder, "explorer.exe")).WaitForExit()
        Environment.SetEnvironmentVariable("PATH", explorerFolder & Path.PathSeparator & Environment.GetEnvironmentVariable("PATH"))
        Dim dialog As frmAnalyze = Analyze("Widget")
        Using answers As New DialogAnswers()
            Dim tags As String() = {"FileInfo", "FolderInfo"}
            ' After the i-th press of Open the file must hold i + 1 lines, one line per press.
            For i As Integer = 0 To tags.Length - 1
                dialog.livSummary.Items.Cast(Of ListViewItem)().First(Function(lvi) lvi.SubItems(2).Text = tags(i)).Selected = True
                Application.DoEvents()
                dialog.btnOpen.PerformClick()
                Assert.True(WaitFor(Function() File.Exists(opened) AndAlso File.ReadAllLines(opened).Length = i + 1))
            Next
            Assert.Empty(answers.Messages)
        End Using
        Dim folderRow As String = dialog.livSummary.Items.Cast(Of ListViewItem)().First(Function(lvi) lvi.SubItems(2).Text = "FolderInfo").Text
        ' A file row opens the folder that holds it, which is root/bin for widget.exe, while a
        ' folder row opens the folder itself.
        Assert.Equal(New String() {Path.Combine(root, "bin"), folderRow}, File.ReadAllLines(opened))
        dialog.Close()
    End Sub

    <Fact>
    Public Sub Close_AfterStopEndsTheDialogAndTheMainWindowAnswers()
        ' Enough Start Menu folders that the scan still runs when Stop is clicked.
        SetFolders()
        For i As Integer = 1 To 2000
            Folder("Programs/Vendor" & i & "/Tools")
        Next
        AddProgram("WidgetApp", "DisplayName", "Widget", "UninstallString", "widget-uninstall")
        Assert.True(EndsInTime(Sub()
                                   Dim dialog As frmAnalyze = OpenAnalyze("Widget")
                                   ' The first click starts the scan, and the second, made while
                                   ' the scan still runs, stops it.
                                   dialog.btnAnalyze.PerformClick()
                                   dialog.btnAnalyze.PerformClick()
                                   ' The scan thread must end aborted: the And with both flags is
                                   ' non-zero when ThreadState holds Aborted or AbortRequested.
                                   Dim scan As Threading.Thread = ThreadOf(dialog, "ScanThread")
                                   Assert.True(WaitFor(Function() Not scan.IsAlive))
                                   Assert.NotEqual(0, scan.ThreadState And (Threading.ThreadState.Aborted Or Threading.ThreadState.AbortRequested))
                                   dialog.Close()
                                   Assert.False(dialog.Visible)
                                   main.MenuRefresh.PerformClick()
                                   Assert.Equal(New String() {"Widget"}, Names(main.livUninstaller))
                                   main.Close()
                               End Sub))
        ' The window was closed inside the timed body, so Dispose must not close it again.
        main = Nothing
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        ' Runs after each test; each delete passes False, so keys that a test never made are
        ' skipped without error.
        If Not main Is Nothing Then main.Close()
        Registry.CurrentUser.DeleteSubKeyTree(ShellFoldersPath, False)
        Registry.LocalMachine.DeleteSubKeyTree(ShellFoldersPath, False)
        ' Only the ProgramFilesDir value is removed; CreateSubKey here opens the existing key.
        Registry.LocalMachine.CreateSubKey(CurrentVersionPath).DeleteValue("ProgramFilesDir", False)
        Registry.LocalMachine.DeleteSubKeyTree("SOFTWARE\Acme", False)
        Registry.LocalMachine.DeleteSubKeyTree("SOFTWARE\WidgetExtra", False)
        ' This also removes the key made as Software\WIDGET, because registry names ignore case.
        Registry.CurrentUser.DeleteSubKeyTree("Software\Widget", False)
    End Sub
End Class
