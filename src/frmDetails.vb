Option Strict Off
Option Explicit On

Public Class frmDetails

		Public Sub New()
			MyBase.New()
			
			'This call is required by the Windows Form Designer.
			InitializeComponent()
			
			'Add any initialization after the InitializeComponent() call
			
		End Sub

    ''' <summary>
    ''' Must be set before the form loads. Load also needs an item selected there, or
    ''' SelectedItems(0) throws.
    ''' </summary>
    Public Shared objFrmMain As frmMain
    Private objUninstaller As Uninstaller

    Private Sub frmDetails_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        'Here, the add and uninstall program is shown.  Add the path to the SmallImageList32 imagelist pic for the selected item
        livPic.SmallImageList = objFrmMain.ILListView32

        'Add all the items from the other listview
        Dim i As Int32
        ' Combo entries keep the main list's order, so a combo index is also an index into
        ' livUninstaller; the lookup in cboPrograms_SelectedIndexChanged relies on this.
        For i = 0 To objFrmMain.livUninstaller.Items.Count - 1
            cboPrograms.Items.Add(objFrmMain.livUninstaller.Items(i).Text)
        Next
        'Select the same item that was selected on the frmMain
        cboPrograms.SelectedIndex = objFrmMain.livUninstaller.SelectedItems(0).Index

        Application.DoEvents()
    End Sub

    Private Sub cboPrograms_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboPrograms.SelectedIndexChanged
        Try

            Dim _objLItem As ListViewItem = objFrmMain.livUninstaller.Items(cboPrograms.SelectedIndex)
            'Set the picture
            livPic.Items.Clear()
            livPic.Items.Add("", _objLItem.ImageIndex)

            objUninstaller = New Uninstaller

            Dim _key As String = _objLItem.SubItems(4).Text

            'Fill the other information
            Dim _strArray As String() = objUninstaller(_key)

            ' The array must hold at least three entries: help, about, update.
            llHelp.Text = _strArray(0)
            llAbout.Text = _strArray(1)
            llUpdate.Text = _strArray(2)

            livInfo.Items.Clear()
            objUninstaller.AddOtherDetails(_key, livInfo)

        Catch ex As Exception
            MessageBox.Show(ex.Message, "Information", MessageBoxButtons.OK, MessageBoxIcon.Information)
        End Try

    End Sub

    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
        Me.Close()
    End Sub

    Private Sub llAbout_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles llAbout.Click, llHelp.Click, llUpdate.Click
        Try
            ' Late-bound through Option Strict Off; serves all three link labels. A failed start
            ' is ignored.
            Process.Start(sender.text)
        Catch
        End Try

    End Sub
End Class
