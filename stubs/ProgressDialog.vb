' Stand-in for the Windows shell's progress dialog (IProgressDialog), which cannot be had here: a
' small window with the text, a progress bar and a Cancel button.
Public Class ProgressDialog
    Implements IDisposable

    Public Enum StandardProgressAnimations
        None
        ToRecycleBinDelete
    End Enum

    Public Property ProgressAnimation As StandardProgressAnimations

    Private frmProgress As Form
    Private lblText As Label
    Private barProgress As ProgressBar
    Private blnCancelled As Boolean

    Public Sub Show(ByVal ownerHandle As Integer, ByVal title As String, ByVal text As String)
        frmProgress = New Form
        frmProgress.Text = title
        frmProgress.FormBorderStyle = FormBorderStyle.FixedDialog
        frmProgress.StartPosition = FormStartPosition.CenterScreen
        frmProgress.ClientSize = New Size(360, 100)
        frmProgress.ControlBox = False
        frmProgress.ShowInTaskbar = False
        lblText = New Label With {.Text = text, .Bounds = New Rectangle(12, 10, 336, 20)}
        barProgress = New ProgressBar With {.Bounds = New Rectangle(12, 36, 336, 18)}
        Dim btnCancel As New Button With {.Text = "Cancel", .Bounds = New Rectangle(273, 64, 75, 24)}
        AddHandler btnCancel.Click, Sub() blnCancelled = True
        frmProgress.Controls.AddRange(New Control() {lblText, barProgress, btnCancel})
        frmProgress.Show()
        Application.DoEvents()
    End Sub

    ''' <summary>Moves the bar and shows the text; True once Cancel was pressed.</summary>
    Public Function UpdateProgress(ByVal value As Integer, ByVal max As Integer, ByVal text As String) As Boolean
        barProgress.Maximum = Math.Max(max, 1)
        barProgress.Value = Math.Min(value, barProgress.Maximum)
        lblText.Text = text
        Application.DoEvents()
        Return blnCancelled
    End Function

    Public Sub Dispose() Implements IDisposable.Dispose
        If Not frmProgress Is Nothing Then
            frmProgress.Close()
            frmProgress.Dispose()
            frmProgress = Nothing
        End If
    End Sub
End Class
