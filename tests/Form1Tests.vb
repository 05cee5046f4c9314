''' <summary>
''' Drives Form1 as a user would, by filling its folder and format fields and clicking its buttons
''' with PerformClick, then checks the list box, the status label and the files left on disk.
''' NewFolder gives each test a fresh temporary folder with two .jpg files (one in a subfolder) and
''' a .png. ClickAnsweringOK closes every dialog a click opens and records the titles, so tests can
''' check that a 提示 prompt appeared. The recycle-bin test points XDG_DATA_HOME into its own folder,
''' so the trash can be inspected there.
''' </summary>
Public Class Form1Tests

    ' Answers every prompt or dialog that the click opens with OK, and returns their titles.
    Private Shared Function ClickAnsweringOK(button As Button) As List(Of String)
        Dim titles As New List(Of String)
        ' The form timer ticks on the UI thread even while a modal dialog's message loop is
        ' running, so it can close that dialog every 100 ms.
        Dim timer As New Timer With {.Interval = 100}
        AddHandler timer.Tick, Sub()
                                   ' ToList copies the open forms first, because closing a dialog
                                   ' changes Application.OpenForms during the loop.
                                   For Each open As Form In Application.OpenForms.Cast(Of Form).ToList()
                                       If Not TypeOf open Is Form1 Then
                                           titles.Add(open.Text)
                                           open.DialogResult = DialogResult.OK
                                       End If
                                   Next
                               End Sub
        timer.Start()
        button.PerformClick()
        ' PerformClick returns only after every modal dialog has closed. A dialog still open on a
        ' later tick is recorded again, which is why callers use Distinct or Contains.
        timer.Dispose()
        Return titles
    End Function

    ' A folder of the test's own: a.jpg, sub/b.jpg and c.png.
    Private Shared Function NewFolder() As String
        Dim folder = IO.Path.Combine(IO.Path.GetTempPath(), IO.Path.GetRandomFileName())
        IO.Directory.CreateDirectory(IO.Path.Combine(folder, "sub"))
        ' Each file holds its own name as text, and the forward slash in "sub/b.jpg" is taken as a
        ' separator by Path.Combine.
        For Each name In {"a.jpg", "sub/b.jpg", "c.png"}
            IO.File.WriteAllText(IO.Path.Combine(folder, name), name)
        Next
        Return folder
    End Function

    Private Shared Function Searched(folder As String, format As String) As Form1
        Dim f As New Form1
        f.Show()
        f.ml.Text = folder
        f.gs.Text = format
        ' Answers no dialogs, so it suits only searches that open no prompt.
        f.Button1.PerformClick()
        Return f
    End Function

    <Fact>
    Public Sub StartOpensForm1AsMainForm()
        ' The compiler's Sub Main asks the project's MyApplication for its main form.
        Dim app As New 批量删除指定格式文件.My.MyApplication
        Dim flags = Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance
        GetType(批量删除指定格式文件.My.MyApplication).GetMethod("OnCreateMainForm", flags).Invoke(app, Nothing)
        ' MainForm is protected, so it is read through reflection with the NonPublic flag.
        Using mainForm = Assert.IsType(Of Form1)(GetType(批量删除指定格式文件.My.MyApplication).GetProperty("MainForm", flags).GetValue(app))
            mainForm.Show()
            Assert.True(mainForm.Visible)
            Assert.Equal("文件批量删除工具-测试版", mainForm.Text)
        End Using
    End Sub

    <Fact>
    Public Sub SearchListsFilesOfTheFormatInSubfoldersToo()
        Dim folder = NewFolder()
        Using f = Searched(folder, "jpg")
            ' Sorted before comparing: "a.jpg" comes before "sub/…" because 'a' sorts before 's'.
            Assert.Equal({IO.Path.Combine(folder, "a.jpg"), IO.Path.Combine(folder, "sub", "b.jpg")}, f.jg.Items.Cast(Of String).OrderBy(Function(x) x))
            Assert.Equal("搜索到2个.jpg文件", f.sl.Text)
            f.gs.Text = "gif"
            f.Button1.PerformClick()
            ' A search that finds nothing leaves the status label empty rather than reporting
            ' zero.
            Assert.Equal("", f.sl.Text)
        End Using
    End Sub

    <Theory>
    <InlineData("", "")>
    <InlineData("jpg", "missing")>
    Public Sub SearchWithoutFormatOrOfAMissingFolderPromptsAndListsNothing(format As String, subfolder As String)
        Using f As New Form1
            f.Show()
            f.ml.Text = IO.Path.Combine(NewFolder(), subfolder)
            f.gs.Text = format
            ' Covers both an empty format and a folder path that does not exist.
            Assert.Equal({"提示"}, ClickAnsweringOK(f.Button1).Distinct())
            Assert.Empty(f.jg.Items)
        End Using
    End Sub

    <Fact>
    Public Sub BrowsePutsTheChosenFolderInTheFolderField()
        Dim folder = NewFolder()
        Using f As New Form1
            f.Show()
            f.FolderBrowserDialog1.SelectedPath = folder
            ClickAnsweringOK(f.Button4)
            Assert.Equal(folder, f.ml.Text)
        End Using
    End Sub

    <Theory>
    <InlineData(False)>
    <InlineData(True)>
    Public Sub DeleteForGoodRemovesListedFilesOnly(firstRemovedAfterSearch As Boolean)
        Dim folder = NewFolder()
        Using f = Searched(folder, "jpg")
            ' Leaves one listed entry pointing at a file that is already gone; the delete must
            ' still clear the list.
            If firstRemovedAfterSearch Then IO.File.Delete(f.jg.Items(0))
            Assert.Contains("提示", ClickAnsweringOK(f.Button3))
            Assert.Equal({"c.png"}, IO.Directory.GetFiles(folder, "*", IO.SearchOption.AllDirectories).Select(AddressOf IO.Path.GetFileName))
            Assert.Empty(f.jg.Items)
            Assert.Equal("", f.sl.Text)
        End Using
    End Sub

    <Fact>
    Public Sub DeleteToRecycleBinMovesListedFilesToTrash()
        Dim folder = NewFolder()
        Dim dataHome = IO.Path.Combine(folder, "data")
        IO.Directory.CreateDirectory(dataHome)
        ' Makes gio trash put files under dataHome/Trash/files, inside the test's own folder.
        Environment.SetEnvironmentVariable("XDG_DATA_HOME", dataHome)
        Using f = Searched(folder, "jpg")
            Assert.Contains("提示", ClickAnsweringOK(f.Button2))
            Assert.Empty(f.jg.Items)
        End Using
        ' Only the top level is listed, so the data folder's trash does not count.
        Assert.Equal({"c.png"}, IO.Directory.GetFiles(folder).Select(AddressOf IO.Path.GetFileName))
        Assert.Empty(IO.Directory.GetFiles(IO.Path.Combine(folder, "sub")))
        Assert.Equal({"a.jpg", "b.jpg"}, IO.Directory.GetFiles(IO.Path.Combine(dataHome, "Trash", "files")).Select(AddressOf IO.Path.GetFileName).OrderBy(Function(x) x))
    End Sub
End Class
