<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class TableMake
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(TableMake))
        Me.gridTable = New System.Windows.Forms.DataGridView()
        Me.btnMakeTable = New System.Windows.Forms.Button()
        Me.txtBorder = New System.Windows.Forms.TextBox()
        Me.chkHead = New System.Windows.Forms.CheckBox()
        Me.txtSpacing = New System.Windows.Forms.TextBox()
        Me.txtPadding = New System.Windows.Forms.TextBox()
        Me.MenuStrip1 = New System.Windows.Forms.MenuStrip()
        Me.ToolStripMenuItemEdit = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItemPaste = New System.Windows.Forms.ToolStripMenuItem()
        Me.chkKaiCode = New System.Windows.Forms.CheckBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        CType(Me.gridTable, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.MenuStrip1.SuspendLayout()
        Me.SuspendLayout()
        '
        'gridTable
        '
        Me.gridTable.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.gridTable.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.gridTable.Location = New System.Drawing.Point(12, 35)
        Me.gridTable.Name = "gridTable"
        Me.gridTable.RowTemplate.Height = 21
        Me.gridTable.Size = New System.Drawing.Size(638, 381)
        Me.gridTable.TabIndex = 0
        '
        'btnMakeTable
        '
        Me.btnMakeTable.Anchor = System.Windows.Forms.AnchorStyles.Right
        Me.btnMakeTable.Location = New System.Drawing.Point(674, 365)
        Me.btnMakeTable.Name = "btnMakeTable"
        Me.btnMakeTable.Size = New System.Drawing.Size(123, 51)
        Me.btnMakeTable.TabIndex = 1
        Me.btnMakeTable.Text = "生成"
        Me.btnMakeTable.UseVisualStyleBackColor = True
        '
        'txtBorder
        '
        Me.txtBorder.Anchor = System.Windows.Forms.AnchorStyles.Right
        Me.txtBorder.ImeMode = System.Windows.Forms.ImeMode.Off
        Me.txtBorder.Location = New System.Drawing.Point(674, 99)
        Me.txtBorder.Name = "txtBorder"
        Me.txtBorder.Size = New System.Drawing.Size(98, 19)
        Me.txtBorder.TabIndex = 2
        Me.txtBorder.Text = "1"
        '
        'chkHead
        '
        Me.chkHead.Anchor = System.Windows.Forms.AnchorStyles.Right
        Me.chkHead.AutoSize = True
        Me.chkHead.Location = New System.Drawing.Point(674, 35)
        Me.chkHead.Name = "chkHead"
        Me.chkHead.Size = New System.Drawing.Size(84, 16)
        Me.chkHead.TabIndex = 3
        Me.chkHead.Text = "ヘッダの使用"
        Me.chkHead.UseVisualStyleBackColor = True
        '
        'txtSpacing
        '
        Me.txtSpacing.Anchor = System.Windows.Forms.AnchorStyles.Right
        Me.txtSpacing.ImeMode = System.Windows.Forms.ImeMode.Off
        Me.txtSpacing.Location = New System.Drawing.Point(674, 168)
        Me.txtSpacing.Name = "txtSpacing"
        Me.txtSpacing.Size = New System.Drawing.Size(98, 19)
        Me.txtSpacing.TabIndex = 4
        Me.txtSpacing.Text = "3"
        '
        'txtPadding
        '
        Me.txtPadding.Anchor = System.Windows.Forms.AnchorStyles.Right
        Me.txtPadding.ImeMode = System.Windows.Forms.ImeMode.Off
        Me.txtPadding.Location = New System.Drawing.Point(674, 232)
        Me.txtPadding.Name = "txtPadding"
        Me.txtPadding.Size = New System.Drawing.Size(98, 19)
        Me.txtPadding.TabIndex = 5
        Me.txtPadding.Text = "3"
        '
        'MenuStrip1
        '
        Me.MenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripMenuItemEdit})
        Me.MenuStrip1.Location = New System.Drawing.Point(0, 0)
        Me.MenuStrip1.Name = "MenuStrip1"
        Me.MenuStrip1.Size = New System.Drawing.Size(809, 24)
        Me.MenuStrip1.TabIndex = 6
        Me.MenuStrip1.Text = "MenuStrip1"
        '
        'ToolStripMenuItemEdit
        '
        Me.ToolStripMenuItemEdit.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripMenuItemPaste})
        Me.ToolStripMenuItemEdit.Name = "ToolStripMenuItemEdit"
        Me.ToolStripMenuItemEdit.Size = New System.Drawing.Size(43, 20)
        Me.ToolStripMenuItemEdit.Text = "編集"
        '
        'ToolStripMenuItemPaste
        '
        Me.ToolStripMenuItemPaste.Name = "ToolStripMenuItemPaste"
        Me.ToolStripMenuItemPaste.Size = New System.Drawing.Size(115, 22)
        Me.ToolStripMenuItemPaste.Text = "貼り付け"
        '
        'chkKaiCode
        '
        Me.chkKaiCode.Anchor = System.Windows.Forms.AnchorStyles.Right
        Me.chkKaiCode.AutoSize = True
        Me.chkKaiCode.Checked = True
        Me.chkKaiCode.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkKaiCode.Location = New System.Drawing.Point(674, 332)
        Me.chkKaiCode.Name = "chkKaiCode"
        Me.chkKaiCode.Size = New System.Drawing.Size(93, 16)
        Me.chkKaiCode.TabIndex = 7
        Me.chkKaiCode.Text = "改行コードあり"
        Me.chkKaiCode.UseVisualStyleBackColor = True
        '
        'Label1
        '
        Me.Label1.Anchor = System.Windows.Forms.AnchorStyles.Right
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(672, 201)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(71, 12)
        Me.Label1.TabIndex = 8
        Me.Label1.Text = "セル内の余白"
        '
        'Label2
        '
        Me.Label2.Anchor = System.Windows.Forms.AnchorStyles.Right
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(672, 135)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(83, 12)
        Me.Label2.TabIndex = 9
        Me.Label2.Text = "セル同士の間隔"
        '
        'Label3
        '
        Me.Label3.Anchor = System.Windows.Forms.AnchorStyles.Right
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(672, 65)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(47, 12)
        Me.Label3.TabIndex = 10
        Me.Label3.Text = "線の太さ"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(689, 217)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(62, 12)
        Me.Label4.TabIndex = 11
        Me.Label4.Text = "cellpadding"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(689, 153)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(62, 12)
        Me.Label5.TabIndex = 12
        Me.Label5.Text = "cellspacing"
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(689, 84)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(39, 12)
        Me.Label6.TabIndex = 13
        Me.Label6.Text = "Border"
        '
        'TableMake
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(809, 428)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.chkKaiCode)
        Me.Controls.Add(Me.txtPadding)
        Me.Controls.Add(Me.txtSpacing)
        Me.Controls.Add(Me.chkHead)
        Me.Controls.Add(Me.txtBorder)
        Me.Controls.Add(Me.btnMakeTable)
        Me.Controls.Add(Me.gridTable)
        Me.Controls.Add(Me.MenuStrip1)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MainMenuStrip = Me.MenuStrip1
        Me.Name = "TableMake"
        Me.Text = "テーブル作成"
        CType(Me.gridTable, System.ComponentModel.ISupportInitialize).EndInit()
        Me.MenuStrip1.ResumeLayout(False)
        Me.MenuStrip1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents gridTable As DataGridView
    Friend WithEvents btnMakeTable As Button
    Friend WithEvents txtBorder As TextBox
    Friend WithEvents chkHead As CheckBox
    Friend WithEvents txtSpacing As TextBox
    Friend WithEvents txtPadding As TextBox
    Friend WithEvents MenuStrip1 As MenuStrip
    Friend WithEvents ToolStripMenuItemEdit As ToolStripMenuItem
    Friend WithEvents ToolStripMenuItemPaste As ToolStripMenuItem
    Friend WithEvents chkKaiCode As CheckBox
    Friend WithEvents Label1 As Label
    Friend WithEvents Label2 As Label
    Friend WithEvents Label3 As Label
    Friend WithEvents Label4 As Label
    Friend WithEvents Label5 As Label
    Friend WithEvents Label6 As Label
End Class
