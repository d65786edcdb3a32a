<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class kensaku
    Inherits System.Windows.Forms.Form

    'Form はコンポーネント一覧をクリーンアップするために dispose をオーバーライドします。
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
        Me.txtKensaku = New System.Windows.Forms.TextBox()
        Me.cmdKensaku = New System.Windows.Forms.Button()
        Me.cmdCancel = New System.Windows.Forms.Button()
        Me.cmdKensakuMae = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        '
        'txtKensaku
        '
        Me.txtKensaku.Location = New System.Drawing.Point(12, 22)
        Me.txtKensaku.Name = "txtKensaku"
        Me.txtKensaku.Size = New System.Drawing.Size(344, 19)
        Me.txtKensaku.TabIndex = 0
        '
        'cmdKensaku
        '
        Me.cmdKensaku.Location = New System.Drawing.Point(191, 67)
        Me.cmdKensaku.Name = "cmdKensaku"
        Me.cmdKensaku.Size = New System.Drawing.Size(75, 41)
        Me.cmdKensaku.TabIndex = 1
        Me.cmdKensaku.Text = "検索"
        Me.cmdKensaku.UseVisualStyleBackColor = True
        '
        'cmdCancel
        '
        Me.cmdCancel.Location = New System.Drawing.Point(281, 67)
        Me.cmdCancel.Name = "cmdCancel"
        Me.cmdCancel.Size = New System.Drawing.Size(75, 41)
        Me.cmdCancel.TabIndex = 2
        Me.cmdCancel.Text = "閉じる"
        Me.cmdCancel.UseVisualStyleBackColor = True
        '
        'cmdKensakuMae
        '
        Me.cmdKensakuMae.Location = New System.Drawing.Point(12, 75)
        Me.cmdKensakuMae.Name = "cmdKensakuMae"
        Me.cmdKensakuMae.Size = New System.Drawing.Size(75, 41)
        Me.cmdKensakuMae.TabIndex = 3
        Me.cmdKensakuMae.Text = "前を検索"
        Me.cmdKensakuMae.UseVisualStyleBackColor = True
        Me.cmdKensakuMae.Visible = False
        '
        'kensaku
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(374, 120)
        Me.Controls.Add(Me.cmdKensakuMae)
        Me.Controls.Add(Me.cmdCancel)
        Me.Controls.Add(Me.cmdKensaku)
        Me.Controls.Add(Me.txtKensaku)
        Me.Name = "kensaku"
        Me.Text = "検索"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents txtKensaku As TextBox
    Friend WithEvents cmdKensaku As Button
    Friend WithEvents cmdCancel As Button
    Friend WithEvents cmdKensakuMae As Button
End Class
