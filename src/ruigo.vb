''' <summary>
''' Popup that fetches a synonym page for Module1.sRuigoWord from the URL in settings and parses two
''' marked sections of its HTML into a two-column table. Rows flagged "0" are group headings and
''' rows flagged "1" are words; the flag column is hidden. Choosing a word row writes it back to
''' Module1.sRuigoWord and closes the form.
''' </summary>
Public Class ruigo

    Private tblRuigo As New DataTable
    Private iTblRowCnt As Integer


    Private Sub ruigo_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Try
            ' Centres the form vertically on the stored mouse Y, clamped to 0 so its top stays on
            ' screen; the left edge sits at the mouse X.
            Dim myTop As Integer = Module1.iMousePosY - (Me.Height / 2)
            If myTop < 0 Then
                myTop = 0
            End If
            Me.Top = myTop
            Me.Left = Module1.iMousePosX
            tblRuigo = New DataTable
            gridViewRuigo.AllowUserToAddRows = False
            gridViewRuigo.AllowUserToDeleteRows = False
            gridViewRuigo.RowHeadersVisible = False
            gridViewRuigo.ColumnHeadersVisible = False
            gridViewRuigo.ReadOnly = True
            gridViewRuigo.SelectionMode = DataGridViewSelectionMode.FullRowSelect
            tblRuigo.Clear()
            gridViewRuigo.RowHeadersVisible = False
            tblRuigo.Columns.Add(New DataColumn("フラグ"))
            tblRuigo.Columns.Add(New DataColumn("類語"))
            ' The word is escaped before it is appended to the settings URL. Any failure while
            ' fetching or parsing is shown as a message, and the grid then stays unbound.
            Dim sURL As String = My.Settings.RuigoURL + Uri.EscapeDataString(Module1.sRuigoWord)
            Dim sSource As String = GetWeb(sURL, "")
            ' GetRuigo addresses new rows by this running index across both of its calls, so it
            ' must start at zero.
            iTblRowCnt = 0
            tblRuigo.Clear()
            GetRuigo(sSource, "開始 日本語WordNet(類語)", "終了 日本語WordNet(類語)", "<td class=nwntsL>", "<td class=nwntsR>")
            GetRuigo(sSource, "開始 Weblio類語辞書", "終了 Weblio類語辞書", "<td class=wrugjL>", "<td class=wrugjR>")
            gridViewRuigo.DataSource = tblRuigo
            gridViewRuigo.Columns("フラグ").Visible = False
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try

    End Sub

    Private Sub cmdClose_Click(sender As Object, e As EventArgs) Handles cmdClose.Click
        Close()

    End Sub

    Private Sub cmdSelect_Click(sender As Object, e As EventArgs) Handles cmdSelect.Click
        Try
            ' Only word rows are accepted. A heading fails the flag check, and a missing current
            ' row throws into the empty Catch, so nothing happens.
            If gridViewRuigo.Rows(gridViewRuigo.CurrentRow.Index).Cells(gridViewRuigo.Columns("フラグ").Index).Value = "1" Then
                Module1.sRuigoWord = Trim(gridViewRuigo.Rows(gridViewRuigo.CurrentRow.Index).Cells(gridViewRuigo.Columns("類語").Index).Value)
                Close()
            End If
        Catch

        End Try

    End Sub

    ''' <summary>
    ''' Narrows sData to the text after key1 and before key2, then to its first table; a marker that
    ''' is not found leaves the text as it is. Each chunk after key3 is split at key4: the part
    ''' before becomes a heading row, and each &lt;li&gt; in the part after becomes a word row.
    ''' </summary>
    Private Sub GetRuigo(ByVal sData As String, ByVal key1 As String, ByVal key2 As String, ByVal key3 As String, ByVal key4 As String)

        '範囲を絞る
        Dim iSt As Integer = sData.IndexOf(key1)
        If iSt > 0 Then sData = sData.Substring(iSt)
        iSt = sData.IndexOf(key2)
        If iSt > 0 Then sData = sData.Substring(0, iSt)
        iSt = sData.IndexOf("<table>")
        If iSt > 0 Then sData = sData.Substring(iSt)
        iSt = sData.IndexOf("</table>")
        If iSt > 0 Then sData = sData.Substring(0, iSt)

        Dim sRuigo() As String = Split(sData, key3)

        '＋類語が <td class=nwntsL> で始まり<td class=nwntsR>で終わるのでDATA分のため-1    
        For i As Integer = 1 To sRuigo.Count - 1
            ' A chunk without key4 makes IndexOf return -1, so Substring throws and the Load
            ' handler's Catch reports it.
            iSt = sRuigo(i).IndexOf(key4)
            Dim sGaikoyo As String = sRuigo(i).Substring(0, iSt)
            Dim sRuigoGoi As String = sRuigo(i).Substring(iSt)
            tblRuigo.Rows.Add()
            tblRuigo.Rows(iTblRowCnt)("フラグ") = "0"
            tblRuigo.Rows(iTblRowCnt)("類語") = "<<-- " + TagTrim(sGaikoyo) + " -->>"
            iTblRowCnt += 1

            Dim sRuigoArray() As String = Split(sRuigoGoi, "<li>")
            For j As Integer = 1 To sRuigoArray.Count - 1
                tblRuigo.Rows.Add()
                tblRuigo.Rows(iTblRowCnt)("フラグ") = "1"
                ' The full-width space indents words under their heading; cmdSelect_Click trims it
                ' off again.
                tblRuigo.Rows(iTblRowCnt)("類語") = "　" + Trim(TagTrim(sRuigoArray(j)))
                iTblRowCnt += 1

            Next j
        Next i



    End Sub

End Class
