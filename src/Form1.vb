Public Class Form1

    Private Sub Form1_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        SetBlogList()
        SetEditor()
    End Sub

    ''' <summary>
    ''' Fills the blog list from data\bloglist.txt, one name a line, as Form2 writes it.
    ''' </summary>
    Private Sub SetBlogList()
        cmbBlog.Items.Clear()
        Dim readData As New System.IO.StreamReader(".\data\bloglist.txt", System.Text.Encoding.Default)
        Do Until readData.Peek() < 0
            Dim stReadLine As String = readData.ReadLine()
            If stReadLine <> "" Then
                cmbBlog.Items.Add(stReadLine)
            End If
        Loop
        readData.Close()
    End Sub

    ''' <summary>
    ''' Hands the settings that Settring stores to the editor and the window.
    ''' </summary>
    Private Sub SetEditor()
        txtBody.ShowsHRuler = My.Settings.ShowRuler
        txtBody.ShowsLineNumber = My.Settings.ShowLineNum
        txtBody.DrawsEofMark = My.Settings.DrawEof
        txtBody.DrawsEolCode = My.Settings.DrawEol
        txtBody.DrawsFullWidthSpace = My.Settings.DrawFullSpace
        txtBody.DrawsSpace = My.Settings.DrawSpace
        txtBody.DrawsTab = My.Settings.DrawTab
        txtBody.Font = My.Settings.Font
        TopMost = CBool(My.Settings.TopMost)
    End Sub

    Private Sub mnuNewBlog_Click(sender As Object, e As EventArgs) Handles mnuNewBlog.Click
        ' An empty sEditBlogName makes Form2 create a new blog.
        sEditBlogName = ""
        ShowForm2()
    End Sub

    Private Sub mnuBlogSetting_Click(sender As Object, e As EventArgs) Handles mnuBlogSetting.Click
        If cmbBlog.Text = "" Then
            MessageBox.Show("ブログを選択してください。")
            Exit Sub
        End If
        sEditBlogName = cmbBlog.Text
        ShowForm2()
    End Sub

    ''' <summary>
    ''' The list is read again afterwards, since Form2 may have added or renamed a blog.
    ''' </summary>
    Private Sub ShowForm2()
        Dim fForm2 As New Form2
        fForm2.ShowDialog(Me)
        fForm2.Dispose()
        SetBlogList()
    End Sub

    Private Sub mnuCapture_Click(sender As Object, e As EventArgs) Handles mnuCapture.Click
        Dim fForm3 As New Form3
        fForm3.Show()
    End Sub

    Private Sub mnuPreview_Click(sender As Object, e As EventArgs) Handles mnuPreview.Click
        ' PreView reads dat\tmp.htm beside the executable, not under the working folder.
        Dim sPath As String = IO.Path.GetDirectoryName(Application.ExecutablePath) + "\dat\tmp.htm"
        Dim sw As New System.IO.StreamWriter(sPath, False, System.Text.Encoding.GetEncoding("shift_jis"))
        sw.Write(txtBody.Text)
        sw.Close()
        Dim fPreView As New PreView
        fPreView.Show()
    End Sub

    Private Sub mnuTable_Click(sender As Object, e As EventArgs) Handles mnuTable.Click
        ' TableMake adds its columns in Load, so each opening takes a new instance.
        Dim fTableMake As New TableMake
        fTableMake.Show()
    End Sub

    Private Sub mnuKensaku_Click(sender As Object, e As EventArgs) Handles mnuKensaku.Click
        Dim fKensaku As New kensaku
        fKensaku.Show(Me)
    End Sub

    Private Sub mnuRuigo_Click(sender As Object, e As EventArgs) Handles mnuRuigo.Click
        ' ruigo looks up sRuigoWord and leaves the chosen synonym there, or the word itself when
        ' closed without a choice.
        sRuigoWord = txtBody.GetSelectedText()
        iMousePosX = MousePosition.X
        iMousePosY = MousePosition.Y
        Dim fRuigo As New ruigo
        fRuigo.ShowDialog(Me)
        fRuigo.Dispose()
        txtBody.Document.Replace(sRuigoWord)
    End Sub

    Private Sub mnuEditorSetting_Click(sender As Object, e As EventArgs) Handles mnuEditorSetting.Click
        Dim fSettring As New Settring
        fSettring.ShowDialog(Me)
        fSettring.Dispose()
        SetEditor()
    End Sub

    Private Sub mnuMenu1_Click(sender As Object, e As EventArgs) Handles mnuMenu1.Click
        MenuType = "menu1"
        ShowMenuEdit()
    End Sub

    Private Sub mnuEditorCombo_Click(sender As Object, e As EventArgs) Handles mnuEditorCombo.Click
        MenuType = "editor1"
        ShowMenuEdit()
    End Sub

    ''' <summary>
    ''' Modal, so that MenuType stays as set while menuedit and its add_koumoku read it. menuedit
    ''' adds its columns in Load, so each opening takes a new instance.
    ''' </summary>
    Private Sub ShowMenuEdit()
        Dim fMenuEdit As New menuedit
        fMenuEdit.ShowDialog(Me)
        fMenuEdit.Dispose()
    End Sub

End Class
