''' <summary>
''' Sends files and folders to the Recycle Bin.
''' </summary>
Public Class FileOperate
    ''' <summary>
    ''' Sends the file or folder at the path to the Recycle Bin: nonzero when it was sent, 0 when
    ''' there was nothing at that path. Other failures throw.
    ''' </summary>
    Public Shared Function ShellDelToRecycled(ByVal path As String) As Integer
        If File.Exists(path) Then
            FileIO.FileSystem.DeleteFile(path, FileIO.UIOption.OnlyErrorDialogs, FileIO.RecycleOption.SendToRecycleBin)
        ElseIf Directory.Exists(path) Then
            FileIO.FileSystem.DeleteDirectory(path, FileIO.UIOption.OnlyErrorDialogs, FileIO.RecycleOption.SendToRecycleBin)
        Else
            Return 0
        End If
        Return 1
    End Function
End Class
