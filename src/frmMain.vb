' Runs the main window of an uninstaller. It lists uninstall entries obtained from an Uninstaller
' object and lets the user run an entry's command line, drop an entry from the list and registry,
' search by name, switch views, and back up or restore the registry. Loading builds the side
' explorer bar; a refresh then fills the list and starts a background thread that writes each
' row's size column. Selection changes drive BarInfo, which inserts, updates or removes an Info
' bar, and toolbar, context menu and bar clicks all route to the same menu handlers. Closing saves
' the list through the Uninstaller, calls CloseReg and stops the size thread.
Imports System.Threading
Imports vbAccelerator.Components.Controls

Public Class frmMain

    <STAThread()> _
    Public Shared Sub Main()
        Application.Run(New frmMain())
    End Sub

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

    End Sub

    ''' <summary>
    ''' Created in Load before the bar and the list are built, since both read from it, and used
    ''' until Closed.
    ''' </summary>
    Private objUninstaller As Uninstaller
    ''' <summary>
    ''' True while a row is selected; set by the selection handler and read when the context menu
    ''' pops up.
    ''' </summary>
    Private blnLVISel As Boolean
    ''' <summary>
    ''' Runs AppSize; replaced on each refresh and stopped on close.
    ''' </summary>
    Private getAppSizeThread As Thread

    Private Sub frmMain_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' When IsExpired is true, a warning is shown and End stops the process before any form
        ' state is set up.
        If IsExpired Then
            MessageBox.Show("Trial escaped, please execute Advanced System Cleaner to purchase software!", "Warning", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            End
        End If

        ' Both other forms are given this form before any of their dialogs is shown.
        frmDetails.objFrmMain = Me
        frmAnalyze.objFrmMain = Me
        ' Must come before BarInfo, which reads NotMarkedRED, and before the refresh, which loads
        ' entries through it.
        objUninstaller = New Uninstaller
        Call BarInfo(True, False)
        Application.DoEvents()
        Call MenuRefresh_Click(Me, Nothing)
    End Sub

    Private Sub frmMain_Closed(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Closed
        Try
            Try
                objUninstaller.WriteDatFile(livUninstaller)
            Catch ex As Exception
                MessageBox.Show(ex.Message, "Information", MessageBoxButtons.OK, MessageBoxIcon.Information)
            End Try
            Application.DoEvents()
            objUninstaller.CloseReg()
            ' The Exit button also calls this directly. A list that cannot be saved is reported and
            ' the cleanup goes on; an exception in a later step ends the cleanup silently.
            If Not getAppSizeThread Is Nothing Then
                ' Abort only requests the stop, so the loop keeps pumping messages until the
                ' thread has really ended.
                If getAppSizeThread.ThreadState <> System.Threading.ThreadState.Stopped Then
                    getAppSizeThread.Abort()
                    While getAppSizeThread.IsAlive
                        Application.DoEvents()
                    End While
                End If
            End If
        Catch ex As Exception
        End Try
    End Sub

    Private Sub AppSize()
        ' Each row's size comes from GetAppSize using the texts in columns 4 and 5; a failure on
        ' one row leaves its size cell as it was and moves on to the next row.
        For Each lvi As ListViewItem In livUninstaller.Items
            Try
                lvi.SubItems(1).Text = objUninstaller.GetAppSize(lvi.SubItems(4).Text, lvi.SubItems(5).Text)
                Application.DoEvents()
            Catch ex As Exception
            End Try
        Next
    End Sub

    Private Sub livUninstaller_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles livUninstaller.SelectedIndexChanged
        ' With a row selected, BarInfo(False, False) adds or updates the Info bar and the status
        ' bar shows the command line from column 3; with none, BarInfo(False, True) drops the Info
        ' bar.
        If livUninstaller.SelectedItems.Count <> 0 Then
            Call BarInfo(False, False)
            blnLVISel = True
            StatusBar1.Text = "Command Line: " & livUninstaller.SelectedItems.Item(0).SubItems(3).Text
            livUninstaller.Focus()
        Else
            Call BarInfo(False, True)
            blnLVISel = False
            StatusBar1.Text = ""
        End If
        ' The three toolbar buttons that need a row follow the same flag the context menu uses.
        tbbUninstall.Enabled = blnLVISel
        tbbDetails.Enabled = blnLVISel
        tbbDel.Enabled = blnLVISel
    End Sub

    Private Sub livUninstaller_ColumnClick(ByVal sender As Object, ByVal e As System.Windows.Forms.ColumnClickEventArgs) Handles livUninstaller.ColumnClick
        Call sortListView(livUninstaller, e.Column)
    End Sub

    ''' <summary>
    ''' Keeps the explorer bar in step with selection through the Static IsTxtAdd, which is True
    ''' while the Info bar exists. IsLoad builds Action (0), Option (1) and Search (2). The first
    ''' selection inserts Info at index 1, giving four bars, and later selections only rewrite its
    ''' items 0, 2 and 3. IsDel resets IsTxtAdd and removes bar 1 only when four bars exist, so a
    ''' deselect with no Info bar leaves the three starting bars alone.
    ''' </summary>
    Private Sub BarInfo(ByVal IsLoad As Boolean, ByVal IsDel As Boolean)
        Static IsTxtAdd As Boolean = False
        If IsDel Then IsTxtAdd = False
        Dim MyBar As ExplorerBar
        Dim Item As ExplorerBarCheckButtonItem
        Dim Ct As ExplorerBarControlHolderItem
        Dim LinkItem As ExplorerBarLinkItem
        Dim TextItem As ExplorerBarTextItem
        If IsLoad AndAlso IsTxtAdd = False AndAlso IsDel = False Then
            MyBar = New ExplorerBar
            AcclExplorerBar1.Bars.Add(MyBar)
            AcclExplorerBar1.Bars(0).Text = "Action"
            AcclExplorerBar1.Bars(0).Font = New Font("Tahoma", 11, FontStyle.Bold, GraphicsUnit.World, 3, True)

            LinkItem = New ExplorerBarLinkItem
            LinkItem.Text = "Uninstall program"
            LinkItem.IconIndex = 0
            AcclExplorerBar1.Bars(0).Items.Add(LinkItem)

            LinkItem = New ExplorerBarLinkItem
            LinkItem.Text = "Delete program from list"
            LinkItem.IconIndex = 1
            AcclExplorerBar1.Bars(0).Items.Add(LinkItem)

            MyBar = New ExplorerBar
            AcclExplorerBar1.Bars.Add(MyBar)
            AcclExplorerBar1.Bars(1).Text = "Option"
            AcclExplorerBar1.Bars(1).Font = New Font("Tahoma", 11, FontStyle.Bold, GraphicsUnit.World, 3, True)
            Item = New ExplorerBarCheckButtonItem
            Item.Text = "New installed program is marked RED."
            ' The box shows the inverse of NotMarkedRED; ItemClick writes it back with the same
            ' inversion.
            Item.Checked = Not objUninstaller.NotMarkedRED
            AcclExplorerBar1.Bars(1).Items.Add(Item)
            AcclExplorerBar1.Bars(1).State = ExplorerBarState.Collapsed


            MyBar = New ExplorerBar
            MyBar.Text = "Search"
            MyBar.Font = New Font("Tahoma", 11, FontStyle.Bold, GraphicsUnit.World, 3, True)

            TextItem = New ExplorerBarTextItem
            TextItem.Text = "Application Name:"
            MyBar.Items.Add(TextItem)
            Ct = New ExplorerBarControlHolderItem
            Ct.Control = Panel1
            MyBar.Items.Add(Ct)
            AcclExplorerBar1.Bars.Add(MyBar)
            AcclExplorerBar1.Bars(2).State = ExplorerBarState.Collapsed

        ElseIf IsLoad = False AndAlso IsTxtAdd = False AndAlso IsDel = False Then
            MyBar = New ExplorerBar
            ' Inserting before bar 1 puts Info between Action and Option, so Option moves to index
            ' 2 and Search to 3.
            AcclExplorerBar1.Bars.InsertBefore(AcclExplorerBar1.Bars(1), MyBar)
            AcclExplorerBar1.Bars(1).Text = "Info"
            AcclExplorerBar1.Bars(1).Font = New Font("Tahoma", 11, FontStyle.Bold, GraphicsUnit.World, 3, True)
            TextItem = New ExplorerBarTextItem
            TextItem.Font = New Font("Tahoma", 11, FontStyle.Bold, GraphicsUnit.World, 3, True)
            ' Item order matters: name at 0, blank at 1, size at 2, date at 3, blank at 4 and the
            ' More Details link at 5; the update branch below and ItemClick rely on these indices.
            TextItem.Text = livUninstaller.SelectedItems.Item(0).Text
            AcclExplorerBar1.Bars(1).Items.Add(TextItem)
            TextItem = New ExplorerBarTextItem
            TextItem.Text = " "
            AcclExplorerBar1.Bars(1).Items.Add(TextItem)
            TextItem = New ExplorerBarTextItem
            TextItem.Text = "Size(MB): " & livUninstaller.SelectedItems.Item(0).SubItems(1).Text
            AcclExplorerBar1.Bars(1).Items.Add(TextItem)
            TextItem = New ExplorerBarTextItem
            TextItem.Text = "Installed date: " & livUninstaller.SelectedItems.Item(0).SubItems(2).Text
            AcclExplorerBar1.Bars(1).Items.Add(TextItem)
            TextItem = New ExplorerBarTextItem
            TextItem.Text = " "
            AcclExplorerBar1.Bars(1).Items.Add(TextItem)
            LinkItem = New ExplorerBarLinkItem
            LinkItem.Bold = True
            LinkItem.Text = "More Details"
            AcclExplorerBar1.Bars(1).Items.Add(LinkItem)
            IsTxtAdd = True
        ElseIf IsLoad = False AndAlso IsTxtAdd = True AndAlso IsDel = False Then
            ' Items 0, 2 and 3 are taken back as text items, so changing the order above would
            ' break these assignments.
            TextItem = AcclExplorerBar1.Bars(1).Items(0)
            TextItem.Text = livUninstaller.SelectedItems.Item(0).Text
            TextItem = AcclExplorerBar1.Bars(1).Items(2)
            TextItem.Text = "Size(MB): " & livUninstaller.SelectedItems.Item(0).SubItems(1).Text
            TextItem = AcclExplorerBar1.Bars(1).Items(3)
            TextItem.Text = "Installed date: " & livUninstaller.SelectedItems.Item(0).SubItems(2).Text
            AcclExplorerBar1.Refresh()
        ElseIf IsLoad = False AndAlso IsTxtAdd = False Then
            ' A count of 4 means the Info bar is present at index 1.
            If IsDel = True AndAlso AcclExplorerBar1.Bars.Count = 4 Then
                AcclExplorerBar1.Bars.Remove(AcclExplorerBar1.Bars(1))
            End If
        End If
    End Sub

    Private Sub AcclExplorerBar1_ItemClick(ByVal sender As Object, ByVal args As ExplorerBarItemClickEventArgs) Handles AcclExplorerBar1.ItemClick
        ' Action links are found by index in bar 0, whose position never changes; each one acts
        ' only when a row is selected.
        If args.Item Is AcclExplorerBar1.Bars(0).Items(0) Then
            If livUninstaller.SelectedItems.Count > 0 Then
                Call MenuUninstall_Click(Me, Nothing)
            End If
        ElseIf args.Item Is AcclExplorerBar1.Bars(0).Items(1) Then
            If livUninstaller.SelectedItems.Count > 0 Then
                Call MenuDelete_Click(Me, Nothing)
            End If
        ElseIf AcclExplorerBar1.Bars.Count = 4 AndAlso args.Item Is AcclExplorerBar1.Bars(1).Items(5) Then
            Call MenuDetails_Click(Me, Nothing)
        ElseIf args.Item.Bar.Text = "Option" Then
            ' Stores the inverse of the check state and reapplies the marking to the list.
            objUninstaller.NotMarkedRED = Not CType(args.Item, ExplorerBarCheckButtonItem).Checked
            objUninstaller.IsNewApp(livUninstaller)
        End If
    End Sub

    Private Sub picSearch_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles picSearch.Click
        ' Static, so the next click resumes after the last match. The loop visits Count rows,
        ' wrapping at the end; with five rows and the last match at 3, the order is 4, 0, 1, 2, 3.
        Static intIndex As Short = -1
        Dim i As Short
        For i = 0 To livUninstaller.Items.Count - 1
            intIndex = intIndex + 1
            If intIndex >= livUninstaller.Items.Count Then
                intIndex = 0
            End If
            ' A case-insensitive substring test; InStr returns a positive position when found,
            ' which converts to True.
            If InStr(livUninstaller.Items(intIndex).Text.ToLower, txtFileName.Text.ToLower) Then
                livUninstaller.Items(intIndex).Selected = True
                livUninstaller.Items(intIndex).EnsureVisible()
                Application.DoEvents()
                Exit Sub
            End If
        Next
        ' With no match, the current selection is cleared before the message.
        If livUninstaller.SelectedItems.Count > 0 Then
            livUninstaller.SelectedItems.Item(0).Selected = False
        End If
        MessageBox.Show("The program name with " & Chr(34) & txtFileName.Text & Chr(34) & " keyword cannot be found!", "Confirm", MessageBoxButtons.OK, MessageBoxIcon.Information)
    End Sub

    ''' <summary>
    ''' Shared by the main and right-click view menus: every CMView check is cleared, then
    ''' MenuChecked sets the view and checks the matching item in both menus.
    ''' </summary>
    Private Sub menuLarge_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles menuLarge.Click, menuList.Click, menuReport.Click, MenuRLarge.Click, MenuRList.Click, MenuRReport.Click
        Dim mi As MenuItem
        For Each mi In CMView.MenuItems
            mi.Checked = False
        Next
        Call MenuChecked(CType(sender, MenuItem))
    End Sub

    Private Sub MenuChecked(ByVal ChosenItem As MenuItem)
        MenuRLarge.Checked = False
        MenuRList.Checked = False
        MenuRReport.Checked = False
        ' The view is chosen by menu caption, so these strings must equal the item texts.
        Select Case ChosenItem.Text
            Case "Large Icons"
                livUninstaller.View = View.LargeIcon
                menuLarge.Checked = True
                MenuRLarge.Checked = True
            Case "List"
                ' Only List changes the name column width, and the other cases do not restore it.
                CHName.Width = 350
                livUninstaller.View = View.List
                menuList.Checked = True
                MenuRList.Checked = True
            Case "Report"
                livUninstaller.View = View.Details
                menuReport.Checked = True
                MenuRReport.Checked = True
        End Select
    End Sub

    Private Sub ToolBar1_ButtonClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.ToolBarButtonClickEventArgs) Handles ToolBar1.ButtonClick
        Dim i As Byte
        Dim ChkMenuItem As MenuItem
        ' Buttons are told apart by comparing captions with each button's Text.
        Select Case e.Button.Text
            Case tbbRefresh.Text
                Call MenuRefresh_Click(Me, Nothing)
            Case tbbUninstall.Text
                Call MenuUninstall_Click(Me, Nothing)
            Case tbbDel.Text
                Call MenuDelete_Click(Me, Nothing)
            Case tbbDetails.Text
                Call MenuDetails_Click(Me, Nothing)
            Case tbbView.Text
                ' Cycles through the first three CMView items: the checked one is cleared and the
                ' next is checked, with 2 wrapping to 0, so List at 1 becomes Report at 2. If none
                ' of the three is checked, nothing changes.
                For i = 0 To 2
                    If CMView.MenuItems(i).Checked Then
                        CMView.MenuItems(i).Checked = False
                        If i < 2 Then
                            ChkMenuItem = CMView.MenuItems(i + 1)
                        ElseIf i = 2 Then
                            ChkMenuItem = CMView.MenuItems(0)
                        End If
                        ChkMenuItem.Checked = True
                        MenuChecked(ChkMenuItem)
                        Exit For
                    End If
                Next
            Case tbbBackupReg.Text
                Me.Cursor = Cursors.WaitCursor
                Call BackupReg(SaveFileDialog1, StatusBar1, True)
                Me.Cursor = Cursors.Default
            Case tbbRestoreRegistry.Text
                Me.Cursor = Cursors.WaitCursor
                ' The list is reloaded only when RestoreReg reports success.
                If RestoreReg(OpenFileDialog1, StatusBar1) Then
                    Call MenuRefresh_Click(Me, Nothing)
                End If
                Me.Cursor = Cursors.Default
            Case tbbExit.Text
                Call frmMain_Closed(Me, Nothing)
                Application.Exit()
        End Select
    End Sub

    Private Sub MenuUninstall_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuUninstall.Click
        ' Reads the first selected row, so a row must be selected; the toolbar button and the bar
        ' link only reach here with one.
        Dim objLVI As ListViewItem = livUninstaller.SelectedItems(0)
        Try
            ' With Wait set to True, Shell blocks until the command from column 3 ends, so the
            ' analyze dialog opens only after it finishes; a failure to start is reported and the
            ' flow goes on.
            Shell(objLVI.SubItems(3).Text, AppWinStyle.NormalFocus, True)
        Catch ex As Exception
            MessageBox.Show(ex.Message & Environment.NewLine & _
                            "This program can not be uninstalled by itself, " & Environment.NewLine & _
                            "please click ""Analyze"" to look for unuseful file.", _
                            "Error", MessageBoxButtons.OK, _
                            MessageBoxIcon.Error)
        End Try
        Application.DoEvents()

        Dim objFrmAnalyze As New frmAnalyze
        objFrmAnalyze.ShowDialog()
        Application.DoEvents()
        ' The row is dropped only when its key from column 4 no longer exists after the uninstall.
        If Not objUninstaller.IsExistSubKey(objLVI.SubItems(4).Text) Then
            objLVI.Remove()
        End If
        lblProCount.Text = livUninstaller.Items.Count & " Programs"
    End Sub

    Private Sub MenuDelete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuDelete.Click
        If MessageBox.Show("If [" & livUninstaller.SelectedItems.Item(0).Text & "] couldn't be uninstalled, you may remove it from the list only, are you sure to remove it?", "Question", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = DialogResult.Yes Then
            ' The row leaves the list only when RemoveRegSubKey reports success.
            If objUninstaller.RemoveRegSubKey(livUninstaller.SelectedItems.Item(0).SubItems(4).Text) Then
                livUninstaller.SelectedItems.Item(0).Remove()
            End If
        End If
    End Sub

    Private Sub MenuDetails_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuDetails.Click
        Dim objFrmDetails As New frmDetails
        objFrmDetails.ShowDialog()
    End Sub

    Private Sub MenuRefresh_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuRefresh.Click
        Me.Cursor = Cursors.WaitCursor
        lblProCount.Text = ""
        ' A size thread still filling the old list is stopped before the list is cleared.
        If Not getAppSizeThread Is Nothing AndAlso getAppSizeThread.IsAlive Then
            getAppSizeThread.Abort()
            getAppSizeThread.Join()
        End If
        livUninstaller.Items.Clear()
        ' Keeps only the first image of each list, removing from the end of both in the same step
        ' so the two lists stay the same length and aligned by index for the new entries.
        Do Until ILListView.Images.Count = 1
            ILListView.Images.RemoveAt(ILListView.Images.Count - 1)
            ILListView32.Images.RemoveAt(ILListView32.Images.Count - 1)
        Loop

        StatusBar1.Text = "Loading entries, please wait..."
        objUninstaller.GetUnistallItems(livUninstaller, ILListView, ILListView32)
        Application.DoEvents()

        lblProCount.Text = livUninstaller.Items.Count & " Programs"
        ' The cleared list has no selection, so this resets the Info bar, the status text and the
        ' selection-dependent buttons.
        Call livUninstaller_SelectedIndexChanged(Me, Nothing)
        StatusBar1.Text = "Loading complete."
        Me.Cursor = Cursors.Default
        Application.DoEvents()

        Try
            ' Sizes are filled in after the list is shown, so loading does not wait for them. A
            ' new thread is started on every refresh, once the one before it has stopped.
            getAppSizeThread = New Thread(AddressOf AppSize)
            getAppSizeThread.Start()
        Catch ex As Exception
        End Try
    End Sub

    Private Sub CMRightKey_Popup(ByVal sender As Object, ByVal e As System.EventArgs) Handles CMRightKey.Popup
        ' Context menu items follow the flag kept by the selection handler.
        MenuUninstall.Enabled = blnLVISel
        MenuDetails.Enabled = blnLVISel
        MenuDelete.Enabled = blnLVISel
    End Sub
End Class
