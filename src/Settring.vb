' Settings form that loads saved editor display options, window flags, font and newline text into
' its controls, and writes them back only when Save is clicked. A chosen font is held in a field
' until then, so Cancel or closing the form discards every edit. TopMost and AllowDrop are kept as
' strings, so they are converted with CBool on load and CStr on save.
Option Strict On
Public Class Settring
    ''' <summary>
    ''' Working font copy, replaced only when the font dialog is confirmed.
    ''' </summary>
    Dim fTmpFont As Font

    Private Sub Settring_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        chkShowRuler.Checked = My.Settings.ShowRuler
        chkShowLineNum.Checked = My.Settings.ShowLineNum
        chkDrawEof.Checked = My.Settings.DrawEof
        chkDrawEol.Checked = My.Settings.DrawEol
        chkDrawFullSpace.Checked = My.Settings.DrawFullSpace
        chkDrawSpace.Checked = My.Settings.DrawSpace
        chkDrawTab.Checked = My.Settings.DrawTab
        chkTopMost.Checked = CBool(My.Settings.TopMost)
        chkAllowDrop.Checked = CBool(My.Settings.AllowDrop)

        fTmpFont = My.Settings.Font
        ' Shows name, size and unit together, e.g. a 9.75-point font appears as "Name,9.75Point".
        txtFont.Text = fTmpFont.Name & "," & fTmpFont.Size.ToString() & fTmpFont.Unit.ToString()

        txtNewLine.Text = My.Settings.NewLineChr

        ' Applies the stored top-most flag to this form at once.
        If chkTopMost.Checked = True Then
            TopMost = True
        Else
            TopMost = False
        End If

    End Sub

    Private Sub cmdSave_Click(sender As Object, e As EventArgs) Handles cmdSave.Click
        My.Settings.ShowRuler = chkShowRuler.Checked
        My.Settings.ShowLineNum = chkShowLineNum.Checked
        My.Settings.DrawEof = chkDrawEof.Checked
        My.Settings.DrawEol = chkDrawEol.Checked
        My.Settings.DrawFullSpace = chkDrawFullSpace.Checked
        My.Settings.DrawSpace = chkDrawSpace.Checked
        My.Settings.DrawTab = chkDrawTab.Checked
        My.Settings.TopMost = CStr(chkTopMost.Checked)
        My.Settings.AllowDrop = CStr(chkAllowDrop.Checked)
        My.Settings.Font = fTmpFont
        My.Settings.NewLineChr = txtNewLine.Text
        ' Without Save the changes would last only for the current session.
        My.Settings.Save()
        Me.Close()
    End Sub

    Private Sub cmdCancel_Click(sender As Object, e As EventArgs) Handles cmdCancel.Click
        ' Leaves My.Settings untouched, so a picked font is dropped.
        Me.Close()
    End Sub

    Private Sub cmdFont_Click(sender As Object, e As EventArgs) Handles cmdFont.Click
        Dim clFnt As FontDialog
        ' The dialog offers only sizes from 10 to 24.
        clFnt = New FontDialog With
        {
            .Font = fTmpFont, '初期フォントの設定
            .MaxSize = 24, '表示可能な最大フォントサイズ
            .MinSize = 10, '表示可能な最小フォントサイズ
            .FontMustExist = True, '存在しないフォントを表示した時のエラーの有無
            .AllowVerticalFonts = False, '縦書きフォントの表示の有無
            .ShowColor = False, '文字色選択コントロールの表示の有無
            .ShowEffects = True, '文字修飾コントロールの表示の有無
            .FixedPitchOnly = False, '等幅フォントのみ表示するかどうか
            .AllowVectorFonts = True 'ベクタ フォントの選択を許可するかどうか
        }
        ' On cancel the earlier font and its text stay as they were.
        If clFnt.ShowDialog() = DialogResult.Cancel Then Exit Sub
        fTmpFont = clFnt.Font
        txtFont.Text = fTmpFont.Name & "," & fTmpFont.Size.ToString() & fTmpFont.Unit.ToString()

    End Sub

End Class
