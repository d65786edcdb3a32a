Public Class Form3
    Dim sPos, ePos As MouseEventArgs

    Private Sub Button3_Click(sender As Object, e As EventArgs) Handles Button3.Click
        Me.Height = 90
        Me.Width = 50
    End Sub


    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        ' Sends Ctrl+Print Screen and waits until it is processed, then reads a bitmap from the
        ' clipboard; if no bitmap arrived, the form is left unchanged.
        SendKeys.SendWait("^{PRTSC}")


        Dim ClipData = Clipboard.GetDataObject
        Dim bm = CType(ClipData.GetData(DataFormats.Bitmap), Image)

        If bm IsNot Nothing Then
            PictureBox1.Image = bm
            ' Empties the clipboard, so the capture is now held only by PictureBox1.
            Clipboard.SetDataObject(New DataObject())
            Me.Top = 100
            Me.Left = 100
            Me.Height = 800
            Me.Width = 1000
            Me.WindowState = FormWindowState.Maximized
            PictureBox1.SizeMode = PictureBoxSizeMode.AutoSize
        End If
    End Sub

    Private Sub Button4_Click(sender As Object, e As EventArgs) Handles Button4.Click
        Dim s As String = Now.ToString("yyyyMMddHHmmss")
        Dim sFilePath As String = ".\data\uploads\" & s & ".png"

        'Bitmapオブジェクトに描画する
        ' GDI+ opens the path as given, so it gets the system's directory separators.
        PictureBox2.Image.Save(sFilePath.Replace("\"c, IO.Path.DirectorySeparatorChar), System.Drawing.Imaging.ImageFormat.Png)

        sImageFileName = s & ".png"

        ' The relative path goes to the clipboard here, while cmdBlogSave copies only the file
        ' name.
        Clipboard.SetText(sFilePath)

        MessageBox.Show(sFilePath & "に出力しました。")

        Me.Close()
    End Sub

    Private Sub PictureBox1_MouseMove(sender As Object, e As MouseEventArgs) Handles PictureBox1.MouseMove
        If e.Button = System.Windows.Forms.MouseButtons.Left Then
            'ドラッグ中

            Dim g As Graphics = PictureBox1.CreateGraphics()
            Dim p As Pen = New Pen(System.Drawing.Color.Black, 1)
            p.DashStyle = Drawing2D.DashStyle.Dash
            PictureBox1.Refresh()

            If chkFix.Checked = True Then
                Dim sRatio As Single = CInt(txtSH.Text) / CInt(txtSW.Text)
                ' Fixed ratio: with txtSW 200 and txtSH 100, sRatio is 0.5, so a 120-pixel-wide
                ' drag draws a frame 60 pixels high.
                g.DrawRectangle(p, sPos.X, sPos.Y, ePos.X - sPos.X, (ePos.X - sPos.X) * sRatio)
            Else
                g.DrawRectangle(p, sPos.X, sPos.Y, (ePos.X - sPos.X), ePos.Y - sPos.Y)
            End If

            ' ePos is updated after drawing, so the frame shown is one mouse event behind the
            ' pointer.
            ePos = e

            g.Dispose()
            p.Dispose()
        End If
    End Sub

    Private Sub PictureBox1_MouseDown(sender As Object, e As MouseEventArgs) Handles PictureBox1.MouseDown
        If e.Button = System.Windows.Forms.MouseButtons.Left Then
            'ボタンが押された位置を取得する
            sPos = e
            ePos = e
        End If
    End Sub

    Private Sub PictureBox1_MouseUp(sender As Object, e As MouseEventArgs) Handles PictureBox1.MouseUp
        ' A release that crops nothing keeps the earlier crop; the frame is drawn on the screen only.
        If PictureBox2.Image Is Nothing Then PictureBox2.Image = New Bitmap(300, 300)
        Dim g2 As Graphics = PictureBox2.CreateGraphics()
        If e.Button = System.Windows.Forms.MouseButtons.Left Then
            'ドラッグ終了

            PictureBox1.Refresh()

            Dim p As Pen = New Pen(System.Drawing.Color.Black, 1)
            p.DashStyle = Drawing2D.DashStyle.Dash


            If chkFix.Checked = True Then
                Dim sRatio As Single = CInt(txtSH.Text) / CInt(txtSW.Text)
                g2.DrawRectangle(p, sPos.X, sPos.Y, ePos.X - sPos.X, (ePos.X - sPos.X) * sRatio)
            Else
                g2.DrawRectangle(p, sPos.X, sPos.Y, (ePos.X - sPos.X), ePos.Y - sPos.Y)
            End If
            g2.Dispose()
            p.Dispose()

            Dim sHeight As Integer
            If chkFix.Checked = True Then
                Dim sRatio As Single = CInt(txtSH.Text) / CInt(txtSW.Text)
                sHeight = CInt((ePos.X - sPos.X) * sRatio)
            Else
                sHeight = ePos.Y - sPos.Y
            End If
            ' MouseUp does not read e's position; the crop uses the last ePos set by MouseMove.
            Dim r As New Rectangle(sPos.X, sPos.Y, ePos.X - sPos.X, sHeight)

            '短すぎたら切り抜かない
            If ePos.X - sPos.X < 2 Or ePos.Y - sPos.Y < 2 Then Exit Sub

            Dim bmp As Bitmap = New Bitmap(PictureBox1.Image)

            'PictureBox2
            With PictureBox2
                If chkFix.Checked = True Then
                    Dim sRatio As Single = CInt(txtSH.Text) / CInt(txtSW.Text)
                    .Image = New Bitmap(ePos.X - sPos.X, CInt((ePos.X - sPos.X) * sRatio))
                Else
                    .Image = New Bitmap(ePos.X - sPos.X, ePos.Y - sPos.Y)
                End If


                .SizeMode = PictureBoxSizeMode.AutoSize ':画像をリサイズしない
                Dim g3 As Graphics = Graphics.FromImage(.Image)
                ' Copies pixel rectangle r of the capture to the top-left corner of the new image,
                ' which was sized to r.
                g3.DrawImage(bmp, 0, 0, r, GraphicsUnit.Pixel)
                bmp.Dispose()

                g3.Dispose()
            End With

        Else
            g2.Dispose()
        End If

        ' Runs on every mouse-up with any button, rebuilding PictureBox3 from PictureBox2, which
        ' is never Nothing here because of the 300x300 placeholder; non-numeric text in txtSW or
        ' txtSH throws InvalidCastException.
        PictureBox3.Height = CInt(txtSH.Text)
        PictureBox3.Width = CInt(txtSW.Text)
        PictureBox3.Image = New Bitmap(CInt(txtSW.Text), CInt(txtSH.Text))
        Dim g4 As Graphics = Graphics.FromImage(PictureBox3.Image)
        Dim r2 As New RectangleF(0, 0, CInt(txtSW.Text), CInt(txtSH.Text))
        g4.DrawImage(PictureBox2.Image, r2)
        g4.Dispose()
    End Sub

    Private Sub Form3_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Me.cmbExtent.Items.Add(".png")
        Me.cmbExtent.Items.Add(".jpg")
        cmbExtent.SelectedIndex = 0
        Me.Height = 90
        Me.Width = 50
    End Sub

    Private Sub cmdBlogSave_Click(sender As Object, e As EventArgs) Handles cmdBlogSave.Click

        Dim s As String = Now.ToString("yyyyMMddHHmmss")
        Dim sFilePath As String = ".\data\uploads\" & s & "_s.png"

        'Bitmapオブジェクトに描画する
        PictureBox3.Image.Save(sFilePath.Replace("\"c, IO.Path.DirectorySeparatorChar), System.Drawing.Imaging.ImageFormat.Png)

        ' Same 14-digit timestamp scheme as Button4, with an _s suffix marking the scaled copy.
        sImageFileName_s = s & "_s.png"

        Clipboard.SetText(sImageFileName_s)

        MessageBox.Show(sFilePath & "に出力しました。")

        Me.Close()
    End Sub

    Private Sub cmdBoth_Click(sender As Object, e As EventArgs) Handles cmdBoth.Click
        ' PerformClick runs the full-size save and closes the form, then the next line points
        ' sImageFileName_s at that same full-size file name.
        Button4.PerformClick()
        sImageFileName_s = sImageFileName
    End Sub
End Class
