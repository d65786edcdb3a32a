''' <summary>
''' Checks the menu list editor for both lists that Form1 opens: menu1, kept in dat\menu_combo1.xml,
''' and editor1, kept in dat\editor_combo1.xml. The file is checked right after each add, edit,
''' delete and move, and a second opening of the editor must show the same rows in the same order.
''' Entries reads the file back as item|content 1|content 2, so one string compares a whole entry.
''' </summary>
Public Class MenuEditTests

    ''' <summary>Each entry of the list file as item|content 1|content 2, in file order.</summary>
    Private Shared Function Entries(file As String) As String()
        ' Items are read from under the Menu1 element of the root, in document order.
        Return Xml.Linq.XDocument.Load(Path.Combine("dat", file)).Root.Element("Menu1").Elements("Item") _
            .Select(Function(i) i.Element("Komoku").Value & "|" & i.Element("Naiyo1").Value & "|" & i.Element("Naiyo2").Value).ToArray()
    End Function

    ''' <summary>Adds through add_koumoku and gives the messages it shows.</summary>
    Private Shared Function Add(m As menuedit, item As String, content1 As String, content2 As String) As List(Of String)
        Dim texts As List(Of String) = Nothing
        Modal(Of add_koumoku)(AddressOf m.cmdAdd.PerformClick,
                              Sub(a)
                                  a.txtKoumoku.Text = item
                                  a.txtNaiyou1.Text = content1
                                  a.txtNaiyou2.Text = content2
                                  texts = Messages(DialogResult.OK, AddressOf a.cmdAdd.PerformClick)
                                  ' When an add is refused, add_koumoku is still visible, and
                                  ' Cancel closes it.
                                  If a.Visible Then a.cmdCancel.PerformClick()
                              End Sub)
        Return texts
    End Function

    ''' <summary>Selects row i as a click on its header does.</summary>
    Private Shared Sub Choose(m As menuedit, i As Integer)
        m.gridMenu.CurrentCell = m.gridMenu.Rows(i).Cells(0)
        m.gridMenu.Rows(i).Selected = True
    End Sub

    ''' <summary>
    ''' The two cases match the MenuType values that Form1 sets, menu1 and editor1.
    ''' </summary>
    <Theory>
    <InlineData("menu1", "menu_combo1.xml")>
    <InlineData("editor1", "editor_combo1.xml")>
    Sub EachChangeIsWrittenAndTheListReopensInOrder(mode As String, file As String)
        Run(Sub()
                Dim f As Form1 = Main()
                Dim open As ToolStripMenuItem = If(mode = "menu1", f.mnuMenu1, f.mnuEditorCombo)
                ' The first layout hides content 2, so it stays empty there.
                Dim second = Function(s As String) If(mode = "menu1", "", s)
                Modal(Of menuedit)(AddressOf open.PerformClick,
                    Sub(m)
                        ' The content 2 box is visible only for editor1.
                        Assert.Equal(mode = "editor1", m.txtNaiyou2.Visible)
                        ' With no entry chosen, the buttons that change one do nothing.
                        m.txtKoumoku.Text = "x"
                        m.txtNaiyou1.Text = "x"
                        For Each button As Button In {m.cmdEdit, m.cmdDel, m.cmdUp, m.cmdDown}
                            ' With no row chosen, Edit, Delete, Up and Down show no message, even
                            ' when the answer would be Yes.
                            Assert.Empty(Messages(DialogResult.Yes, AddressOf button.PerformClick))
                        Next
                        ' An item or a content that holds only whitespace is refused, each with
                        ' its own message.
                        Assert.Equal({"項目を入力してください。"}, Add(m, " ", "x", ""))
                        Assert.Equal({"内容入力してください。"}, Add(m, "x", " ", ""))
                        For Each item As String In {"A", "B", "C"}
                            Assert.Empty(Add(m, item, item & "1", second(item & "2")))
                        Next
                        ' Each add appends, so A, B and C are stored in the order they were added.
                        Assert.Equal({"A|A1|" & second("A2"), "B|B1|" & second("B2"), "C|C1|" & second("C2")}, Entries(file))

                        Choose(m, 1)
                        ' Choosing row 1 copies entry B into the text boxes.
                        Assert.Equal("B1", m.txtNaiyou1.Text)
                        m.txtKoumoku.Text = ""
                        m.txtNaiyou1.Text = " "
                        ' One click of Edit reports both blank fields.
                        Assert.Equal({"項目を入力してください。", "内容入力してください。"}, Messages(DialogResult.OK, AddressOf m.cmdEdit.PerformClick))
                        m.txtKoumoku.Text = "B'"
                        m.txtNaiyou1.Text = "B'1"
                        m.txtNaiyou2.Text = second("B'2")
                        ' The confirmation names the old item. A No answer leaves row 1 as it was,
                        ' and a Yes answer overwrites it in place.
                        Assert.Equal({"以下の項目を更新していいですか？" & vbCrLf & "項目：B"}, Messages(DialogResult.No, AddressOf m.cmdEdit.PerformClick))
                        Assert.Equal("B|B1|" & second("B2"), Entries(file)(1))
                        Messages(DialogResult.Yes, AddressOf m.cmdEdit.PerformClick)
                        Assert.Equal("B'|B'1|" & second("B'2"), Entries(file)(1))
                        m.txtKoumoku.Text = "D"
                        m.txtNaiyou1.Text = "D1"
                        ' After a saved edit, the test expects no row to stay chosen, so a further
                        ' Edit shows nothing and D is never stored.
                        Assert.Empty(Messages(DialogResult.Yes, AddressOf m.cmdEdit.PerformClick))
                        Assert.Equal({"A", "B'", "C"}, Entries(file).Select(Function(e) e.Split("|"c)(0)))

                        Choose(m, 0)
                        ' Deleting row 0 removes A. Row 1 is then C, which Up moves above B' and
                        ' Down moves back again.
                        Messages(DialogResult.Yes, AddressOf m.cmdDel.PerformClick)
                        Assert.Equal({"B'", "C"}, Entries(file).Select(Function(e) e.Split("|"c)(0)))
                        Choose(m, 1)
                        m.cmdUp.PerformClick()
                        Assert.Equal({"C", "B'"}, Entries(file).Select(Function(e) e.Split("|"c)(0)))
                        m.cmdDown.PerformClick()
                        Assert.Equal({"B'", "C"}, Entries(file).Select(Function(e) e.Split("|"c)(0)))
                        m.cmdEnd.PerformClick()
                    End Sub)
                Dim rows As String() = Nothing
                Modal(Of menuedit)(AddressOf open.PerformClick,
                                   Sub(m)
                                       ' Each grid row's cells are joined with |, and the result
                                       ' must equal the file's entries, including content 2 where
                                       ' its box is hidden.
                                       rows = m.gridMenu.Rows.Cast(Of DataGridViewRow).Select(Function(r) String.Join("|", r.Cells.Cast(Of DataGridViewCell).Select(Function(c) c.Value))).ToArray()
                                       m.cmdEnd.PerformClick()
                                   End Sub)
                Assert.Equal(Entries(file), rows)
            End Sub)
    End Sub

End Class
