''' <summary>
''' What the forms share: the trial check, the list sort, and the registry backup and restore.
''' </summary>
Module modCommon
    ''' <summary>Where the program keeps its own settings, under HKEY_CURRENT_USER.</summary>
    Friend Const SettingsKeyPath As String = "Software\Uninstaller"
    Private Const TrialDays As Integer = 30

    ''' <summary>True once a registry backup was made in this run.</summary>
    Public blnRegBackuped As Boolean

    ''' <summary>
    ''' The trial: the first start stores its date; True once more than 30 days have passed since.
    ''' </summary>
    Public Function IsExpired() As Boolean
        Dim objSettings As RegistryKey = Registry.CurrentUser.CreateSubKey(SettingsKeyPath)
        Dim strFirstRun As String = CStr(objSettings.GetValue("FirstRun", ""))
        If strFirstRun = "" Then
            strFirstRun = Date.Today.ToString("yyyy-MM-dd")
            objSettings.SetValue("FirstRun", strFirstRun)
        End If
        objSettings.Close()
        Return Date.Today > Date.ParseExact(strFirstRun, "yyyy-MM-dd", Nothing).AddDays(TrialDays)
    End Function

    ''' <summary>
    ''' Sorts the list by the column; a second click on the same column reverses the order.
    ''' </summary>
    Public Sub sortListView(ByVal lv As ListView, ByVal column As Integer)
        Dim objSorter As ListViewColumnSorter = TryCast(lv.ListViewItemSorter, ListViewColumnSorter)
        Dim blnDescending As Boolean = Not objSorter Is Nothing AndAlso objSorter.Column = column AndAlso Not objSorter.Descending
        lv.ListViewItemSorter = New ListViewColumnSorter(column, blnDescending)
        lv.Sort()
    End Sub

    ''' <summary>
    ''' Compares two rows by one column: as numbers when both cells read as numbers, else as text,
    ''' case-insensitively.
    ''' </summary>
    Private Class ListViewColumnSorter
        Implements IComparer

        Public ReadOnly Column As Integer
        Public ReadOnly Descending As Boolean

        Public Sub New(ByVal column As Integer, ByVal descending As Boolean)
            Me.Column = column
            Me.Descending = descending
        End Sub

        Public Function Compare(ByVal x As Object, ByVal y As Object) As Integer Implements IComparer.Compare
            Dim strX As String = CellText(CType(x, ListViewItem))
            Dim strY As String = CellText(CType(y, ListViewItem))
            Dim intResult As Integer
            If IsNumeric(strX) AndAlso IsNumeric(strY) Then
                intResult = CDbl(strX).CompareTo(CDbl(strY))
            Else
                intResult = String.Compare(strX, strY, StringComparison.OrdinalIgnoreCase)
            End If
            If Descending Then Return -intResult
            Return intResult
        End Function

        Private Function CellText(ByVal lvi As ListViewItem) As String
            If Column < lvi.SubItems.Count Then Return lvi.SubItems(Column).Text
            Return ""
        End Function
    End Class

    ''' <summary>
    ''' Exports the registry to a .reg file the user picks; Cancel does nothing.
    ''' </summary>
    Public Sub BackupReg(ByVal dlg As SaveFileDialog, ByVal bar As StatusBar, ByVal showMessage As Boolean)
        dlg.Filter = "Registry files (*.reg)|*.reg"
        dlg.DefaultExt = "reg"
        If dlg.ShowDialog() <> DialogResult.OK Then Exit Sub
        bar.Text = "Backing up the registry, please wait..."
        Application.DoEvents()
        Shell("regedit.exe /e """ & dlg.FileName & """", AppWinStyle.Hide, True)
        blnRegBackuped = True
        bar.Text = "The registry was backed up to " & dlg.FileName
        If showMessage Then
            MessageBox.Show("The registry was backed up to " & dlg.FileName & ".", "Information", MessageBoxButtons.OK, MessageBoxIcon.Information)
        End If
    End Sub

    ''' <summary>
    ''' Imports a .reg file the user picks and confirms; True when it was restored.
    ''' </summary>
    Public Function RestoreReg(ByVal dlg As OpenFileDialog, ByVal bar As StatusBar) As Boolean
        dlg.Filter = "Registry files (*.reg)|*.reg"
        If dlg.ShowDialog() <> DialogResult.OK Then Return False
        If MessageBox.Show("Restore the registry from " & dlg.FileName & "?", "Confirm", MessageBoxButtons.YesNo, MessageBoxIcon.Question) <> DialogResult.Yes Then
            Return False
        End If
        bar.Text = "Restoring the registry, please wait..."
        Application.DoEvents()
        Shell("regedit.exe /s """ & dlg.FileName & """", AppWinStyle.Hide, True)
        bar.Text = "The registry was restored from " & dlg.FileName
        Return True
    End Function
End Module
