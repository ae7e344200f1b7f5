''' <summary>
''' Finds what an uninstall left behind of a program: its folders, its program file, its Start Menu
''' entries, its desktop shortcuts and its registry keys. Each finding becomes a checked row of
''' objFrmAnalyze.livSummary: the path or key, where it was found, and its type tag.
''' </summary>
Public Class Analyze
    ''' <summary>
    ''' Shared, so every Analyze instance adds rows to the same dialog. It must be set before any
    ''' search runs, because AddRow invokes on it.
    ''' </summary>
    Public Shared objFrmAnalyze As frmAnalyze

    ''' <summary>
    ''' A relative path, opened under both HKEY_CURRENT_USER and HKEY_LOCAL_MACHINE: the user's own
    ''' folders sit in the first, the common ones in the second.
    ''' </summary>
    Private Const ShellFoldersPath As String = "Software\Microsoft\Windows\CurrentVersion\Explorer\Shell Folders"

    Private ReadOnly strAppName As String
    Private ReadOnly strFileName As String
    Private ReadOnly strSubKeyName As String
    Private ReadOnly strInstallLocation As String
    ''' <summary>
    ''' Folders already reported, stored without a trailing separator. IsInFoundFolder checks
    ''' against them so that a path inside a reported folder is not reported again.
    ''' </summary>
    Private ReadOnly lstFolders As New List(Of String)

    Public Sub New(ByVal appName As String, ByVal fileName As String, ByVal subKeyName As String, ByVal installLocation As String)
        strAppName = appName
        strFileName = fileName
        strSubKeyName = subKeyName
        strInstallLocation = installLocation
    End Sub

    Public Sub SearchFilesAndDirectorys()
        ' Emptied first so that folders from an earlier call do not hide findings in this one.
        lstFolders.Clear()
        ' The install location goes in first. If it is, for example, C:\Program Files\Foo and the
        ' program is named Foo, the Program Files search then finds the same folder, and AddFolder
        ' skips it.
        If strInstallLocation <> "" AndAlso Directory.Exists(strInstallLocation) Then
            AddFolder(strInstallLocation, "Install Location")
        End If
        AddFoldersNamedAfterApp(FolderOf(Registry.LocalMachine, "SOFTWARE\Microsoft\Windows\CurrentVersion", "ProgramFilesDir"), "Program Files")
        AddFoldersNamedAfterApp(FolderOf(Registry.CurrentUser, ShellFoldersPath, "AppData"), "Application Data")
        AddFoldersNamedAfterApp(FolderOf(Registry.LocalMachine, ShellFoldersPath, "Common AppData"), "Application Data")

        ' Reported only when it lies outside every reported folder. For example, C:\Program
        ' Files\Foo\foo.exe gets no row of its own once C:\Program Files\Foo is listed.
        If strFileName <> "" AndAlso File.Exists(strFileName) AndAlso Not IsInFoundFolder(strFileName) Then
            AddRow(strFileName, "Program File", "FileInfo")
        End If

        SearchStartMenu(FolderOf(Registry.CurrentUser, ShellFoldersPath, "Programs"))
        SearchStartMenu(FolderOf(Registry.LocalMachine, ShellFoldersPath, "Common Programs"))

        ' The user's desktop and the common one. Only their top-level .lnk files are checked, and
        ' a name matches when it merely contains the program's name.
        For Each strDesktop As String In New String() {FolderOf(Registry.CurrentUser, ShellFoldersPath, "Desktop"), _
                                                       FolderOf(Registry.LocalMachine, ShellFoldersPath, "Common Desktop")}
            If strDesktop = "" OrElse Not Directory.Exists(strDesktop) Then Continue For
            For Each strLink As String In Directory.GetFiles(strDesktop, "*.lnk")
                If HoldsAppName(strLink) Then AddRow(strLink, "Desktop", "Shortcut")
            Next
        Next
    End Sub

    Public Sub SearchRegistry()
        ' RegistryKey.Name gives the full path starting with HKEY_LOCAL_MACHINE. RemoveRegSubKey
        ' later splits that form back into hive and subkey.
        Dim objUninstall As RegistryKey = Registry.LocalMachine.OpenSubKey(Uninstaller.UninstallKeyPath & "\" & strSubKeyName)
        If Not objUninstall Is Nothing Then
            AddRow(objUninstall.Name, "Uninstall Key", "RegistryInfo")
            objUninstall.Close()
        End If
        For Each objSoftware As RegistryKey In New RegistryKey() {Registry.LocalMachine.OpenSubKey("SOFTWARE"), Registry.CurrentUser.OpenSubKey("Software")}
            If objSoftware Is Nothing Then Continue For
            ' Looks two levels deep, at Software\<name> and Software\<vendor>\<name>. The whole
            ' key name must match, ignoring case.
            For Each strVendor As String In objSoftware.GetSubKeyNames()
                If String.Equals(strVendor, strAppName, StringComparison.OrdinalIgnoreCase) Then
                    AddRow(objSoftware.Name & "\" & strVendor, "Software Key", "RegistryInfo")
                    ' A key that matched is reported as a whole, so its subkeys are not searched.
                    Continue For
                End If
                Dim objVendor As RegistryKey = objSoftware.OpenSubKey(strVendor)
                ' OpenSubKey gives Nothing when the key cannot be opened; such a vendor key is
                ' skipped.
                If objVendor Is Nothing Then Continue For
                For Each strProgram As String In objVendor.GetSubKeyNames()
                    If String.Equals(strProgram, strAppName, StringComparison.OrdinalIgnoreCase) Then
                        AddRow(objVendor.Name & "\" & strProgram, "Software Key", "RegistryInfo")
                    End If
                Next
                objVendor.Close()
            Next
            objSoftware.Close()
        Next
    End Sub

    ''' <summary>Deletes the key, given as its full path, with its subtree; False when it cannot.</summary>
    Public Function RemoveRegSubKey(ByVal fullKeyPath As String) As Boolean
        Try
            ' For "HKEY_CURRENT_USER\Software\Foo" this is 17, giving the hive name and the subkey
            ' "Software\Foo". A path with no backslash gives -1, Substring then throws, and the
            ' Catch turns that into False.
            Dim intSlash As Integer = fullKeyPath.IndexOf("\"c)
            Dim objHive As RegistryKey
            ' These are the hive names that RegistryKey.Name puts at the front of the paths
            ' SearchRegistry reports. Any other hive returns False.
            Select Case fullKeyPath.Substring(0, intSlash)
                Case "HKEY_LOCAL_MACHINE"
                    objHive = Registry.LocalMachine
                Case "HKEY_CURRENT_USER"
                    objHive = Registry.CurrentUser
                Case Else
                    Return False
            End Select
            ' Deleted through the hive: under Mono, closing an opened parent would also close the
            ' handle that the main window keeps on the Uninstall key.
            objHive.DeleteSubKeyTree(fullKeyPath.Substring(intSlash + 1))
            Return True
        Catch ex As Exception
            Return False
        End Try
    End Function

    ''' <summary>A folder that Windows keeps in the registry; "" when it is not set.</summary>
    Private Function FolderOf(ByVal objHive As RegistryKey, ByVal strKeyPath As String, ByVal strValue As String) As String
        ' A missing key or value gives "", and every caller treats "" as "nothing to search".
        Dim objKey As RegistryKey = objHive.OpenSubKey(strKeyPath)
        If objKey Is Nothing Then Return ""
        Dim strFolder As String = CStr(objKey.GetValue(strValue, ""))
        objKey.Close()
        Return strFolder
    End Function

    Private Sub AddFoldersNamedAfterApp(ByVal strRoot As String, ByVal strSearchItem As String)
        If strRoot = "" OrElse Not Directory.Exists(strRoot) Then Exit Sub
        For Each strFolder As String In Directory.GetDirectories(strRoot)
            ' Unlike HoldsAppName, the folder's whole name must equal the program's name: "Foo"
            ' matches "foo" but not "Foo Tools".
            If String.Equals(Path.GetFileName(strFolder), strAppName, StringComparison.OrdinalIgnoreCase) Then
                AddFolder(strFolder, strSearchItem)
            End If
        Next
    End Sub

    Private Sub AddFolder(ByVal strFolder As String, ByVal strSearchItem As String)
        If IsInFoundFolder(strFolder) Then Exit Sub
        ' Trimmed so that "C:\Foo\" and "C:\Foo" compare equal in IsInFoundFolder.
        lstFolders.Add(strFolder.TrimEnd(Path.DirectorySeparatorChar))
        AddRow(strFolder, strSearchItem, "FolderInfo")
    End Sub

    Private Function IsInFoundFolder(ByVal strPath As String) As Boolean
        For Each strFolder As String In lstFolders
            ' Matches the folder itself or anything beneath it. The appended separator keeps
            ' C:\Foobar\x from counting as inside a found C:\Foo.
            If String.Equals(strPath.TrimEnd(Path.DirectorySeparatorChar), strFolder, StringComparison.OrdinalIgnoreCase) OrElse _
               strPath.StartsWith(strFolder & Path.DirectorySeparatorChar, StringComparison.OrdinalIgnoreCase) Then
                Return True
            End If
        Next
        Return False
    End Function

    ''' <summary>Folders and .lnk files whose name holds the program's name; a found folder is not searched further.</summary>
    Private Sub SearchStartMenu(ByVal strFolder As String)
        ' Recursive: a folder whose name holds the program's name becomes one row, and only
        ' folders that do not match are searched deeper. The .lnk files are checked at every
        ' level.
        If strFolder = "" OrElse Not Directory.Exists(strFolder) Then Exit Sub
        For Each strSub As String In Directory.GetDirectories(strFolder)
            If HoldsAppName(strSub) Then
                AddRow(strSub, "Start Menu", "StartMenu")
            Else
                SearchStartMenu(strSub)
            End If
        Next
        For Each strLink As String In Directory.GetFiles(strFolder, "*.lnk")
            If HoldsAppName(strLink) Then AddRow(strLink, "Start Menu", "StartMenu")
        Next
    End Sub

    Private Function HoldsAppName(ByVal strPath As String) As Boolean
        ' A substring test that ignores case: "Foo" matches "Foo Help.lnk" as well as "MyFoo".
        Return Path.GetFileName(strPath).IndexOf(strAppName, StringComparison.OrdinalIgnoreCase) >= 0
    End Function

    Private Sub AddRow(ByVal strItem As String, ByVal strSearchItem As String, ByVal strTag As String)
        Dim lvi As New ListViewItem(New String() {strItem, strSearchItem, strTag})
        ' The icon index is the tag's position in this array, 0 to 4. For example, "StartMenu"
        ' gives 2, and a tag not in the array gives -1.
        lvi.ImageIndex = Array.IndexOf(New String() {"FolderInfo", "FileInfo", "StartMenu", "Shortcut", "RegistryInfo"}, strTag)
        ' Each finding starts checked.
        lvi.Checked = True
        ' The scan runs on a thread of its own; the row is added on the dialog's thread.
        objFrmAnalyze.Invoke(New MethodInvoker(Sub() objFrmAnalyze.livSummary.Items.Add(lvi)))
    End Sub
End Class
