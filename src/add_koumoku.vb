''' <summary>
''' Form that collects an item name and its content, with a layout that depends on MenuType. On
''' load, "menu1" hides the second content box, "editor1" makes both content boxes taller multiline
''' fields, and any other value keeps the designer layout. The Add button checks its fields, while
''' Cancel does not, and both set bOkCancel before closing to record which button was used.
''' </summary>
Public Class add_koumoku

    '読み込み時----------------------------------------------------------------------------------------------------
    Private Sub add_koumoku_Load(sender As Object, e As EventArgs) Handles MyBase.Load

        Select Case MenuType
            Case "menu1"
                txtNaiyou2.Visible = False
                lblNaiyou2.Visible = False
                Return '###関数終了
            Case "editor1"
            Case Else
                Return '###関数終了
        End Select

        '欄を上下に拡張-------------------------
        Dim nKakuchou As Integer
        ' Each content box grows by 120, so the form grows by 240.
        nKakuchou = 120

        txtNaiyou1.Multiline = True
        txtNaiyou1.Height = txtNaiyou1.Height + nKakuchou

        Me.Height = Me.Height + nKakuchou * 2

        txtNaiyou2.Multiline = True
        txtNaiyou2.Height = txtNaiyou1.Height
        ' Each control below a grown box moves down 120 per box above it, so the buttons move 240.
        txtNaiyou2.Top = txtNaiyou2.Top + nKakuchou
        lblNaiyou2.Top = lblNaiyou2.Top + nKakuchou
        cmdAdd.Top = cmdAdd.Top + nKakuchou * 2
        cmdCancel.Top = cmdCancel.Top + nKakuchou * 2

        '----------------------------------------
    End Sub

    '追加ボタン----------------------------------------------------------------------------------------------------
    Private Sub cmdAdd_Click(sender As Object, e As EventArgs) Handles cmdAdd.Click


        '項目が空欄ではないか---------------
        If txtKoumoku.Text.Trim = "" Then
            MessageBox.Show("項目を入力してください。")
            Return '###関数終了
        End If

        '内容(メニュー１）が空欄ではないか---------------
        If txtNaiyou1.Text.Trim = "" Then
            MessageBox.Show("内容入力してください。")
            Return '###関数終了
        End If


        ' This is reached only when both checks pass, and txtNaiyou2 is never checked.
        bOkCancel = True

        Me.Close()

    End Sub

    '取り消しボタン------------------------------------------------------------------------------------------------
    Private Sub cmdCancel_Click(sender As Object, e As EventArgs) Handles cmdCancel.Click
        bOkCancel = False
        Me.Close()
    End Sub

End Class
