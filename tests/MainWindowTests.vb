''' <summary>The main window, through frmMain as the program starts it.</summary>
Public Class MainWindowTests
    Public Sub New()
        ' Runs before each test, since xUnit makes a new instance for each one.
        ResetPrograms()
    End Sub

    <Fact>
    Public Sub Start_ListsEachProgramWithANameAndAnUninstallString()
        Dim folder As String = NewTempFolder()
        Dim iconFile As String = Path.Combine(folder, "alpha.ico")
        ' A blank 16 by 16 bitmap saved as an .ico gives Alpha's DisplayIcon a file that loads as
        ' an icon.
        Using icon As Icon = Icon.FromHandle(New Bitmap(16, 16).GetHicon()), stream As FileStream = File.Create(iconFile)
            icon.Save(stream)
        End Using
        ' InstallDate in yyyyMMdd form is expected back as 2025-01-02, and the ,0 icon index is
        ' expected to be dropped from the icon column.
        AddProgram("Alpha", "DisplayName", "Alpha App", "UninstallString", "alpha-uninstall", "InstallDate", "20250102", _
                   "InstallLocation", folder, "DisplayIcon", iconFile & ",0")
        ' Beta's icon file does not exist, so its row is expected to use image 0, while Alpha's
        ' icon is image 1; each image list holds just these two.
        AddProgram("Beta", "DisplayName", "Beta App", "UninstallString", "beta-uninstall", "DisplayIcon", "/no/such/beta.exe")
        ' Gamma has no UninstallString, so it is left out and the count reads 2 Programs.
        AddProgram("Gamma", "DisplayName", "Gamma Without Command")
        Dim main As frmMain = StartMain()
        Try
            Assert.Equal("2 Programs", main.lblProCount.Text)
            Assert.Equal(New String() {"Alpha App", "Beta App"}, Names(main.livUninstaller))
            Dim alpha As ListViewItem = Row(main.livUninstaller, "Alpha App")
            Assert.Equal("2025-01-02", alpha.SubItems(2).Text)
            Assert.Equal("alpha-uninstall", alpha.SubItems(3).Text)
            ' The columns checked here are 2 for the install date, 3 for the uninstall command, 4
            ' for the subkey name compared without case, 5 for the install folder and 6 for the
            ' icon file.
            Assert.Equal("alpha", alpha.SubItems(4).Text, ignoreCase:=True)
            Assert.Equal(folder, alpha.SubItems(5).Text)
            Assert.Equal(iconFile, alpha.SubItems(6).Text)
            Assert.Equal(1, alpha.ImageIndex)
            Dim beta As ListViewItem = Row(main.livUninstaller, "Beta App")
            ' A missing InstallDate leaves the date column empty.
            Assert.Equal("", beta.SubItems(2).Text)
            Assert.Equal(0, beta.ImageIndex)
            Assert.Equal(2, main.ILListView.Images.Count)
            Assert.Equal(2, main.ILListView32.Images.Count)
        Finally
            main.Close()
        End Try
    End Sub

    <Fact>
    Public Sub Refresh_ToolbarAndRightClickReloadTheList()
        AddProgram("Alpha", "DisplayName", "Alpha", "UninstallString", "a")
        Dim main As frmMain = StartMain()
        Try
            AddProgram("Beta", "DisplayName", "Beta", "UninstallString", "b")
            ' The toolbar's Refresh picks up a program that was added after the window opened.
            ClickButton(main, main.tbbRefresh)
            Assert.Equal(New String() {"Alpha", "Beta"}, Names(main.livUninstaller))
            Assert.Equal("2 Programs", main.lblProCount.Text)
            Registry.LocalMachine.DeleteSubKeyTree(UninstallKeyPath & "\Alpha")
            main.MenuRefresh.PerformClick()
            Assert.Equal(New String() {"Beta"}, Names(main.livUninstaller))
            ' After this refresh only Beta is left, and it has no icon of its own; one image is
            ' expected, so a refresh does not keep images from earlier loads.
            Assert.Equal(1, main.ILListView.Images.Count)
        Finally
            main.Close()
        End Try
    End Sub

    <Fact>
    Public Sub Sizes_FolderContentsElseEstimatedSizeElseEmpty()
        Dim folder As String = NewTempFolder()
        Directory.CreateDirectory(Path.Combine(folder, "sub"))
        ' New Byte(1572863) makes 1572864 bytes, exactly 1.5 MB, and it sits in a subfolder, so
        ' the size counts nested files.
        File.WriteAllBytes(Path.Combine(folder, "sub", "data.bin"), New Byte(1572863) {})
        ' When the folder exists, its content wins over EstimatedSize 99999.
        AddProgram("Folder", "DisplayName", "Folder", "UninstallString", "f", "InstallLocation", folder, "EstimatedSize", 99999)
        ' With the folder missing, EstimatedSize 2048, in kilobytes, is shown as 2 MB.
        AddProgram("Estimated", "DisplayName", "Estimated", "UninstallString", "e", "InstallLocation", "/no/such/folder", "EstimatedSize", 2048)
        AddProgram("Unknown", "DisplayName", "Unknown", "UninstallString", "u")
        Dim main As frmMain = StartMain()
        Try
            Dim lv As ListView = main.livUninstaller
            ' ToString with 0.00 uses the current culture's decimal separator, so the expected
            ' text matches the list's own format.
            Assert.Equal((1.5).ToString("0.00"), Row(lv, "Folder").SubItems(1).Text)
            Assert.Equal((2).ToString("0.00"), Row(lv, "Estimated").SubItems(1).Text)
            ' With neither a folder nor EstimatedSize, the size column is empty.
            Assert.Equal("", Row(lv, "Unknown").SubItems(1).Text)
        Finally
            main.Close()
        End Try
    End Sub

    <Fact>
    Public Sub Select_ShowsTheInfoBarAndEnablesTheProgramButtons()
        AddProgram("Alpha", "DisplayName", "Alpha", "UninstallString", "alpha-uninstall", "InstallDate", "20240305")
        AddProgram("Beta", "DisplayName", "Beta", "UninstallString", "beta-uninstall")
        Dim main As frmMain = StartMain()
        Try
            Dim bars As vbAccelerator.Components.Controls.ExplorerBars = main.AcclExplorerBar1.Bars
            ' With no selection there are three bars; selecting a row adds the Info bar at index
            ' 1.
            Assert.Equal(3, bars.Count)
            Assert.False(main.tbbUninstall.Enabled)
            Row(main.livUninstaller, "Alpha").Selected = True
            Application.DoEvents()
            Assert.Equal(4, bars.Count)
            Assert.Equal("Info", bars(1).Text)
            Assert.Equal("Alpha", bars(1).Items(0).Text)
            ' Item 3 of the Info bar holds the date in yyyy-MM-dd form, and the status bar shows
            ' the selected program's uninstall command.
            Assert.Equal("Installed date: 2024-03-05", bars(1).Items(3).Text)
            Assert.Equal("More Details", bars(1).Items(5).Text)
            Assert.Equal("Command Line: alpha-uninstall", main.StatusBar1.Text)
            Assert.True(main.tbbUninstall.Enabled AndAlso main.tbbDel.Enabled AndAlso main.tbbDetails.Enabled)

            ' A selection announced while the Info bar stands updates it in place.
            Dim beta As ListViewItem = Row(main.livUninstaller, "Beta")
            beta.Selected = True
            ' The row's size is changed before the event is raised, so the expected 3.25 shows
            ' that the Info bar reads the row's columns.
            beta.SubItems(1).Text = "3.25"
            ' The event is raised while the Info bar is already shown, and the count must stay at
            ' four, so the bar is refilled rather than added again.
            Raise(main.livUninstaller, "OnSelectedIndexChanged", EventArgs.Empty)
            Assert.Equal(4, bars.Count)
            Assert.Equal("Beta", bars(1).Items(0).Text)
            Assert.Equal("Size(MB): 3.25", bars(1).Items(2).Text)
            ' Beta has no InstallDate, so the label ends right after its colon.
            Assert.Equal("Installed date: ", bars(1).Items(3).Text)

            beta.Selected = False
            Application.DoEvents()
            ' Clearing the selection removes Info, puts Option back at index 1 and disables the
            ' three program buttons.
            Assert.Equal(3, bars.Count)
            Assert.Equal("Option", bars(1).Text)
            Assert.False(main.tbbUninstall.Enabled OrElse main.tbbDel.Enabled OrElse main.tbbDetails.Enabled)
        Finally
            main.Close()
        End Try
    End Sub

    <Fact>
    Public Sub Views_MenusSetTheViewAndTheViewButtonCyclesIt()
        AddProgram("Alpha", "DisplayName", "Alpha", "UninstallString", "a")
        Dim main As frmMain = StartMain()
        Try
            main.menuList.PerformClick()
            Assert.Equal(View.List, main.livUninstaller.View)
            ' The main menu and the right-click menu keep their view checks in step.
            Assert.True(main.menuList.Checked AndAlso main.MenuRList.Checked)
            Assert.False(main.menuLarge.Checked OrElse main.MenuRLarge.Checked)
            ' The View button cycles from List to Details to LargeIcon and moves the checks along
            ' with the view.
            ClickButton(main, main.tbbView)
            Assert.Equal(View.Details, main.livUninstaller.View)
            Assert.True(main.menuReport.Checked AndAlso main.MenuRReport.Checked)
            ClickButton(main, main.tbbView)
            Assert.Equal(View.LargeIcon, main.livUninstaller.View)
            Assert.False(main.menuReport.Checked)
            ' A right-click menu item also sets the view and the checks in both menus.
            main.MenuRList.PerformClick()
            Assert.Equal(View.List, main.livUninstaller.View)
            Assert.True(main.menuList.Checked AndAlso main.MenuRList.Checked)
        Finally
            main.Close()
        End Try
    End Sub

    <Fact>
    Public Sub Sort_ColumnClickSortsNumbersAsNumbersAndASecondClickReverses()
        AddProgram("Big", "DisplayName", "alpha", "UninstallString", "a", "EstimatedSize", 10240)
        AddProgram("Small", "DisplayName", "Beta", "UninstallString", "b", "EstimatedSize", 2048)
        Dim main As frmMain = StartMain()
        Try
            ' Column 1 holds sizes: 10240 KB gives 10.00 and 2048 KB gives 2.00, so ascending by
            ' number puts Beta first, where comparing the texts would put 10.00 first.
            Raise(main.livUninstaller, "OnColumnClick", New ColumnClickEventArgs(1))
            Assert.Equal(New String() {"Beta", "alpha"}, Names(main.livUninstaller))
            ' A second click on the same column reverses the order.
            Raise(main.livUninstaller, "OnColumnClick", New ColumnClickEventArgs(1))
            Assert.Equal(New String() {"alpha", "Beta"}, Names(main.livUninstaller))
            ' A first click on another column sorts ascending; alpha coming before Beta shows that
            ' names compare without case, since an ordinal compare would put B before a.
            Raise(main.livUninstaller, "OnColumnClick", New ColumnClickEventArgs(0))
            Assert.Equal(New String() {"alpha", "Beta"}, Names(main.livUninstaller))
            Raise(main.livUninstaller, "OnColumnClick", New ColumnClickEventArgs(0))
            Assert.Equal(New String() {"Beta", "alpha"}, Names(main.livUninstaller))
        Finally
            main.Close()
        End Try
    End Sub

    <Fact>
    Public Sub Search_FindsTheNextNameHoldingTheTextAndSaysWhenNoneDoes()
        AddProgram("A", "DisplayName", "Alpha Tool", "UninstallString", "a")
        AddProgram("B", "DisplayName", "Beta", "UninstallString", "b")
        AddProgram("C", "DisplayName", "Gamma Tool", "UninstallString", "c")
        Dim main As frmMain = StartMain()
        Try
            main.txtFileName.Text = "TOOL"
            ' The search ignores case, so TOOL finds Alpha Tool; each click moves to the next
            ' matching row after the current selection and skips Beta.
            Raise(main.picSearch, "OnClick", EventArgs.Empty)
            Assert.Equal("Alpha Tool", main.livUninstaller.SelectedItems(0).Text)
            Raise(main.picSearch, "OnClick", EventArgs.Empty)
            Assert.Equal("Gamma Tool", main.livUninstaller.SelectedItems(0).Text)
            ' After the last match, Gamma Tool, the search starts again from the top.
            Raise(main.picSearch, "OnClick", EventArgs.Empty)
            Assert.Equal("Alpha Tool", main.livUninstaller.SelectedItems(0).Text)
            main.txtFileName.Text = "delta"
            Using answers As New DialogAnswers("OK")
                ' With no match, a message names the keyword and the selection is cleared.
                Raise(main.picSearch, "OnClick", EventArgs.Empty)
                Assert.Equal(0, main.livUninstaller.SelectedItems.Count)
                Assert.Contains("""delta"" keyword cannot be found", answers.Messages.Single())
            End Using
        Finally
            main.Close()
        End Try
    End Sub

    <Fact>
    Public Sub NewProgramsInRed_UntilTheOptionTurnsTheMarkingOff()
        AddProgram("Old", "DisplayName", "Old", "UninstallString", "o")
        ' Starting and closing with Old alone makes Old known, so New, added before the next
        ' start, is the program shown in red.
        StartMain().Close()
        AddProgram("New", "DisplayName", "New", "UninstallString", "n")
        Dim main As frmMain = StartMain()
        Try
            Dim lv As ListView = main.livUninstaller
            Assert.Equal(Color.Red, Row(lv, "New").ForeColor)
            Assert.Equal(lv.ForeColor, Row(lv, "Old").ForeColor)

            ' With no program selected, the Option bar stands at index 1.
            Dim optionBar As vbAccelerator.Components.Controls.ExplorerBar = main.AcclExplorerBar1.Bars(1)
            optionBar.State = vbAccelerator.Components.Controls.ExplorerBarState.Expanded
            ' The only CheckBox among the bar control's children is the red-marking option, and it
            ' is checked while marking is on.
            Dim box As CheckBox = main.AcclExplorerBar1.Controls.OfType(Of CheckBox)().Single()
            Assert.True(box.Checked)
            ' Turning the option off repaints New in the list's colour at once and stores the
            ' choice, which a new Uninstaller reads back as NotMarkedRED.
            Raise(box, "OnClick", EventArgs.Empty)
            Assert.Equal(lv.ForeColor, Row(lv, "New").ForeColor)
            Assert.True(New Uninstaller().NotMarkedRED)
            Raise(box, "OnClick", EventArgs.Empty)
            Assert.Equal(Color.Red, Row(lv, "New").ForeColor)
            Assert.False(New Uninstaller().NotMarkedRED)
        Finally
            main.Close()
        End Try
    End Sub

    <Fact>
    Public Sub Exit_SavesTheListForTheNextStart()
        AddProgram("Alpha", "DisplayName", "Alpha", "UninstallString", "a")
        AddProgram("Beta", "DisplayName", "Beta", "UninstallString", "b")
        Dim main As frmMain = StartMain()
        ClickButton(main, main.tbbExit)
        ' Exit writes Uninstaller.dat beside the program, one line for each listed program in list
        ' order; the check ignores case.
        Dim saved As String() = File.ReadAllLines(Path.Combine(Application.StartupPath, "Uninstaller.dat"))
        Assert.Equal(New String() {"alpha", "beta"}, saved.Select(Function(name) name.ToLower()).ToArray())
        Assert.False(main.Visible)
    End Sub

    <Fact>
    Public Sub RefreshAndExit_WhileSizesAreStillFilledStopTheSizeThread()
        ' Few programs, each with enough files that one size outlasts a Refresh, and all of them outlast Exit.
        Dim install As String = NewTempFolder()
        ' Made by the shell: under MONO_IOMAP, Mono looks for each new file among all in its folder first.
        Process.Start("sh", "-c ""cd '" & install & "' && seq -f %g.dll 20000 | xargs touch""").WaitForExit()
        ' The three programs share one install folder, so each of the three sizes walks the same
        ' 20000 files.
        For i As Integer = 1 To 3
            AddProgram("App" & i, "DisplayName", "App" & i, "UninstallString", "a", "InstallLocation", install)
        Next
        Assert.True(EndsInTime(Sub()
                                   Dim main As New frmMain
                                   main.Show()
                                   ' ThreadOf reads the window's getAppSizeThread field, and the
                                   ' size thread must be running right after Show.
                                   Dim sizes As Threading.Thread = ThreadOf(main, "getAppSizeThread")
                                   Assert.True(sizes.IsAlive)
                                   ClickButton(main, main.tbbRefresh)
                                   ' Refresh must stop the running size thread before it returns
                                   ' and then start a new one, which the field now holds.
                                   Assert.False(sizes.IsAlive)
                                   Assert.True(ThreadOf(main, "getAppSizeThread").IsAlive)
                                   ' Exit must close the window while the new size thread is still
                                   ' busy, within the time EndsInTime allows.
                                   ClickButton(main, main.tbbExit)
                                   Assert.False(main.Visible)
                               End Sub))
    End Sub

    <Fact>
    Public Sub Uninstall_RunsTheCommandThenAnalyzeAndDropsTheEntryOnceItsKeyIsGone()
        Dim script As String = Path.Combine(NewTempFolder(), "uninstall.sh")
        ' Mono keeps the machine registry as folders under /etc/mono/registry/LocalMachine, with
        ' lower-cased names, so the script deletes Gone's Uninstall subkey as a real uninstaller
        ' would remove its entry.
        Dim keyFolder As String = "/etc/mono/registry/LocalMachine/" & UninstallKeyPath.Replace("\", "/").ToLower() & "/gone"
        File.WriteAllText(script, "#!/bin/sh" & vbLf & "rm -rf '" & keyFolder & "'" & vbLf)
        Process.Start("chmod", "+x " & script).WaitForExit()
        AddProgram("Gone", "DisplayName", "Gone", "UninstallString", script)
        ' Stays' uninstall command does not exist, so running it fails.
        AddProgram("Stays", "DisplayName", "Stays", "UninstallString", "/no/such/uninstaller")
        Dim main As frmMain = StartMain()
        Try
            Dim analyzed As New List(Of String)
            ' The selection moves to Stays while the dialog is open: the entry uninstalled is the one dropped.
            Dim closeAnalyze As Action(Of Form) = Sub(dialog)
                                                      ' Records which program each Analyze dialog was
                                                      ' opened for, then moves the selection before
                                                      ' closing the dialog.
                                                      analyzed.Add(CType(dialog, frmAnalyze).lblApp.Text)
                                                      Row(main.livUninstaller, "Stays").Selected = True
                                                      dialog.Close()
                                                  End Sub
            ' The answers come in order: Gone's uninstall opens Analyze, which closeAnalyze
            ' closes; Stays' failing command brings a message, answered OK, and then Analyze
            ' again.
            Using answers As New DialogAnswers(closeAnalyze, "OK", closeAnalyze)
                Row(main.livUninstaller, "Gone").Selected = True
                main.MenuUninstall.PerformClick()
                ' Gone's row is dropped because its subkey is gone, and the count follows.
                Assert.Equal(New String() {"Stays"}, Names(main.livUninstaller))
                Assert.Equal("1 Programs", main.lblProCount.Text)

                Row(main.livUninstaller, "Stays").Selected = True
                ClickButton(main, main.tbbUninstall)
                ' Stays keeps its row because its subkey still exists after Analyze.
                Assert.Equal(New String() {"Stays"}, Names(main.livUninstaller))
                Assert.Equal(New String() {"Gone", "Stays"}, analyzed.ToArray())
                Assert.Contains("can not be uninstalled by itself", answers.Messages.Single())
            End Using
        Finally
            main.Close()
        End Try
    End Sub

    <Fact>
    Public Sub DeleteFromList_AfterYesDeletesTheUninstallSubkeyAndTheRow()
        AddProgram("Alpha", "DisplayName", "Alpha", "UninstallString", "a")
        AddProgram("Beta", "DisplayName", "Beta", "UninstallString", "b")
        Dim main As frmMain = StartMain()
        Try
            ' No keeps the row when the toolbar's Delete is used; Yes on the menu's Delete removes
            ' both the row and the Uninstall subkey.
            Using answers As New DialogAnswers("No", "Yes")
                Row(main.livUninstaller, "Alpha").Selected = True
                ClickButton(main, main.tbbDel)
                Assert.Equal(New String() {"Alpha", "Beta"}, Names(main.livUninstaller))
                main.MenuDelete.PerformClick()
                Assert.Equal(New String() {"Beta"}, Names(main.livUninstaller))
                ' The confirming question names the program in brackets.
                Assert.Contains("[Alpha]", answers.Messages(1))
            End Using
            Assert.Null(Registry.LocalMachine.OpenSubKey(UninstallKeyPath & "\Alpha"))
        Finally
            main.Close()
        End Try
    End Sub

    <Fact>
    Public Sub Details_ShowsTheLinksAndOtherValuesOfTheChosenProgram()
        AddProgram("Alpha", "DisplayName", "Alpha", "UninstallString", "a", "HelpLink", "http://help.example/alpha", _
                   "URLInfoAbout", "http://about.example/alpha", "URLUpdateInfo", "http://update.example/alpha", "Publisher", "Acme")
        AddProgram("Beta", "DisplayName", "Beta", "UninstallString", "b", "HelpLink", "http://help.example/beta")
        Dim main As frmMain = StartMain()
        Try
            Dim combo As String() = Nothing, links As New List(Of String), rows As New List(Of String)
            Dim readDetails As Action(Of frmDetails) = Sub(details)
                                                           links.Add(details.llHelp.Text & "|" & details.llAbout.Text & "|" & details.llUpdate.Text)
                                                           rows.Add(String.Join(",", details.livInfo.Items.Cast(Of ListViewItem)().Select(Function(lvi) lvi.Text & "=" & lvi.SubItems(1).Text).OrderBy(Function(t) t)))
                                                       End Sub
            Using answers As New DialogAnswers(New Action(Of Form)(Sub(dialog)
                                                                       Dim details As frmDetails = CType(dialog, frmDetails)
                                                                       ' The combo lists both programs by display name, in
                                                                       ' the main list's order.
                                                                       combo = details.cboPrograms.Items.Cast(Of String)().ToArray()
                                                                       readDetails(details)
                                                                       ' Index 0 is Alpha, so choosing it reloads the links
                                                                       ' and values for Alpha.
                                                                       details.cboPrograms.SelectedIndex = 0
                                                                       readDetails(details)
                                                                       details.Close()
                                                                   End Sub))
                Row(main.livUninstaller, "Beta").Selected = True
                main.MenuDetails.PerformClick()
            End Using
            Assert.Equal(New String() {"Alpha", "Beta"}, combo)
            ' Beta has only a help link, so its about and update links are empty.
            Assert.Equal(New String() {"http://help.example/beta||", "http://help.example/alpha|http://about.example/alpha|http://update.example/alpha"}, links.ToArray())
            ' The link values do not appear among the info rows; for these programs only
            ' DisplayName, Publisher and UninstallString are listed.
            Assert.Equal(New String() {"DisplayName=Beta,UninstallString=b", "DisplayName=Alpha,Publisher=Acme,UninstallString=a"}, rows.ToArray())
        Finally
            main.Close()
        End Try
    End Sub

    <Fact>
    Public Sub BackupAndRestore_ARestoredRegistryBringsADeletedProgramBack()
        UseStubs()
        Dim backup As String = Path.Combine(NewTempFolder(), "registry.reg")
        AddProgram("Kept", "DisplayName", "Kept", "UninstallString", "k")
        Dim main As frmMain = StartMain()
        Try
            ' The path answers the choice of file, and OK answers the message that follows.
            Using answers As New DialogAnswers(backup, "OK")
                ClickButton(main, main.tbbBackupReg)
                Assert.Contains("backed up", answers.Messages.Single())
            End Using
            Assert.True(File.Exists(backup))
            ' Backing up sets the shared blnRegBackuped flag.
            Assert.True(blnRegBackuped)

            Registry.LocalMachine.DeleteSubKeyTree(UninstallKeyPath & "\Kept")
            main.MenuRefresh.PerformClick()
            Assert.Empty(Names(main.livUninstaller))
            ' Restore takes the same file and Yes to confirm, and the list shows Kept again
            ' without a separate Refresh.
            Using answers As New DialogAnswers(backup, "Yes")
                ClickButton(main, main.tbbRestoreRegistry)
            End Using
            Assert.Equal(New String() {"Kept"}, Names(main.livUninstaller))
            WaitForSizes(main)
            ' The restored subkey holds its DisplayName again.
            Assert.Equal("Kept", Registry.LocalMachine.OpenSubKey(UninstallKeyPath & "\Kept").GetValue("DisplayName"))
        Finally
            main.Close()
        End Try
    End Sub
End Class
