<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class menuedit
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(menuedit))
        Me.Label3 = New System.Windows.Forms.Label()
        Me.txtKoumoku = New System.Windows.Forms.TextBox()
        Me.cmdAdd = New System.Windows.Forms.Button()
        Me.cmdEdit = New System.Windows.Forms.Button()
        Me.cmdDel = New System.Windows.Forms.Button()
        Me.gridMenu = New System.Windows.Forms.DataGridView()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.txtNaiyou1 = New System.Windows.Forms.TextBox()
        Me.cmdClear = New System.Windows.Forms.Button()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.cmdUp = New System.Windows.Forms.Button()
        Me.cmdDown = New System.Windows.Forms.Button()
        Me.cmdEnd = New System.Windows.Forms.Button()
        Me.lblNaiyou2 = New System.Windows.Forms.Label()
        Me.txtNaiyou2 = New System.Windows.Forms.TextBox()
        CType(Me.gridMenu, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '     
        'Label3
        '     
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(10, 286)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(29, 12)
        Me.Label3.TabIndex = 32
        Me.Label3.Text = "項目"
        '     
        'txtKoumoku
        '     
        Me.txtKoumoku.Anchor = (CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles))
        Me.txtKoumoku.Location = New System.Drawing.Point(67, 283)
        Me.txtKoumoku.Name = "txtKoumoku"
        Me.txtKoumoku.Size = New System.Drawing.Size(834, 19)
        Me.txtKoumoku.TabIndex = 31
        '     
        'cmdAdd
        '     
        Me.cmdAdd.Anchor = (CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles))
        Me.cmdAdd.Location = New System.Drawing.Point(454, 373)
        Me.cmdAdd.Name = "cmdAdd"
        Me.cmdAdd.Size = New System.Drawing.Size(177, 36)
        Me.cmdAdd.TabIndex = 30
        Me.cmdAdd.Text = "新しい項目を追加"
        Me.cmdAdd.UseVisualStyleBackColor = True
        '     
        'cmdEdit
        '     
        Me.cmdEdit.Anchor = (CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles))
        Me.cmdEdit.Location = New System.Drawing.Point(167, 372)
        Me.cmdEdit.Name = "cmdEdit"
        Me.cmdEdit.Size = New System.Drawing.Size(74, 36)
        Me.cmdEdit.TabIndex = 29
        Me.cmdEdit.Text = "編集"
        Me.cmdEdit.UseVisualStyleBackColor = True
        '     
        'cmdDel
        '     
        Me.cmdDel.Anchor = (CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles))
        Me.cmdDel.Location = New System.Drawing.Point(247, 372)
        Me.cmdDel.Name = "cmdDel"
        Me.cmdDel.Size = New System.Drawing.Size(74, 36)
        Me.cmdDel.TabIndex = 28
        Me.cmdDel.Text = "削除"
        Me.cmdDel.UseVisualStyleBackColor = True
        '     
        'gridMenu
        '     
        Me.gridMenu.Anchor = (CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles))
        Me.gridMenu.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.gridMenu.Location = New System.Drawing.Point(67, 12)
        Me.gridMenu.Name = "gridMenu"
        Me.gridMenu.RowTemplate.Height = 21
        Me.gridMenu.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.gridMenu.Size = New System.Drawing.Size(834, 255)
        Me.gridMenu.TabIndex = 27
        '     
        'Label1
        '     
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(10, 311)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(37, 12)
        Me.Label1.TabIndex = 34
        Me.Label1.Text = "内容１"
        '     
        'txtNaiyou1
        '     
        Me.txtNaiyou1.Anchor = (CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles))
        Me.txtNaiyou1.Location = New System.Drawing.Point(67, 308)
        Me.txtNaiyou1.Name = "txtNaiyou1"
        Me.txtNaiyou1.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtNaiyou1.Size = New System.Drawing.Size(834, 19)
        Me.txtNaiyou1.TabIndex = 33
        '     
        'cmdClear
        '     
        Me.cmdClear.Location = New System.Drawing.Point(67, 372)
        Me.cmdClear.Name = "cmdClear"
        Me.cmdClear.Size = New System.Drawing.Size(74, 37)
        Me.cmdClear.TabIndex = 35
        Me.cmdClear.Text = "クリア"
        Me.cmdClear.UseVisualStyleBackColor = True
        '     
        'Label2
        '     
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(10, 12)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(33, 12)
        Me.Label2.TabIndex = 36
        Me.Label2.Text = "データ"
        '     
        'cmdUp
        '     
        Me.cmdUp.Location = New System.Drawing.Point(12, 93)
        Me.cmdUp.Name = "cmdUp"
        Me.cmdUp.Size = New System.Drawing.Size(31, 29)
        Me.cmdUp.TabIndex = 37
        Me.cmdUp.Text = "↑"
        Me.cmdUp.UseVisualStyleBackColor = True
        '     
        'cmdDown
        '     
        Me.cmdDown.Location = New System.Drawing.Point(12, 128)
        Me.cmdDown.Name = "cmdDown"
        Me.cmdDown.Size = New System.Drawing.Size(31, 29)
        Me.cmdDown.TabIndex = 38
        Me.cmdDown.Text = "↓"
        Me.cmdDown.UseVisualStyleBackColor = True
        '     
        'cmdEnd
        '     
        Me.cmdEnd.Anchor = (CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles))
        Me.cmdEnd.Location = New System.Drawing.Point(827, 373)
        Me.cmdEnd.Name = "cmdEnd"
        Me.cmdEnd.Size = New System.Drawing.Size(74, 36)
        Me.cmdEnd.TabIndex = 39
        Me.cmdEnd.Text = "終了"
        Me.cmdEnd.UseVisualStyleBackColor = True
        '     
        'lblNaiyou2
        '     
        Me.lblNaiyou2.AutoSize = True
        Me.lblNaiyou2.Location = New System.Drawing.Point(10, 336)
        Me.lblNaiyou2.Name = "lblNaiyou2"
        Me.lblNaiyou2.Size = New System.Drawing.Size(37, 12)
        Me.lblNaiyou2.TabIndex = 40
        Me.lblNaiyou2.Text = "内容２"
        '     
        'txtNaiyou2
        '     
        Me.txtNaiyou2.Anchor = (CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles))
        Me.txtNaiyou2.Location = New System.Drawing.Point(67, 333)
        Me.txtNaiyou2.Name = "txtNaiyou2"
        Me.txtNaiyou2.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtNaiyou2.Size = New System.Drawing.Size(834, 19)
        Me.txtNaiyou2.TabIndex = 41
        '     
        'menuedit
        '     
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(913, 421)
        Me.Controls.Add(Me.txtNaiyou2)
        Me.Controls.Add(Me.lblNaiyou2)
        Me.Controls.Add(Me.cmdEnd)
        Me.Controls.Add(Me.cmdDown)
        Me.Controls.Add(Me.cmdUp)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.cmdClear)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.txtNaiyou1)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.txtKoumoku)
        Me.Controls.Add(Me.cmdAdd)
        Me.Controls.Add(Me.cmdEdit)
        Me.Controls.Add(Me.cmdDel)
        Me.Controls.Add(Me.gridMenu)
        Me.Icon = (CType(resources.GetObject("$this.Icon"), System.Drawing.Icon))
        Me.Name = "menuedit"
        Me.Text = "メニュー編集"
        CType(Me.gridMenu, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents txtKoumoku As System.Windows.Forms.TextBox
    Friend WithEvents cmdAdd As System.Windows.Forms.Button
    Friend WithEvents cmdEdit As System.Windows.Forms.Button
    Friend WithEvents cmdDel As System.Windows.Forms.Button
    Friend WithEvents gridMenu As System.Windows.Forms.DataGridView
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents txtNaiyou1 As System.Windows.Forms.TextBox
    Friend WithEvents cmdClear As System.Windows.Forms.Button
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents cmdUp As System.Windows.Forms.Button
    Friend WithEvents cmdDown As System.Windows.Forms.Button
    Friend WithEvents cmdEnd As System.Windows.Forms.Button
    Friend WithEvents lblNaiyou2 As System.Windows.Forms.Label
    Friend WithEvents txtNaiyou2 As System.Windows.Forms.TextBox
End Class
