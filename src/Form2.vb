''' <summary>
''' Lets the user create a new blog or edit an existing one, choosing the mode by the shared
''' sEditBlogName, where an empty value means a new blog. On load, the form clears every field and,
''' when editing, fills them from the ini_ values loaded for that blog. On OK, it first creates or
''' renames the blog's folder under .\data\blogsdata and updates .\data\bloglist.txt (Shift_JIS, one
''' blog name per line). It then writes Blogini.txt into the folder named by the current name, so
''' the folder step must come first.
''' </summary>
Public Class Form2

    Private Sub cmdCancel_Click(sender As Object, e As EventArgs) Handles cmdCancel.Click
        Close()
    End Sub

    Private Sub Form2_Load(sender As Object, e As EventArgs) Handles MyBase.Load


        ' Clearing every box first makes the form open blank when it is creating a new blog.
        txtTitle.Text = ""
        txtFtpHost.Text = ""
        txtFtpUser.Text = ""
        txtFtpPass.Text = ""
        txtName.Text = ""
        txtSetumei.Text = ""
        txt1line.Text = ""
        txtCopyright.Text = ""

        If sEditBlogName = "" Then
            Exit Sub
        Else

            txtName.Text = sEditBlogName

            ' The ini_ fields are read only after GetBlogIni(sEditBlogName) runs, so this call has
            ' to come before the assignments below.
            GetBlogIni(sEditBlogName)

            txtTitle.Text = ini_Title
            txtFtpHost.Text = ini_FtpHost
            txtFtpUser.Text = ini_FtpUser
            txtFtpPass.Text = ini_FtpPass
            txt1line.Text = ini_1line
            txtCopyright.Text = ini_Copyright
            txtSetumei.Text = ini_Cont

        End If

    End Sub

    Private Sub cmdOK_Click(sender As Object, e As EventArgs) Handles cmdOK.Click

        Dim inicont As String = ""
        Dim blogListFname As String = ".\data\bloglist.txt"

        Dim blogListCont As String = ""
        If txtName.Text = "" Then
            MessageBox.Show("ブログ名を入力してください。")
            Exit Sub
        End If

        Dim Message2 As String = "更新していいですか？"

        Dim result As DialogResult = MessageBox.Show(Message2, "質問",
                                                   MessageBoxButtons.YesNo, MessageBoxIcon.Exclamation,
                                                    MessageBoxDefaultButton.Button2)

        ' Only No leaves; Yes falls through to the save.
        If result = DialogResult.Yes Then
        ElseIf result = DialogResult.No Then
            Exit Sub
        End If
        Dim dirName As String
        Dim tempSr As System.IO.StreamReader
        ' An empty sEditBlogName means a new blog is being created rather than an existing one
        ' edited.
        If sEditBlogName = "" Then
            dirName = ".\data\blogsdata\" & txtName.Text
            If System.IO.Directory.Exists(dirName) = False Then
                '存在しない場合は作成する
                System.IO.Directory.CreateDirectory(dirName)
                ' The new folder is seeded with the contents of .\data\copydata.
                My.Computer.FileSystem.CopyDirectory(".\data\copydata", dirName, FileIO.UIOption.AllDialogs, FileIO.UICancelOption.DoNothing)

                Dim blogListReader As System.IO.StreamReader
                Dim text As String


                blogListReader = New System.IO.StreamReader(blogListFname, System.Text.Encoding.GetEncoding("shift_jis"))
                text = blogListReader.ReadToEnd()

                ' The whole list is read and rewritten with the new name appended, so "A\r\nB\r\n"
                ' plus C becomes "A\r\nB\r\nC\r\n".
                blogListCont = text & txtName.Text & vbCrLf

                blogListReader.Close()


                Dim twb2 As New System.IO.StreamWriter(blogListFname, False, System.Text.Encoding.GetEncoding("shift_jis"))
                twb2.Write(blogListCont)
                twb2.Close()


            Else
                MessageBox.Show("同じ名前のブログが既に存在します")
                Exit Sub
            End If
        Else

            ' The rename runs only when the trimmed names differ, so a change in surrounding
            ' spaces alone moves no folder.
            If sEditBlogName.Trim <> txtName.Text.Trim Then

                Dim oldDir As String = ".\data\blogsdata\" & sEditBlogName
                Dim newDir As String = ".\data\blogsdata\" & txtName.Text

                If System.IO.Directory.Exists(newDir) = False Then

                    System.IO.Directory.Move(oldDir, newDir)


                    tempSr = New System.IO.StreamReader(blogListFname, System.Text.Encoding.GetEncoding("shift_jis"))
                    ' The list is rebuilt line by line, and only a line exactly equal to the old
                    ' name is replaced, e.g. "A","Old","B" becomes "A","New","B", each line ending
                    ' in vbCrLf.
                    Do Until tempSr.Peek < 0
                        Dim Templine As String

                        Templine = tempSr.ReadLine()

                        If Templine = sEditBlogName Then
                            Templine = txtName.Text
                        End If

                        blogListCont = blogListCont & Templine & vbCrLf

                    Loop
                    tempSr.Close()

                    '書き込むファイルが既に存在している場合は、上書きする
                    Dim sw As New System.IO.StreamWriter(blogListFname, False, System.Text.Encoding.GetEncoding("shift_jis"))
                    sw.Write(blogListCont)
                    '書き込みを閉じる。
                    sw.Close()


                Else
                    MessageBox.Show("同じ名前のブログが既に存在します")
                    Exit Sub
                End If

            End If


        End If

        ' Blogini.txt holds "Key;value" lines, then one blank line, then the free description
        ' text.
        inicont = inicont & "Title;" & txtTitle.Text & vbCrLf
        inicont = inicont & "1line;" & txt1line.Text & vbCrLf
        inicont = inicont & "FtpHost;" & txtFtpHost.Text & vbCrLf
        inicont = inicont & "FtpUser;" & txtFtpUser.Text & vbCrLf
        inicont = inicont & "FtpPass;" & txtFtpPass.Text & vbCrLf
        inicont = inicont & "Copyright;" & txtCopyright.Text & vbCrLf


        inicont = inicont & vbCrLf
        inicont = inicont & txtSetumei.Text

        ' The path uses the current name, so it points at the folder just created or renamed
        ' above.
        Dim fname As String = ".\data\blogsdata\" & txtName.Text & "\Blogini.txt"


        '書き込むファイルが既に存在している場合は、上書きする
        Dim sw2 As New System.IO.StreamWriter(fname, False, System.Text.Encoding.GetEncoding("shift_jis"))
        sw2.Write(inicont)
        '書き込みを閉じる。
        sw2.Close()


        ' The form closes only after a successful save; every error path exits earlier and leaves
        ' it open.
        Close()

    End Sub

End Class
