Imports System.Reflection

Public Class Form3Tests

    ''' <summary>
    ''' Shot is built once and shared by every crop, so the expected pixels can be read from it
    ''' directly.
    ''' </summary>
    Private Shared ReadOnly Shot As Bitmap = MakeShot()

    ''' <summary>A picture whose every pixel tells its place.</summary>
    Private Shared Function MakeShot() As Bitmap
        ' At 200 by 150, x stays at or under 199 and y at or under 149, both within the 0 to 255
        ' range that Color.FromArgb accepts.
        Dim bmp As New Bitmap(200, 150)
        For x As Integer = 0 To 199
            For y As Integer = 0 To 149
                bmp.SetPixel(x, y, Color.FromArgb(x, y, 0))
            Next
        Next
        Return bmp
    End Function

    Private Shared Sub Mouse(pb As PictureBox, name As String, x As Integer, y As Integer, Optional button As MouseButtons = MouseButtons.Left)
        ' Calls Control's protected mouse handler of that name by reflection, with one click and
        ' no wheel delta. Form3's handlers then run without a real pointer or a shown window.
        GetType(Control).GetMethod(name, BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(pb, {New MouseEventArgs(button, 1, x, y, 0)})
    End Sub

    ''' <summary>
    ''' Opens Form3 from Form1, puts Shot into PictureBox1 as the capture would (the clipboard passes
    ''' no image under Mono) and drags from (10, 20) to (x, y).
    ''' </summary>
    Private Shared Function Crop(fix As Boolean, x As Integer, y As Integer) As Form3
        Ui.Main().mnuCapture.PerformClick()
        Dim f As Form3 = Application.OpenForms.OfType(Of Form3).Single()
        ' AutoSize keeps the box the same size as the image, so each point in the box is the same
        ' pixel of Shot.
        f.PictureBox1.SizeMode = PictureBoxSizeMode.AutoSize
        f.PictureBox1.Image = Shot
        f.chkFix.Checked = fix
        Mouse(f.PictureBox1, "OnMouseDown", 10, 20)
        ' The drag passes a midway point before its end, and the button comes up 5 pixels further
        ' on. The crop for (110, 70) is still 100 by 50, so its far corner comes from the last
        ' move.
        Mouse(f.PictureBox1, "OnMouseMove", x \ 2, y \ 2)
        Mouse(f.PictureBox1, "OnMouseMove", x, y)
        Mouse(f.PictureBox1, "OnMouseUp", x + 5, y + 5)
        Return f
    End Function

    Private Shared Sub AssertCutOut(img As Image, width As Integer, height As Integer)
        ' The corner pixels show that the cut starts at (10, 20) and spans exactly width by
        ' height. For 100 by 50, the far corner is Shot's pixel (109, 69).
        Dim bmp As Bitmap = DirectCast(img, Bitmap)
        Assert.Equal(New Size(width, height), bmp.Size)
        Assert.Equal(Shot.GetPixel(10, 20), bmp.GetPixel(0, 0))
        Assert.Equal(Shot.GetPixel(10 + width - 1, 20 + height - 1), bmp.GetPixel(width - 1, height - 1))
    End Sub

    <Fact>
    Sub DragCutsOutTheRegionAndScalesIt()
        Run(Sub()
                Dim f As Form3 = Crop(False, 110, 70)
                AssertCutOut(f.PictureBox2.Image, 100, 50)
                ' The scaled copy is 280 by 180, with chkFix on or off.
                Assert.Equal(New Size(280, 180), f.PictureBox3.Image.Size)

                f.Close()
                ' With chkFix on, the move to (150, 40) gives a width of 140. The height then
                ' follows the 280:180 ratio: 140 × 180 / 280 = 90, not the 20 pixels dragged.
                f = Crop(True, 150, 40)
                AssertCutOut(f.PictureBox2.Image, 140, 90)
                Assert.Equal(New Size(280, 180), f.PictureBox3.Image.Size)

                ' A right click, or a click too short to crop, keeps the crop.
                Mouse(f.PictureBox1, "OnMouseUp", 50, 50, MouseButtons.Right)
                Mouse(f.PictureBox1, "OnMouseDown", 30, 30)
                Mouse(f.PictureBox1, "OnMouseUp", 30, 30)
                AssertCutOut(f.PictureBox2.Image, 140, 90)
            End Sub)
    End Sub

    ''' <summary>Clicks a save button and gives the name it hands on, after checking its file.</summary>
    Private Shared Function Saved(button As Button, size As Size) As String
        Dim texts As List(Of String) = Messages(DialogResult.OK, AddressOf button.PerformClick)
        ' The message is the written path followed by に出力しました。. Its backslashes become slashes so
        ' the path also resolves where "/" is the separator.
        Dim sPath As String = Assert.Single(texts).Replace("に出力しました。", "")
        Using png As New Bitmap(Path.GetFullPath(sPath.Replace("\", "/")))
            Assert.Equal(Imaging.ImageFormat.Png, png.RawFormat)
            Assert.Equal(size, png.Size)
        End Using
        Return Path.GetFileName(sPath.Replace("\", "/"))
    End Function

    <Fact>
    Sub SaveButtonsWriteTheFilesTheyHandOn()
        Run(Sub()
                Dim f As Form3 = Crop(False, 110, 70)
                Dim name As String = Saved(f.Button4, New Size(100, 50))
                Assert.Equal(Module1.sImageFileName, name)
                Assert.Equal(".\data\uploads\" & Module1.sImageFileName, Clipboard.GetText())

                f = Crop(False, 110, 70)
                f.txtSW.Text = "60"
                f.txtSH.Text = "30"
                ' The new sizes are typed first, then a mouse up with no drag follows. The small
                ' image saved next is 60 by 30, and only its name goes to the clipboard.
                Mouse(f.PictureBox1, "OnMouseUp", 0, 0)
                name = Saved(f.cmdBlogSave, New Size(60, 30))
                Assert.Equal(Module1.sImageFileName_s, name)
                Assert.EndsWith("_s.png", Module1.sImageFileName_s)
                Assert.Equal(Module1.sImageFileName_s, Clipboard.GetText())

                f = Crop(False, 110, 70)
                ' cmdBoth reports the full-size file and leaves both file names equal.
                name = Saved(f.cmdBoth, New Size(100, 50))
                Assert.Equal(Module1.sImageFileName, name)
                Assert.Equal(Module1.sImageFileName, Module1.sImageFileName_s)
            End Sub)
    End Sub

End Class
