' Gives the user a grid of ten columns and 21 rows to type or paste comma-separated text into,
' then turns the filled area into an HTML table string placed on the clipboard. The load handler
' names the DataTable columns "1" to "10", and both the blank-cell scan and the table builder look
' columns up by those names, so the names must stay in step. The three numeric text boxes supply
' the table's border, spacing and padding attributes.
Imports System.Windows.Forms.DataGridViewColumnSortMode
Imports System.IO

Public Class TableMake
	''' <summary>
	''' Backing store bound to gridTable; it has no columns until the load handler adds them.
	''' </summary>
	Public tblTable As DataTable = New DataTable()

	Private Sub TableMake_Load(sender As Object, e As EventArgs) Handles MyBase.Load
		'試験でカラムとレコードを追加
		tblTable.Columns.Add(New DataColumn("1"))
		tblTable.Columns.Add(New DataColumn("2"))
		tblTable.Columns.Add(New DataColumn("3"))
		tblTable.Columns.Add(New DataColumn("4"))
		tblTable.Columns.Add(New DataColumn("5"))
		tblTable.Columns.Add(New DataColumn("6"))
		tblTable.Columns.Add(New DataColumn("7"))
		tblTable.Columns.Add(New DataColumn("8"))
		tblTable.Columns.Add(New DataColumn("9"))
		tblTable.Columns.Add(New DataColumn("10"))

		' 0 To 20 adds 21 empty rows.
		For i = 0 To 20
			tblTable.Rows.Add()
		Next
		gridTable.DataSource = tblTable

    'ヘッダーのソート機能を無効にする
    Dim Column As DataGridViewColumn
    ' Building reads rows by grid position, so sorting would change the order of the output rows.
    For Each Column In gridTable.Columns
      Column.SortMode = NotSortable
    Next


  End Sub
	'テーブル作成
	Private Sub btnMakeTable_Click(sender As Object, e As EventArgs) Handles btnMakeTable.Click
		Dim i, j As Integer
		Dim cr As String

		If chkKaiCode.Checked = True Then
			cr = vbCrLf
		Else
			cr = ""
		End If

		'データの存在するi,j回数を求める
		Dim rowCount As Integer = 0
		Dim colCount As Integer = 0
		' The last grid row is left out. rowCount becomes one past the lowest row holding data and
		' colCount the highest column number holding data. For example, text in row 0 column "3"
		' and in row 4 column "1" gives a 5-by-3 table, with blanks inside it written as empty
		' cells.
		For i = 0 To gridTable.RowCount - 2
			For j = 1 To gridTable.Columns.Count
				' Unfilled DataTable cells hold DBNull, whose ToString is empty, so these cells
				' and whitespace-only cells count as blank.
				If gridTable.Rows(i).Cells(gridTable.Columns(j.ToString).Index).Value.ToString.Trim = "" Then
				Else
					rowCount = i + 1
					If colCount < j Then colCount = j
				End If
			Next
		Next

		' Both counters are set together, so this happens only when every scanned cell is blank.
		If rowCount = 0 And colCount = 0 Then
			MessageBox.Show("データを入力してください。", "テーブル作成")
			Return
		End If

		Dim Str As String
		Str = ""
		' The text box values go in unchecked, and an empty box gives an empty attribute.
		Str = "<table border=""" & txtBorder.Text & """ cellspacing= """ & txtSpacing.Text & """ cellpadding=""" & txtPadding.Text & """>" & cr
		For i = 0 To rowCount - 1
			Str = Str & "<tr>" & cr
			For j = 1 To colCount
				' Only the first row becomes header cells, and only when chkHead is ticked.
				If i = 0 And chkHead.Checked = True Then
					Str = Str & "<th>" & gridTable.Rows(i).Cells(gridTable.Columns(j.ToString).Index).Value.ToString.Trim & "</th>" & cr
				Else
          Str = Str & "<td>" & gridTable.Rows(i).Cells(gridTable.Columns(j.ToString).Index).Value.ToString.Trim & "</td>" & cr
        End If
			Next
			Str = Str & "</tr>" & cr
		Next
		Str = Str & "</table>"

		Clipboard.SetText(Str)

    MessageBox.Show("クリップボードにコピーしました。", "テーブル作成")

	End Sub

  Private Sub gridTable_CellEnter(sender As Object, e As DataGridViewCellEventArgs) Handles gridTable.CellEnter
     ' Passing True selects the existing text, so typing replaces it.
     gridTable.BeginEdit(True)
  End Sub

  '入力数字のみに制限
  Private Sub txtNum_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtPadding.KeyPress,
     txtSpacing.KeyPress, txtBorder.KeyPress

    '押されたキーが 0～9でばっくすペース以外の場合は、イベントをキャンセルする
    If (e.KeyChar < "0"c OrElse "9"c < e.KeyChar) _
    AndAlso e.KeyChar.ToString() <> vbBack Then
      ' Handling the key drops it, leaving only digits and backspace.
      e.Handled = True
    End If

  End Sub

  Private Sub btnMakeTable_ClientSizeChanged(sender As Object, e As EventArgs) Handles btnMakeTable.ClientSizeChanged

  End Sub

  '貼り付け
  Private Sub ToolStripMenuItemPaste_Click(sender As Object, e As EventArgs) Handles ToolStripMenuItemPaste.Click
    If gridTable.CurrentCell Is Nothing Then
      Return
    End If
    'カレントセルの列を取得する
    Dim iColIndex As Integer = gridTable.CurrentCell.ColumnIndex
    'カレントセルの行を取得する
    Dim iRowIndex As Integer = gridTable.CurrentRow.Index


    'テキストが貼り付けできない場合
    If Clipboard.ContainsText() = False Then
      Return
    End If
    ' CellEnter keeps the current cell in edit mode; ending that edit first stops the final
    ' EndEdit from writing the editor's old text over the pasted value.
    gridTable.EndEdit()

    Dim reader As New StringReader(Clipboard.GetText())
    While reader.Peek() > -1
      'カンマ分割
      Dim text As String = reader.ReadLine()
      Dim sp() As String = text.Split(","c)

      ' Checked per line before writing, so lines already pasted stay when the grid runs out of
      ' rows.
      If iRowIndex >= gridTable.RowCount - 1 Then
        MessageBox.Show("行数が範囲を超えました。")
        gridTable.EndEdit()
        Return
      End If

      'セルに貼り付け
      For j = 0 To sp.Length - 1
        ' Fields beyond the last column are dropped.
        If iColIndex + j >= gridTable.ColumnCount Then Exit For
        gridTable.Rows(iRowIndex).Cells(iColIndex + j).Value = sp(j)
      Next

      iRowIndex += 1
    End While

    gridTable.EndEdit()
  End Sub

  Private Sub gridTable_KeyDown(sender As Object, e As KeyEventArgs) Handles gridTable.KeyDown
  End Sub

  Private Sub gridTable_PreviewKeyDown(sender As Object, e As PreviewKeyDownEventArgs) Handles gridTable.PreviewKeyDown
    If (e.Modifiers And Keys.Control) = Keys.Control _
      And e.KeyCode = Keys.V Then
      ' This only logs the key press; the paste itself is done by the menu item handler.
      Console.WriteLine("Ctrlキーが押されています。")
    End If

  End Sub

  Private Sub Label1_Click(sender As Object, e As EventArgs) Handles Label1.Click

  End Sub

  Private Sub Label2_Click(sender As Object, e As EventArgs) Handles Label2.Click

  End Sub

  Private Sub Label3_Click(sender As Object, e As EventArgs) Handles Label3.Click

  End Sub

  Private Sub chkKaiCode_CheckedChanged(sender As Object, e As EventArgs) Handles chkKaiCode.CheckedChanged

  End Sub
End Class
