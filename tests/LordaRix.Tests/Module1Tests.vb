''' <summary>
''' Checks Module1's string helpers, its list files that keep one line per key, and the blog page
''' builders that fill placeholders from a blog's files and its entry list. The page tests use blog
''' b1, copied from data\copydata and given its own Blogini.txt, Category.txt and plugin2.txt.
''' </summary>
Public Class Module1Tests

    <Fact>
    Sub StringHelpersFollowTheirExamples()
        ' FindChr gives the text between the two markers, or an empty string when either marker is
        ' missing.
        Assert.Equal("xy", CStr(FindChr("[", "]", "a[xy]b")))
        Assert.Equal("", CStr(FindChr("[", "]", "axyb")))
        Assert.Equal("", CStr(FindChr("[", "]", "a[xy")))
        ' InsChr puts the text right after the marker and leaves a text without the marker
        ' unchanged.
        Assert.Equal("<html><body>X</body>", CStr(InsChr("<body>", "X", "<html><body></body>")))
        Assert.Equal("<html></html>", CStr(InsChr("<body>", "X", "<html></html>")))
        ' DelChr keeps both markers and drops what lies between them. Without an end marker,
        ' nothing changes.
        Assert.Equal("a<>c", CStr(DelChr("<", ">", "a<b>c")))
        Assert.Equal("a<bc", CStr(DelChr("<", ">", "a<bc")))
        Assert.Equal("x", TagTrim("<b>x</b>"))
        ' Only closed tags are removed, so a lone "<" stays.
        Assert.Equal("a < b", TagTrim("<p>a</p> < b"))
    End Sub

    <Fact>
    Sub ListFilesKeepOneLineAKey()
        Run(Sub()
                WriteLines("list.txt", "b", "a", "c", "a")
                ' FileInsertRowTop moves the key to the top and drops its duplicates, so b, a, c,
                ' a becomes a, b, c.
                FileInsertRowTop("a", "list.txt")
                Assert.Equal({"a", "b", "c"}, Lines("list.txt"))
                ' A missing file is created holding just the key.
                FileInsertRowTop("新", "new.txt")
                Assert.Equal({"新"}, Lines("new.txt"))

                WriteLines("list.txt", "k1,x", "k2,y", "k1,z")
                ' FileDelRow removes every line whose field before the comma is the key, here both
                ' k1 lines.
                FileDelRow("k1", "list.txt")
                Assert.Equal({"k2,y"}, Lines("list.txt"))
                ListUpdate("k2,更新", "list.txt")
                ' ListUpdate replaces the line of a known key in place and puts a line with an
                ' unknown key on top.
                ListUpdate("k9,追加", "list.txt")
                Assert.Equal({"k9,追加", "k2,更新"}, Lines("list.txt"))
                FileDelRow("k1", "none.txt")
                ListUpdate("k1,x", "none.txt")
                ' Neither call creates a missing file.
                Assert.False(File.Exists("none.txt"))
            End Sub)
    End Sub

    ''' <summary>Makes blog b1 from data\copydata, with its own settings and categories.</summary>
    Private Shared Sub MakeBlog()
        FileIO.FileSystem.CopyDirectory("data/copydata", "data/blogsdata/b1")
        ' The third field on the Title line is extra, and the next test shows that it is ignored.
        WriteLines("data/blogsdata/b1/Blogini.txt", "Title;旅の記録;余分", "1line;一行", "Copyright;(c) 著者", "", "説明", "二行目")
        ' A category line is either 1:heading or 2:name:id, where the id names the category page.
        WriteLines("data/blogsdata/b1/Category.txt", "1:旅行記", "2:国内:3", "2:海外:4")
        File.WriteAllText("data/blogsdata/b1/htmldata/plugin2.txt", "<p>広告</p>", Text.Encoding.Default)
    End Sub

    <Fact>
    Sub BlogSettingsAndCategoriesFillTheirPlaceholders()
        Run(Sub()
                MakeBlog()
                ' The description lines come back joined with CRLF, ending in one CRLF.
                Assert.Equal("旅の記録|一行|説明" & vbCrLf & "二行目" & vbCrLf & "|(c) 著者",
                             CStr(SetSiteMainHtml("b1", "<%site_title%>|<%site_1line%>|<%site_cont%>|<%Copyright%>")))
                Assert.Equal("<h3>旅行記</h3>" & vbCrLf & "<a href=""../category/category3.html"">国内</a>" & vbCrLf &
                             "<a href=""../category/category4.html"">海外</a>" & vbCrLf, CStr(SetCategoryHtml("b1", "<%category_list%>")))
                Assert.Equal("海外", CStr(GetCateNameFromID("data/blogsdata/b1/Category.txt", "4")))
                Assert.Equal("", CStr(GetCateNameFromID("data/blogsdata/b1/Category.txt", "9")))
                ' plugin1 comes from the template's htmldata, plugin2 comes from b1's own file,
                ' and <%plugin3%> stays as it was.
                Assert.Equal("<!-- plugin1 -->" & vbCrLf & "/<p>広告</p>/<%plugin3%>", CStr(SetPlugInHtml("b1", "<%plugin1%>/<%plugin2%>/<%plugin3%>")))
                ' A blog with no folder throws DirectoryNotFoundException.
                Assert.Throws(Of DirectoryNotFoundException)(Function() SetPlugInHtml("none", ""))
            End Sub)
    End Sub

    <Fact>
    Sub EntriesGiveMonthsAndTheLatestNewestFirst()
        ' Each entry holds an id, a status, three empty fields, a date and a title.
        Dim entries As New ArrayList From {
            "1,1,,,,2026/03/05,春の旅", "2,1,,,,2026/04/10,花見", "3,d,,,,2026/05/01,削除", "4,0,,,,2026/02/01,下書き",
            "5,1,,,,,日付なし", "6,1,,,,2026/04/20,新緑", "7,1,,,,2026/01/15,新年", "8,1,,,,2025/12/31,大晦日"}
        ' A year/month value becomes a page named by its digits alone and a label using 年 and 月.
        Dim month = Function(m As String) "<a href=""../month/" & m.Replace("/", "") & ".html"">" & m.Replace("/", "年") & "月</a>" & vbCrLf
        ' Months come newest first, once each. The status 0 entry still adds its month, while the
        ' status d entry and the entry without a date add none.
        Assert.Equal(month("2026/04") & month("2026/03") & month("2026/02") & month("2026/01") & month("2025/12"),
                     CStr(SetMonthHtml("b1", "<%month_list%>", entries)))
        Dim entry = Function(d As String, id As String, title As String) d & "　<a href=""../entry/entry" & id & ".html"">" & title & "</a><br />" & vbCrLf
        ' The latest list holds only status 1 entries, newest first, each with its month and day.
        ' The expected list stops after four, leaving out 大晦日.
        Assert.Equal("<div class=""bun"">" & entry("04月20日", "6", "新緑") & entry("04月10日", "2", "花見") & entry("03月05日", "1", "春の旅") & entry("01月15日", "7", "新年") & "</div>",
                     CStr(SetLastHtml("b1", "<%lastest_list%>", entries)))
    End Sub

End Class
