''' <summary>
''' Scans for files, folders and registry keys tied to the application selected in the main form's
''' uninstaller list, then lets the user open or remove what was found. Load reads that selected
''' row, registers this form in Analyze's shared field and builds the Analyze object used by every
''' later action. The Analyze button starts Search on a background thread, and the same button then
''' acts as Stop and aborts it. Search hands its completion back to the UI thread with BeginInvoke.
''' Remove works through the checked rows of livSummary, and closing the form aborts and waits for
''' any scan still running.
''' </summary>
Public Class frmAnalyze
    ''' <summary>
    ''' Shared reference that must be set before this form loads; Load reads the first selected item
    ''' of its livUninstaller, so that list needs a selection.
    ''' </summary>
    Public Shared objFrmMain As frmMain

    Private objAnalyze As Analyze
    Private ScanThread As System.Threading.Thread

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call

    End Sub

#Region " Main Forms Events "
    Private Sub frmAnalyze_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Item(0) throws if nothing is selected. Sub-items 6, 4 and 5 are passed to the Analyze
        ' constructor in that order.
        With frmAnalyze.objFrmMain.livUninstaller.SelectedItems.Item(0)
            Analyze.objFrmAnalyze = Me
            Me.lblApp.Text = .Text
            Me.livPic.SmallImageList = objFrmMain.ILListView32
            ' Adds one caption-less item so livPic shows the selected application's icon, reusing
            ' its image index in the main form's shared image list.
            Me.livPic.Items.Add("", .ImageIndex)
            objAnalyze = New Analyze(.Text, .SubItems(6).Text, .SubItems(4).Text, .SubItems(5).Text)
        End With
    End Sub

    Private Sub frmAnalyze_Closed(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Closed
        ' Waits until the aborted scan thread has ended. DoEvents keeps the message loop
        ' running meanwhile.
        If Not ScanThread Is Nothing AndAlso ScanThread.ThreadState <> Threading.ThreadState.Stopped Then
            ScanThread.Abort()
            Do While ScanThread.IsAlive
                Application.DoEvents()
            Loop
        End If
    End Sub

    Private Sub btnRemove_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRemove.Click
        Dim ProgBar As New ProgressDialog
        Dim lvic As ListView.CheckedListViewItemCollection
        Dim i As Integer

        lvic = Me.livSummary.CheckedItems
        ' The backup prompt appears only while blnRegBackuped is False and only if some checked
        ' row is a RegistryInfo row; Exit For stops after the first such row whether or not the
        ' user accepts.
        If blnRegBackuped = False Then
            For Each lvi As ListViewItem In lvic
                If lvi.SubItems(2).Text = "RegistryInfo" Then
                    If MessageBox.Show("Do you want to create a backup registry that can be used to undo the changes?", "Confirm", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = DialogResult.Yes Then
                        Me.Cursor = Cursors.WaitCursor
                        BackupReg(SaveFileDialog1, Me.StatusBar1, False)
                        Me.Cursor = Cursors.Default
                    End If
                    Exit For
                End If
            Next
        End If
        Application.DoEvents()
        ProgBar.ProgressAnimation = ProgressDialog.StandardProgressAnimations.ToRecycleBinDelete
        ProgBar.Show(Me.Handle.ToInt32, "Removeing", "Removeing to Recycle Bin...")
        System.Threading.Thread.Sleep(1000)
        ' Runs two passes over the checked rows so entries that failed on the first pass are tried
        ' again; error messages are shown only on the second pass (j = 1). The counter i runs
        ' across both passes against a total of twice the checked count.
        For j As Byte = 0 To 1
            For Each lvi As ListViewItem In lvic
                ' A True return from UpdateProgress disposes the dialog and leaves at once,
                ' skipping the closing summary and status update.
                If ProgBar.UpdateProgress(i, (lvic.Count * 2), "Removeing " & lvi.Text) = True Then
                    ProgBar.Dispose()
                    Exit Sub
                End If
                Select Case lvi.SubItems(2).Text
                    Case "RegistryInfo"
                        If Me.objAnalyze.RemoveRegSubKey(lvi.Text) Then
                            lvi.Remove()
                        End If
                    Case "FileInfo", "StartMenu", "Shortcut"
                        Try
                            ' A nonzero return from ShellDelToRecycled counts as success, and only
                            ' then is the row dropped.
                            If FileOperate.ShellDelToRecycled(lvi.Text) <> 0 Then
                                lvi.Remove()
                            End If
                        Catch ex As Exception
                            If j = 1 Then
                                MessageBox.Show(ex.Message, "Information", MessageBoxButtons.OK, MessageBoxIcon.Information)
                            End If
                        End Try
                    Case "FolderInfo"
                        Try
                            If FileOperate.ShellDelToRecycled(lvi.Text) <> 0 Then
                                lvi.Remove()
                            End If
                        Catch ex As Exception
                            ' Even when deletion throws, the row is dropped if the folder no
                            ' longer exists.
                            If IO.Directory.Exists(lvi.Text) = False Then
                                lvi.Remove()
                            End If
                            If j = 1 Then
                                MessageBox.Show(ex.Message, "Information", MessageBoxButtons.OK, MessageBoxIcon.Information)
                            End If
                        End Try
                End Select
                i += 1
                Application.DoEvents()
            Next
        Next
        ProgBar.Dispose()
        System.Windows.Forms.Application.DoEvents()
        System.Threading.Thread.Sleep(1000)

        ' The outcome is judged by how many rows are still checked; zero means every checked entry
        ' was removed.
        If Me.livSummary.CheckedItems.Count = 0 Then
            Me.btnRemove.Enabled = False
            MessageBox.Show("Checked entries have been removed completely.", "Confirm", MessageBoxButtons.OK, MessageBoxIcon.Information)
        Else
            MessageBox.Show(Me.livSummary.CheckedItems.Count & " checked entries were unremoved.", "Confirm", MessageBoxButtons.OK, MessageBoxIcon.Information)
        End If
        Me.StatusBar1.Text = "ItemCount: " & Me.livSummary.Items.Count
    End Sub

    Private Sub btnAnalyze_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAnalyze.Click
        ' The button caption acts as the scan state: "Analyze" means idle and "Stop" means a scan
        ' is running.
        If Me.btnAnalyze.Text = "Analyze" Then
            Me.livSummary.Items.Clear()
            Me.btnAnalyze.Text = "Stop"
            Me.btnRemove.Enabled = False
            ScanThread = New System.Threading.Thread(AddressOf Search)
            ScanThread.Start()
        Else
            Me.btnAnalyze.Text = "Analyze"
            ScanThread.Abort()
            System.Windows.Forms.Application.DoEvents()
            ' After a stop, Remove is enabled only when some rows are checked.
            If Me.livSummary.CheckedItems.Count > 0 Then
                Me.btnRemove.Enabled = True
            Else
                Me.btnRemove.Enabled = False
            End If
            Me.StatusBar1.Text = "ItemCount: " & Me.livSummary.Items.Count
        End If
    End Sub

    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
        Me.Close()
    End Sub

    Private Sub btnOpen_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOpen.Click
        Dim strInfoType As String
        strInfoType = Me.livSummary.SelectedItems(0).SubItems(2).Text
        Select Case strInfoType
            Case "RegistryInfo"
                ' Runs regjump.exe from the startup folder with the key path, escaping inner
                ' quotes as \". Shell waits for it to exit before regedit is started.
                Shell("""" & Application.StartupPath & "\regjump.exe"" """ & Me.livSummary.SelectedItems(0).Text.Replace("""", "\""") & """", AppWinStyle.MinimizedNoFocus, True)
                Process.Start("regedit.exe")
            Case "FileInfo", "StartMenu", "Shortcut"
                Try
                    ' For file-type rows, explorer opens the folder that contains the file rather
                    ' than the file itself.
                    System.Diagnostics.Process.Start("explorer.exe", IO.Path.GetDirectoryName(Me.livSummary.SelectedItems(0).Text))
                Catch ex As Exception
                    MessageBox.Show(ex.Message, "Information", MessageBoxButtons.OK, MessageBoxIcon.Information)
                End Try
            Case "FolderInfo"
                Try
                    System.Diagnostics.Process.Start("explorer.exe", Me.livSummary.SelectedItems(0).Text)
                Catch ex As Exception
                    MessageBox.Show(ex.Message, "Information", MessageBoxButtons.OK, MessageBoxIcon.Information)
                End Try
        End Select
        System.Windows.Forms.Application.DoEvents()
    End Sub
#End Region

#Region " Methods "
    ''' <summary>
    ''' Runs on ScanThread and searches files and directories first, then the registry.
    ''' </summary>
    Private Sub Search()
        Me.objAnalyze.SearchFilesAndDirectorys()
        Me.objAnalyze.SearchRegistry()
        ' The scan thread ends here; the form is changed, and closed, on its own thread.
        Me.BeginInvoke(New MethodInvoker(
            Sub()
                System.Windows.Forms.Application.DoEvents()
                Me.btnAnalyze.Text = "Analyze"
                ' No checked rows after the scan is treated as nothing found, and the form closes
                ' itself once the message is dismissed.
                If Me.livSummary.CheckedItems.Count > 0 Then
                    Me.btnRemove.Enabled = True
                    Me.StatusBar1.Text = "ItemCount: " & Me.livSummary.Items.Count
                Else
                    MessageBox.Show("Analysis complete. The associated file and registry key were not found.", "Information", MessageBoxButtons.OK, MessageBoxIcon.Information)
                    Me.Close()
                End If
            End Sub))
    End Sub
#End Region

    Private Sub livSummary_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles livSummary.SelectedIndexChanged
        ' Open is enabled only while a row is selected, because btnOpen_Click reads
        ' SelectedItems(0).
        If Me.livSummary.SelectedItems.Count > 0 Then
            Me.btnOpen.Enabled = True
        Else
            Me.btnOpen.Enabled = False
        End If
    End Sub
End Class
