''' <summary>
''' A form that edits a list of menu entries, each an item name with one or two content strings,
''' stored in an XML file under DataPath. On load, the shared MenuType picks the file, caption and
''' layout ("1" hides the second content field, "2" shows both with taller boxes). SetMenuTbl then
''' reads the file into tblMenu and binds it to gridMenu. Selecting a row fills the text boxes. The
''' add, edit, delete, up and down commands change the rows and then call SaveTblMenu, which
''' rewrites the whole file from tblMenu.
''' </summary>
Public Class menuedit
    ''' <summary>
    ''' Holds the three string columns. It is both the grid's data source and the only thing
    ''' SaveTblMenu writes, so any change must reach this table to be saved.
    ''' </summary>
    Dim tblMenu As New DataTable
    ''' <summary>
    ''' Relative name starting with a backslash, appended to DataPath. It stays Nothing, like
    ''' sLayoutType, if MenuType matches neither case.
    ''' </summary>
    Dim sFile As String
    Dim sLayoutType As String

    Private Sub menuedit_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        tblMenu.Columns.Add(New DataColumn("項目"))
        tblMenu.Columns.Add(New DataColumn("内容１"))
        tblMenu.Columns.Add(New DataColumn("内容２"))
        Select Case MenuType
            Case "menu1"
                sFile = "\menu_combo1.xml"
                Me.Text = "メニュー１の編集"
                sLayoutType = "1"
            Case "editor1"
                sFile = "\editor_combo1.xml"
                Me.Text = "エディターコンボの編集"
                sLayoutType = "2"
        End Select
        ' Layout "2" grows txtNaiyou1 by nKakuchou. With nKakuchou = 120, a height of 19 becomes
        ' 139. txtNaiyou2 gets the same height and moves down by nKakuchou, for example from top 333
        ' to 453. The buttons and the form move or grow by 2 * nKakuchou = 240, so a button at 372
        ' ends at 612. The grid and the up and down buttons stay where they are.
        Select Case sLayoutType
            Case "1"
                txtNaiyou2.Visible = False
                lblNaiyou2.Visible = False
            Case "2"
                Dim nKakuchou As Integer = 120
                txtNaiyou1.Multiline = True
                txtNaiyou1.Height = txtNaiyou1.Height + nKakuchou
                Me.Height = Me.Height + nKakuchou * 2

                txtNaiyou2.Multiline = True
                txtNaiyou2.Height = txtNaiyou1.Height
                txtNaiyou2.Top = txtNaiyou2.Top + nKakuchou
                lblNaiyou2.Top = lblNaiyou2.Top + nKakuchou
                cmdClear.Top = cmdClear.Top + nKakuchou * 2
                cmdAdd.Top = cmdAdd.Top + nKakuchou * 2
                cmdEdit.Top = cmdEdit.Top + nKakuchou * 2
                cmdDel.Top = cmdDel.Top + nKakuchou * 2
                cmdEnd.Top = cmdEnd.Top + nKakuchou * 2
        End Select
        ' Runs after the layout step because it reads sLayoutType to size and hide grid columns.
        SetMenuTbl()
    End Sub

    Private Sub SetMenuTbl()
        Dim sPath As String
        sPath = DataPath & sFile
        Dim i As Integer
        ' When the file is missing, the table stays empty but is still bound, so the grid shows
        ' its columns with no rows and the first add creates the file.
        If System.IO.File.Exists(sPath) Then
            i = 0
            ' Clearing first keeps a reload from appending duplicate rows.
            tblMenu.Rows.Clear()
            Dim xdoc As New System.Xml.XmlDocument
            xdoc.Load(sPath)
            Dim nodesMenu As System.Xml.XmlNodeList
            ' Only the first Menu1 element is read, and each of its children is taken as one
            ' entry. This matches the Menu > Menu1 > Item layout that SaveTblMenu writes.
            nodesMenu = xdoc.GetElementsByTagName("Menu1")
            Dim nodeMenu As System.Xml.XmlElement
            nodeMenu = xdoc.DocumentElement
            For Each nodeMenu In nodesMenu.Item(0)
                ' Adds a blank row at index i, which is then filled by index; i counts the
                ' children read so far.
                tblMenu.Rows.Add()
                Dim nodeKoumokus As System.Xml.XmlNodeList
                Dim nodeNaiyou1s As System.Xml.XmlNodeList
                Dim nodeNaiyou2s As System.Xml.XmlNodeList

                ' GetElementsByTagName searches all descendants of the entry, and only the first
                ' match of each name is used.
                nodeKoumokus = nodeMenu.GetElementsByTagName("Komoku")
                nodeNaiyou1s = nodeMenu.GetElementsByTagName("Naiyo1")
                nodeNaiyou2s = nodeMenu.GetElementsByTagName("Naiyo2")
                tblMenu.Rows(i).Item("項目") = nodeKoumokus.Item(0).InnerText
                tblMenu.Rows(i).Item("内容１") = nodeNaiyou1s.Item(0).InnerText
                ' In layout "1" any Naiyo2 text in the file is dropped and stored as an empty
                ' string, so the next save writes an empty Naiyo2.
                Select Case sLayoutType
                    Case "1"
                        tblMenu.Rows(i).Item("内容２") = ""
                    Case "2"
                        tblMenu.Rows(i).Item("内容２") = nodeNaiyou2s.Item(0).InnerText
                End Select
                i = i + 1
            Next

        End If
        gridMenu.DataSource = tblMenu
        Select Case sLayoutType
            Case "1"
                gridMenu.Columns("項目").Width = 150
                gridMenu.Columns("内容１").Width = 600
                gridMenu.Columns("内容２").Visible = False
            Case "2"
                gridMenu.Columns("項目").Width = 150
                gridMenu.Columns("内容１").Width = 300
                gridMenu.Columns("内容２").Width = 300
        End Select
        gridMenu.ReadOnly = True            '真の場合、行の追加、削除無効、セル値の編集は無効、ただし、CheckBoxセルは有効
        gridMenu.AllowUserToAddRows = False '利用者による行の追加を禁止
        gridMenu.MultiSelect = False        '複数のセルや行の選択を無効にしする
        'ソート禁止
        For Each cls As DataGridViewColumn In gridMenu.Columns
            cls.SortMode = DataGridViewColumnSortMode.NotSortable
        Next
    End Sub

    ''' <summary>
    ''' Builds a new document in table row order and overwrites the file, so the file always mirrors
    ''' tblMenu after each change.
    ''' </summary>
    Private Sub SaveTblMenu()
        Dim xml As New System.Xml.XmlDocument
        Dim nodeRoot As System.Xml.XmlElement = xml.DocumentElement
        Dim node As System.Xml.XmlElement = xml.CreateElement("Menu")
        Dim nodeMenu1 As System.Xml.XmlElement = xml.CreateElement("Menu1")
        Dim nodeItem As System.Xml.XmlElement
        Dim nodeKoumoku As System.Xml.XmlElement
        Dim nodeNaiyou1 As System.Xml.XmlElement
        Dim nodeNaiyou2 As System.Xml.XmlElement
        For i = 0 To tblMenu.Rows.Count - 1
            nodeItem = xml.CreateElement("Item")
            nodeKoumoku = xml.CreateElement("Komoku")
            nodeNaiyou1 = xml.CreateElement("Naiyo1")
            nodeNaiyou2 = xml.CreateElement("Naiyo2")

            nodeKoumoku.InnerText = tblMenu.Rows(i)("項目")
            nodeNaiyou1.InnerText = tblMenu.Rows(i)("内容１")
            nodeNaiyou2.InnerText = tblMenu.Rows(i)("内容２")

            nodeItem.AppendChild(nodeKoumoku)
            nodeItem.AppendChild(nodeNaiyou1)
            nodeItem.AppendChild(nodeNaiyou2)

            nodeMenu1.AppendChild(nodeItem)

        Next
        node.AppendChild(nodeMenu1)

        Dim sPath As String
        sPath = DataPath & sFile

        ' The root is attached only after all items are built; Save replaces any existing file at
        ' sPath.
        xml.AppendChild(node)
        xml.Save(sPath)
    End Sub

    ''' <summary>
    ''' Also used by other handlers after each change. ClearSelection raises SelectionChanged, but
    ''' with no selected rows the boxes stay empty.
    ''' </summary>
    Private Sub cmdClear_Click(sender As Object, e As EventArgs) Handles cmdClear.Click
        txtKoumoku.Text = ""
        txtNaiyou1.Text = ""
        txtNaiyou2.Text = ""
        gridMenu.ClearSelection()
    End Sub

    Private Sub gridMenu_SelectionChanged(sender As Object, e As EventArgs) Handles gridMenu.SelectionChanged
        ' The guard skips the cleared state. Values come from the current cell's row rather than
        ' from SelectedRows.
        If gridMenu.SelectedRows.Count > 0 Then
            txtKoumoku.Text = gridMenu.Item("項目", gridMenu.CurrentCell.RowIndex).Value
            txtNaiyou1.Text = gridMenu.Item("内容１", gridMenu.CurrentCell.RowIndex).Value
            txtNaiyou2.Text = gridMenu.Item("内容２", gridMenu.CurrentCell.RowIndex).Value
        End If
    End Sub

    ''' <summary>
    ''' bOkCancel is reset before add_koumoku is shown and read afterwards; a new row is added and
    ''' saved only when it is True.
    ''' </summary>
    Private Sub cmdAdd_Click(sender As Object, e As EventArgs) Handles cmdAdd.Click
        Dim fAddKoumoku As New add_koumoku
        Dim r As DataRow
        bOkCancel = False
        fAddKoumoku.ShowDialog()
        If bOkCancel = True Then
            r = tblMenu.NewRow
            r("項目") = fAddKoumoku.txtKoumoku.Text
            r("内容１") = fAddKoumoku.txtNaiyou1.Text
            r("内容２") = fAddKoumoku.txtNaiyou2.Text

            tblMenu.Rows.Add(r)
            cmdClear.PerformClick()
            SaveTblMenu()
        End If
        fAddKoumoku.Dispose()
    End Sub

    Private Sub cmdEdit_Click(sender As Object, e As EventArgs) Handles cmdEdit.Click
        ' After cmdClear no row is selected, and the current cell's row is not the one to update.
        If gridMenu.SelectedRows.Count = 0 Then Exit Sub
        If InputChk() = False Then
            Exit Sub
        End If
        ' The prompt shows the item name still in the grid, before the text box values replace it.
        Dim ret As DialogResult = MessageBox.Show(("以下の項目を更新していいですか？" & vbCrLf &
                    "項目：") + gridMenu.Item("項目", gridMenu.CurrentCell.RowIndex).Value,
                    "更新",
                    MessageBoxButtons.YesNo,
                    MessageBoxIcon.Question,
                    MessageBoxDefaultButton.Button2)

        If ret = Windows.Forms.DialogResult.No Then
            Exit Sub
        End If
        ' Writing grid cells updates the bound tblMenu row, which SaveTblMenu then writes.
        gridMenu.Item("項目", gridMenu.CurrentCell.RowIndex).Value = txtKoumoku.Text
        gridMenu.Item("内容１", gridMenu.CurrentCell.RowIndex).Value = txtNaiyou1.Text
        gridMenu.Item("内容２", gridMenu.CurrentCell.RowIndex).Value = txtNaiyou2.Text

        cmdClear.PerformClick()
        SaveTblMenu()
    End Sub

    Private Sub cmdDel_Click(sender As Object, e As EventArgs) Handles cmdDel.Click
        ' Unlike edit, delete goes by the current cell, so it can act on a row even when no row is
        ' selected.
        If gridMenu.CurrentCell Is Nothing Then Exit Sub
        Dim ret As DialogResult = MessageBox.Show(("以下の項目を削除していいですか？" & vbCrLf &
                    "項目：") + gridMenu.Item("項目", gridMenu.CurrentCell.RowIndex).Value,
                    "更新",
                    MessageBoxButtons.YesNo,
                    MessageBoxIcon.Question,
                    MessageBoxDefaultButton.Button2)

        If ret = Windows.Forms.DialogResult.No Then
            Exit Sub
        End If
        ' Removed from the bound table, which SaveTblMenu writes; the grid follows it.
        tblMenu.Rows.RemoveAt(gridMenu.CurrentCell.RowIndex)

        cmdClear.PerformClick()
        SaveTblMenu()
    End Sub

    Private Sub cmdUp_Click(sender As Object, e As EventArgs) Handles cmdUp.Click
        ' Nothing to move when there is no current row or it is already first.
        If gridMenu.CurrentRow Is Nothing OrElse gridMenu.CurrentRow.Index = 0 Then Exit Sub
        ' Holds one row's cell values while two rows swap; the grid has three columns here.
        Dim s(50) As String

        For i As Integer = 0 To gridMenu.ColumnCount - 1
            s(i) = gridMenu.Rows(gridMenu.CurrentRow.Index).Cells(i).Value
        Next
        For i As Integer = 0 To gridMenu.ColumnCount - 1
            ' Swaps cell by cell through the grid, and the bound table takes the new order. For
            ' example, with rows A, B, C and C current, the result is A, C, B.
            gridMenu.Rows(gridMenu.CurrentRow.Index).Cells(i).Value = gridMenu.Rows(gridMenu.CurrentRow.Index - 1).Cells(i).Value
            gridMenu.Rows(gridMenu.CurrentRow.Index - 1).Cells(i).Value = s(i)
        Next

        ' Moving the current cell up with the entry lets repeated clicks keep moving the same
        ' entry.
        gridMenu.CurrentCell = gridMenu.Rows(gridMenu.CurrentRow.Index - 1).Cells(gridMenu.CurrentCell.ColumnIndex)
        SaveTblMenu()
    End Sub

    Private Sub cmdDown_Click(sender As Object, e As EventArgs) Handles cmdDown.Click
        ' RowCount has no extra new-row line because AllowUserToAddRows is False, so RowCount - 1
        ' is the last real entry.
        If gridMenu.CurrentRow Is Nothing OrElse gridMenu.CurrentRow.Index = gridMenu.RowCount - 1 Then Exit Sub
        Dim s(50) As String
        For i As Integer = 0 To gridMenu.ColumnCount - 1
            s(i) = gridMenu.Rows(gridMenu.CurrentRow.Index).Cells(i).Value
        Next
        For i As Integer = 0 To gridMenu.ColumnCount - 1
            gridMenu.Rows(gridMenu.CurrentRow.Index).Cells(i).Value = gridMenu.Rows(gridMenu.CurrentRow.Index + 1).Cells(i).Value
            gridMenu.Rows(gridMenu.CurrentRow.Index + 1).Cells(i).Value = s(i)
        Next
        gridMenu.CurrentCell = gridMenu.Rows(gridMenu.CurrentRow.Index + 1).Cells(gridMenu.CurrentCell.ColumnIndex)
        SaveTblMenu()
    End Sub

    Private Sub cmdEnd_Click(sender As Object, e As EventArgs) Handles cmdEnd.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Both checks always run, so the user may see two messages. Text made only of spaces counts as
    ''' empty, and txtNaiyou2 is never checked.
    ''' </summary>
    Private Function InputChk() As Boolean
        Dim bChk As Boolean = True
        If txtKoumoku.Text.Trim = "" Then
            MessageBox.Show("項目を入力してください。")
            bChk = False
        End If
        If txtNaiyou1.Text.Trim = "" Then
            MessageBox.Show("内容入力してください。")
            bChk = False
        End If
        Return bChk
    End Function

End Class
