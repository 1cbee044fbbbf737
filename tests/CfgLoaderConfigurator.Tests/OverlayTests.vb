''' <summary>
''' Drives the overlay wizard form through its own controls and checks the pictures it produces:
''' opening it from the main window, converting a loaded background, saving an overlay and dragging
''' its boxes. Picture writes a solid-colour bitmap of a given size and format into the folder the
''' constructor creates, and the tests put its path into the wizard's text boxes. Mouse raises the
''' picture box's protected mouse handlers by reflection, so a drag has to be sent as Down, Move, Up
''' in that order. The first test works on the application's default form instances, whose state
''' outlives the test; the others build and dispose their own wizard.
''' </summary>
Public Class OverlayTests
    Private ReadOnly dir As String = IO.Path.Combine(IO.Path.GetTempPath(), "overlaytests")

    Public Sub New()
        IO.Directory.CreateDirectory(dir)
    End Sub

    Private Function Picture(ByVal name As String, ByVal w As Integer, ByVal h As Integer, ByVal c As Color, ByVal fmt As Imaging.ImageFormat) As String
        Dim path As String = IO.Path.Combine(dir, name)
        Using bm As New Bitmap(w, h, Imaging.PixelFormat.Format32bppArgb), g As Graphics = Graphics.FromImage(bm)
            g.Clear(c)
            bm.Save(path, fmt)
        End Using
        Return path
    End Function

    Private Shared Sub Mouse(ByVal wiz As Form4, ByVal what As String, ByVal x As Integer, ByVal y As Integer)
        ' The handlers are protected on Control, so reflection calls them directly with the left
        ' button held at the given point.
        GetType(Control).GetMethod("OnMouse" & what, Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(wiz.PictureBox1, New Object() {New MouseEventArgs(MouseButtons.Left, 1, x, y, 0)})
    End Sub

    <Fact>
    Public Sub MainWindowOpensOneWizardAndCloseHidesItWithInstructions()
        My.MyProject.Forms.Form1.MenuOverlay.PerformClick()
        Dim wiz As Form4 = My.MyProject.Forms.Form4
        Assert.True(wiz.Visible)
        Assert.Equal("Configurable USB Loader Overlay Wizard", wiz.Text)
        wiz.But_inst.PerformClick()
        Dim inst As Form = Application.OpenForms.OfType(Of Form5)().Single()
        Assert.True(inst.Visible)
        Assert.StartsWith("1. Load a background", CType(inst, Form5).Label2.Text)
        wiz.But_Exit.PerformClick()
        Assert.False(wiz.Visible OrElse inst.Visible)
        My.MyProject.Forms.Form1.MenuOverlay.PerformClick()
        ' The menu hands back the same instance, so exiting only hid the wizard.
        Assert.Same(wiz, My.MyProject.Forms.Form4)
        wiz.But_inst.PerformClick()
        wiz.Close()
        ' Close behaves like exit: the wizard is hidden rather than disposed, and the instructions
        ' window goes with it.
        Assert.False(wiz.IsDisposed OrElse wiz.Visible OrElse inst.Visible)
    End Sub

    <Theory>
    <InlineData("jpeg.jpg", 800, 600, 640)>
    <InlineData("big.png", 1000, 600, 800)>
    <InlineData("narrow.png", 600, 480, 640)>
    Public Sub OpenBackgroundConvertsToA480HighPng(ByVal name As String, ByVal w As Integer, ByVal h As Integer, ByVal expected As Integer)
        Using wiz As New Form4
            wiz.Show()
            ' A 32-bit PNG needs no conversion, only resizing; a JPEG must be converted.
            wiz.Txt_bg.Text = Picture(name, w, h, Color.Blue, If(name.EndsWith(".jpg"), Imaging.ImageFormat.Jpeg, Imaging.ImageFormat.Png))
            ' The resize branches offer the loaded file's own name; Mono's overwrite question is
            ' not among the open forms that Accepting answers.
            wiz.SaveFileDialog1.OverwritePrompt = False
            Accepting(AddressOf wiz.OpenBackground)
            Assert.Equal(IO.Path.ChangeExtension(wiz.Txt_bg.Text, ".png"), wiz.Txt_bg.Text)
            Using saved As Image = Image.FromFile(wiz.Txt_bg.Text)
                ' The 800x600 and 1000x600 inputs scale by 480/600 to widths 640 and 800; the
                ' 600x480 one, already 480 high, still ends 640 wide.
                Assert.Equal(New Size(expected, 480), saved.Size)
            End Using
            Assert.Equal(New Size(expected, 480), wiz.PictureBox1.Image.Size)
            Assert.Equal("Native(" & expected & ")", wiz.Wid_nat.Text)
        End Using
    End Sub

    <Fact>
    Public Sub SavedOverlayHasTheBoxColoursOnTransparent()
        Using wiz As New Form4
            wiz.Show()
            wiz.Wid_854.Checked = True
            wiz.But_box_con.Checked = True
            wiz.Alp_int_con.Value = 100
            wiz.Txt_but.Text = Picture("buttons.png", 40, 20, Color.Lime, Imaging.ImageFormat.Png)
            Accepting(AddressOf wiz.But_Load_but.PerformClick)
            wiz.But_draw_but.Checked = True
            wiz.Txt_ol.Text = IO.Path.Combine(dir, "overlay.png")
            ' Deleting first ensures that the file read below comes from this save.
            IO.File.Delete(wiz.Txt_ol.Text)
            Accepting(AddressOf wiz.But_Save_ol.PerformClick)
            Using ol As New Bitmap(wiz.Txt_ol.Text)
                Assert.Equal(New Size(854, 480), ol.Size)
                Dim con As Point = wiz.rect_con.Location + New Size(wiz.rect_con.Width \ 2, wiz.rect_con.Height \ 2)
                ' The console box centre must be black at alpha 100, the value set above.
                Assert.Equal(Color.FromArgb(100, 0, 0, 0).ToArgb(), ol.GetPixel(con.X, con.Y).ToArgb())
                Assert.Equal(New Size(40, 20), wiz.rect_butim.Size)
                Assert.Equal(Color.Lime.ToArgb(), ol.GetPixel(wiz.rect_butim.X + 20, wiz.rect_butim.Y + 10).ToArgb())
                ' A corner and the inside of the cover box stay fully transparent.
                Assert.Equal(0, ol.GetPixel(2, 2).A)
                Assert.Equal(0, ol.GetPixel(wiz.rect_cov.X + 50, wiz.rect_cov.Y + 50).A)
            End Using
        End Using
    End Sub

    <Fact>
    Public Sub DraggingAnEdgeResizesAndResetPutsTheBoxBack()
        Using wiz As New Form4
            wiz.Show()
            wiz.But_box_cov.Checked = True
            Dim start As Rectangle = wiz.rect_cov
            ' Grabbed 3 pixels inside the right edge, within the grab band.
            Mouse(wiz, "Down", start.Right - 3, start.Y + 40)
            Mouse(wiz, "Move", start.Right - 3 - 50, start.Y + 60)
            Mouse(wiz, "Up", start.Right - 3 - 50, start.Y + 60)
            ' The edge lands under the pointer rather than keeping the 3-pixel grab offset: the
            ' pointer ends at start.Right - 53, which becomes the last column, so Right falls by
            ' 52.
            Assert.Equal(New Rectangle(start.X, start.Y, start.Width - 52, start.Height), wiz.rect_cov)
            ' A grab in the middle moves the box, clamped to the picture.
            Mouse(wiz, "Down", start.X + 20, start.Y + 20)
            Mouse(wiz, "Move", 2000, 2000)
            Mouse(wiz, "Up", 2000, 2000)
            ' The box stops flush with the bottom-right of the 640x480 picture and keeps the width
            ' the resize left.
            Assert.Equal(New Point(640 - wiz.rect_cov.Width, 480 - start.Height), wiz.rect_cov.Location)
            wiz.But_default.PerformClick()
            Assert.Equal(start, wiz.rect_cov)
        End Using
    End Sub
End Class
