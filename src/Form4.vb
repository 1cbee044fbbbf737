' Lets the user lay out an overlay on a 480-pixel-high background. OpenBackground loads the
' background into PictureBox1 and converts it first if needed, and the width options stretch or
' centre it while moving the boxes to match. The four rectangles rect_con, rect_cov, rect_but and
' rect_butim, in picture coordinates, are the shared layout state: MouseDown picks a drag mode and
' stores offsets, MouseMove applies it until MouseUp clears it, and with no drag MouseMove only
' sets the cursor. Paint and But_Save_ol_Click draw the same boxes in the same order, taking
' colours from the colour buttons' BackColor values; the save leaves out the background and writes
' onto a transparent bitmap. Form4_Load reads a language file once to set tooltips, captions and
' the strings table.
Imports System.Drawing.Imaging
Imports System.Drawing.Drawing2D

Public Class Form4
    ''' <summary>
    ''' native_name is the first part of Wid_nat's caption; OpenBackground adds the background width
    ''' and a closing bracket, giving for example "Native(853)", and Form4_Load replaces it with the
    ''' translated caption plus "(". The strings entries are used by position: 0 to 2 are the
    ''' prompts of the three conversion branches in OpenBackground, 3 starts every error message, 4
    ''' formats the right-click coordinates, 5 is the form title and 6 the instructions title.
    ''' Form4_Load can overwrite entries by index, so the order must not change.
    ''' </summary>
    Dim native_name As String = "Native(", strings() As String = {
        "The background must be a 32-bit PNG. It will be converted to 480 pixels high; choose where to save the PNG.",
        "The background must be 480 pixels high. It will be resized; choose where to save it.",
        "The background must be at least 640 pixels wide. It will be stretched to 640; choose where to save it.",
        "There was an error: ",
        "{0},{1}",
        "Configurable USB Loader Overlay Wizard",
        "Instructions for Overlay Wizard"}
    ''' <summary>
    ''' The buttons image from But_Load_but_Click; Nothing until one is loaded.
    ''' </summary>
    Dim but_image As Image
    ''' <summary>
    ''' One instructions window is created with the form and reused: But_inst_Click shows it and
    ''' But_Exit_Click only hides it, so this class does not recreate it.
    ''' </summary>
    Dim instructions As New Form5
    ''' <summary>
    ''' Set when the 640 width option is chosen; the next change to another width then shifts the
    ''' boxes back by half the width difference instead of scaling them, and clears the flag.
    ''' </summary>
    Dim prev_640 As Boolean

    Public Sub New()
        InitializeComponent()
        ' Gives the four rectangles their starting places before the form is shown, using
        ' PictureBox1's width as set by InitializeComponent; Nothing works as both arguments
        ' because the handler reads neither.
        But_default_Click(Nothing, Nothing)
    End Sub

    Private Sub F3KeyDown(ByVal sender As Object, ByVal e As KeyEventArgs) Handles Me.KeyDown
        ' F3 hands this form to Form1.WhatsNewToggle; other keys are ignored here.
        If e.KeyCode = Keys.F3 Then
            Form1.WhatsNewToggle(Me, Nothing)
        End If
    End Sub

    'Begin drag functionality
    Private Enum Dragging
        ''' <summary>
        ''' None means no drag is in progress, and MouseMove then only updates the cursor. Each
        ''' other value pairs a box with the part grabbed: COV values act on rect_cov, CON on
        ''' rect_con, BUTIM on rect_butim and BUT on rect_but. As the MouseMove cases show, a
        ''' compass suffix names the corner or edge that follows the pointer (NW moves left and top,
        ''' E only the right edge), while M moves the whole box without resizing it.
        ''' </summary>
        None
        COVNW
        COVN
        COVNE
        COVE
        COVSE
        COVS
        COVSW
        COVW
        COVM
        CONNW
        CONN
        CONNE
        CONE
        CONSE
        CONS
        CONSW
        CONW
        CONM
        BUTNW
        BUTN
        BUTNE
        BUTE
        BUTSE
        BUTS
        BUTSW
        BUTW
        BUTM
        BUTIMNW
        BUTIMN
        BUTIMNE
        BUTIME
        BUTIMSE
        BUTIMS
        BUTIMSW
        BUTIMW
        BUTIMM
    End Enum
    ''' <summary>
    ''' Box positions in PictureBox1 pixels, with x from 0 to the picture width and y from 0 to 480;
    ''' the drag code keeps them inside that area. rect_butim's size comes from the loaded buttons
    ''' image and can then be dragged like the others.
    ''' </summary>
    Public rect_con, rect_cov, rect_but, rect_butim As Rectangle
    ''' <summary>
    ''' How far the pointer can be from an edge and still count as on it, checked on both sides;
    ''' with 4 the grab band is 9 pixels wide, from 4 outside the edge to 4 inside.
    ''' </summary>
    Dim edge_band As Integer = 4
    ''' <summary>
    ''' drag is set by MouseDown and cleared by a left MouseUp. For a resize, offset_x and offset_y
    ''' hold the box's width and height at the moment of grabbing, which is the ratio Shift keeps.
    ''' For a move they hold the pointer's position inside the box, so the box does not jump to the
    ''' pointer.
    ''' </summary>
    Dim drag As Dragging, offset_x As Integer, offset_y As Integer

    ''' <summary>
    ''' Loads the file named in Txt_bg into PictureBox1. The image must end up a 32-bit ARGB PNG,
    ''' 480 high and at least 640 wide; if it is not, the user is asked where to save a converted
    ''' copy, which then becomes the background and Txt_bg's path. Cancelling that dialog leaves the
    ''' previous background and boxes as they were. When native width is checked and a background
    ''' was already shown, the boxes are rescaled to the new width.
    ''' </summary>
    Sub OpenBackground()
        'try
        Try
            'load
            Dim Img As Image
            ' The whole file is read into memory first, so the image does not keep the file open;
            ' this lets a converted copy be saved over the same path below. The stream is left
            ' open because Image.FromStream needs it for as long as the image is used.
            Dim bgms As New IO.MemoryStream(IO.File.ReadAllBytes(Txt_bg.Text))
            Img = System.Drawing.Image.FromStream(bgms)
            Dim bg_w As Integer
            ' Zero means no rescale. It becomes the old picture's width only when an image was
            ' shown and native width is checked, and the translation step near the end runs only
            ' when it is not zero.
            bg_w = 0
            ' Any non-PNG file, such as a JPEG, or a PNG with another pixel layout, such as
            ' 24-bit, takes this branch, which converts format and size in one step.
            If Not Img.RawFormat.Equals(ImageFormat.Png) OrElse Not Img.PixelFormat = PixelFormat.Format32bppArgb Then
                MsgBox(strings(0))
                ' Offers the original path with its extension changed to .png as the default save
                ' name.
                SaveFileDialog1.FileName = IO.Path.ChangeExtension(Txt_bg.Text, ".png")
                If SaveFileDialog1.ShowDialog() = DialogResult.OK Then
                    Dim new_width As Integer, temp_bm As Bitmap, temp_g As Graphics
                    ' Scales the width by the same factor that brings the height to 480, keeping
                    ' the aspect ratio. 800x600 gives 640; 1920x1080 gives 853.33, which CInt
                    ' rounds to 853; a square 1000x1000 gives 480, which the next line raises to
                    ' 640, so the image is stretched sideways.
                    new_width = CInt(Img.Width * 480 / Img.Height)
                    If new_width < 640 Then new_width = 640
                    ' The copy is drawn into a new 32-bit ARGB bitmap, so the saved PNG passes the
                    ' format check the next time it is opened.
                    temp_bm = New Bitmap(new_width, 480, PixelFormat.Format32bppArgb)
                    temp_g = Graphics.FromImage(temp_bm)
                    temp_g.DrawImage(Img, 0, 0, new_width, 480)
                    temp_g.Dispose()
                    ' The source image is released before the copy is saved, since the copy is
                    ' fully drawn by then.
                    Img.Dispose()
                    temp_bm.Save(SaveFileDialog1.FileName, ImageFormat.Png)
                    If Not PictureBox1.Image Is Nothing Then
                        ' The old width is read before the old image is disposed because the
                        ' rescale step near the end needs it. Only native mode needs it, since
                        ' there the picture width equals the image width.
                        If Wid_nat.Checked Then bg_w = PictureBox1.Image.Width
                        PictureBox1.Image.Dispose()
                    End If
                    ' The new bitmap stays as the picture's image and is disposed only when a
                    ' later background replaces it.
                    PictureBox1.Image = temp_bm
                    Wid_nat.Text = native_name & new_width & ")"
                    Wid_nat.Enabled = True
                    ' Txt_bg now names the converted file, so the next load reads the copy and not
                    ' the original.
                    Txt_bg.Text = SaveFileDialog1.FileName
                End If
            ElseIf Not Img.Height = 480 Then
                'must resize
                MsgBox(strings(1))
                ' This branch runs for a 32-bit PNG whose height is not 480. The default save name
                ' is the original path itself; saving over it works because the file's bytes were
                ' read into memory at the start.
                SaveFileDialog1.FileName = Txt_bg.Text
                If SaveFileDialog1.ShowDialog() = DialogResult.OK Then
                    Dim new_width As Integer, temp_bm As Bitmap, temp_g As Graphics
                    ' Same scaling as the first branch: 1280x960 becomes 640x480, and 1600x900
                    ' becomes 853x480.
                    new_width = CInt(Img.Width * 480 / Img.Height)
                    If new_width < 640 Then new_width = 640
                    temp_bm = New Bitmap(new_width, 480, PixelFormat.Format32bppArgb)
                    temp_g = Graphics.FromImage(temp_bm)
                    temp_g.DrawImage(Img, 0, 0, new_width, 480)
                    temp_g.Dispose()
                    Img.Dispose()
                    temp_bm.Save(SaveFileDialog1.FileName, ImageFormat.Png)
                    If Not PictureBox1.Image Is Nothing Then
                        If Wid_nat.Checked Then bg_w = PictureBox1.Image.Width
                        PictureBox1.Image.Dispose()
                    End If
                    PictureBox1.Image = temp_bm
                    Wid_nat.Text = native_name & new_width & ")"
                    Wid_nat.Enabled = True
                    Txt_bg.Text = SaveFileDialog1.FileName
                End If
            ElseIf Img.Width < 640 Then
                'must resize
                MsgBox(strings(2))
                ' This branch runs for a 32-bit PNG that is already 480 high but narrower than
                ' 640.
                SaveFileDialog1.FileName = Txt_bg.Text
                If SaveFileDialog1.ShowDialog() = DialogResult.OK Then
                    Dim temp_bm As Bitmap, temp_g As Graphics
                    ' The target is fixed at 640x480, so the width is stretched without keeping
                    ' the ratio; a 600x480 image is widened by 40 pixels.
                    temp_bm = New Bitmap(640, 480, PixelFormat.Format32bppArgb)
                    temp_g = Graphics.FromImage(temp_bm)
                    temp_g.DrawImage(Img, 0, 0, 640, 480)
                    temp_g.Dispose()
                    Img.Dispose()
                    temp_bm.Save(SaveFileDialog1.FileName, ImageFormat.Png)
                    If Not PictureBox1.Image Is Nothing Then
                        If Wid_nat.Checked Then bg_w = PictureBox1.Image.Width
                        PictureBox1.Image.Dispose()
                    End If
                    PictureBox1.Image = temp_bm
                    Wid_nat.Text = native_name & "640)"
                    Wid_nat.Enabled = True
                    Txt_bg.Text = SaveFileDialog1.FileName
                End If
            Else
                'Ready to use
                If Not PictureBox1.Image Is Nothing Then
                    ' No conversion: a valid image replaces the old one directly, and no file
                    ' dialog appears.
                    If Wid_nat.Checked Then bg_w = PictureBox1.Image.Width
                    PictureBox1.Image.Dispose()
                End If
                ' Img is kept as the picture's image, which is why it is not disposed in this
                ' branch.
                PictureBox1.Image = Img
                Wid_nat.Text = native_name & Img.Width & ")"
                Wid_nat.Enabled = True
            End If

            'translate
            Dim scroll_width As Integer = 20
            ' The form is made 20 pixels wider than the picture, plus the scrollbar width when the
            ' vertical scrollbar shows, so the picture is not covered. Wid_CheckedChanged uses the
            ' same margin.
            If Me.VerticalScroll.Visible Then
                scroll_width += SystemInformation.VerticalScrollBarWidth
            End If

            'Translate for new background
            If Not bg_w = 0 Then
                ' Only X and Width of each box are scaled, by the new width over the old; the
                ' height is fixed at 480, so Y and Height stay. Going from an 800-wide background
                ' to a 640-wide one, rect_cov's X of 440 becomes 352 and its width of 176 becomes
                ' 140.8, rounded to 141.
                Dim new_w As Integer
                new_w = PictureBox1.Image.Width
                rect_con.X = CInt((rect_con.X * new_w / bg_w))
                rect_con.Width = CInt((rect_con.Width * new_w / bg_w))
                rect_cov.X = CInt((rect_cov.X * new_w / bg_w))
                rect_cov.Width = CInt((rect_cov.Width * new_w / bg_w))
                rect_but.X = CInt((rect_but.X * new_w / bg_w))
                rect_but.Width = CInt((rect_but.Width * new_w / bg_w))
                rect_butim.X = CInt((rect_butim.X * new_w / bg_w))
                rect_butim.Width = CInt((rect_butim.Width * new_w / bg_w))

                ' Only native mode reaches this step, and here the form, panel and picture follow
                ' the new width. The other width modes keep their own width and stretch or centre
                ' the image.
                Width = new_w + scroll_width
                Panel1.Width = new_w + 4
                PictureBox1.Width = new_w
                PictureBox1.Height = 480
            End If
        Catch ex As Exception
            ' Any failure in reading, decoding, converting or saving ends here with strings(3) and
            ' the exception's message. Steps already done before the failure, such as a saved
            ' copy, are not undone.
            MsgBox(strings(3) & ex.Message)
        End Try
    End Sub

    Private Sub But_Load_bg_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles But_Load_bg.Click
        ' The dialog opens at the path already in Txt_bg, and the background loads only when a
        ' file is confirmed.
        OpenFileDialog1.FileName = Txt_bg.Text
        If OpenFileDialog1.ShowDialog() = DialogResult.OK Then
            Txt_bg.Text = OpenFileDialog1.FileName
            OpenBackground()
        End If
    End Sub

    ''' <summary>
    ''' Loads the picked buttons image at its own size where the image box stands, and makes
    ''' But_draw_but usable. Errors show strings(3) followed by the exception text.
    ''' </summary>
    Private Sub But_Load_but_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles But_Load_but.Click
        ' The dialog opens at Txt_but's path; cancelling leaves the current image and box
        ' untouched.
        OpenFileDialog1.FileName = Txt_but.Text
        If OpenFileDialog1.ShowDialog() = DialogResult.OK Then
            Try
                ' Read through a MemoryStream, as in OpenBackground, so the file is not held open.
                but_image = Image.FromStream(New IO.MemoryStream(IO.File.ReadAllBytes(OpenFileDialog1.FileName)))
                Txt_but.Text = OpenFileDialog1.FileName
                rect_butim.Size = but_image.Size
                ' Paint and But_Save_ol_Click draw but_image only while But_draw_but is checked,
                ' and MouseDown and MouseMove treat rect_butim as grabbable only then, so enabling
                ' the option here is what lets the image take part.
                But_draw_but.Enabled = True
            Catch ex As Exception
                ' A failed read or decode leaves but_image, Txt_but and rect_butim as they were,
                ' since each assignment follows the load.
                MsgBox(strings(3) & ex.Message)
            End Try
        End If
    End Sub

    ''' <summary>
    ''' Starting boxes, laid out for a 640-wide screen and centred in a wider preview, the way
    ''' leaving 640 mode shifts them. The buttons image keeps its size.
    ''' </summary>
    Private Sub But_default_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles But_default.Click
        ' Left edge of a 640-wide area centred in the picture, found by integer division. With a
        ' width of 854 it is 107, so rect_con starts at 123; with a width of 640 it is 0.
        Dim x As Integer = (PictureBox1.Width - 640) \ 2
        ' Fixed starting boxes within that 640x480 area. For example, the button box runs from y
        ' 400 to 464 and spans 608 of the 640 pixels, leaving 16 on each side.
        rect_con = New Rectangle(x + 16, 32, 400, 352)
        rect_cov = New Rectangle(x + 440, 48, 176, 248)
        rect_but = New Rectangle(x + 16, 400, 608, 64)
        ' Only rect_butim's location is reset, to 8 pixels inside the button box's top-left
        ' corner; its size stays that of the loaded image.
        rect_butim.Location = New Point(x + 24, 408)
        ' Forces a repaint so the reset shows at once rather than on the next timer tick.
        PictureBox1.Invalidate()
    End Sub

    ''' <summary>
    ''' Hides rather than closes, so box layout, colours and loaded images are still there when the
    ''' wizard is shown again. The instructions window is hidden too, and its title is set from
    ''' strings(6).
    ''' </summary>
    Private Sub But_Exit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles But_Exit.Click
        instructions.Text = strings(6)
        instructions.Hide()
        Me.Hide()
    End Sub

    ''' <summary>
    ''' The title bar's close box does what Close does.
    ''' </summary>
    Private Sub Form4_FormClosing(ByVal sender As Object, ByVal e As FormClosingEventArgs) Handles Me.FormClosing
        ' Closing for other reasons, such as the application shutting down, is not cancelled, so
        ' the form can still end.
        If e.CloseReason = CloseReason.UserClosing Then
            e.Cancel = True
            But_Exit_Click(sender, e)
        End If
    End Sub

    ''' <summary>
    ''' Show is modeless, so the wizard stays usable while the instructions are open.
    ''' </summary>
    Private Sub But_inst_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles But_inst.Click
        instructions.Show()
    End Sub

    ''' <summary>
    ''' Each colour button stores its setting in its own BackColor, which Paint and
    ''' But_Save_ol_Click read for pens and brushes. The dialog opens on the current colour, and the
    ''' chosen colour takes its alpha from Alp_bor_con, which must be 0 to 255 for Color.FromArgb.
    ''' The text colour then flips for legibility: GetBrightness is the HSL lightness, so pure
    ''' yellow gives exactly 0.5 and gets white text, while white gives 1 and gets black text.
    ''' </summary>
    Private Sub Col_bor_con_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Col_bor_con.Click
        ColorDialog1.Color = Col_bor_con.BackColor
        If ColorDialog1.ShowDialog() = Windows.Forms.DialogResult.OK Then
            Col_bor_con.BackColor = Color.FromArgb(Convert.ToInt32(Alp_bor_con.Value), ColorDialog1.Color)
            If Col_bor_con.BackColor.GetBrightness() > 0.5 Then
                Col_bor_con.ForeColor = Color.Black
            Else
                Col_bor_con.ForeColor = Color.White
            End If
        End If
    End Sub
    ''' <summary>
    ''' Replaces only the alpha, keeping the red, green and blue of the current colour. The text
    ''' colour is not recomputed, and this handler does not invalidate the picture.
    ''' </summary>
    Private Sub Alp_bor_con_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Alp_bor_con.ValueChanged
        Col_bor_con.BackColor = Color.FromArgb(Convert.ToInt32(Alp_bor_con.Value), Col_bor_con.BackColor)
    End Sub
    ''' <summary>
    ''' Same flow as the console border, for the pen of the button box, with alpha from Alp_bor_but.
    ''' </summary>
    Private Sub Col_bor_but_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Col_bor_but.Click
        ColorDialog1.Color = Col_bor_but.BackColor
        If ColorDialog1.ShowDialog() = Windows.Forms.DialogResult.OK Then
            Col_bor_but.BackColor = Color.FromArgb(Convert.ToInt32(Alp_bor_but.Value), ColorDialog1.Color)
            If Col_bor_but.BackColor.GetBrightness() > 0.5 Then
                Col_bor_but.ForeColor = Color.Black
            Else
                Col_bor_but.ForeColor = Color.White
            End If
        End If
    End Sub
    ''' <summary>
    ''' Alpha of the button box border; a value of 128 over red gives a half-transparent red border
    ''' in both the preview and the saved overlay.
    ''' </summary>
    Private Sub Alp_bor_but_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Alp_bor_but.ValueChanged
        Col_bor_but.BackColor = Color.FromArgb(Convert.ToInt32(Alp_bor_but.Value), Col_bor_but.BackColor)
    End Sub
    ''' <summary>
    ''' Border colour of the cover box, used by the pen in Paint and in the saved overlay.
    ''' </summary>
    Private Sub Col_bor_cov_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Col_bor_cov.Click
        ColorDialog1.Color = Col_bor_cov.BackColor
        If ColorDialog1.ShowDialog() = Windows.Forms.DialogResult.OK Then
            Col_bor_cov.BackColor = Color.FromArgb(Convert.ToInt32(Alp_bor_cov.Value), ColorDialog1.Color)
            If Col_bor_cov.BackColor.GetBrightness() > 0.5 Then
                Col_bor_cov.ForeColor = Color.Black
            Else
                Col_bor_cov.ForeColor = Color.White
            End If
        End If
    End Sub
    ''' <summary>
    ''' Alpha for the cover border; 0 leaves the border fully transparent, so only the fill shows.
    ''' </summary>
    Private Sub Alp_bor_cov_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Alp_bor_cov.ValueChanged
        Col_bor_cov.BackColor = Color.FromArgb(Convert.ToInt32(Alp_bor_cov.Value), Col_bor_cov.BackColor)
    End Sub

    ''' <summary>
    ''' Interior colours feed a SolidBrush, while border colours feed a pen; this one fills the
    ''' console box.
    ''' </summary>
    Private Sub Col_int_con_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Col_int_con.Click
        ColorDialog1.Color = Col_int_con.BackColor
        If ColorDialog1.ShowDialog() = Windows.Forms.DialogResult.OK Then
            Col_int_con.BackColor = Color.FromArgb(Convert.ToInt32(Alp_int_con.Value), ColorDialog1.Color)
            If Col_int_con.BackColor.GetBrightness() > 0.5 Then
                Col_int_con.ForeColor = Color.Black
            Else
                Col_int_con.ForeColor = Color.White
            End If
        End If
    End Sub
    ''' <summary>
    ''' Alpha for the console fill. A low value lets the background show through the box in the
    ''' preview, and the saved overlay keeps the same partial transparency.
    ''' </summary>
    Private Sub Alp_int_con_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Alp_int_con.ValueChanged
        Col_int_con.BackColor = Color.FromArgb(Convert.ToInt32(Alp_int_con.Value), Col_int_con.BackColor)
    End Sub

    ''' <summary>
    ''' Fill colour of the button box, with alpha from Alp_int_but.
    ''' </summary>
    Private Sub Col_int_but_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Col_int_but.Click
        ColorDialog1.Color = Col_int_but.BackColor
        If ColorDialog1.ShowDialog() = Windows.Forms.DialogResult.OK Then
            Col_int_but.BackColor = Color.FromArgb(Convert.ToInt32(Alp_int_but.Value), ColorDialog1.Color)
            If Col_int_but.BackColor.GetBrightness() > 0.5 Then
                Col_int_but.ForeColor = Color.Black
            Else
                Col_int_but.ForeColor = Color.White
            End If
        End If
    End Sub
    ''' <summary>
    ''' Same alpha rule as the other pickers, here for the button box fill.
    ''' </summary>
    Private Sub Alp_int_but_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Alp_int_but.ValueChanged
        Col_int_but.BackColor = Color.FromArgb(Convert.ToInt32(Alp_int_but.Value), Col_int_but.BackColor)
    End Sub

    ''' <summary>
    ''' Fill colour of the cover box, with alpha from Alp_int_cov.
    ''' </summary>
    Private Sub Col_int_cov_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Col_int_cov.Click
        ColorDialog1.Color = Col_int_cov.BackColor
        If ColorDialog1.ShowDialog() = Windows.Forms.DialogResult.OK Then
            Col_int_cov.BackColor = Color.FromArgb(Convert.ToInt32(Alp_int_cov.Value), ColorDialog1.Color)
            If Col_int_cov.BackColor.GetBrightness() > 0.5 Then
                Col_int_cov.ForeColor = Color.Black
            Else
                Col_int_cov.ForeColor = Color.White
            End If
        End If
    End Sub
    ''' <summary>
    ''' Alpha for the cover fill, replacing only the alpha of Col_int_cov's colour.
    ''' </summary>
    Private Sub Alp_int_cov_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Alp_int_cov.ValueChanged
        Col_int_cov.BackColor = Color.FromArgb(Convert.ToInt32(Alp_int_cov.Value), Col_int_cov.BackColor)
    End Sub


    ''' <summary>
    ''' Runs for each of the four width options. It first picks the target width, then moves or
    ''' scales the boxes based on the picture's current width, and only then resizes the picture, so
    ''' the old width can still be read during the translation.
    ''' </summary>
    Private Sub Wid_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Wid_nat.CheckedChanged, Wid_640.CheckedChanged, Wid_854.CheckedChanged, Wid_800.CheckedChanged
        'set width
        Dim termwidth As Integer
        If Wid_640.Checked Then
            termwidth = 640
            ' In 640 mode the picture is 640 wide and the background is shown centred at its own
            ' size, so a wider background shows only its middle 640 columns; the boxes are shifted
            ' to match that window.
            PictureBox1.SizeMode = PictureBoxSizeMode.CenterImage
        ElseIf Wid_800.Checked Then
            termwidth = 800
            ' The 800, 854 and native modes stretch the 480-high background to the chosen width.
            PictureBox1.SizeMode = PictureBoxSizeMode.StretchImage
        ElseIf Wid_854.Checked Then
            termwidth = 854
            PictureBox1.SizeMode = PictureBoxSizeMode.StretchImage
        ElseIf Wid_nat.Checked Then
            ' Native width is the background's own pixel width.
            termwidth = PictureBox1.Image.Width
            PictureBox1.SizeMode = PictureBoxSizeMode.StretchImage
        End If

        'translate
        Dim prevwidth As Integer
        prevwidth = PictureBox1.Width
        If Wid_640.Checked Then
            ' Entering 640 mode moves every box left by half the width difference, the same
            ' columns the centred image hides. From 854 wide the shift is (854-640)\2 = 107, so a
            ' box at x 123 moves to 16.
            rect_con.X -= ((prevwidth - 640) \ 2)
            rect_cov.X -= ((prevwidth - 640) \ 2)
            rect_but.X -= ((prevwidth - 640) \ 2)
            rect_butim.X -= ((prevwidth - 640) \ 2)
            prev_640 = True
        Else
            If prev_640 Then
                ' Leaving 640 mode moves every box right by half the new width's surplus over 640,
                ' reversing the earlier shift; going to 800 adds 80. Widths are left as they are.
                rect_con.X += ((termwidth - 640) \ 2)
                rect_cov.X += ((termwidth - 640) \ 2)
                rect_but.X += ((termwidth - 640) \ 2)
                rect_butim.X += ((termwidth - 640) \ 2)
                prev_640 = False
            Else
                ' Between two stretched widths, X and Width scale by the ratio of the new width to
                ' the old, keeping each box over the same part of the stretched image. From 800 to
                ' 854, an X of 440 becomes 469.7, rounded to 470.
                rect_con.X = CInt(rect_con.X * termwidth / prevwidth)
                rect_con.Width = CInt(rect_con.Width * termwidth / prevwidth)
                rect_cov.X = CInt(rect_cov.X * termwidth / prevwidth)
                rect_cov.Width = CInt(rect_cov.Width * termwidth / prevwidth)
                rect_but.X = CInt(rect_but.X * termwidth / prevwidth)
                rect_but.Width = CInt(rect_but.Width * termwidth / prevwidth)
                rect_butim.X = CInt(rect_butim.X * termwidth / prevwidth)
                rect_butim.Width = CInt(rect_butim.Width * termwidth / prevwidth)
            End If
        End If

        ' Same 20-pixel margin and scrollbar allowance as in OpenBackground.
        Dim scroll_width As Integer = 20
        If Me.VerticalScroll.Visible Then
            scroll_width += SystemInformation.VerticalScrollBarWidth
        End If
        ' Form, panel and picture follow the chosen width; the panel is 4 pixels wider than the
        ' picture, and the height stays at 480.
        Me.Width = termwidth + scroll_width
        Panel1.Width = termwidth + 4
        PictureBox1.Width = termwidth
        PictureBox1.Height = 480
    End Sub

    ''' <summary>
    ''' Draws the layout over the background on each repaint, in a fixed order: console box, button
    ''' box, cover box, buttons image, then clip lines, so later items cover earlier ones where they
    ''' overlap. But_Save_ol_Click repeats the first four steps so the saved overlay matches the
    ''' preview.
    ''' </summary>
    Private Sub PictureBox1_Paint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles PictureBox1.Paint
        If But_box_con.Checked Then
            'Draw console box
            Dim console_int As Brush, console_bor As Pen
            console_int = New System.Drawing.SolidBrush(Col_int_con.BackColor)
            ' The pen width comes from Wid_bor_con, and Inset alignment draws the stroke inside
            ' the outline, so a thick border does not grow the box beyond rect_con.
            console_bor = New System.Drawing.Pen(Col_bor_con.BackColor, Wid_bor_con.Value)
            console_bor.Alignment = Drawing2D.PenAlignment.Inset
            ' A non-zero Rnd_bor_con is the diameter of each corner arc, so the corner radius is
            ' half of it. The four quarter arcs run clockwise from the top-left corner, starting
            ' at 180 degrees, and CloseFigure joins them with straight edges. With rect_con at
            ' 16,32 and a value of 20, the first arc lies in the 20x20 square from 16,32 to 36,52.
            If Not Rnd_bor_con.Value = 0 Then
                Dim path As New GraphicsPath
                path.AddArc(rect_con.X, rect_con.Y, Rnd_bor_con.Value, Rnd_bor_con.Value, 180, 90)
                path.AddArc(rect_con.Right - Rnd_bor_con.Value, rect_con.Y, Rnd_bor_con.Value, Rnd_bor_con.Value, 270, 90)
                path.AddArc(rect_con.Right - Rnd_bor_con.Value, rect_con.Bottom - Rnd_bor_con.Value, Rnd_bor_con.Value, Rnd_bor_con.Value, 0, 90)
                path.AddArc(rect_con.X, rect_con.Bottom - Rnd_bor_con.Value, Rnd_bor_con.Value, Rnd_bor_con.Value, 90, 90)
                path.CloseFigure()
                e.Graphics.FillPath(console_int, path)
                e.Graphics.DrawPath(console_bor, path)
            Else
                ' With zero rounding, plain rectangle fill and outline calls are used instead of a
                ' path.
                e.Graphics.FillRectangle(console_int, rect_con)
                e.Graphics.DrawRectangle(console_bor, rect_con)
            End If
            ' The brush and pen are created for each paint and released here.
            console_int.Dispose()
            console_bor.Dispose()
        End If

        ' The button box follows the same steps, using Wid_bor_but and Rnd_bor_but.
        If But_box_but.Checked Then
            'Draw button box
            Dim button_int As Brush, button_bor As Pen
            button_int = New System.Drawing.SolidBrush(Col_int_but.BackColor)
            button_bor = New System.Drawing.Pen(Col_bor_but.BackColor, Wid_bor_but.Value)
            button_bor.Alignment = Drawing2D.PenAlignment.Inset
            If Not Rnd_bor_but.Value = 0 Then
                Dim path As New GraphicsPath
                path.AddArc(rect_but.X, rect_but.Y, Rnd_bor_but.Value, Rnd_bor_but.Value, 180, 90)
                path.AddArc(rect_but.Right - Rnd_bor_but.Value, rect_but.Y, Rnd_bor_but.Value, Rnd_bor_but.Value, 270, 90)
                path.AddArc(rect_but.Right - Rnd_bor_but.Value, rect_but.Bottom - Rnd_bor_but.Value, Rnd_bor_but.Value, Rnd_bor_but.Value, 0, 90)
                path.AddArc(rect_but.X, rect_but.Bottom - Rnd_bor_but.Value, Rnd_bor_but.Value, Rnd_bor_but.Value, 90, 90)
                path.CloseFigure()
                e.Graphics.FillPath(button_int, path)
                e.Graphics.DrawPath(button_bor, path)
            Else
                e.Graphics.FillRectangle(button_int, rect_but)
                e.Graphics.DrawRectangle(button_bor, rect_but)
            End If
            button_int.Dispose()
            button_bor.Dispose()
        End If

        ' The cover box is drawn last of the three boxes, so it covers the others where they
        ' overlap.
        If But_box_cov.Checked Then
            'Draw cover box
            Dim cover_int As Brush, cover_bor As Pen
            cover_int = New System.Drawing.SolidBrush(Col_int_cov.BackColor)
            cover_bor = New System.Drawing.Pen(Col_bor_cov.BackColor, Wid_bor_cov.Value)
            cover_bor.Alignment = Drawing2D.PenAlignment.Inset
            If Not Rnd_bor_cov.Value = 0 Then
                Dim path As New GraphicsPath
                path.AddArc(rect_cov.X, rect_cov.Y, Rnd_bor_cov.Value, Rnd_bor_cov.Value, 180, 90)
                path.AddArc(rect_cov.Right - Rnd_bor_cov.Value, rect_cov.Y, Rnd_bor_cov.Value, Rnd_bor_cov.Value, 270, 90)
                path.AddArc(rect_cov.Right - Rnd_bor_cov.Value, rect_cov.Bottom - Rnd_bor_cov.Value, Rnd_bor_cov.Value, Rnd_bor_cov.Value, 0, 90)
                path.AddArc(rect_cov.X, rect_cov.Bottom - Rnd_bor_cov.Value, Rnd_bor_cov.Value, Rnd_bor_cov.Value, 90, 90)
                path.CloseFigure()
                e.Graphics.FillPath(cover_int, path)
                e.Graphics.DrawPath(cover_bor, path)
            Else
                e.Graphics.FillRectangle(cover_int, rect_cov)
                e.Graphics.DrawRectangle(cover_bor, rect_cov)
            End If
            cover_int.Dispose()
            cover_bor.Dispose()
        End If

        If But_draw_but.Checked Then 'Draw buttons image
            ' The image is scaled to rect_butim, so dragging its edges stretches the image; it is
            ' drawn over all three boxes.
            e.Graphics.DrawImage(but_image, rect_butim)
        End If
        If But_draw_clip.Checked Then 'draw clipping lines
            Dim screen_x As Integer
            ' screen_x is the left edge of the centred 640 area, the part 640 mode keeps. With a
            ' width of 854 it is 107, and the orange lines fall at x 747 and x 106, just outside
            ' that area.
            screen_x = (PictureBox1.Width - 640) \ 2
            If PictureBox1.Width > 640 Then e.Graphics.DrawLine(Pens.Orange, screen_x + 640, 0, screen_x + 640, 479)
            ' The left line needs one more pixel of width: at 641, screen_x is 0 and the left line
            ' would sit at -1, so only the right line at x 640 is drawn; at 640 neither is drawn.
            If PictureBox1.Width > 641 Then e.Graphics.DrawLine(Pens.Orange, screen_x - 1, 0, screen_x - 1, 479)
        End If
    End Sub

    Private Sub Timer1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer1.Tick
        ' Repaints on each tick while the form is visible. The colour and alpha handlers do not
        ' invalidate the picture, so these repaints bring such changes into view.
        If Me.Visible Then PictureBox1.Invalidate()
    End Sub

    ''' <summary>
    ''' Writes the overlay: a bitmap as wide as the picture and 480 high, holding only the boxes and
    ''' the buttons image, with no background or clip lines. Txt_ol takes the chosen path before
    ''' drawing, and the file is written there.
    ''' </summary>
    Private Sub But_Save_ol_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles But_Save_ol.Click
        Try
            SaveFileDialog1.FileName = Txt_ol.Text
            If SaveFileDialog1.ShowDialog() = DialogResult.OK Then
                Txt_ol.Text = SaveFileDialog1.FileName
                Dim ol_bm As Bitmap, ol_g As Graphics
                ' A new 32-bit ARGB bitmap starts fully transparent, so everything outside the
                ' drawn boxes and image stays clear in the saved overlay.
                ol_bm = New Bitmap(PictureBox1.Width, 480, PixelFormat.Format32bppArgb)
                ol_g = Graphics.FromImage(ol_bm)

                ' These steps mirror PictureBox1_Paint in the same order, so a change to one must
                ' be made in both for the saved overlay to match the preview.
                If But_box_con.Checked Then
                    'Draw console box
                    Dim console_int As Brush, console_bor As Pen
                    console_int = New System.Drawing.SolidBrush(Col_int_con.BackColor)
                    console_bor = New System.Drawing.Pen(Col_bor_con.BackColor, Wid_bor_con.Value)
                    console_bor.Alignment = Drawing2D.PenAlignment.Inset
                    If Not Rnd_bor_con.Value = 0 Then
                        Dim path As New GraphicsPath
                        path.AddArc(rect_con.X, rect_con.Y, Rnd_bor_con.Value, Rnd_bor_con.Value, 180, 90)
                        path.AddArc(rect_con.Right - Rnd_bor_con.Value, rect_con.Y, Rnd_bor_con.Value, Rnd_bor_con.Value, 270, 90)
                        path.AddArc(rect_con.Right - Rnd_bor_con.Value, rect_con.Bottom - Rnd_bor_con.Value, Rnd_bor_con.Value, Rnd_bor_con.Value, 0, 90)
                        path.AddArc(rect_con.X, rect_con.Bottom - Rnd_bor_con.Value, Rnd_bor_con.Value, Rnd_bor_con.Value, 90, 90)
                        path.CloseFigure()
                        ol_g.FillPath(console_int, path)
                        ol_g.DrawPath(console_bor, path)
                    Else
                        ol_g.FillRectangle(console_int, rect_con)
                        ol_g.DrawRectangle(console_bor, rect_con)
                    End If
                    console_int.Dispose()
                    console_bor.Dispose()
                End If

                If But_box_but.Checked Then
                    'Draw button box
                    Dim button_int As Brush, button_bor As Pen
                    button_int = New System.Drawing.SolidBrush(Col_int_but.BackColor)
                    button_bor = New System.Drawing.Pen(Col_bor_but.BackColor, Wid_bor_but.Value)
                    button_bor.Alignment = Drawing2D.PenAlignment.Inset
                    If Not Rnd_bor_but.Value = 0 Then
                        Dim path As New GraphicsPath
                        path.AddArc(rect_but.X, rect_but.Y, Rnd_bor_but.Value, Rnd_bor_but.Value, 180, 90)
                        path.AddArc(rect_but.Right - Rnd_bor_but.Value, rect_but.Y, Rnd_bor_but.Value, Rnd_bor_but.Value, 270, 90)
                        path.AddArc(rect_but.Right - Rnd_bor_but.Value, rect_but.Bottom - Rnd_bor_but.Value, Rnd_bor_but.Value, Rnd_bor_but.Value, 0, 90)
                        path.AddArc(rect_but.X, rect_but.Bottom - Rnd_bor_but.Value, Rnd_bor_but.Value, Rnd_bor_but.Value, 90, 90)
                        path.CloseFigure()
                        ol_g.FillPath(button_int, path)
                        ol_g.DrawPath(button_bor, path)
                    Else
                        ol_g.FillRectangle(button_int, rect_but)
                        ol_g.DrawRectangle(button_bor, rect_but)
                    End If
                    button_int.Dispose()
                    button_bor.Dispose()
                End If

                ' The cover box is again drawn last of the three, matching the preview.
                If But_box_cov.Checked Then
                    'Draw cover box
                    Dim cover_int As Brush, cover_bor As Pen
                    cover_int = New System.Drawing.SolidBrush(Col_int_cov.BackColor)
                    cover_bor = New System.Drawing.Pen(Col_bor_cov.BackColor, Wid_bor_cov.Value)
                    cover_bor.Alignment = Drawing2D.PenAlignment.Inset
                    If Not Rnd_bor_cov.Value = 0 Then
                        Dim path As New GraphicsPath
                        path.AddArc(rect_cov.X, rect_cov.Y, Rnd_bor_cov.Value, Rnd_bor_cov.Value, 180, 90)
                        path.AddArc(rect_cov.Right - Rnd_bor_cov.Value, rect_cov.Y, Rnd_bor_cov.Value, Rnd_bor_cov.Value, 270, 90)
                        path.AddArc(rect_cov.Right - Rnd_bor_cov.Value, rect_cov.Bottom - Rnd_bor_cov.Value, Rnd_bor_cov.Value, Rnd_bor_cov.Value, 0, 90)
                        path.AddArc(rect_cov.X, rect_cov.Bottom - Rnd_bor_cov.Value, Rnd_bor_cov.Value, Rnd_bor_cov.Value, 90, 90)
                        path.CloseFigure()
                        ol_g.FillPath(cover_int, path)
                        ol_g.DrawPath(cover_bor, path)
                    Else
                        ol_g.FillRectangle(cover_int, rect_cov)
                        ol_g.DrawRectangle(cover_bor, rect_cov)
                    End If
                    cover_int.Dispose()
                    cover_bor.Dispose()
                End If

                If But_draw_but.Checked Then 'Draw buttons image
                    ' The image is scaled to rect_butim, as in the preview.
                    ol_g.DrawImage(but_image, rect_butim)
                End If

                ' The file is written to the path in Txt_ol before the graphics object is
                ' released.
                ol_bm.Save(Txt_ol.Text)
                ol_g.Dispose()
                ol_bm.Dispose()
            End If
        Catch excep As Exception
            ' Errors in the dialog, drawing or writing, such as a locked or read-only path, show
            ' strings(3) with the exception's message.
            MsgBox(strings(3) & excep.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Decides what a left press grabs. Flags are computed for each box and tested in a fixed
    ''' priority: cover, console, buttons image, then button box, each checking corners before
    ''' sides. Only after every edge test fails does a press inside a box start a move, in the same
    ''' box order. So where boxes overlap the cover box wins, and an edge of any box beats the
    ''' inside of another. If nothing matches, drag keeps its value, normally None after the last
    ''' release.
    ''' </summary>
    Private Sub PictureBox1_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles PictureBox1.MouseDown
        If e.Button = Windows.Forms.MouseButtons.Left Then
            ' For each box: Left, Top, Right and Bottom are within edge_band of that edge. InX is
            ' strictly between left and right, and InY strictly between top and bottom. A hidden
            ' box gets all False and cannot be grabbed.
            Dim covLeft, covTop, covRight, covBottom, covInX, covInY As Boolean, conLeft, conTop, conRight, conBottom, conInX, conInY As Boolean, butLeft, butTop, butRight, butBottom, butInX, butInY As Boolean, butimLeft, butimTop, butimRight, butimBottom, butimInX, butimInY As Boolean
            covLeft = But_box_cov.Checked AndAlso e.X - rect_cov.Left <= edge_band AndAlso e.X - rect_cov.Left >= -edge_band
            covTop = But_box_cov.Checked AndAlso e.Y - rect_cov.Top <= edge_band AndAlso e.Y - rect_cov.Top >= -edge_band
            covRight = But_box_cov.Checked AndAlso e.X - rect_cov.Right <= edge_band AndAlso e.X - rect_cov.Right >= -edge_band
            covBottom = But_box_cov.Checked AndAlso e.Y - rect_cov.Bottom <= edge_band AndAlso e.Y - rect_cov.Bottom >= -edge_band
            covInX = But_box_cov.Checked AndAlso e.X < rect_cov.Right AndAlso e.X > rect_cov.Left
            covInY = But_box_cov.Checked AndAlso e.Y < rect_cov.Bottom AndAlso e.Y > rect_cov.Top
            conLeft = But_box_con.Checked AndAlso e.X - rect_con.Left <= edge_band AndAlso e.X - rect_con.Left >= -edge_band
            conTop = But_box_con.Checked AndAlso e.Y - rect_con.Top <= edge_band AndAlso e.Y - rect_con.Top >= -edge_band
            conRight = But_box_con.Checked AndAlso e.X - rect_con.Right <= edge_band AndAlso e.X - rect_con.Right >= -edge_band
            conBottom = But_box_con.Checked AndAlso e.Y - rect_con.Bottom <= edge_band AndAlso e.Y - rect_con.Bottom >= -edge_band
            conInX = But_box_con.Checked AndAlso e.X < rect_con.Right AndAlso e.X > rect_con.Left
            conInY = But_box_con.Checked AndAlso e.Y < rect_con.Bottom AndAlso e.Y > rect_con.Top
            butLeft = But_box_but.Checked AndAlso e.X - rect_but.Left <= edge_band AndAlso e.X - rect_but.Left >= -edge_band
            butTop = But_box_but.Checked AndAlso e.Y - rect_but.Top <= edge_band AndAlso e.Y - rect_but.Top >= -edge_band
            butRight = But_box_but.Checked AndAlso e.X - rect_but.Right <= edge_band AndAlso e.X - rect_but.Right >= -edge_band
            butBottom = But_box_but.Checked AndAlso e.Y - rect_but.Bottom <= edge_band AndAlso e.Y - rect_but.Bottom >= -edge_band
            butInX = But_box_but.Checked AndAlso e.X < rect_but.Right AndAlso e.X > rect_but.Left
            butInY = But_box_but.Checked AndAlso e.Y < rect_but.Bottom AndAlso e.Y > rect_but.Top
            butimLeft = But_draw_but.Checked AndAlso e.X - rect_butim.Left <= edge_band AndAlso e.X - rect_butim.Left >= -edge_band
            butimTop = But_draw_but.Checked AndAlso e.Y - rect_butim.Top <= edge_band AndAlso e.Y - rect_butim.Top >= -edge_band
            butimRight = But_draw_but.Checked AndAlso e.X - rect_butim.Right <= edge_band AndAlso e.X - rect_butim.Right >= -edge_band
            butimBottom = But_draw_but.Checked AndAlso e.Y - rect_butim.Bottom <= edge_band AndAlso e.Y - rect_butim.Bottom >= -edge_band
            butimInX = But_draw_but.Checked AndAlso e.X < rect_butim.Right AndAlso e.X > rect_butim.Left
            butimInY = But_draw_but.Checked AndAlso e.Y < rect_butim.Bottom AndAlso e.Y > rect_butim.Top
            ' For a corner or edge grab, the box's current width and height are stored for the
            ' Shift aspect lock in MouseMove.
            If covLeft And covTop Then
                drag = Dragging.COVNW
                offset_x = rect_cov.Width
                offset_y = rect_cov.Height
            ElseIf covRight And covBottom Then
                drag = Dragging.COVSE
                offset_x = rect_cov.Width
                offset_y = rect_cov.Height
            ElseIf covLeft And covBottom Then
                drag = Dragging.COVSW
                offset_x = rect_cov.Width
                offset_y = rect_cov.Height
            ElseIf covTop And covRight Then
                drag = Dragging.COVNE
                offset_x = rect_cov.Width
                offset_y = rect_cov.Height
            ElseIf covInY And covLeft Then
                ' A side grab needs the pointer strictly within the box's span along that side. A
                ' point beyond a corner that is also outside the corner's band grabs nothing.
                drag = Dragging.COVW
                offset_x = rect_cov.Width
                offset_y = rect_cov.Height
            ElseIf covInY And covRight Then
                drag = Dragging.COVE
                offset_x = rect_cov.Width
                offset_y = rect_cov.Height
            ElseIf covInX And covTop Then
                drag = Dragging.COVN
                offset_x = rect_cov.Width
                offset_y = rect_cov.Height
            ElseIf covInX And covBottom Then
                drag = Dragging.COVS
                offset_x = rect_cov.Width
                offset_y = rect_cov.Height
            ElseIf conLeft And conTop Then
                ' Console box tests follow in the same corner-then-side order, reached only when
                ' no cover edge matched.
                drag = Dragging.CONNW
                offset_x = rect_con.Width
                offset_y = rect_con.Height
            ElseIf conRight And conBottom Then
                drag = Dragging.CONSE
                offset_x = rect_con.Width
                offset_y = rect_con.Height
            ElseIf conLeft And conBottom Then
                drag = Dragging.CONSW
                offset_x = rect_con.Width
                offset_y = rect_con.Height
            ElseIf conTop And conRight Then
                drag = Dragging.CONNE
                offset_x = rect_con.Width
                offset_y = rect_con.Height
            ElseIf conInY And conLeft Then
                drag = Dragging.CONW
                offset_x = rect_con.Width
                offset_y = rect_con.Height
            ElseIf conInY And conRight Then
                drag = Dragging.CONE
                offset_x = rect_con.Width
                offset_y = rect_con.Height
            ElseIf conInX And conTop Then
                drag = Dragging.CONN
                offset_x = rect_con.Width
                offset_y = rect_con.Height
            ElseIf conInX And conBottom Then
                drag = Dragging.CONS
                offset_x = rect_con.Width
                offset_y = rect_con.Height
            ElseIf butimLeft And butimTop Then
                ' The buttons image is tested before the button box. rect_butim starts inside
                ' rect_but, so testing it first lets the image's edges be grabbed where it lies
                ' inside the box.
                drag = Dragging.BUTIMNW
                offset_x = rect_butim.Width
                offset_y = rect_butim.Height
            ElseIf butimRight And butimBottom Then
                drag = Dragging.BUTIMSE
                offset_x = rect_butim.Width
                offset_y = rect_butim.Height
            ElseIf butimLeft And butimBottom Then
                drag = Dragging.BUTIMSW
                offset_x = rect_butim.Width
                offset_y = rect_butim.Height
            ElseIf butimTop And butimRight Then
                drag = Dragging.BUTIMNE
                offset_x = rect_butim.Width
                offset_y = rect_butim.Height
            ElseIf butimInY And butimLeft Then
                drag = Dragging.BUTIMW
                offset_x = rect_butim.Width
                offset_y = rect_butim.Height
            ElseIf butimInY And butimRight Then
                drag = Dragging.BUTIME
                offset_x = rect_butim.Width
                offset_y = rect_butim.Height
            ElseIf butimInX And butimTop Then
                drag = Dragging.BUTIMN
                offset_x = rect_butim.Width
                offset_y = rect_butim.Height
            ElseIf butimInX And butimBottom Then
                drag = Dragging.BUTIMS
                offset_x = rect_butim.Width
                offset_y = rect_butim.Height
            ElseIf butLeft And butTop Then
                drag = Dragging.BUTNW
                offset_x = rect_but.Width
                offset_y = rect_but.Height
            ElseIf butRight And butBottom Then
                drag = Dragging.BUTSE
                offset_x = rect_but.Width
                offset_y = rect_but.Height
            ElseIf butLeft And butBottom Then
                drag = Dragging.BUTSW
                offset_x = rect_but.Width
                offset_y = rect_but.Height
            ElseIf butTop And butRight Then
                drag = Dragging.BUTNE
                offset_x = rect_but.Width
                offset_y = rect_but.Height
            ElseIf butInY And butLeft Then
                drag = Dragging.BUTW
                offset_x = rect_but.Width
                offset_y = rect_but.Height
            ElseIf butInY And butRight Then
                drag = Dragging.BUTE
                offset_x = rect_but.Width
                offset_y = rect_but.Height
            ElseIf butInX And butTop Then
                drag = Dragging.BUTN
                offset_x = rect_but.Width
                offset_y = rect_but.Height
            ElseIf butInX And butBottom Then
                drag = Dragging.BUTS
                offset_x = rect_but.Width
                offset_y = rect_but.Height
            ElseIf covInX And covInY Then
                ' A move stores the pointer's offset inside the box: grabbing a cover box at
                ' 440,48 with the pointer at 500,100 stores 60 and 52, so the box keeps that
                ' distance from the pointer.
                drag = Dragging.COVM
                offset_x = e.X - rect_cov.Left
                offset_y = e.Y - rect_cov.Top
            ElseIf conInX And conInY Then
                drag = Dragging.CONM
                offset_x = e.X - rect_con.Left
                offset_y = e.Y - rect_con.Top
            ElseIf butimInX And butimInY Then
                drag = Dragging.BUTIMM
                offset_x = e.X - rect_butim.Left
                offset_y = e.Y - rect_butim.Top
            ElseIf butInX And butInY Then
                drag = Dragging.BUTM
                offset_x = e.X - rect_but.Left
                offset_y = e.Y - rect_but.Top
            End If
        ElseIf e.Button = System.Windows.Forms.MouseButtons.Right Then
            ' With strings(4) as "{0},{1}", a right click at 300,120 shows "300,120"; the drag
            ' mode is left unchanged.
            MsgBox(String.Format(strings(4), e.X, e.Y))
        End If
    End Sub

    Private Sub PictureBox1_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles PictureBox1.MouseUp
        If e.Button = Windows.Forms.MouseButtons.Left Then
            ' Only releasing the left button ends a drag; the box keeps the place and size set by
            ' the last MouseMove.
            drag = Dragging.None
        End If
    End Sub

    Private Sub PictureBox1_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles PictureBox1.MouseMove
        Dim covLeft, covTop, covRight, covBottom, covInX, covInY As Boolean, conLeft, conTop, conRight, conBottom, conInX, conInY As Boolean, butLeft, butTop, butRight, butBottom, butInX, butInY As Boolean, butimLeft, butimTop, butimRight, butimBottom, butimInX, butimInY As Boolean
        Select Case drag
            ' The hover flags are computed exactly as in MouseDown and tested in the same
            ' priority, so the cursor shows what a press here would grab. Corners show diagonal
            ' arrows, sides show horizontal or vertical arrows, the inside of a box shows the
            ' four-way arrow, and anywhere else shows a cross.
            Case Dragging.None
                'hover over
                covLeft = But_box_cov.Checked AndAlso e.X - rect_cov.Left <= edge_band AndAlso e.X - rect_cov.Left >= -edge_band
                covTop = But_box_cov.Checked AndAlso e.Y - rect_cov.Top <= edge_band AndAlso e.Y - rect_cov.Top >= -edge_band
                covRight = But_box_cov.Checked AndAlso e.X - rect_cov.Right <= edge_band AndAlso e.X - rect_cov.Right >= -edge_band
                covBottom = But_box_cov.Checked AndAlso e.Y - rect_cov.Bottom <= edge_band AndAlso e.Y - rect_cov.Bottom >= -edge_band
                covInX = But_box_cov.Checked AndAlso e.X < rect_cov.Right AndAlso e.X > rect_cov.Left
                covInY = But_box_cov.Checked AndAlso e.Y < rect_cov.Bottom AndAlso e.Y > rect_cov.Top
                conLeft = But_box_con.Checked AndAlso e.X - rect_con.Left <= edge_band AndAlso e.X - rect_con.Left >= -edge_band
                conTop = But_box_con.Checked AndAlso e.Y - rect_con.Top <= edge_band AndAlso e.Y - rect_con.Top >= -edge_band
                conRight = But_box_con.Checked AndAlso e.X - rect_con.Right <= edge_band AndAlso e.X - rect_con.Right >= -edge_band
                conBottom = But_box_con.Checked AndAlso e.Y - rect_con.Bottom <= edge_band AndAlso e.Y - rect_con.Bottom >= -edge_band
                conInX = But_box_con.Checked AndAlso e.X < rect_con.Right AndAlso e.X > rect_con.Left
                conInY = But_box_con.Checked AndAlso e.Y < rect_con.Bottom AndAlso e.Y > rect_con.Top
                butLeft = But_box_but.Checked AndAlso e.X - rect_but.Left <= edge_band AndAlso e.X - rect_but.Left >= -edge_band
                butTop = But_box_but.Checked AndAlso e.Y - rect_but.Top <= edge_band AndAlso e.Y - rect_but.Top >= -edge_band
                butRight = But_box_but.Checked AndAlso e.X - rect_but.Right <= edge_band AndAlso e.X - rect_but.Right >= -edge_band
                butBottom = But_box_but.Checked AndAlso e.Y - rect_but.Bottom <= edge_band AndAlso e.Y - rect_but.Bottom >= -edge_band
                butInX = But_box_but.Checked AndAlso e.X < rect_but.Right AndAlso e.X > rect_but.Left
                butInY = But_box_but.Checked AndAlso e.Y < rect_but.Bottom AndAlso e.Y > rect_but.Top
                butimLeft = But_draw_but.Checked AndAlso e.X - rect_butim.Left <= edge_band AndAlso e.X - rect_butim.Left >= -edge_band
                butimTop = But_draw_but.Checked AndAlso e.Y - rect_butim.Top <= edge_band AndAlso e.Y - rect_butim.Top >= -edge_band
                butimRight = But_draw_but.Checked AndAlso e.X - rect_butim.Right <= edge_band AndAlso e.X - rect_butim.Right >= -edge_band
                butimBottom = But_draw_but.Checked AndAlso e.Y - rect_butim.Bottom <= edge_band AndAlso e.Y - rect_butim.Bottom >= -edge_band
                butimInX = But_draw_but.Checked AndAlso e.X < rect_butim.Right AndAlso e.X > rect_butim.Left
                butimInY = But_draw_but.Checked AndAlso e.Y < rect_butim.Bottom AndAlso e.Y > rect_butim.Top
                ' In these conditions And binds tighter than Or, so each test reads as one corner
                ' pair or the opposite corner pair.
                If covLeft And covTop Or covRight And covBottom Then
                    PictureBox1.Cursor = Cursors.SizeNWSE
                ElseIf covLeft And covBottom Or covTop And covRight Then
                    PictureBox1.Cursor = Cursors.SizeNESW
                ElseIf covInY And (covLeft Or covRight) Then
                    PictureBox1.Cursor = Cursors.SizeWE
                ElseIf covInX And (covTop Or covBottom) Then
                    PictureBox1.Cursor = Cursors.SizeNS
                ElseIf conLeft And conTop Or conRight And conBottom Then
                    PictureBox1.Cursor = Cursors.SizeNWSE
                ElseIf conLeft And conBottom Or conTop And conRight Then
                    PictureBox1.Cursor = Cursors.SizeNESW
                ElseIf conInY And (conLeft Or conRight) Then
                    PictureBox1.Cursor = Cursors.SizeWE
                ElseIf conInX And (conTop Or conBottom) Then
                    PictureBox1.Cursor = Cursors.SizeNS
                ElseIf butimLeft And butimTop Or butimRight And butimBottom Then
                    PictureBox1.Cursor = Cursors.SizeNWSE
                ElseIf butimLeft And butimBottom Or butimTop And butimRight Then
                    PictureBox1.Cursor = Cursors.SizeNESW
                ElseIf butimInY And (butimLeft Or butimRight) Then
                    PictureBox1.Cursor = Cursors.SizeWE
                ElseIf butimInX And (butimTop Or butimBottom) Then
                    PictureBox1.Cursor = Cursors.SizeNS
                ElseIf butLeft And butTop Or butRight And butBottom Then
                    PictureBox1.Cursor = Cursors.SizeNWSE
                ElseIf butLeft And butBottom Or butTop And butRight Then
                    PictureBox1.Cursor = Cursors.SizeNESW
                ElseIf butInY And (butLeft Or butRight) Then
                    PictureBox1.Cursor = Cursors.SizeWE
                ElseIf butInX And (butTop Or butBottom) Then
                    PictureBox1.Cursor = Cursors.SizeNS
                ElseIf covInX And covInY Or conInX And conInY Or butimInX And butimInY Or butInX And butInY Then
                    PictureBox1.Cursor = Cursors.SizeAll
                Else
                    PictureBox1.Cursor = Cursors.Cross
                End If

            Case Dragging.COVNW
                'cov NW
                Dim NW_x As Integer, NW_y As Integer
                ' The moving left edge stays between 0 and the fixed right edge, and the top stays
                ' between 0 and the fixed bottom, so the box can shrink to zero width or height
                ' but never turn inside out.
                If e.X < 0 Then NW_x = 0 Else If e.X > rect_cov.Right Then NW_x = rect_cov.Right Else NW_x = e.X
                If e.Y < 0 Then NW_y = 0 Else If e.Y > rect_cov.Bottom Then NW_y = rect_cov.Bottom Else NW_y = e.Y

                'check for shift key
                If (Control.ModifierKeys And Keys.Shift) = Keys.Shift Then
                    ' With Shift held, the box keeps the ratio of offset_x to offset_y, its size
                    ' when grabbed. NW_y2 is the top that matches the pointer's left, NW_x2 is the
                    ' left that matches the pointer's top, and whichever gives the larger box is
                    ' used. With right 616, bottom 296, grab size 176x248 and the pointer at
                    ' 500,100, NW_y2 is 133 and NW_x2 is 477; since 500 is not less than 477, the
                    ' left becomes 477 with top 100, giving a 139x196 box.
                    Dim NW_x2 As Integer, NW_y2 As Integer
                    NW_y2 = CInt(rect_cov.Bottom - ((rect_cov.Right - NW_x) / offset_x * offset_y))
                    NW_x2 = CInt(rect_cov.Right - ((rect_cov.Bottom - NW_y) / offset_y * offset_x))
                    ' If the matching left would pass the picture's left edge, the left is pinned
                    ' at 0 and the top is derived from the full distance to the right edge; the
                    ' next test does the same at the top edge.
                    If NW_x2 < 0 Then
                        NW_x = 0
                        NW_y = CInt(rect_cov.Bottom - (rect_cov.Right / offset_x * offset_y))
                    ElseIf NW_y2 < 0 Then
                        NW_y = 0
                        NW_x = CInt(rect_cov.Right - (rect_cov.Bottom / offset_y * offset_x))
                    ElseIf NW_x < NW_x2 Then
                        NW_y = NW_y2
                    Else
                        NW_x = NW_x2
                    End If
                End If

                ' FromLTRB rebuilds the box from the new top-left and the unchanged bottom-right,
                ' keeping the opposite corner fixed.
                rect_cov = Rectangle.FromLTRB(NW_x, NW_y, rect_cov.Right, rect_cov.Bottom)
            Case Dragging.COVN
                'cov N
                Dim N_y As Integer
                ' Only the top edge moves, staying between 0 and the bottom.
                If e.Y < 0 Then N_y = 0 Else If e.Y > rect_cov.Bottom Then N_y = rect_cov.Bottom Else N_y = e.Y
                rect_cov = Rectangle.FromLTRB(rect_cov.Left, N_y, rect_cov.Right, rect_cov.Bottom)
            Case Dragging.COVNE
                'cov NE
                Dim NE_x As Integer, NE_y As Integer
                ' Right and bottom edges take the pointer position plus one, because a rectangle's
                ' right and bottom lie just past its last pixel; this keeps the pixel under the
                ' pointer inside the box, so a pointer at x 600 gives a right of 601. The right
                ' edge stays between the left and the picture width.
                If e.X < rect_cov.Left Then NE_x = rect_cov.Left Else If e.X > PictureBox1.Width Then NE_x = PictureBox1.Width Else NE_x = e.X + 1
                If e.Y < 0 Then NE_y = 0 Else If e.Y > rect_cov.Bottom Then NE_y = rect_cov.Bottom Else NE_y = e.Y

                'check for shift key
                If (Control.ModifierKeys And Keys.Shift) = Keys.Shift Then
                    Dim NE_x2 As Integer, NE_y2 As Integer
                    ' Mirror of the NW lock with the bottom-left fixed: NE_y2 is the top that fits
                    ' the pointer's right, NE_x2 is the right that fits its top, and the wider
                    ' choice wins. Past the picture's right edge, the right is pinned to
                    ' PictureBox1.Width.
                    NE_y2 = CInt(rect_cov.Bottom - ((NE_x - rect_cov.Left) / offset_x * offset_y))
                    NE_x2 = CInt(rect_cov.Left + ((rect_cov.Bottom - NE_y) / offset_y * offset_x))
                    If NE_x2 > PictureBox1.Width Then
                        NE_x = PictureBox1.Width
                        NE_y = CInt(rect_cov.Bottom - ((PictureBox1.Width - rect_cov.Left) / offset_x * offset_y))
                    ElseIf NE_y2 < 0 Then
                        NE_y = 0
                        NE_x = CInt(rect_cov.Left + (rect_cov.Bottom / offset_y * offset_x))
                    ElseIf NE_x > NE_x2 Then
                        NE_y = NE_y2
                    Else
                        NE_x = NE_x2
                    End If
                End If

                ' The left and bottom stay fixed while the top-right follows the pointer.
                rect_cov = Rectangle.FromLTRB(rect_cov.Left, NE_y, NE_x, rect_cov.Bottom)
            Case Dragging.COVE
                'cov E
                Dim E_x As Integer
                ' The right edge follows the pointer plus one, between the left and the picture
                ' width.
                If e.X < rect_cov.Left Then E_x = rect_cov.Left Else If e.X > PictureBox1.Width Then E_x = PictureBox1.Width Else E_x = e.X + 1
                rect_cov = Rectangle.FromLTRB(rect_cov.Left, rect_cov.Top, E_x, rect_cov.Bottom)
            Case Dragging.COVSE
                'cov SE
                Dim SE_x As Integer, SE_y As Integer
                If e.X < rect_cov.Left Then SE_x = rect_cov.Left Else If e.X > PictureBox1.Width Then SE_x = PictureBox1.Width Else SE_x = e.X + 1
                ' The bottom stays between the top and 480, the picture height.
                If e.Y < rect_cov.Top Then SE_y = rect_cov.Top Else If e.Y > 480 Then SE_y = 480 Else SE_y = e.Y + 1

                'check for shift key
                If (Control.ModifierKeys And Keys.Shift) = Keys.Shift Then
                    Dim SE_x2 As Integer, SE_y2 As Integer
                    ' With both far edges moving, SE_y2 is the bottom that fits the right and
                    ' SE_x2 is the right that fits the bottom. With the top-left at 440,48, grab
                    ' size 176x248 and the pointer at 700,300, SE_x is 701 and SE_y is 301. SE_y2
                    ' is 48 + 261/176*248 = 415.8, rounded to 416, and SE_x2 is 619.5, which CInt
                    ' rounds to 620. Since 701 is more than 620, the bottom becomes 416 and the
                    ' box is 261x368.
                    SE_y2 = CInt(rect_cov.Top + ((SE_x - rect_cov.Left) / offset_x * offset_y))
                    SE_x2 = CInt(rect_cov.Left + ((SE_y - rect_cov.Top) / offset_y * offset_x))
                    If SE_x2 > PictureBox1.Width Then
                        SE_x = PictureBox1.Width
                        SE_y = CInt(rect_cov.Top + ((PictureBox1.Width - rect_cov.Left) / offset_x * offset_y))
                    ElseIf SE_y2 > 480 Then
                        ' If the fitting bottom would pass 480, the bottom is pinned there and the
                        ' right is derived from the 480 limit instead.
                        SE_y = 480
                        SE_x = CInt(rect_cov.Left + ((480 - rect_cov.Top) / offset_y * offset_x))
                    ElseIf SE_x > SE_x2 Then
                        SE_y = SE_y2
                    Else
                        SE_x = SE_x2
                    End If
                End If

                ' Only the top-left stays fixed.
                rect_cov = Rectangle.FromLTRB(rect_cov.Left, rect_cov.Top, SE_x, SE_y)
            Case Dragging.COVS
                'cov S
                Dim S_y As Integer
                ' Only the bottom edge moves, following the pointer plus one, between the top and
                ' 480.
                If e.Y < rect_cov.Top Then S_y = rect_cov.Top Else If e.Y > 480 Then S_y = 480 Else S_y = e.Y + 1
                rect_cov = Rectangle.FromLTRB(rect_cov.Left, rect_cov.Top, rect_cov.Right, S_y)
            Case Dragging.COVSW
                'cov SW
                Dim SW_x As Integer, SW_y As Integer
                ' The left stays between 0 and the right, and the bottom between the top and 480.
                If e.X < 0 Then SW_x = 0 Else If e.X > rect_cov.Right Then SW_x = rect_cov.Right Else SW_x = e.X
                If e.Y < rect_cov.Top Then SW_y = rect_cov.Top Else If e.Y > 480 Then SW_y = 480 Else SW_y = e.Y + 1

                'check for shift key
                If (Control.ModifierKeys And Keys.Shift) = Keys.Shift Then
                    Dim SW_x2 As Integer, SW_y2 As Integer
                    ' The SW lock keeps the top-right fixed: SW_y2 fits the pointer's left, SW_x2
                    ' fits its bottom, and the choice giving the larger box wins, with pins at x 0
                    ' and y 480.
                    SW_y2 = CInt(rect_cov.Top + ((rect_cov.Right - SW_x) / offset_x * offset_y))
                    SW_x2 = CInt(rect_cov.Right - ((SW_y - rect_cov.Top) / offset_y * offset_x))
                    If SW_x2 < 0 Then
                        SW_x = 0
                        SW_y = CInt(rect_cov.Top + (rect_cov.Right / offset_x * offset_y))
                    ElseIf SW_y2 > 480 Then
                        SW_y = 480
                        SW_x = CInt(rect_cov.Right - ((480 - rect_cov.Top) / offset_y * offset_x))
                    ElseIf SW_x < SW_x2 Then
                        SW_y = SW_y2
                    Else
                        SW_x = SW_x2
                    End If
                End If

                ' The top and right stay fixed.
                rect_cov = Rectangle.FromLTRB(SW_x, rect_cov.Top, rect_cov.Right, SW_y)
            Case Dragging.COVW
                'cov W
                Dim W_x As Integer
                ' Only the left edge moves, between 0 and the right.
                If e.X < 0 Then W_x = 0 Else If e.X > rect_cov.Right Then W_x = rect_cov.Right Else W_x = e.X
                rect_cov = Rectangle.FromLTRB(W_x, rect_cov.Top, rect_cov.Right, rect_cov.Bottom)
            Case Dragging.COVM
                'cov Move
                If e.X < offset_x Then
                    ' A move keeps the whole box inside the picture. With a picture 854 wide, a
                    ' box 176 wide and offset_x 60, X ranges from 0 to 678: a pointer beyond 854 -
                    ' 176 + 60 = 738 leaves X at 678, and one below 60 gives 0. The Y check does
                    ' the same against 480.
                    rect_cov.X = 0
                ElseIf e.X > (PictureBox1.Width - rect_cov.Width + offset_x) Then
                    rect_cov.X = PictureBox1.Width - rect_cov.Width
                Else
                    rect_cov.X = e.X - offset_x
                End If
                If e.Y < offset_y Then
                    rect_cov.Y = 0
                ElseIf e.Y > (480 - rect_cov.Height + offset_y) Then
                    rect_cov.Y = 480 - rect_cov.Height
                Else
                    rect_cov.Y = e.Y - offset_y
                End If

            ' From here the console box, rect_con, gets the same clamps, the same plus-one rule
            ' for right and bottom edges, and the same Shift lock based on its size when grabbed.
            Case Dragging.CONNW
                'con NW
                Dim NW_x As Integer, NW_y As Integer
                If e.X < 0 Then NW_x = 0 Else If e.X > rect_con.Right Then NW_x = rect_con.Right Else NW_x = e.X
                If e.Y < 0 Then NW_y = 0 Else If e.Y > rect_con.Bottom Then NW_y = rect_con.Bottom Else NW_y = e.Y

                'check for shift key
                If (Control.ModifierKeys And Keys.Shift) = Keys.Shift Then
                    Dim NW_x2 As Integer, NW_y2 As Integer
                    ' Using the console start box 16,32,400,352 (right 416, bottom 384) with Shift
                    ' and the pointer at 100,100: NW_y2 = 384 - 316/400*352 = 105.9, rounded to
                    ' 106, and NW_x2 = 416 - 284/352*400 = 93.3, rounded to 93. Since 100 is not
                    ' less than 93, the left becomes 93 and the box is 323x284.
                    NW_y2 = CInt(rect_con.Bottom - ((rect_con.Right - NW_x) / offset_x * offset_y))
                    NW_x2 = CInt(rect_con.Right - ((rect_con.Bottom - NW_y) / offset_y * offset_x))
                    If NW_x2 < 0 Then
                        NW_x = 0
                        NW_y = CInt(rect_con.Bottom - (rect_con.Right / offset_x * offset_y))
                    ElseIf NW_y2 < 0 Then
                        NW_y = 0
                        NW_x = CInt(rect_con.Right - (rect_con.Bottom / offset_y * offset_x))
                    ElseIf NW_x < NW_x2 Then
                        NW_y = NW_y2
                    Else
                        NW_x = NW_x2
                    End If
                End If

                ' The console box's bottom-right stays fixed.
                rect_con = Rectangle.FromLTRB(NW_x, NW_y, rect_con.Right, rect_con.Bottom)
            Case Dragging.CONN
                'con N
                Dim N_y As Integer
                ' Top edge of the console box, between 0 and its bottom.
                If e.Y < 0 Then N_y = 0 Else If e.Y > rect_con.Bottom Then N_y = rect_con.Bottom Else N_y = e.Y
                rect_con = Rectangle.FromLTRB(rect_con.Left, N_y, rect_con.Right, rect_con.Bottom)
            Case Dragging.CONNE
                'con NE
                Dim NE_x As Integer, NE_y As Integer
                ' The right edge follows the pointer plus one, between the console box's left and
                ' the picture width; the top stays between 0 and the bottom.
                If e.X < rect_con.Left Then NE_x = rect_con.Left Else If e.X > PictureBox1.Width Then NE_x = PictureBox1.Width Else NE_x = e.X + 1
                If e.Y < 0 Then NE_y = 0 Else If e.Y > rect_con.Bottom Then NE_y = rect_con.Bottom Else NE_y = e.Y

                'check for shift key
                If (Control.ModifierKeys And Keys.Shift) = Keys.Shift Then
                    Dim NE_x2 As Integer, NE_y2 As Integer
                    ' NE lock for the console box with its bottom-left fixed, pinned at the
                    ' picture's right edge or at y 0.
                    NE_y2 = CInt(rect_con.Bottom - ((NE_x - rect_con.Left) / offset_x * offset_y))
                    NE_x2 = CInt(rect_con.Left + ((rect_con.Bottom - NE_y) / offset_y * offset_x))
                    If NE_x2 > PictureBox1.Width Then
                        NE_x = PictureBox1.Width
                        NE_y = CInt(rect_con.Bottom - ((PictureBox1.Width - rect_con.Left) / offset_x * offset_y))
                    ElseIf NE_y2 < 0 Then
                        NE_y = 0
                        NE_x = CInt(rect_con.Left + (rect_con.Bottom / offset_y * offset_x))
                    ElseIf NE_x > NE_x2 Then
                        NE_y = NE_y2
                    Else
                        NE_x = NE_x2
                    End If
                End If

                ' The console box's left and bottom stay fixed.
                rect_con = Rectangle.FromLTRB(rect_con.Left, NE_y, NE_x, rect_con.Bottom)
            Case Dragging.CONE
                'con E
                Dim E_x As Integer
                ' Only the console box's right edge moves.
                If e.X < rect_con.Left Then E_x = rect_con.Left Else If e.X > PictureBox1.Width Then E_x = PictureBox1.Width Else E_x = e.X + 1
                rect_con = Rectangle.FromLTRB(rect_con.Left, rect_con.Top, E_x, rect_con.Bottom)
            Case Dragging.CONSE
                'con SE
                Dim SE_x As Integer, SE_y As Integer
                If e.X < rect_con.Left Then SE_x = rect_con.Left Else If e.X > PictureBox1.Width Then SE_x = PictureBox1.Width Else SE_x = e.X + 1
                ' The bottom is limited to 480, as for the cover box.
                If e.Y < rect_con.Top Then SE_y = rect_con.Top Else If e.Y > 480 Then SE_y = 480 Else SE_y = e.Y + 1

                'check for shift key
                If (Control.ModifierKeys And Keys.Shift) = Keys.Shift Then
                    Dim SE_x2 As Integer, SE_y2 As Integer
                    ' SE lock with the console box's top-left fixed. From the start box at 16,32
                    ' with grab size 400x352, a pointer at 300,300 gives SE_x 301 and SE_y 301.
                    ' SE_y2 = 32 + 285/400*352 = 282.8, rounded to 283, and SE_x2 = 16 +
                    ' 269/352*400 = 321.7, rounded to 322. Since 301 is not more than 322, the
                    ' right becomes 322 and the box is 306x269.
                    SE_y2 = CInt(rect_con.Top + ((SE_x - rect_con.Left) / offset_x * offset_y))
                    SE_x2 = CInt(rect_con.Left + ((SE_y - rect_con.Top) / offset_y * offset_x))
                    If SE_x2 > PictureBox1.Width Then
                        SE_x = PictureBox1.Width
                        SE_y = CInt(rect_con.Top + ((PictureBox1.Width - rect_con.Left) / offset_x * offset_y))
                    ElseIf SE_y2 > 480 Then
                        SE_y = 480
                        SE_x = CInt(rect_con.Left + ((480 - rect_con.Top) / offset_y * offset_x))
                    ElseIf SE_x > SE_x2 Then
                        SE_y = SE_y2
                    Else
                        SE_x = SE_x2
                    End If
                End If

                ' The console box's top-left stays fixed.
                rect_con = Rectangle.FromLTRB(rect_con.Left, rect_con.Top, SE_x, SE_y)
            Case Dragging.CONS
                'con S
                Dim S_y As Integer
                ' Only the console box's bottom edge moves, following the pointer plus one, up to
                ' 480.
                If e.Y < rect_con.Top Then S_y = rect_con.Top Else If e.Y > 480 Then S_y = 480 Else S_y = e.Y + 1
                rect_con = Rectangle.FromLTRB(rect_con.Left, rect_con.Top, rect_con.Right, S_y)
            Case Dragging.CONSW
                'con SW
                Dim SW_x As Integer, SW_y As Integer
                ' The left stays between 0 and the right; the bottom stays between the top and
                ' 480.
                If e.X < 0 Then SW_x = 0 Else If e.X > rect_con.Right Then SW_x = rect_con.Right Else SW_x = e.X
                If e.Y < rect_con.Top Then SW_y = rect_con.Top Else If e.Y > 480 Then SW_y = 480 Else SW_y = e.Y + 1

                'check for shift key
                If (Control.ModifierKeys And Keys.Shift) = Keys.Shift Then
                    Dim SW_x2 As Integer, SW_y2 As Integer
                    ' SW lock for the console box, pinned at x 0 and y 480.
                    SW_y2 = CInt(rect_con.Top + ((rect_con.Right - SW_x) / offset_x * offset_y))
                    SW_x2 = CInt(rect_con.Right - ((SW_y - rect_con.Top) / offset_y * offset_x))
                    If SW_x2 < 0 Then
                        SW_x = 0
                        SW_y = CInt(rect_con.Top + (rect_con.Right / offset_x * offset_y))
                    ElseIf SW_y2 > 480 Then
                        SW_y = 480
                        SW_x = CInt(rect_con.Right - ((480 - rect_con.Top) / offset_y * offset_x))
                    ElseIf SW_x < SW_x2 Then
                        SW_y = SW_y2
                    Else
                        SW_x = SW_x2
                    End If
                End If

                ' The console box's top and right stay fixed.
                rect_con = Rectangle.FromLTRB(SW_x, rect_con.Top, rect_con.Right, SW_y)
            Case Dragging.CONW
                'con W
                Dim W_x As Integer
                ' Only the console box's left edge moves.
                If e.X < 0 Then W_x = 0 Else If e.X > rect_con.Right Then W_x = rect_con.Right Else W_x = e.X
                rect_con = Rectangle.FromLTRB(W_x, rect_con.Top, rect_con.Right, rect_con.Bottom)
            Case Dragging.CONM
                'con Move
                If e.X < offset_x Then
                    ' Console move with the same clamping as the cover box: on a 640-wide picture,
                    ' a 400-wide console box keeps X between 0 and 240.
                    rect_con.X = 0
                ElseIf e.X > (PictureBox1.Width - rect_con.Width + offset_x) Then
                    rect_con.X = PictureBox1.Width - rect_con.Width
                Else
                    rect_con.X = e.X - offset_x
                End If
                If e.Y < offset_y Then
                    rect_con.Y = 0
                ElseIf e.Y > (480 - rect_con.Height + offset_y) Then
                    rect_con.Y = 480 - rect_con.Height
                Else
                    rect_con.Y = e.Y - offset_y
                End If

            ' The buttons image box follows the same rules. Paint stretches the image into
            ' rect_butim, so resizing the box scales the image, and Shift keeps the image's
            ' proportions as long as the box had them when grabbed.
            Case Dragging.BUTIMNW
                'butim NW
                Dim NW_x As Integer, NW_y As Integer
                If e.X < 0 Then NW_x = 0 Else If e.X > rect_butim.Right Then NW_x = rect_butim.Right Else NW_x = e.X
                If e.Y < 0 Then NW_y = 0 Else If e.Y > rect_butim.Bottom Then NW_y = rect_butim.Bottom Else NW_y = e.Y

                'check for shift key
                If (Control.ModifierKeys And Keys.Shift) = Keys.Shift Then
                    Dim NW_x2 As Integer, NW_y2 As Integer
                    ' NW lock using the image box's size when grabbed; for a box never resized
                    ' since loading, that is the image's own pixel size.
                    NW_y2 = CInt(rect_butim.Bottom - ((rect_butim.Right - NW_x) / offset_x * offset_y))
                    NW_x2 = CInt(rect_butim.Right - ((rect_butim.Bottom - NW_y) / offset_y * offset_x))
                    If NW_x2 < 0 Then
                        NW_x = 0
                        NW_y = CInt(rect_butim.Bottom - (rect_butim.Right / offset_x * offset_y))
                    ElseIf NW_y2 < 0 Then
                        NW_y = 0
                        NW_x = CInt(rect_butim.Right - (rect_butim.Bottom / offset_y * offset_x))
                    ElseIf NW_x < NW_x2 Then
                        NW_y = NW_y2
                    Else
                        NW_x = NW_x2
                    End If
                End If

                ' The image box's bottom-right stays fixed.
                rect_butim = Rectangle.FromLTRB(NW_x, NW_y, rect_butim.Right, rect_butim.Bottom)
            Case Dragging.BUTIMN
                'butim N
                Dim N_y As Integer
                ' Only the image box's top edge moves.
                If e.Y < 0 Then N_y = 0 Else If e.Y > rect_butim.Bottom Then N_y = rect_butim.Bottom Else N_y = e.Y
                rect_butim = Rectangle.FromLTRB(rect_butim.Left, N_y, rect_butim.Right, rect_butim.Bottom)
            Case Dragging.BUTIMNE
                'butim NE
                Dim NE_x As Integer, NE_y As Integer
                ' The image box's right edge follows the pointer plus one, up to the picture
                ' width.
                If e.X < rect_butim.Left Then NE_x = rect_butim.Left Else If e.X > PictureBox1.Width Then NE_x = PictureBox1.Width Else NE_x = e.X + 1
                If e.Y < 0 Then NE_y = 0 Else If e.Y > rect_butim.Bottom Then NE_y = rect_butim.Bottom Else NE_y = e.Y

                'check for shift key
                If (Control.ModifierKeys And Keys.Shift) = Keys.Shift Then
                    Dim NE_x2 As Integer, NE_y2 As Integer
                    ' NE lock for the image box, pinned at the picture width or at y 0.
                    NE_y2 = CInt(rect_butim.Bottom - ((NE_x - rect_butim.Left) / offset_x * offset_y))
                    NE_x2 = CInt(rect_butim.Left + ((rect_butim.Bottom - NE_y) / offset_y * offset_x))
                    If NE_x2 > PictureBox1.Width Then
                        NE_x = PictureBox1.Width
                        NE_y = CInt(rect_butim.Bottom - ((PictureBox1.Width - rect_butim.Left) / offset_x * offset_y))
                    ElseIf NE_y2 < 0 Then
                        NE_y = 0
                        NE_x = CInt(rect_butim.Left + (rect_butim.Bottom / offset_y * offset_x))
                    ElseIf NE_x > NE_x2 Then
                        NE_y = NE_y2
                    Else
                        NE_x = NE_x2
                    End If
                End If

                ' The image box's left and bottom stay fixed.
                rect_butim = Rectangle.FromLTRB(rect_butim.Left, NE_y, NE_x, rect_butim.Bottom)
            Case Dragging.BUTIME
                'butim E
                Dim E_x As Integer
                ' Only the image box's right edge moves.
                If e.X < rect_butim.Left Then E_x = rect_butim.Left Else If e.X > PictureBox1.Width Then E_x = PictureBox1.Width Else E_x = e.X + 1
                rect_butim = Rectangle.FromLTRB(rect_butim.Left, rect_butim.Top, E_x, rect_butim.Bottom)
            Case Dragging.BUTIMSE
                'butim SE
                Dim SE_x As Integer, SE_y As Integer
                ' Both far edges of the image box move, with the bottom limited to 480.
                If e.X < rect_butim.Left Then SE_x = rect_butim.Left Else If e.X > PictureBox1.Width Then SE_x = PictureBox1.Width Else SE_x = e.X + 1
                If e.Y < rect_butim.Top Then SE_y = rect_butim.Top Else If e.Y > 480 Then SE_y = 480 Else SE_y = e.Y + 1

                'check for shift key
                If (Control.ModifierKeys And Keys.Shift) = Keys.Shift Then
                    Dim SE_x2 As Integer, SE_y2 As Integer
                    ' Take a 200x50 image box at 24,408 dragged to 300,500 with Shift. SE_y is
                    ' held at 480, SE_y2 is 477 and SE_x2 is 312; since 301 is not more than 312,
                    ' the right becomes 312 and the box is 288x72, still 4 to 1.
                    SE_y2 = CInt(rect_butim.Top + ((SE_x - rect_butim.Left) / offset_x * offset_y))
                    SE_x2 = CInt(rect_butim.Left + ((SE_y - rect_butim.Top) / offset_y * offset_x))
                    If SE_x2 > PictureBox1.Width Then
                        SE_x = PictureBox1.Width
                        SE_y = CInt(rect_butim.Top + ((PictureBox1.Width - rect_butim.Left) / offset_x * offset_y))
                    ElseIf SE_y2 > 480 Then
                        SE_y = 480
                        SE_x = CInt(rect_butim.Left + ((480 - rect_butim.Top) / offset_y * offset_x))
                    ElseIf SE_x > SE_x2 Then
                        SE_y = SE_y2
                    Else
                        SE_x = SE_x2
                    End If
                End If

                ' The image box's top-left stays fixed.
                rect_butim = Rectangle.FromLTRB(rect_butim.Left, rect_butim.Top, SE_x, SE_y)
            Case Dragging.BUTIMS
                'butim S
                Dim S_y As Integer
                ' Only the image box's bottom edge moves, up to 480.
                If e.Y < rect_butim.Top Then S_y = rect_butim.Top Else If e.Y > 480 Then S_y = 480 Else S_y = e.Y + 1
                rect_butim = Rectangle.FromLTRB(rect_butim.Left, rect_butim.Top, rect_butim.Right, S_y)
            Case Dragging.BUTIMSW
                'butim SW
                Dim SW_x As Integer, SW_y As Integer
                ' The image box's left stays between 0 and its right; its bottom stays between its
                ' top and 480.
                If e.X < 0 Then SW_x = 0 Else If e.X > rect_butim.Right Then SW_x = rect_butim.Right Else SW_x = e.X
                If e.Y < rect_butim.Top Then SW_y = rect_butim.Top Else If e.Y > 480 Then SW_y = 480 Else SW_y = e.Y + 1

                'check for shift key
                If (Control.ModifierKeys And Keys.Shift) = Keys.Shift Then
                    Dim SW_x2 As Integer, SW_y2 As Integer
                    ' SW lock for the image box, pinned at x 0 and y 480.
                    SW_y2 = CInt(rect_butim.Top + ((rect_butim.Right - SW_x) / offset_x * offset_y))
                    SW_x2 = CInt(rect_butim.Right - ((SW_y - rect_butim.Top) / offset_y * offset_x))
                    If SW_x2 < 0 Then
                        SW_x = 0
                        SW_y = CInt(rect_butim.Top + (rect_butim.Right / offset_x * offset_y))
                    ElseIf SW_y2 > 480 Then
                        SW_y = 480
                        SW_x = CInt(rect_butim.Right - ((480 - rect_butim.Top) / offset_y * offset_x))
                    ElseIf SW_x < SW_x2 Then
                        SW_y = SW_y2
                    Else
                        SW_x = SW_x2
                    End If
                End If

                ' The image box's top and right stay fixed.
                rect_butim = Rectangle.FromLTRB(SW_x, rect_butim.Top, rect_butim.Right, SW_y)
            Case Dragging.BUTIMW
                'butim W
                Dim W_x As Integer
                ' Only the image box's left edge moves.
                If e.X < 0 Then W_x = 0 Else If e.X > rect_butim.Right Then W_x = rect_butim.Right Else W_x = e.X
                rect_butim = Rectangle.FromLTRB(W_x, rect_butim.Top, rect_butim.Right, rect_butim.Bottom)
            Case Dragging.BUTIMM
                'butim Move
                If e.X < offset_x Then
                    ' Image box move with the same clamps; at the start position 24,408, a 50-high
                    ' image can move down only to Y 430.
                    rect_butim.X = 0
                ElseIf e.X > (PictureBox1.Width - rect_butim.Width + offset_x) Then
                    rect_butim.X = PictureBox1.Width - rect_butim.Width
                Else
                    rect_butim.X = e.X - offset_x
                End If
                If e.Y < offset_y Then
                    rect_butim.Y = 0
                ElseIf e.Y > (480 - rect_butim.Height + offset_y) Then
                    rect_butim.Y = 480 - rect_butim.Height
                Else
                    rect_butim.Y = e.Y - offset_y
                End If

            ' The button box, rect_but, comes last in the grab priority; its handling matches the
            ' other boxes.
            Case Dragging.BUTNW
                'but NW
                Dim NW_x As Integer, NW_y As Integer
                If e.X < 0 Then NW_x = 0 Else If e.X > rect_but.Right Then NW_x = rect_but.Right Else NW_x = e.X
                If e.Y < 0 Then NW_y = 0 Else If e.Y > rect_but.Bottom Then NW_y = rect_but.Bottom Else NW_y = e.Y

                'check for shift key
                If (Control.ModifierKeys And Keys.Shift) = Keys.Shift Then
                    Dim NW_x2 As Integer, NW_y2 As Integer
                    ' With the start box's right at 624, bottom at 464 and grab size 608x64, a
                    ' pointer at 200,300 gives NW_x2 = 624 - 164/64*608, about -934. The left is
                    ' therefore pinned at 0, and the top becomes 464 - 624/608*64, rounded to 398,
                    ' giving a 624x66 box.
                    NW_y2 = CInt(rect_but.Bottom - ((rect_but.Right - NW_x) / offset_x * offset_y))
                    NW_x2 = CInt(rect_but.Right - ((rect_but.Bottom - NW_y) / offset_y * offset_x))
                    If NW_x2 < 0 Then
                        NW_x = 0
                        NW_y = CInt(rect_but.Bottom - (rect_but.Right / offset_x * offset_y))
                    ElseIf NW_y2 < 0 Then
                        NW_y = 0
                        NW_x = CInt(rect_but.Right - (rect_but.Bottom / offset_y * offset_x))
                    ElseIf NW_x < NW_x2 Then
                        NW_y = NW_y2
                    Else
                        NW_x = NW_x2
                    End If
                End If

                ' The button box's bottom-right stays fixed.
                rect_but = Rectangle.FromLTRB(NW_x, NW_y, rect_but.Right, rect_but.Bottom)
            Case Dragging.BUTN
                'but N
                Dim N_y As Integer
                ' Only the button box's top edge moves.
                If e.Y < 0 Then N_y = 0 Else If e.Y > rect_but.Bottom Then N_y = rect_but.Bottom Else N_y = e.Y
                rect_but = Rectangle.FromLTRB(rect_but.Left, N_y, rect_but.Right, rect_but.Bottom)
            Case Dragging.BUTNE
                'but NE
                Dim NE_x As Integer, NE_y As Integer
                ' The button box's right edge follows the pointer plus one, up to the picture
                ' width.
                If e.X < rect_but.Left Then NE_x = rect_but.Left Else If e.X > PictureBox1.Width Then NE_x = PictureBox1.Width Else NE_x = e.X + 1
                If e.Y < 0 Then NE_y = 0 Else If e.Y > rect_but.Bottom Then NE_y = rect_but.Bottom Else NE_y = e.Y

                'check for shift key
                If (Control.ModifierKeys And Keys.Shift) = Keys.Shift Then
                    Dim NE_x2 As Integer, NE_y2 As Integer
                    ' NE lock for the button box, pinned at the picture width or at y 0.
                    NE_y2 = CInt(rect_but.Bottom - ((NE_x - rect_but.Left) / offset_x * offset_y))
                    NE_x2 = CInt(rect_but.Left + ((rect_but.Bottom - NE_y) / offset_y * offset_x))
                    If NE_x2 > PictureBox1.Width Then
                        NE_x = PictureBox1.Width
                        NE_y = CInt(rect_but.Bottom - ((PictureBox1.Width - rect_but.Left) / offset_x * offset_y))
                    ElseIf NE_y2 < 0 Then
                        NE_y = 0
                        NE_x = CInt(rect_but.Left + (rect_but.Bottom / offset_y * offset_x))
                    ElseIf NE_x > NE_x2 Then
                        NE_y = NE_y2
                    Else
                        NE_x = NE_x2
                    End If
                End If

                ' The button box's left and bottom stay fixed.
                rect_but = Rectangle.FromLTRB(rect_but.Left, NE_y, NE_x, rect_but.Bottom)
            Case Dragging.BUTE
                'but E
                Dim E_x As Integer
                ' Only the button box's right edge moves.
                If e.X < rect_but.Left Then E_x = rect_but.Left Else If e.X > PictureBox1.Width Then E_x = PictureBox1.Width Else E_x = e.X + 1
                rect_but = Rectangle.FromLTRB(rect_but.Left, rect_but.Top, E_x, rect_but.Bottom)
            Case Dragging.BUTSE
                'but SE
                Dim SE_x As Integer, SE_y As Integer
                ' Both far edges of the button box move, with the bottom limited to 480.
                If e.X < rect_but.Left Then SE_x = rect_but.Left Else If e.X > PictureBox1.Width Then SE_x = PictureBox1.Width Else SE_x = e.X + 1
                If e.Y < rect_but.Top Then SE_y = rect_but.Top Else If e.Y > 480 Then SE_y = 480 Else SE_y = e.Y + 1

                'check for shift key
                If (Control.ModifierKeys And Keys.Shift) = Keys.Shift Then
                    Dim SE_x2 As Integer, SE_y2 As Integer
                    ' SE lock for the button box with its top-left fixed; its wide default shape
                    ' means a small vertical drag makes a large horizontal change.
                    SE_y2 = CInt(rect_but.Top + ((SE_x - rect_but.Left) / offset_x * offset_y))
                    SE_x2 = CInt(rect_but.Left + ((SE_y - rect_but.Top) / offset_y * offset_x))
                    If SE_x2 > PictureBox1.Width Then
                        SE_x = PictureBox1.Width
                        SE_y = CInt(rect_but.Top + ((PictureBox1.Width - rect_but.Left) / offset_x * offset_y))
                    ElseIf SE_y2 > 480 Then
                        SE_y = 480
                        SE_x = CInt(rect_but.Left + ((480 - rect_but.Top) / offset_y * offset_x))
                    ElseIf SE_x > SE_x2 Then
                        SE_y = SE_y2
                    Else
                        SE_x = SE_x2
                    End If
                End If

                ' The button box's top-left stays fixed.
                rect_but = Rectangle.FromLTRB(rect_but.Left, rect_but.Top, SE_x, SE_y)
            Case Dragging.BUTS
                'but S
                Dim S_y As Integer
                ' Only the button box's bottom edge moves, up to 480.
                If e.Y < rect_but.Top Then S_y = rect_but.Top Else If e.Y > 480 Then S_y = 480 Else S_y = e.Y + 1
                rect_but = Rectangle.FromLTRB(rect_but.Left, rect_but.Top, rect_but.Right, S_y)
            Case Dragging.BUTSW
                'but SW
                Dim SW_x As Integer, SW_y As Integer
                ' The button box's left stays between 0 and its right; its bottom stays between
                ' its top and 480.
                If e.X < 0 Then SW_x = 0 Else If e.X > rect_but.Right Then SW_x = rect_but.Right Else SW_x = e.X
                If e.Y < rect_but.Top Then SW_y = rect_but.Top Else If e.Y > 480 Then SW_y = 480 Else SW_y = e.Y + 1

                'check for shift key
                If (Control.ModifierKeys And Keys.Shift) = Keys.Shift Then
                    Dim SW_x2 As Integer, SW_y2 As Integer
                    ' SW lock for the button box, pinned at x 0 and y 480.
                    SW_y2 = CInt(rect_but.Top + ((rect_but.Right - SW_x) / offset_x * offset_y))
                    SW_x2 = CInt(rect_but.Right - ((SW_y - rect_but.Top) / offset_y * offset_x))
                    If SW_x2 < 0 Then
                        SW_x = 0
                        SW_y = CInt(rect_but.Top + (rect_but.Right / offset_x * offset_y))
                    ElseIf SW_y2 > 480 Then
                        SW_y = 480
                        SW_x = CInt(rect_but.Right - ((480 - rect_but.Top) / offset_y * offset_x))
                    ElseIf SW_x < SW_x2 Then
                        SW_y = SW_y2
                    Else
                        SW_x = SW_x2
                    End If
                End If

                ' The button box's top and right stay fixed.
                rect_but = Rectangle.FromLTRB(SW_x, rect_but.Top, rect_but.Right, SW_y)
            Case Dragging.BUTW
                'but W
                Dim W_x As Integer
                ' Only the button box's left edge moves.
                If e.X < 0 Then W_x = 0 Else If e.X > rect_but.Right Then W_x = rect_but.Right Else W_x = e.X
                rect_but = Rectangle.FromLTRB(W_x, rect_but.Top, rect_but.Right, rect_but.Bottom)
            Case Dragging.BUTM
                'but Move
                If e.X < offset_x Then
                    ' On a 640-wide picture, the default 608x64 button box can move only between X
                    ' 0 and 32, and between Y 0 and 416.
                    rect_but.X = 0
                ElseIf e.X > (PictureBox1.Width - rect_but.Width + offset_x) Then
                    rect_but.X = PictureBox1.Width - rect_but.Width
                Else
                    rect_but.X = e.X - offset_x
                End If
                If e.Y < offset_y Then
                    rect_but.Y = 0
                ElseIf e.Y > (480 - rect_but.Height + offset_y) Then
                    rect_but.Y = 480 - rect_but.Height
                Else
                    rect_but.Y = e.Y - offset_y
                End If
        End Select
        ' Repaints after every mouse move, hovering included, so drags show at once instead of
        ' waiting for Timer1.
        PictureBox1.Invalidate()
    End Sub

    ''' <summary>
    ''' Depth-first search by control Name, checking cont itself and then each child subtree in
    ''' order, and returning the first match or Nothing. String.Equals compares names
    ''' case-sensitively.
    ''' </summary>
    Private Function findControl(ByVal str As String, ByVal cont As Control) As Control
        If cont.Name.Equals(str) Then
            Return cont
        Else
            For Each child As Control In cont.Controls
                Dim [out] As Control = findControl(str, child)
                If [out] IsNot Nothing Then Return [out]
            Next
            Return Nothing
        End If
    End Function

    Private loaded As Boolean
    ''' <summary>
    ''' The size fitting and the language file are applied only on the first Load, while the title
    ''' is set from strings(5) on every Load.
    ''' </summary>
    Private Sub Form4_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        If Not loaded Then
            'compress if too tall
            ' The window is cut to the working-area height and widened by one scrollbar width, so
            ' that with AutoScroll the vertical scrollbar does not cover the picture.
            If SystemInformation.WorkingArea.Height < Me.Bounds.Height Then
                ' With a 738-pixel working area and an 800-high form, the height becomes 738 - 800
                ' + 800 = 738, since Height and Bounds.Height are the same value for the form. The
                ' width grows by the system's vertical scrollbar width, for example 17.
                Me.Size = New System.Drawing.Size(Me.Width + SystemInformation.VerticalScrollBarWidth, SystemInformation.WorkingArea.Height - Me.Bounds.Height + Me.Height)
            End If

            'resize if too wide
            If SystemInformation.WorkingArea.Width < Me.Width Then
                ' A form wider than the working area is cut to it; this runs after the height
                ' step, so it can also cut back the added scrollbar width.
                Me.Width = SystemInformation.WorkingArea.Width
            End If

            'language
            Dim ctrl As Control, iniPath As String
            ' Looks for overlaywiz.cdb in the program folder, then in its languages and cdbs
            ' subfolders, and uses the first that exists. Without any of them, the controls keep
            ' their designer text and strings keeps its built-in entries.
            iniPath = IO.Path.Combine(Application.StartupPath, "overlaywiz.cdb")
            If Not IO.File.Exists(iniPath) Then
                iniPath = IO.Path.Combine(Application.StartupPath, "languages\overlaywiz.cdb")
            End If
            If Not IO.File.Exists(iniPath) Then
                iniPath = IO.Path.Combine(Application.StartupPath, "cdbs\overlaywiz.cdb")
            End If
            If IO.File.Exists(iniPath) Then
                Dim str As String
                ' Each line reads "name|tooltip|label". The escapes %%, %\, %| and %# become
                ' placeholders first so they survive the split on # and |. In each column,
                ' backslashes then become line breaks and the placeholders turn back into %, \, |
                ' and #. For example, "But_Exit|Hides the wizard\Reopen it later|Close # note"
                ' drops the note, gives But_Exit a two-line tooltip and sets its text to Close.
                Using reader As New IO.StreamReader(iniPath)
                str = reader.ReadLine()
                While Not str Is Nothing
                    str = str.Replace("%%", "{p}").Replace("%\", "{b}").Replace("%|", "{v}").Replace("%#", "{h}")
                    ' An unescaped # starts a comment running to the end of the line, and the rest
                    ' is trimmed.
                    Dim ind As Integer = str.IndexOf("#"c)
                    If ind >= 0 Then
                        str = str.Substring(0, ind).Trim()
                    Else
                        str = str.Trim()
                    End If
                    Dim ind2 As Integer = str.IndexOf("|"c)
                    ' A line needs a non-empty name before the first |, so blank lines,
                    ' comment-only lines and lines starting with | are skipped.
                    If ind2 > 0 Then
                        Dim field As String, ind3 As Integer, tipText As String, translatedLabel As String
                        ind3 = str.IndexOf("|"c, ind2 + 1)
                        field = str.Substring(0, ind2).Trim
                        ' With a second |, the third column is the label even if it is empty, in
                        ' which case the control's text is blanked; with only one |, just the
                        ' tooltip is set.
                        If ind3 > 0 Then
                            tipText = str.Substring(ind2 + 1, ind3 - ind2 - 1).Trim.Replace("\", vbCrLf).Replace("{p}", "%").Replace("{b}", "\").Replace("{v}", "|").Replace("{h}", "#")
                            translatedLabel = str.Substring(ind3 + 1).Trim.Replace("\", vbCrLf).Replace("{p}", "%").Replace("{b}", "\").Replace("{v}", "|").Replace("{h}", "#")
                        Else
                            tipText = str.Substring(ind2 + 1).Trim.Replace("\", vbCrLf).Replace("{p}", "%").Replace("{b}", "\").Replace("{v}", "|").Replace("{h}", "#")
                            translatedLabel = ""
                        End If
                        ' Names starting with "strings" fill the strings table; this test comes
                        ' before the F rule, so these lines are never looked up as controls.
                        If field.StartsWith("strings") Then
                            Dim i As Integer
                            ' The text after "strings" is the index N; one that is no integer is
                            ' ignored. Entry N takes the tooltip column with surrounding double
                            ' quotes removed, so spaces inside quotes survive the trim. Indexes
                            ' outside the array are ignored.
                            If Int32.TryParse(field.Substring(7), i) AndAlso i >= 0 AndAlso i < strings.Length Then
                                strings(i) = tipText.Trim(""""c)
                            End If
                        ElseIf Not field.StartsWith("F") Then
                            ' Names starting with F are not looked up. Any other name is searched
                            ' from the form down, and unknown names are ignored. The search starts
                            ' at the form itself, so the form's own name also matches, but its
                            ' Text is replaced by strings(5) at the end of Load.
                            ctrl = findControl(field, Me)
                            If Not ctrl Is Nothing Then
                                ToolTips.SetToolTip(ctrl, tipText)
                                If ind3 > 0 Then
                                    ctrl.Text = translatedLabel
                                    ' The translated Wid_nat label becomes the caption's first
                                    ' part, so OpenBackground later writes it followed by the
                                    ' width in brackets.
                                    If ctrl.Equals(Wid_nat) Then native_name = translatedLabel & "("
                                End If
                            End If
                        End If
                    End If
                    ' Reading continues to the end of the file, and Using closes the reader even
                    ' if a line throws.
                    str = reader.ReadLine()
                End While
                End Using
            End If
        End If
        ' Set after the block, so a later Load skips the sizing and the language file.
        loaded = True

        ' strings(5) may have come from the language file, so the title follows the translation.
        Me.Text = strings(5) 'Configurable USB Loader Overlay Wizard
    End Sub
End Class
