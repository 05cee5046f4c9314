' Stand-in for the members of My.Computer.FileSystem that Form1 calls (GetFiles, FileExists, DeleteFile).
' Mono's Visual Basic run-time deletes a file in My.Computer.FileSystem.DeleteFile as if it were a folder
' (DirectoryNotFoundException), and deletes for good where the file should go to the Recycle Bin.
' GetFiles and FileExists hand on to the run-time's own FileIO.FileSystem; a file sent to the Recycle Bin
' goes to the desktop's trash through `gio trash` (Debian's libglib2.0-bin).
Namespace My

    Partial Friend Class MyComputer
        Public Shadows ReadOnly Property FileSystem As New MyFileSystem
    End Class

    Friend Class MyFileSystem

        Public Function GetFiles(directory As String, searchType As FileIO.SearchOption, ParamArray wildcards As String()) As ObjectModel.ReadOnlyCollection(Of String)
            Return FileIO.FileSystem.GetFiles(directory, searchType, wildcards)
        End Function

        Public Function FileExists(file As String) As Boolean
            Return FileIO.FileSystem.FileExists(file)
        End Function

        Public Sub DeleteFile(file As String, showUI As FileIO.UIOption, recycle As FileIO.RecycleOption)
            If recycle = FileIO.RecycleOption.DeletePermanently Then
                FileIO.FileSystem.DeleteFile(file)
            Else
                Dim gio As New ProcessStartInfo("gio", "trash """ & file.Replace("\", "\\").Replace("""", "\""") & """")
                gio.UseShellExecute = False
                Process.Start(gio).WaitForExit()
            End If
        End Sub
    End Class
End Namespace
