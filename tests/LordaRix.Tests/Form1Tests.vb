''' <summary>
''' Drives Form1 through its menus and checks what reaches the screen and the disk: the blog list at
''' start-up, caret moves from the search window, the preview file and the editor settings. Each
''' test runs inside Run. Forms are reached through Main, or through Modal, whose callback inspects
''' a dialog while it is open; the outcome is asserted after the dialog closes.
''' </summary>
Public Class Form1Tests

    <Fact>
    Sub StartOpensForm1AsMainFormWithTheBlogList()
        Run(Sub()
                ' The two names in the list file should become the two combo items, in file order.
                WriteLines("data/bloglist.txt", "日記", "旅行")
                Dim blogs As String() = Nothing
                Dim isDefault As Boolean
                ' Run returns once its main form closes.
                Modal(Of Form1)(Sub() Global.LordaRix.My.MyProject.Application.Run(New String() {}),
                                Sub(f)
                                    ' The values are captured inside the callback because the form
                                    ' is closed before the assertions run. isDefault checks that
                                    ' the main form is the default Form1 instance.
                                    isDefault = f Is Global.LordaRix.My.MyProject.Forms.Form1
                                    blogs = f.cmbBlog.Items.Cast(Of String).ToArray()
                                    Assert.True(f.txtBody.Visible)
                                    f.Close()
                                End Sub)
                Assert.True(isDefault)
                Assert.Equal({"日記", "旅行"}, blogs)
            End Sub)
    End Sub

    <Fact>
    Sub SearchMovesTheCaretForwardToMatchEndsAndBackToMatchStarts()
        Run(Sub()
                Dim f As Form1 = Main()
                ' The text is 20 characters long: "abc def abc" (11), CRLF (2) and "xyz abc" (7).
                ' The third "abc" therefore starts at 17 and ends at 20.
                f.txtBody.Text = "abc def abc" & vbCrLf & "xyz abc"
                f.txtBody.Select(0, 0)
                Dim search = Sub(word As String, forward As Boolean)
                                 f.mnuKensaku.PerformClick()
                                 Dim k As kensaku = Application.OpenForms.OfType(Of kensaku).Single()
                                 k.txtKensaku.Text = word
                                 ' PerformClick raises no Click on a hidden button, so the
                                 ' back-search button is shown first.
                                 k.cmdKensakuMae.Visible = True
                                 If forward Then k.cmdKensaku.PerformClick() Else k.cmdKensakuMae.PerformClick() : k.Close()
                             End Sub
                ' A forward search leaves the caret at the end of its match: 3, then 11, then 20,
                ' which is the length of the text.
                search("abc", True)
                Assert.Equal(3, f.txtBody.SelectionStart)
                search("abc", True)
                search("abc", True)
                Assert.Equal(f.txtBody.Text.Length, f.txtBody.SelectionStart)
                ' A backward search leaves the caret at the start of its match: "abc" at 17, then
                ' "def" at 4.
                search("abc", False)
                Assert.Equal(f.txtBody.Text.Length - 3, f.txtBody.SelectionStart)
                search("def", False)
                Assert.Equal(4, f.txtBody.SelectionStart)
                ' A backward "xyz" looks only before index 4, and a forward "nothing" has no
                ' match. Neither moves the caret, so it stays at 4.
                search("xyz", False)
                search("nothing", True)
                Assert.Equal(4, f.txtBody.SelectionStart)
            End Sub)
    End Sub

    <Fact>
    Sub PreviewWritesTheTextBesideTheExe()
        Run(Sub()
                ' Under a test, the exe is the test host, which has no dat folder of its own.
                Dim datDir As String = Path.Combine(Path.GetDirectoryName(Application.ExecutablePath), "dat")
                ' Only a folder that this test created is deleted afterwards.
                Dim made As Boolean = Not Directory.Exists(datDir)
                Directory.CreateDirectory(datDir)
                Try
                    Dim f As Form1 = Main()
                    f.txtBody.Text = "<p>日本語</p>"
                    f.mnuPreview.PerformClick()
                    ' The file is read back as Shift_JIS, the encoding that the preview writes.
                    Assert.Equal("<p>日本語</p>", File.ReadAllText(Path.Combine(datDir, "tmp.htm"), Text.Encoding.GetEncoding("shift_jis")))
                    Assert.Single(Application.OpenForms.OfType(Of PreView))
                Finally
                    If made Then Directory.Delete(datDir, True)
                End Try
            End Sub)
    End Sub

    <Fact>
    Sub SavedSettingsReachTheEditorAndTheWindow()
        Run(Sub()
                Global.LordaRix.My.Settings.ShowLineNum = False
                ' TopMost is a string setting, and CBool turns it into a Boolean when the settings
                ' are applied.
                Global.LordaRix.My.Settings.TopMost = "False"
                Dim f As Form1 = Main()
                Assert.False(f.txtBody.ShowsLineNumber Or f.TopMost)
                Modal(Of Settring)(Sub() f.mnuEditorSetting.PerformClick(),
                                   Sub(s)
                                       s.chkShowLineNum.Checked = True
                                       s.chkTopMost.Checked = True
                                       s.cmdSave.PerformClick()
                                   End Sub)
                ' Both changes show once Settring closes, because Form1 applies the settings again
                ' after that dialog.
                Assert.True(f.txtBody.ShowsLineNumber)
                Assert.True(f.TopMost)
            End Sub)
    End Sub

End Class
