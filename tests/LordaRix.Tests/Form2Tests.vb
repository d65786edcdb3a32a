''' <summary>
''' Checks Form2's blog settings through Form1's menu. A new blog is copied from data\copydata and
''' gets its own Blogini.txt and a line in data\bloglist.txt. A rename moves the folder and replaces
''' the blog's line in the list. A blank name, a taken name or a No answer writes nothing. Save
''' fills every field with the values that make up Ini, so a written Blogini.txt can be compared
''' line by line.
''' </summary>
Public Class Form2Tests

    ''' <summary>
    ''' This is Blogini.txt as it is expected to be written: one key;value line per setting, an
    ''' empty line, then the description with one line for each line of txtSetumei.
    ''' </summary>
    Private Shared ReadOnly Ini As String() = {"Title;旅の記録", "1line;一行の説明", "FtpHost;ftp.example.jp", "FtpUser;user", "FtpPass;pass", "Copyright;(c) 著者", "", "説明の一行目", "二行目"}

    Private Shared Function Fields(f As Form2) As String()
        Return {f.txtName.Text, f.txtTitle.Text, f.txt1line.Text, f.txtFtpHost.Text, f.txtFtpUser.Text, f.txtFtpPass.Text, f.txtCopyright.Text, f.txtSetumei.Text}
    End Function

    ''' <summary>Opens Form2 from Form1's menu, fills it with name and the values of Ini, and answers OK with result.</summary>
    Private Shared Function Save(open As ToolStripMenuItem, name As String, result As DialogResult) As List(Of String)
        Dim texts As List(Of String) = Nothing
        Modal(Of Form2)(AddressOf open.PerformClick,
                        Sub(f)
                            f.txtName.Text = name
                            f.txtTitle.Text = "旅の記録"
                            f.txt1line.Text = "一行の説明"
                            f.txtFtpHost.Text = "ftp.example.jp"
                            f.txtFtpUser.Text = "user"
                            f.txtFtpPass.Text = "pass"
                            f.txtCopyright.Text = "(c) 著者"
                            f.txtSetumei.Text = "説明の一行目" & vbCrLf & "二行目"
                            ' The messages shown while OK is clicked are collected and answered
                            ' with result. Close then shuts the form if a refused save left it
                            ' open.
                            texts = Messages(result, AddressOf f.cmdOK.PerformClick)
                            f.Close()
                        End Sub)
        Return texts
    End Function

    <Fact>
    Sub NewBlogIsMadeFromTheTemplateAndReadBack()
        Run(Sub()
                Dim main As Form1 = Ui.Main()
                Save(main.mnuNewBlog, "旅行", DialogResult.Yes)
                ' The template is copied byte for byte, including the files in its htmldata
                ' folder.
                Assert.Equal(File.ReadAllBytes("data/copydata/Category.txt"), File.ReadAllBytes("data/blogsdata/旅行/Category.txt"))
                Assert.Equal(File.ReadAllBytes("data/copydata/htmldata/plugin1.txt"), File.ReadAllBytes("data/blogsdata/旅行/htmldata/plugin1.txt"))
                Assert.Equal(Ini, Lines("data/blogsdata/旅行/Blogini.txt"))
                Assert.Equal({"旅行"}, Lines("data/bloglist.txt"))

                ' Reopening the dialog with the blog chosen reads every field back, and the
                ' description lines are joined again with CRLF.
                main.cmbBlog.SelectedItem = "旅行"
                Dim shown As String() = Nothing
                Modal(Of Form2)(AddressOf main.mnuBlogSetting.PerformClick,
                                Sub(f)
                                    shown = Fields(f)
                                    f.cmdCancel.PerformClick()
                                End Sub)
                Assert.Equal({"旅行", "旅の記録", "一行の説明", "ftp.example.jp", "user", "pass", "(c) 著者", "説明の一行目" & vbCrLf & "二行目"}, shown)
            End Sub)
    End Sub

    <Fact>
    Sub RenameMovesTheFolderAndReplacesItsListLine()
        Run(Sub()
                WriteLines("data/bloglist.txt", "日記", "旅行", "写真")
                For Each name As String In {"日記", "旅行", "写真"}
                    FileIO.FileSystem.CopyDirectory("data/copydata", "data/blogsdata/" & name)
                    WriteLines("data/blogsdata/" & name & "/Blogini.txt", Ini)
                Next
                Dim main As Form1 = Ui.Main()
                main.cmbBlog.SelectedItem = "旅行"
                ' A name that another blog already uses is refused after the confirmation, and the
                ' old folder stays where it was.
                Assert.Equal({"更新していいですか？", "同じ名前のブログが既に存在します"}, Save(main.mnuBlogSetting, "写真", DialogResult.Yes))
                Assert.True(Directory.Exists("data/blogsdata/旅行"))

                ' The list is read again after Form2 closes, so the blog is chosen again.
                main.cmbBlog.SelectedItem = "旅行"
                Save(main.mnuBlogSetting, "旅日記", DialogResult.Yes)
                ' The rename moves the folder along with its files and settings. The list line is
                ' replaced in place, so the order stays 日記, 旅日記, 写真 in both the file and the
                ' combo.
                Assert.False(Directory.Exists("data/blogsdata/旅行"))
                Assert.True(File.Exists("data/blogsdata/旅日記/Category.txt"))
                Assert.Equal(Ini, Lines("data/blogsdata/旅日記/Blogini.txt"))
                Assert.Equal({"日記", "旅日記", "写真"}, Lines("data/bloglist.txt"))
                Assert.Equal({"日記", "旅日記", "写真"}, main.cmbBlog.Items.Cast(Of String))
            End Sub)
    End Sub

    <Fact>
    Sub NothingIsWrittenForABlankOrTakenNameOrOnNo()
        Run(Sub()
                WriteLines("data/bloglist.txt", "日記")
                Directory.CreateDirectory("data/blogsdata/日記")
                Dim main As Form1 = Ui.Main()
                ' Opening the blog settings with no blog chosen only shows the prompt to choose
                ' one.
                Assert.Equal({"ブログを選択してください。"}, Messages(DialogResult.OK, AddressOf main.mnuBlogSetting.PerformClick))
                ' A blank name is refused before any confirmation. A taken name is refused after
                ' the confirmation. A No answer stops right after the confirmation.
                Assert.Equal({"ブログ名を入力してください。"}, Save(main.mnuNewBlog, "", DialogResult.Yes))
                Assert.Equal({"更新していいですか？", "同じ名前のブログが既に存在します"}, Save(main.mnuNewBlog, "日記", DialogResult.Yes))
                Assert.Equal({"更新していいですか？"}, Save(main.mnuNewBlog, "旅行", DialogResult.No))
                ' Nothing reached the disk: the list keeps its one line, blogsdata holds only 日記,
                ' and that folder stays empty.
                Assert.Equal({"日記"}, Lines("data/bloglist.txt"))
                Assert.Equal({Path.Combine("data", "blogsdata", "日記")}, Directory.GetFileSystemEntries(Path.Combine("data", "blogsdata")))
                Assert.Empty(Directory.GetFileSystemEntries("data/blogsdata/日記"))
            End Sub)
    End Sub

End Class
