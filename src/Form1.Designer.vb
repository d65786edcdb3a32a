<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Form1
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
        Me.MenuStrip1 = New System.Windows.Forms.MenuStrip()
        Me.mnuFile = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuNewBlog = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuBlogSetting = New System.Windows.Forms.ToolStripMenuItem()
        Me.cmbBlog = New System.Windows.Forms.ToolStripComboBox()
        Me.mnuTool = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuCapture = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuPreview = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuTable = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuKensaku = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuRuigo = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuSetting = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuEditorSetting = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuMenu1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuEditorCombo = New System.Windows.Forms.ToolStripMenuItem()
        Me.txtBody = New Sgry.Azuki.WinForms.AzukiControl()
        Me.MenuStrip1.SuspendLayout()
        Me.SuspendLayout()
        '
        'MenuStrip1
        '
        Me.MenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuFile, Me.cmbBlog, Me.mnuTool, Me.mnuSetting})
        Me.MenuStrip1.Location = New System.Drawing.Point(0, 0)
        Me.MenuStrip1.Name = "MenuStrip1"
        Me.MenuStrip1.Size = New System.Drawing.Size(784, 27)
        Me.MenuStrip1.TabIndex = 0
        Me.MenuStrip1.Text = "MenuStrip1"
        '
        'mnuFile
        '
        Me.mnuFile.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuNewBlog, Me.mnuBlogSetting})
        Me.mnuFile.Name = "mnuFile"
        Me.mnuFile.Size = New System.Drawing.Size(64, 23)
        Me.mnuFile.Text = "ファイル(&F)"
        '
        'cmbBlog
        '
        Me.cmbBlog.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbBlog.Name = "cmbBlog"
        Me.cmbBlog.Size = New System.Drawing.Size(160, 23)
        Me.cmbBlog.ToolTipText = "ブログ"
        '
        'mnuNewBlog
        '
        Me.mnuNewBlog.Name = "mnuNewBlog"
        Me.mnuNewBlog.Size = New System.Drawing.Size(200, 22)
        Me.mnuNewBlog.Text = "新規ブログ(&N)"
        '
        'mnuBlogSetting
        '
        Me.mnuBlogSetting.Name = "mnuBlogSetting"
        Me.mnuBlogSetting.Size = New System.Drawing.Size(200, 22)
        Me.mnuBlogSetting.Text = "ブログ設定(&B)"
        '
        'mnuTool
        '
        Me.mnuTool.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuCapture, Me.mnuPreview, Me.mnuTable, Me.mnuKensaku, Me.mnuRuigo})
        Me.mnuTool.Name = "mnuTool"
        Me.mnuTool.Size = New System.Drawing.Size(64, 23)
        Me.mnuTool.Text = "ツール(&T)"
        '
        'mnuCapture
        '
        Me.mnuCapture.Name = "mnuCapture"
        Me.mnuCapture.Size = New System.Drawing.Size(200, 22)
        Me.mnuCapture.Text = "画像キャプチャ(&C)"
        '
        'mnuPreview
        '
        Me.mnuPreview.Name = "mnuPreview"
        Me.mnuPreview.Size = New System.Drawing.Size(200, 22)
        Me.mnuPreview.Text = "プレビュー(&P)"
        '
        'mnuTable
        '
        Me.mnuTable.Name = "mnuTable"
        Me.mnuTable.Size = New System.Drawing.Size(200, 22)
        Me.mnuTable.Text = "テーブル作成(&T)"
        '
        'mnuKensaku
        '
        Me.mnuKensaku.Name = "mnuKensaku"
        Me.mnuKensaku.Size = New System.Drawing.Size(200, 22)
        Me.mnuKensaku.Text = "検索(&F)"
        '
        'mnuRuigo
        '
        Me.mnuRuigo.Name = "mnuRuigo"
        Me.mnuRuigo.Size = New System.Drawing.Size(200, 22)
        Me.mnuRuigo.Text = "類語(&R)"
        '
        'mnuSetting
        '
        Me.mnuSetting.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuEditorSetting, Me.mnuMenu1, Me.mnuEditorCombo})
        Me.mnuSetting.Name = "mnuSetting"
        Me.mnuSetting.Size = New System.Drawing.Size(64, 23)
        Me.mnuSetting.Text = "設定(&S)"
        '
        'mnuEditorSetting
        '
        Me.mnuEditorSetting.Name = "mnuEditorSetting"
        Me.mnuEditorSetting.Size = New System.Drawing.Size(200, 22)
        Me.mnuEditorSetting.Text = "エディタ設定(&E)"
        '
        'mnuMenu1
        '
        Me.mnuMenu1.Name = "mnuMenu1"
        Me.mnuMenu1.Size = New System.Drawing.Size(200, 22)
        Me.mnuMenu1.Text = "メニュー１の編集(&M)"
        '
        'mnuEditorCombo
        '
        Me.mnuEditorCombo.Name = "mnuEditorCombo"
        Me.mnuEditorCombo.Size = New System.Drawing.Size(200, 22)
        Me.mnuEditorCombo.Text = "エディターコンボの編集(&C)"
        '
        'txtBody
        '
        Me.txtBody.Dock = System.Windows.Forms.DockStyle.Fill
        Me.txtBody.Location = New System.Drawing.Point(0, 27)
        Me.txtBody.Name = "txtBody"
        Me.txtBody.Size = New System.Drawing.Size(784, 534)
        Me.txtBody.TabIndex = 1
        '
        'Form1
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(784, 561)
        Me.Controls.Add(Me.txtBody)
        Me.Controls.Add(Me.MenuStrip1)
        Me.MainMenuStrip = Me.MenuStrip1
        Me.Name = "Form1"
        Me.Text = "LordaRix"
        Me.MenuStrip1.ResumeLayout(False)
        Me.MenuStrip1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents MenuStrip1 As MenuStrip
    Friend WithEvents mnuFile As ToolStripMenuItem
    Friend WithEvents mnuNewBlog As ToolStripMenuItem
    Friend WithEvents mnuBlogSetting As ToolStripMenuItem
    Friend WithEvents cmbBlog As ToolStripComboBox
    Friend WithEvents mnuTool As ToolStripMenuItem
    Friend WithEvents mnuCapture As ToolStripMenuItem
    Friend WithEvents mnuPreview As ToolStripMenuItem
    Friend WithEvents mnuTable As ToolStripMenuItem
    Friend WithEvents mnuKensaku As ToolStripMenuItem
    Friend WithEvents mnuRuigo As ToolStripMenuItem
    Friend WithEvents mnuSetting As ToolStripMenuItem
    Friend WithEvents mnuEditorSetting As ToolStripMenuItem
    Friend WithEvents mnuMenu1 As ToolStripMenuItem
    Friend WithEvents mnuEditorCombo As ToolStripMenuItem
    Friend WithEvents txtBody As Sgry.Azuki.WinForms.AzukiControl
End Class
