<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Form3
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
        Me.cmdBlogSave = New System.Windows.Forms.Button()
        Me.chkFix = New System.Windows.Forms.CheckBox()
        Me.cmbExtent = New System.Windows.Forms.ComboBox()
        Me.txtRen = New System.Windows.Forms.TextBox()
        Me.ckbRen = New System.Windows.Forms.CheckBox()
        Me.txtSW = New System.Windows.Forms.TextBox()
        Me.txtSH = New System.Windows.Forms.TextBox()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.PictureBox2 = New System.Windows.Forms.PictureBox()
        Me.Button4 = New System.Windows.Forms.Button()
        Me.Button3 = New System.Windows.Forms.Button()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.PictureBox3 = New System.Windows.Forms.PictureBox()
        Me.cmdBoth = New System.Windows.Forms.Button()
        Me.Panel2.SuspendLayout()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel1.SuspendLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox3, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'cmdBlogSave
        '
        Me.cmdBlogSave.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdBlogSave.Location = New System.Drawing.Point(851, 604)
        Me.cmdBlogSave.Name = "cmdBlogSave"
        Me.cmdBlogSave.Size = New System.Drawing.Size(131, 36)
        Me.cmdBlogSave.TabIndex = 63
        Me.cmdBlogSave.Text = "サイズを調整して"
        Me.cmdBlogSave.UseVisualStyleBackColor = True
        '
        'chkFix
        '
        Me.chkFix.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.chkFix.AutoSize = True
        Me.chkFix.Checked = True
        Me.chkFix.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkFix.Location = New System.Drawing.Point(1016, 576)
        Me.chkFix.Name = "chkFix"
        Me.chkFix.Size = New System.Drawing.Size(48, 16)
        Me.chkFix.TabIndex = 62
        Me.chkFix.Text = "固定"
        Me.chkFix.UseVisualStyleBackColor = True
        '
        'cmbExtent
        '
        Me.cmbExtent.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmbExtent.FormattingEnabled = True
        Me.cmbExtent.Location = New System.Drawing.Point(1084, 275)
        Me.cmbExtent.Name = "cmbExtent"
        Me.cmbExtent.Size = New System.Drawing.Size(53, 20)
        Me.cmbExtent.TabIndex = 61
        '
        'txtRen
        '
        Me.txtRen.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtRen.Location = New System.Drawing.Point(1044, 277)
        Me.txtRen.Name = "txtRen"
        Me.txtRen.Size = New System.Drawing.Size(34, 19)
        Me.txtRen.TabIndex = 60
        Me.txtRen.Text = "0"
        '
        'ckbRen
        '
        Me.ckbRen.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ckbRen.AutoSize = True
        Me.ckbRen.Location = New System.Drawing.Point(990, 280)
        Me.ckbRen.Name = "ckbRen"
        Me.ckbRen.Size = New System.Drawing.Size(48, 16)
        Me.ckbRen.TabIndex = 59
        Me.ckbRen.Text = "連番"
        Me.ckbRen.UseVisualStyleBackColor = True
        '
        'txtSW
        '
        Me.txtSW.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtSW.Location = New System.Drawing.Point(933, 573)
        Me.txtSW.Name = "txtSW"
        Me.txtSW.Size = New System.Drawing.Size(77, 19)
        Me.txtSW.TabIndex = 56
        Me.txtSW.Text = "280"
        '
        'txtSH
        '
        Me.txtSH.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtSH.Location = New System.Drawing.Point(852, 573)
        Me.txtSH.Name = "txtSH"
        Me.txtSH.Size = New System.Drawing.Size(75, 19)
        Me.txtSH.TabIndex = 55
        Me.txtSH.Text = "180"
        '
        'Panel2
        '
        Me.Panel2.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Panel2.AutoScroll = True
        Me.Panel2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel2.Controls.Add(Me.PictureBox2)
        Me.Panel2.Location = New System.Drawing.Point(852, 56)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(284, 198)
        Me.Panel2.TabIndex = 53
        '
        'PictureBox2
        '
        Me.PictureBox2.Location = New System.Drawing.Point(0, 3)
        Me.PictureBox2.Name = "PictureBox2"
        Me.PictureBox2.Size = New System.Drawing.Size(252, 121)
        Me.PictureBox2.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.PictureBox2.TabIndex = 0
        Me.PictureBox2.TabStop = False
        '
        'Button4
        '
        Me.Button4.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Button4.Location = New System.Drawing.Point(852, 260)
        Me.Button4.Name = "Button4"
        Me.Button4.Size = New System.Drawing.Size(131, 36)
        Me.Button4.TabIndex = 54
        Me.Button4.Text = "そのままのサイズで"
        Me.Button4.UseVisualStyleBackColor = True
        '
        'Button3
        '
        Me.Button3.Location = New System.Drawing.Point(501, 12)
        Me.Button3.Name = "Button3"
        Me.Button3.Size = New System.Drawing.Size(52, 30)
        Me.Button3.TabIndex = 52
        Me.Button3.Text = "↓↓"
        Me.Button3.UseVisualStyleBackColor = True
        '
        'Panel1
        '
        Me.Panel1.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Panel1.AutoScroll = True
        Me.Panel1.Controls.Add(Me.PictureBox1)
        Me.Panel1.Location = New System.Drawing.Point(13, 56)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(832, 597)
        Me.Panel1.TabIndex = 50
        '
        'PictureBox1
        '
        Me.PictureBox1.Location = New System.Drawing.Point(0, 0)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(100, 50)
        Me.PictureBox1.TabIndex = 0
        Me.PictureBox1.TabStop = False
        '
        'Button1
        '
        Me.Button1.Location = New System.Drawing.Point(13, 10)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(75, 30)
        Me.Button1.TabIndex = 49
        Me.Button1.Text = "取得"
        Me.Button1.UseVisualStyleBackColor = True
        '
        'PictureBox3
        '
        Me.PictureBox3.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.PictureBox3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PictureBox3.Location = New System.Drawing.Point(852, 387)
        Me.PictureBox3.Name = "PictureBox3"
        Me.PictureBox3.Size = New System.Drawing.Size(280, 180)
        Me.PictureBox3.TabIndex = 51
        Me.PictureBox3.TabStop = False
        '
        'cmdBoth
        '
        Me.cmdBoth.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdBoth.Location = New System.Drawing.Point(852, 327)
        Me.cmdBoth.Name = "cmdBoth"
        Me.cmdBoth.Size = New System.Drawing.Size(131, 36)
        Me.cmdBoth.TabIndex = 64
        Me.cmdBoth.Text = "両方"
        Me.cmdBoth.UseVisualStyleBackColor = True
        '
        'Form3
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1148, 662)
        Me.Controls.Add(Me.cmdBoth)
        Me.Controls.Add(Me.cmdBlogSave)
        Me.Controls.Add(Me.chkFix)
        Me.Controls.Add(Me.cmbExtent)
        Me.Controls.Add(Me.txtRen)
        Me.Controls.Add(Me.ckbRen)
        Me.Controls.Add(Me.txtSW)
        Me.Controls.Add(Me.txtSH)
        Me.Controls.Add(Me.Panel2)
        Me.Controls.Add(Me.Button4)
        Me.Controls.Add(Me.Button3)
        Me.Controls.Add(Me.PictureBox3)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.Button1)
        Me.Name = "Form3"
        Me.Text = "Form3"
        Me.TopMost = True
        Me.Panel2.ResumeLayout(False)
        Me.Panel2.PerformLayout()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel1.ResumeLayout(False)
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox3, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents cmdBlogSave As Button
    Friend WithEvents chkFix As CheckBox
    Friend WithEvents cmbExtent As ComboBox
    Friend WithEvents txtRen As TextBox
    Friend WithEvents ckbRen As CheckBox
    Friend WithEvents txtSW As TextBox
    Friend WithEvents txtSH As TextBox
    Friend WithEvents Panel2 As Panel
    Friend WithEvents PictureBox2 As PictureBox
    Friend WithEvents Button4 As Button
    Friend WithEvents Button3 As Button
    Friend WithEvents PictureBox3 As PictureBox
    Friend WithEvents Panel1 As Panel
    Friend WithEvents PictureBox1 As PictureBox
    Friend WithEvents Button1 As Button
    Friend WithEvents cmdBoth As Button
End Class
