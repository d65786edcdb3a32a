<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Settring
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

    'Windows フォーム デザイナーで必要です。
    Private components As System.ComponentModel.IContainer

    'メモ: 以下のプロシージャは Windows フォーム デザイナーで必要です。
    'Windows フォーム デザイナーを使用して変更できます。  
    'コード エディターを使って変更しないでください。
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.chkShowRuler = New System.Windows.Forms.CheckBox()
        Me.chkShowLineNum = New System.Windows.Forms.CheckBox()
        Me.chkDrawEof = New System.Windows.Forms.CheckBox()
        Me.chkDrawEol = New System.Windows.Forms.CheckBox()
        Me.chkDrawFullSpace = New System.Windows.Forms.CheckBox()
        Me.chkDrawSpace = New System.Windows.Forms.CheckBox()
        Me.chkDrawTab = New System.Windows.Forms.CheckBox()
        Me.cmdSave = New System.Windows.Forms.Button()
        Me.cmdCancel = New System.Windows.Forms.Button()
        Me.cmdFont = New System.Windows.Forms.Button()
        Me.txtFont = New System.Windows.Forms.TextBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.chkTopMost = New System.Windows.Forms.CheckBox()
        Me.chkAllowDrop = New System.Windows.Forms.CheckBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.txtNewLine = New System.Windows.Forms.TextBox()
        Me.SuspendLayout()
        '
        'chkShowRuler
        '
        Me.chkShowRuler.AutoSize = True
        Me.chkShowRuler.Location = New System.Drawing.Point(42, 25)
        Me.chkShowRuler.Name = "chkShowRuler"
        Me.chkShowRuler.Size = New System.Drawing.Size(114, 16)
        Me.chkShowRuler.TabIndex = 0
        Me.chkShowRuler.Text = "ルーラーを表示する"
        Me.chkShowRuler.UseVisualStyleBackColor = True
        '
        'chkShowLineNum
        '
        Me.chkShowLineNum.AutoSize = True
        Me.chkShowLineNum.Location = New System.Drawing.Point(42, 59)
        Me.chkShowLineNum.Name = "chkShowLineNum"
        Me.chkShowLineNum.Size = New System.Drawing.Size(112, 16)
        Me.chkShowLineNum.TabIndex = 1
        Me.chkShowLineNum.Text = "行番号を表示する"
        Me.chkShowLineNum.UseVisualStyleBackColor = True
        '
        'chkDrawEof
        '
        Me.chkDrawEof.AutoSize = True
        Me.chkDrawEof.Location = New System.Drawing.Point(42, 125)
        Me.chkDrawEof.Name = "chkDrawEof"
        Me.chkDrawEof.Size = New System.Drawing.Size(98, 16)
        Me.chkDrawEof.TabIndex = 2
        Me.chkDrawEof.Text = "EOFを表示する"
        Me.chkDrawEof.UseVisualStyleBackColor = True
        '
        'chkDrawEol
        '
        Me.chkDrawEol.AutoSize = True
        Me.chkDrawEol.Location = New System.Drawing.Point(42, 94)
        Me.chkDrawEol.Name = "chkDrawEol"
        Me.chkDrawEol.Size = New System.Drawing.Size(127, 16)
        Me.chkDrawEol.TabIndex = 3
        Me.chkDrawEol.Text = "改行マークを表示する"
        Me.chkDrawEol.UseVisualStyleBackColor = True
        '
        'chkDrawFullSpace
        '
        Me.chkDrawFullSpace.AutoSize = True
        Me.chkDrawFullSpace.Location = New System.Drawing.Point(42, 157)
        Me.chkDrawFullSpace.Name = "chkDrawFullSpace"
        Me.chkDrawFullSpace.Size = New System.Drawing.Size(138, 16)
        Me.chkDrawFullSpace.TabIndex = 4
        Me.chkDrawFullSpace.Text = "全角スペースを表示する"
        Me.chkDrawFullSpace.UseVisualStyleBackColor = True
        '
        'chkDrawSpace
        '
        Me.chkDrawSpace.AutoSize = True
        Me.chkDrawSpace.Location = New System.Drawing.Point(42, 189)
        Me.chkDrawSpace.Name = "chkDrawSpace"
        Me.chkDrawSpace.Size = New System.Drawing.Size(138, 16)
        Me.chkDrawSpace.TabIndex = 5
        Me.chkDrawSpace.Text = "半角スペースを表示する"
        Me.chkDrawSpace.UseVisualStyleBackColor = True
        '
        'chkDrawTab
        '
        Me.chkDrawTab.AutoSize = True
        Me.chkDrawTab.Location = New System.Drawing.Point(42, 223)
        Me.chkDrawTab.Name = "chkDrawTab"
        Me.chkDrawTab.Size = New System.Drawing.Size(99, 16)
        Me.chkDrawTab.TabIndex = 6
        Me.chkDrawTab.Text = "TABを表示する"
        Me.chkDrawTab.UseVisualStyleBackColor = True
        '
        'cmdSave
        '
        Me.cmdSave.Location = New System.Drawing.Point(300, 267)
        Me.cmdSave.Name = "cmdSave"
        Me.cmdSave.Size = New System.Drawing.Size(97, 42)
        Me.cmdSave.TabIndex = 7
        Me.cmdSave.Text = "保存"
        Me.cmdSave.UseVisualStyleBackColor = True
        '
        'cmdCancel
        '
        Me.cmdCancel.Location = New System.Drawing.Point(403, 267)
        Me.cmdCancel.Name = "cmdCancel"
        Me.cmdCancel.Size = New System.Drawing.Size(97, 42)
        Me.cmdCancel.TabIndex = 8
        Me.cmdCancel.Text = "キャンセル"
        Me.cmdCancel.UseVisualStyleBackColor = True
        '
        'cmdFont
        '
        Me.cmdFont.Location = New System.Drawing.Point(411, 50)
        Me.cmdFont.Name = "cmdFont"
        Me.cmdFont.Size = New System.Drawing.Size(31, 23)
        Me.cmdFont.TabIndex = 9
        Me.cmdFont.Text = "・・・"
        Me.cmdFont.UseVisualStyleBackColor = True
        '
        'txtFont
        '
        Me.txtFont.Font = New System.Drawing.Font("MS UI Gothic", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtFont.Location = New System.Drawing.Point(268, 50)
        Me.txtFont.Name = "txtFont"
        Me.txtFont.ReadOnly = True
        Me.txtFont.Size = New System.Drawing.Size(143, 22)
        Me.txtFont.TabIndex = 10
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label1.Location = New System.Drawing.Point(266, 25)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(109, 15)
        Me.Label1.TabIndex = 11
        Me.Label1.Text = "フォント設定"
        '
        'chkTopMost
        '
        Me.chkTopMost.AutoSize = True
        Me.chkTopMost.Location = New System.Drawing.Point(41, 257)
        Me.chkTopMost.Name = "chkTopMost"
        Me.chkTopMost.Size = New System.Drawing.Size(121, 16)
        Me.chkTopMost.TabIndex = 12
        Me.chkTopMost.Text = "常に手前に表示する"
        Me.chkTopMost.UseVisualStyleBackColor = True
        '
        'chkAllowDrop
        '
        Me.chkAllowDrop.AutoSize = True
        Me.chkAllowDrop.Location = New System.Drawing.Point(42, 293)
        Me.chkAllowDrop.Name = "chkAllowDrop"
        Me.chkAllowDrop.Size = New System.Drawing.Size(229, 16)
        Me.chkAllowDrop.TabIndex = 13
        Me.chkAllowDrop.Text = "画像ファイルをドラッグしてImgタグを追加する"
        Me.chkAllowDrop.UseVisualStyleBackColor = True
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(267, 98)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(53, 12)
        Me.Label2.TabIndex = 14
        Me.Label2.Text = "改行文字"
        '
        'txtNewLine
        '
        Me.txtNewLine.Location = New System.Drawing.Point(268, 113)
        Me.txtNewLine.Name = "txtNewLine"
        Me.txtNewLine.Size = New System.Drawing.Size(100, 19)
        Me.txtNewLine.TabIndex = 15
        '
        'Settring
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(512, 321)
        Me.Controls.Add(Me.txtNewLine)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.chkAllowDrop)
        Me.Controls.Add(Me.chkTopMost)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.txtFont)
        Me.Controls.Add(Me.cmdFont)
        Me.Controls.Add(Me.cmdCancel)
        Me.Controls.Add(Me.cmdSave)
        Me.Controls.Add(Me.chkDrawTab)
        Me.Controls.Add(Me.chkDrawSpace)
        Me.Controls.Add(Me.chkDrawFullSpace)
        Me.Controls.Add(Me.chkDrawEol)
        Me.Controls.Add(Me.chkDrawEof)
        Me.Controls.Add(Me.chkShowLineNum)
        Me.Controls.Add(Me.chkShowRuler)
        Me.Name = "Settring"
        Me.Text = "設定"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents chkShowRuler As CheckBox
    Friend WithEvents chkShowLineNum As CheckBox
    Friend WithEvents chkDrawEof As CheckBox
    Friend WithEvents chkDrawEol As CheckBox
    Friend WithEvents chkDrawFullSpace As CheckBox
    Friend WithEvents chkDrawSpace As CheckBox
    Friend WithEvents chkDrawTab As CheckBox
    Friend WithEvents cmdSave As Button
    Friend WithEvents cmdCancel As Button
    Friend WithEvents cmdFont As Button
    Friend WithEvents txtFont As TextBox
    Friend WithEvents Label1 As Label
    Friend WithEvents chkTopMost As CheckBox
    Friend WithEvents chkAllowDrop As CheckBox
    Friend WithEvents Label2 As Label
    Friend WithEvents txtNewLine As TextBox
End Class
