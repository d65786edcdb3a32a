''' <summary>
''' Tests the table maker opened from Form1's menu; Open clicks the menu item and returns the one
''' TableMake form. Make copies HTML to the clipboard for rows and columns up to the last filled
''' cell. With the header box ticked, the first row becomes th cells; unticking chkKaiCode drops the
''' CRLFs. A blank grid gives a message and leaves the clipboard alone. Paste fills from the current
''' cell until the last row is reached.
''' </summary>
Public Class TableMakeTests

    Private Shared Function Open() As TableMake
        Main().mnuTable.PerformClick()
        Return Application.OpenForms.OfType(Of TableMake).Single()
    End Function

    <Fact>
    Sub MakeCopiesTheFilledPartAsATable()
        Run(Sub()
                Dim t As TableMake = Open()
                t.gridTable.Rows(0).Cells(0).Value = "名前"
                t.gridTable.Rows(0).Cells(1).Value = "値"
                ' The last filled cell at row 2, column 3 sets the table at three rows by four
                ' columns; the spaces are trimmed to "x".
                t.gridTable.Rows(2).Cells(3).Value = " x "
                t.txtBorder.Text = "2"
                t.chkHead.Checked = True
                ' Messages answers the confirmation box with OK and returns its text.
                Assert.Equal({"クリップボードにコピーしました。"}, Messages(DialogResult.OK, AddressOf t.btnMakeTable.PerformClick))
                Dim blank As String = "<td></td>" & vbCrLf
                Assert.Equal("<table border=""2"" cellspacing= ""3"" cellpadding=""3"">" & vbCrLf &
                             "<tr>" & vbCrLf & "<th>名前</th>" & vbCrLf & "<th>値</th>" & vbCrLf & "<th></th>" & vbCrLf & "<th></th>" & vbCrLf & "</tr>" & vbCrLf &
                             "<tr>" & vbCrLf & blank & blank & blank & blank & "</tr>" & vbCrLf &
                             "<tr>" & vbCrLf & blank & blank & blank & "<td>x</td>" & vbCrLf & "</tr>" & vbCrLf & "</table>", Clipboard.GetText())

                t.chkHead.Checked = False
                t.chkKaiCode.Checked = False
                Messages(DialogResult.OK, AddressOf t.btnMakeTable.PerformClick)
                ' Without chkKaiCode the same table comes out on one line, and all rows use td.
                Assert.Equal("<table border=""2"" cellspacing= ""3"" cellpadding=""3""><tr><td>名前</td><td>値</td><td></td><td></td></tr>" &
                             "<tr><td></td><td></td><td></td><td></td></tr><tr><td></td><td></td><td></td><td>x</td></tr></table>", Clipboard.GetText())
            End Sub)
    End Sub

    <Fact>
    Sub BlankGridGivesTheMessageAndLeavesTheClipboard()
        Run(Sub()
                Dim t As TableMake = Open()
                ' Seeded so the test can show the clipboard is left untouched.
                Clipboard.SetText("前の内容")
                Assert.Equal({"データを入力してください。"}, Messages(DialogResult.OK, AddressOf t.btnMakeTable.PerformClick))
                Assert.Equal("前の内容", Clipboard.GetText())
            End Sub)
    End Sub

    <Fact>
    Sub PasteFillsFromTheCurrentCellUpToTheLastRow()
        Run(Sub()
                Dim t As TableMake = Open()
                ' Row 19 is next to last, since the table holds 21 rows (0 to 20).
                t.gridTable.CurrentCell = t.gridTable.Rows(19).Cells(8)
                Clipboard.SetText("a,b,c" & vbCrLf & "d" & vbCrLf & "e,f")
                ' The third clipboard line would fall past row 20, so the range message appears.
                Assert.Equal({"行数が範囲を超えました。"}, Messages(DialogResult.OK, AddressOf t.ToolStripMenuItemPaste.PerformClick))
                Dim cells = Function(row As Integer) {t.gridTable.Rows(row).Cells(7).Value, t.gridTable.Rows(row).Cells(8).Value, t.gridTable.Rows(row).Cells(9).Value}.Select(Function(v) v.ToString())
                Assert.Equal({"", "a", "b"}, cells(19))
                Assert.Equal({"", "d", ""}, cells(20))
                ' Paste stops at the last row instead of adding rows.
                Assert.Equal(21, t.tblTable.Rows.Count)
            End Sub)
    End Sub

End Class
