''' <summary>
''' The programs of the registry's Uninstall key: lists them, tells their sizes and details, marks
''' the ones that are new since the list was last saved, and removes an entry.
''' </summary>
Public Class Uninstaller
    Friend Const UninstallKeyPath As String = "SOFTWARE\Microsoft\Windows\CurrentVersion\Uninstall"

    Private objUninstallKey As RegistryKey
    Private blnNotMarkedRED As Boolean

    Public Sub New()
        objUninstallKey = Registry.LocalMachine.OpenSubKey(UninstallKeyPath, True)
        Dim objSettings As RegistryKey = Registry.CurrentUser.OpenSubKey(SettingsKeyPath)
        If Not objSettings Is Nothing Then
            blnNotMarkedRED = CBool(objSettings.GetValue("NotMarkedRED", False))
            objSettings.Close()
        End If
    End Sub

    ''' <summary>
    ''' When set, new programs are not shown in red. Kept in HKEY_CURRENT_USER\Software\Uninstaller.
    ''' </summary>
    Public Property NotMarkedRED() As Boolean
        Get
            Return blnNotMarkedRED
        End Get
        Set(ByVal value As Boolean)
            blnNotMarkedRED = value
            Dim objSettings As RegistryKey = Registry.CurrentUser.CreateSubKey(SettingsKeyPath)
            objSettings.SetValue("NotMarkedRED", value.ToString())
            objSettings.Close()
        End Set
    End Property

    Private ReadOnly Property DatFile() As String
        Get
            Return Path.Combine(Application.StartupPath, "Uninstaller.dat")
        End Get
    End Property

    ''' <summary>
    ''' Adds a row for each subkey that has a DisplayName and an UninstallString, in the designer's
    ''' column order: name, size (filled later), installed date, uninstall command, subkey name,
    ''' install location, program file.
    ''' </summary>
    Public Sub GetUnistallItems(ByVal lv As ListView, ByVal small As ImageList, ByVal large As ImageList)
        If objUninstallKey Is Nothing Then Exit Sub
        For Each strSubKeyName As String In objUninstallKey.GetSubKeyNames()
            Dim objSubKey As RegistryKey = objUninstallKey.OpenSubKey(strSubKeyName)
            If objSubKey Is Nothing Then Continue For
            Dim strName As String = CStr(objSubKey.GetValue("DisplayName", ""))
            Dim strUninstall As String = CStr(objSubKey.GetValue("UninstallString", ""))
            If strName <> "" AndAlso strUninstall <> "" Then
                Dim strDate As String = CStr(objSubKey.GetValue("InstallDate", ""))
                Dim dtInstalled As Date
                If Date.TryParseExact(strDate, "yyyyMMdd", Nothing, Globalization.DateTimeStyles.None, dtInstalled) Then
                    strDate = dtInstalled.ToString("yyyy-MM-dd")
                Else
                    strDate = ""
                End If
                Dim strFileName As String = CStr(objSubKey.GetValue("DisplayIcon", ""))
                Dim intComma As Integer = strFileName.LastIndexOf(","c)
                If intComma >= 0 AndAlso IsNumeric(strFileName.Substring(intComma + 1)) Then
                    strFileName = strFileName.Substring(0, intComma)
                End If
                strFileName = strFileName.Trim(""""c)
                Dim lvi As New ListViewItem(New String() {strName, "", strDate, strUninstall, strSubKeyName, _
                    CStr(objSubKey.GetValue("InstallLocation", "")), strFileName})
                lvi.ImageIndex = AddIcon(strFileName, small, large)
                lv.Items.Add(lvi)
            End If
            objSubKey.Close()
        Next
        IsNewApp(lv)
    End Sub

    ''' <summary>Adds the file's icon to both lists at the same index; 0 where none can be had.</summary>
    Private Function AddIcon(ByVal strFileName As String, ByVal small As ImageList, ByVal large As ImageList) As Integer
        Try
            Dim objIcon As Icon
            If strFileName.EndsWith(".ico", StringComparison.OrdinalIgnoreCase) Then
                objIcon = New Icon(strFileName)
            Else
                objIcon = Icon.ExtractAssociatedIcon(strFileName)
            End If
            small.Images.Add(objIcon)
            large.Images.Add(objIcon)
            Return small.Images.Count - 1
        Catch ex As Exception
            Return 0
        End Try
    End Function

    ''' <summary>
    ''' The size in MB: of the files under the install folder when it exists, else the subkey's
    ''' EstimatedSize (KB); empty when neither is known.
    ''' </summary>
    Public Function GetAppSize(ByVal subKeyName As String, ByVal installLocation As String) As String
        Dim dblBytes As Double
        If installLocation <> "" AndAlso Directory.Exists(installLocation) Then
            For Each objFile As FileInfo In New DirectoryInfo(installLocation).GetFiles("*", SearchOption.AllDirectories)
                dblBytes += objFile.Length
            Next
        Else
            Dim objSubKey As RegistryKey = objUninstallKey.OpenSubKey(subKeyName)
            If objSubKey Is Nothing Then Return ""
            Dim objSize As Object = objSubKey.GetValue("EstimatedSize")
            objSubKey.Close()
            If objSize Is Nothing Then Return ""
            dblBytes = CDbl(objSize) * 1024
        End If
        Return (dblBytes / 1024 / 1024).ToString("0.00")
    End Function

    ''' <summary>Saves the subkey names of the list, one a line, beside the program.</summary>
    Public Sub WriteDatFile(ByVal lv As ListView)
        Dim names As New List(Of String)
        For Each lvi As ListViewItem In lv.Items
            names.Add(lvi.SubItems(4).Text)
        Next
        File.WriteAllLines(DatFile, names.ToArray())
    End Sub

    ''' <summary>
    ''' Shows in red the rows whose subkey was not in the list when it was last saved, unless
    ''' NotMarkedRED is set. With no saved list yet, no row is red.
    ''' </summary>
    Public Sub IsNewApp(ByVal lv As ListView)
        Dim known As New List(Of String)
        Dim blnMark As Boolean = Not blnNotMarkedRED AndAlso File.Exists(DatFile)
        If blnMark Then known.AddRange(File.ReadAllLines(DatFile))
        For Each lvi As ListViewItem In lv.Items
            If blnMark AndAlso Not known.Contains(lvi.SubItems(4).Text) Then
                lvi.ForeColor = Color.Red
            Else
                lvi.ForeColor = lv.ForeColor
            End If
        Next
    End Sub

    Public Function IsExistSubKey(ByVal name As String) As Boolean
        If objUninstallKey Is Nothing Then Return False
        Dim objSubKey As RegistryKey = objUninstallKey.OpenSubKey(name)
        If objSubKey Is Nothing Then Return False
        objSubKey.Close()
        Return True
    End Function

    ''' <summary>Deletes the subkey with its subtree; False when it cannot.</summary>
    Public Function RemoveRegSubKey(ByVal name As String) As Boolean
        Try
            objUninstallKey.DeleteSubKeyTree(name)
            Return True
        Catch ex As Exception
            Return False
        End Try
    End Function

    ''' <summary>HelpLink, URLInfoAbout and URLUpdateInfo of the subkey, "" for one that is missing.</summary>
    Default Public ReadOnly Property Item(ByVal name As String) As String()
        Get
            Dim objSubKey As RegistryKey = objUninstallKey.OpenSubKey(name)
            Dim links As String() = {"", "", ""}
            If Not objSubKey Is Nothing Then
                links(0) = CStr(objSubKey.GetValue("HelpLink", ""))
                links(1) = CStr(objSubKey.GetValue("URLInfoAbout", ""))
                links(2) = CStr(objSubKey.GetValue("URLUpdateInfo", ""))
                objSubKey.Close()
            End If
            Return links
        End Get
    End Property

    ''' <summary>A row (value name, data) for each value of the subkey other than the three links.</summary>
    Public Sub AddOtherDetails(ByVal name As String, ByVal lv As ListView)
        Dim objSubKey As RegistryKey = objUninstallKey.OpenSubKey(name)
        If objSubKey Is Nothing Then Exit Sub
        For Each strValue As String In objSubKey.GetValueNames()
            Select Case strValue.ToLower()
                Case "helplink", "urlinfoabout", "urlupdateinfo"
                Case Else
                    lv.Items.Add(New ListViewItem(New String() {strValue, CStr(objSubKey.GetValue(strValue))}))
            End Select
        Next
        objSubKey.Close()
    End Sub

    Public Sub CloseReg()
        If Not objUninstallKey Is Nothing Then objUninstallKey.Close()
    End Sub
End Class
