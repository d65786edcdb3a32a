<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class add_koumoku
    Inherits System.Windows.Forms.Form

    'フォームがコンポーネントの一覧をクリーンアップするために dispose をオーバーライドします。
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Windows フォーム デザイナで必要です。
    Private components As System.ComponentModel.IContainer

    'メモ: 以下のプロシージャは Windows フォーム デザイナで必要です。
    'Windows フォーム デザイナを使用して変更できます。  
    'コード エディタを使って変更しないでください。
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.txtNaiyou2 = New System.Windows.Forms.TextBox()
        Me.txtNaiyou1 = New System.Windows.Forms.TextBox()
        Me.txtKoumoku = New System.Windows.Forms.TextBox()
        Me.lblNaiyou2 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.cmdAdd = New System.Windows.Forms.Button()
        Me.cmdCancel = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        '
        'txtNaiyou2
        '
        Me.txtNaiyou2.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtNaiyou2.Location = New System.Drawing.Point(62, 71)
        Me.txtNaiyou2.Name = "txtNaiyou2"
        Me.txtNaiyou2.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtNaiyou2.Size = New System.Drawing.Size(640, 19)
        Me.txtNaiyou2.TabIndex = 44
        '
        'txtNaiyou1
        '
        Me.txtNaiyou1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtNaiyou1.Location = New System.Drawing.Point(62, 46)
        Me.txtNaiyou1.Name = "txtNaiyou1"
        Me.txtNaiyou1.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtNaiyou1.Size = New System.Drawing.Size(640, 19)
        Me.txtNaiyou1.TabIndex = 43
        '
        'txtKoumoku
        '
        Me.txtKoumoku.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtKoumoku.Location = New System.Drawing.Point(62, 21)
        Me.txtKoumoku.Name = "txtKoumoku"
        Me.txtKoumoku.Size = New System.Drawing.Size(640, 19)
        Me.txtKoumoku.TabIndex = 42
        '
        'lblNaiyou2
        '
        Me.lblNaiyou2.AutoSize = True
        Me.lblNaiyou2.Location = New System.Drawing.Point(20, 78)
        Me.lblNaiyou2.Name = "lblNaiyou2"
        Me.lblNaiyou2.Size = New System.Drawing.Size(37, 12)
        Me.lblNaiyou2.TabIndex = 47
        Me.lblNaiyou2.Text = "内容２"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(20, 53)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(37, 12)
        Me.Label1.TabIndex = 46
        Me.Label1.Text = "内容１"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(20, 28)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(29, 12)
        Me.Label3.TabIndex = 45
        Me.Label3.Text = "項目"
        '
        'cmdAdd
        '
        Me.cmdAdd.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdAdd.Location = New System.Drawing.Point(548, 117)
        Me.cmdAdd.Name = "cmdAdd"
        Me.cmdAdd.Size = New System.Drawing.Size(74, 36)
        Me.cmdAdd.TabIndex = 49
        Me.cmdAdd.Text = "追加"
        Me.cmdAdd.UseVisualStyleBackColor = True
        '
        'cmdCancel
        '
        Me.cmdCancel.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdCancel.Location = New System.Drawing.Point(628, 117)
        Me.cmdCancel.Name = "cmdCancel"
        Me.cmdCancel.Size = New System.Drawing.Size(74, 36)
        Me.cmdCancel.TabIndex = 48
        Me.cmdCancel.Text = "キャンセル"
        Me.cmdCancel.UseVisualStyleBackColor = True
        '
        'add_koumoku
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(714, 165)
        Me.Controls.Add(Me.cmdAdd)
        Me.Controls.Add(Me.cmdCancel)
        Me.Controls.Add(Me.lblNaiyou2)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.txtNaiyou2)
        Me.Controls.Add(Me.txtNaiyou1)
        Me.Controls.Add(Me.txtKoumoku)
        Me.Name = "add_koumoku"
        Me.Text = "新しい項目を追加"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents txtNaiyou2 As TextBox
    Friend WithEvents txtNaiyou1 As TextBox
    Friend WithEvents txtKoumoku As TextBox
    Friend WithEvents lblNaiyou2 As Label
    Friend WithEvents Label1 As Label
    Friend WithEvents Label3 As Label
    Friend WithEvents cmdAdd As Button
    Friend WithEvents cmdCancel As Button
End Class
