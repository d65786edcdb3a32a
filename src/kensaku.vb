''' <summary>
''' Searches the main form's editor for the typed text, forward or backward from the caret, then
''' moves the caret to the match and scrolls to it. Both searches replace the editor's highlighter
''' so the search text is marked. A forward search also stores the text in bsKensakuWord and closes
''' the dialog, while a backward search leaves it open.
''' </summary>
Public Class kensaku
    Private Sub cmdKensaku_Click(sender As Object, e As EventArgs) Handles cmdKensaku.Click
        bsKensakuWord = txtKensaku.Text
        '検索して選択範囲を変更

        Dim fResult = Form1.txtBody.Document.FindNext(bsKensakuWord, Form1.txtBody.Document.CaretIndex)
        Dim Line As Integer
        Dim Column As Integer
        ' With no match the caret stays put, but the highlight below is still applied.
        If (fResult IsNot Nothing) Then
            ' Placing the caret at the match's end makes the next forward search start past this
            ' match instead of finding it again.
            Form1.txtBody.Document.GetLineColumnIndexFromCharIndex(fResult.End, Line, Column)
            Form1.txtBody.Document.SetCaretIndex(Line, Column)
            Form1.txtBody.ScrollToCaret()
        End If

        ' A fresh highlighter replaces any earlier one, so only the latest search word stays
        ' highlighted.
        Form1.txtBody.Highlighter = New Sgry.Azuki.Highlighter.KeywordHighlighter()
        DirectCast(Form1.txtBody.Highlighter, Sgry.Azuki.Highlighter.KeywordHighlighter) _
            .AddKeywordSet(New String(0) {bsKensakuWord}, Sgry.Azuki.CharClass.Notation)
        Dispose()
    End Sub

    Private Sub cmdCancel_Click(sender As Object, e As EventArgs) Handles cmdCancel.Click
        Me.Dispose()
    End Sub

    Private Sub kensaku_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
    End Sub

    Private Sub kensaku_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' Pressing Enter runs the forward search.
        AcceptButton = cmdKensaku
    End Sub

    Private Sub cmdKensakuMae_Click(sender As Object, e As EventArgs) Handles cmdKensakuMae.Click
        Dim s As String
        s = txtKensaku.Text
        '検索して選択範囲を変更

        Dim fResult = Form1.txtBody.Document.FindPrev(s, Form1.txtBody.Document.CaretIndex)
        Dim Line As Integer
        Dim Column As Integer
        If (fResult IsNot Nothing) Then
            ' Placing the caret at the match's start lets the next backward search find an earlier
            ' occurrence.
            Form1.txtBody.Document.GetLineColumnIndexFromCharIndex(fResult.Begin, Line, Column)
            Form1.txtBody.Document.SetCaretIndex(Line, Column)
            Form1.txtBody.ScrollToCaret()
        End If

        Form1.txtBody.Highlighter = New Sgry.Azuki.Highlighter.KeywordHighlighter()
        DirectCast(Form1.txtBody.Highlighter, Sgry.Azuki.Highlighter.KeywordHighlighter) _
        .AddKeywordSet(New String(0) {s}, Sgry.Azuki.CharClass.Notation)
    End Sub
End Class
