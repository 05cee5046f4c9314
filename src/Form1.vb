''' <summary>
''' Searches a chosen folder and all its subfolders for files of one extension, lists their paths in
''' jg, then deletes every listed file either permanently or to the Recycle Bin. Button4 fills ml
''' from a folder dialog, Button1 fills jg and counts matches in the shared field b, and Button3 and
''' Button2 walk jg by index. Deleting works only on what jg holds, so a search must come first.
''' </summary>
Public Class Form1
    ''' <summary>
    ''' Number of matches in the current search, shown in sl after each file is added.
    ''' </summary>
    Dim b As Integer
    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        jg.Items.Clear()
        ' Resetting here makes each search count from 1 rather than adding to the previous total.
        b = 0
        sl.Text = Nothing
        If gs.Text = "" Then
            MessageBox.Show("请输入要搜索文件的格式！例如‘JPG’搜索所有各式请输入‘ * ’", "提示")
            Exit Sub
        End If
        If ml.Text = "" Then
            MessageBox.Show("目录不可为空！", "提示")
            Exit Sub
        End If
        Try
            ' A format of "jpg" gives "*.jpg", searched in every subfolder. Any exception ends the
            ' search, keeps the files listed so far and is shown.
            For Each foundFile As String In IO.Directory.EnumerateFiles(ml.Text, "*." & gs.Text, IO.SearchOption.AllDirectories)
                jg.Items.Add(foundFile)
                b = b + 1
                sl.Text = "搜索到" & b & "个." & gs.Text & "文件"
            Next
        Catch ex As Exception
            MessageBox.Show(ex.Message, "提示")
        End Try
    End Sub

    Private Sub Button4_Click(sender As Object, e As EventArgs) Handles Button4.Click
        If FolderBrowserDialog1.ShowDialog() = DialogResult.OK Then
            ml.Text = FolderBrowserDialog1.SelectedPath
        End If
    End Sub

    Private Sub Button3_Click(sender As Object, e As EventArgs) Handles Button3.Click
        Dim i As Integer
        ' The count is read once; the list is cleared only on the last pass, which then ends the
        ' loop.
        i = jg.Items.Count
        For s As Integer = 0 To i - 1
            ' Errors are ignored here; whether the file is gone is checked next instead.
            Try
                My.Computer.FileSystem.DeleteFile(jg.Items(s), Microsoft.VisualBasic.FileIO.UIOption.OnlyErrorDialogs, FileIO.RecycleOption.DeletePermanently)
            Catch
            End Try
            ' A file still present leaves the label and bar unchanged. With 4 files, the third
            ' gives "3/4" and Int(0.75*100)=75.
            If Not My.Computer.FileSystem.FileExists(jg.Items(s)) Then
                Label1.Text = s + 1 & "/" & i
                jd.Value = Int((s + 1) / i * 100)
                ' If the last file survives, no message appears and the list is kept.
                If s + 1 = i Then
                    If MessageBox.Show("删除完毕！", "提示") = DialogResult.OK Then
                        jd.Value = 0
                        jg.Items.Clear()
                        Label1.Text = Nothing
                        sl.Text = Nothing
                    End If
                End If
            End If
        Next
    End Sub

    Private Sub Button2_Click(sender As Object, e As EventArgs) Handles Button2.Click
        Dim i As Integer
        i = jg.Items.Count
        Try
            ' Same loop as Button3 but sending files to the Recycle Bin; an outer error stops it
            ' silently.
            For s As Integer = 0 To i - 1
                Try
                    My.Computer.FileSystem.DeleteFile(jg.Items(s), Microsoft.VisualBasic.FileIO.UIOption.OnlyErrorDialogs, FileIO.RecycleOption.SendToRecycleBin)
                Catch
                End Try
                If Not My.Computer.FileSystem.FileExists(jg.Items(s)) Then
                    Label1.Text = s + 1 & "/" & i
                    jd.Value = Int((s + 1) / i * 100)
                    If s + 1 = i Then
                        If MessageBox.Show("删除完毕！", "提示") = DialogResult.OK Then
                            jd.Value = 0
                            jg.Items.Clear()
                            Label1.Text = Nothing
                            sl.Text = Nothing
                        End If
                    End If
                End If
            Next
        Catch

        End Try

    End Sub
End Class
