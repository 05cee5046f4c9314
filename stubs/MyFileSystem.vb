' Stand-in for the members of My.Computer.FileSystem that Form1 calls (FileExists, DeleteFile).
' Mono's Visual Basic run-time deletes a file in My.Computer.FileSystem.DeleteFile as if it were a folder
' (DirectoryNotFoundException), and deletes for good where the file should go to the Recycle Bin.
' FileExists hands on to the run-time's own FileIO.FileSystem; a file sent to the Recycle Bin
' goes to the desktop's trash through `gio trash` (Debian's libglib2.0-bin).
Namespace My

    Partial Friend Class MyComputer
        Public Shadows ReadOnly Property FileSystem As New MyFileSystem
    End Class

    Friend Class MyFileSystem

        Public Function FileExists(file As String) As Boolean
            Return FileIO.FileSystem.FileExists(file)
        End Function

        Public Sub DeleteFile(file As String, showUI As FileIO.UIOption, recycle As FileIO.RecycleOption)
            Try
                If recycle = FileIO.RecycleOption.DeletePermanently Then
                    FileIO.FileSystem.DeleteFile(file)
                Else
                    Dim gio As New ProcessStartInfo("gio", "trash """ & file.Replace("\", "\\").Replace("""", "\""") & """")
                    gio.UseShellExecute = False
                    Dim trash = Process.Start(gio)
                    trash.WaitForExit()
                    If trash.ExitCode <> 0 Then Throw New IO.IOException("gio trash failed: " & file)
                End If
            Catch ex As Exception When showUI = FileIO.UIOption.OnlyErrorDialogs AndAlso FileExists(file)
                ' A file that is still there failed to go: shown, then thrown, as OnlyErrorDialogs asks.
                MessageBox.Show(ex.Message)
                Throw
            End Try
        End Sub
    End Class
End Namespace
