Imports System.IO

''' <summary>
''' Layout wizard: a 640x480 preview of where the console and the cover stand on the loader's
''' screen, in the console colours. It starts from the main window's console and cover rows and
''' writes them back on OK; Cancel leaves them as they were.
''' </summary>
Public Class Form2
    Public loaded As Boolean = False

    ''' <summary>
    ''' 0 is the title, 1 the error prefix, 2 to 7 the sample console lines (header, text, selected,
    ''' inactive, q, footer). The language file can override any entry by index.
    ''' </summary>
    Dim strings() As String = {"Layout Wizard", _
        "There was an error: ", _
        "header", "text", "selected", "inactive", "q", "footer"}

    ''' <summary>
    ''' The colour indexes 0 to 15 of the console options, the same palette OptionNUD shows.
    ''' </summary>
    Private ACOL() As Color = {Color.Black, Color.Maroon, Color.Green, Color.Olive, _
                Color.Navy, Color.Purple, Color.Teal, Color.Silver, _
                Color.Gray, Color.Red, Color.Lime, Color.Yellow, _
                Color.Blue, Color.Magenta, Color.Cyan, Color.White}

    ''' <summary>
    ''' The corners without a spinner, in preview pixels: both console corners and the cover's top
    ''' edge. The cover's other edges are tlcv_x, brcv_x and brcv_y.
    ''' </summary>
    Public tlcn, brcn As Point, tlcv_y As Integer
    ''' <summary>
    ''' The overlay image from Button8; Nothing until one is loaded.
    ''' </summary>
    Dim overlay As Image
    ''' <summary>
    ''' True while Initialise copies the rows in. Every other change is the user's and ticks its
    ''' box; focus cannot tell, as Mono's spinner arrows take no focus.
    ''' </summary>
    Dim loading As Boolean
    Dim fonty As New Font(FontFamily.GenericMonospace, 14, FontStyle.Regular, GraphicsUnit.Pixel)

    Private Sub F3KeyDown(ByVal sender As Object, ByVal e As KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.F3 Then Form1.WhatsNewToggle(Me, Nothing)
    End Sub

    ''' <summary>
    ''' Reads the language file on the first call, then takes the values and ticks of the main
    ''' window's rows, with no corner button pressed. Call it before each ShowDialog.
    ''' </summary>
    Public Sub Initialise()
        If Not loaded Then
            ' Same lookup and line format as the other wizards: field|tooltip|label, # comments,
            ' %%, %\, %| and %# escapes, \ for a line break, stringsN for entry N.
            Dim fname As String = IO.Path.Combine(Application.StartupPath, "layoutwiz.cdb")
            If Not File.Exists(fname) Then fname = IO.Path.Combine(Application.StartupPath, "languages\layoutwiz.cdb")
            If Not File.Exists(fname) Then fname = IO.Path.Combine(Application.StartupPath, "cdbs\layoutwiz.cdb")
            If File.Exists(fname) Then
                Using sr As StreamReader = New StreamReader(fname)
                Dim text As String = sr.ReadLine
                Dim i1 As Integer, i2 As Integer
                Do While Not text Is Nothing
                    text = text.Replace("%%", "{p}").Replace("%\", "{b}").Replace("%|", "{v}").Replace("%#", "{h}")
                    i1 = text.IndexOf("#"c)
                    If i1 >= 0 Then
                        text = text.Substring(0, i1).Trim
                    Else
                        text = text.Trim
                    End If
                    i1 = text.IndexOf("|"c)
                    If i1 > 0 Then
                        Dim text2 As String
                        i2 = text.IndexOf("|"c, i1 + 1)
                        Dim name As String = text.Substring(0, i1).Trim
                        If i2 > 0 Then
                            text2 = text.Substring(i1 + 1, i2 - i1 - 1).Trim.Replace("\", vbCrLf).Replace("{p}", "%").Replace("{b}", "\").Replace("{v}", "|").Replace("{h}", "#")
                            text = text.Substring(i2 + 1).Trim.Replace("\", vbCrLf).Replace("{p}", "%").Replace("{b}", "\").Replace("{v}", "|").Replace("{h}", "#")
                        Else
                            text2 = text.Substring(i1 + 1).Trim.Replace("\", vbCrLf).Replace("{p}", "%").Replace("{b}", "\").Replace("{v}", "|").Replace("{h}", "#")
                            text = ""
                        End If
                        If name.StartsWith("strings") Then
                            Dim idx As Integer
                            If Integer.TryParse(name.Substring(7), idx) AndAlso idx >= 0 AndAlso idx < strings.Length Then strings(idx) = text2.Trim(""""c)
                        ElseIf Not name.StartsWith("F") Then
                            Dim ctrl As Control = findControl(name, Me)
                            If Not ctrl Is Nothing Then
                                ToolTips.SetToolTip(ctrl, text2)
                                If i2 > 0 Then ctrl.Text = text
                            End If
                        End If
                    End If
                    text = sr.ReadLine
                Loop
                End Using
            End If
        End If
        loaded = True
        Me.Text = strings(0)

        loading = True
        For Each b As CheckBox In New CheckBox() {tlcn_but, brcn_but, tlcv_but, brcv_but}
            b.Checked = False
        Next
        ' Both console ticks stand for the one console_coords row, as do fg/bg and the selected
        ' pair for theirs.
        With Form1.GO_console_coords
            tlcn = New Point(.nudx.Value, .nudy.Value)
            brcn = New Point(.nudx.Value + .nudw.Value, .nudy.Value + .nudh.Value)
            cbcnc.Checked = .cb.Checked
            cbcns.Checked = .cb.Checked
        End With
        tlcv_x.Value = Form1.GO_covers_coords.nud1.Value
        tlcv_y = Form1.GO_covers_coords.nud2.Value
        cbcvc.Checked = Form1.GO_covers_coords.cb.Checked
        ' A cover reaching past the screen stops at its edge.
        brcv_x.Value = Limit(brcv_x, tlcv_x.Value + Form1.GO_covers_size.nud1.Value)
        brcv_y.Value = Limit(brcv_y, tlcv_y + Form1.GO_covers_size.nud2.Value)
        cbcvs.Checked = Form1.GO_covers_size.cb.Checked
        col_fg_nud.Value = Form1.GO_console_color.nud1.Value
        col_bg_nud.Value = Form1.GO_console_color.nud2.Value
        col_fg.Checked = Form1.GO_console_color.cb.Checked
        col_bg.Checked = Form1.GO_console_color.cb.Checked
        col_sfg_nud.Value = Form1.GO_console_color_selected.nud1.Value
        col_sbg_nud.Value = Form1.GO_console_color_selected.nud2.Value
        col_sfg.Checked = Form1.GO_console_color_selected.cb.Checked
        col_sbg.Checked = Form1.GO_console_color_selected.cb.Checked
        col_h_nud.Value = Form1.GO_console_color_header.nud.Value
        col_h.Checked = Form1.GO_console_color_header.cb.Checked
        col_f_nud.Value = Form1.GO_console_color_footer.nud.Value
        col_f.Checked = Form1.GO_console_color_footer.cb.Checked
        col_i_nud.Value = Form1.GO_console_color_inactive.nud.Value
        col_i.Checked = Form1.GO_console_color_inactive.cb.Checked
        col_q_nud.Value = Form1.GO_console_color_q.nud.Value
        col_q.Checked = Form1.GO_console_color_q.cb.Checked
        col_tp_on.Checked = Form1.GO_console_transparent.arrrad(1).Checked
        col_tp.Checked = Form1.GO_console_transparent.cb.Checked
        ' A spinner whose value stayed raises no ValueChanged, so every swatch is set here.
        For Each nud As NumericUpDown In New NumericUpDown() {col_fg_nud, col_bg_nud, col_sfg_nud, col_sbg_nud, col_h_nud, col_f_nud, col_i_nud, col_q_nud}
            col_nud_ValueChanged(nud, Nothing)
        Next
        loading = False
        Panel1.Invalidate()
    End Sub

    ''' <summary>
    ''' Depth-first search by Name, starting with cont itself; Nothing when no control has it.
    ''' </summary>
    Private Function findControl(ByVal str As String, ByVal cont As Control) As Control
        If cont.Name.Equals(str) Then Return cont
        For Each c As Control In cont.Controls
            Dim ctrl As Control = findControl(str, c)
            If Not ctrl Is Nothing Then Return ctrl
        Next
        Return Nothing
    End Function

    ''' <summary>
    ''' value brought within the spinner's range, which it would refuse otherwise.
    ''' </summary>
    Private Shared Function Limit(ByVal nud As NumericUpDown, ByVal value As Decimal) As Decimal
        Return Math.Max(nud.Minimum, Math.Min(nud.Maximum, value))
    End Function

    ''' <summary>
    ''' OK: each row takes its tick; a ticked row takes the wizard's values, brought within the
    ''' row's ranges (the console is at least 480x320), and an unticked one goes back to its
    ''' default as in the main window.
    ''' </summary>
    Private Sub Button6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button6.Click
        With Form1.GO_console_coords
            .cb.Checked = cbcnc.Checked OrElse cbcns.Checked
            If .cb.Checked Then
                .nudx.Value = Limit(.nudx, tlcn.X)
                .nudy.Value = Limit(.nudy, tlcn.Y)
                .nudw.Value = Limit(.nudw, brcn.X - tlcn.X)
                .nudh.Value = Limit(.nudh, brcn.Y - tlcn.Y)
            End If
        End With
        With Form1.GO_covers_coords
            .cb.Checked = cbcvc.Checked
            If .cb.Checked Then
                .nud1.Value = tlcv_x.Value
                .nud2.Value = Limit(.nud2, tlcv_y)
            End If
        End With
        With Form1.GO_covers_size
            .cb.Checked = cbcvs.Checked
            If .cb.Checked Then
                .nud1.Value = Limit(.nud1, brcv_x.Value - tlcv_x.Value)
                .nud2.Value = Limit(.nud2, brcv_y.Value - tlcv_y)
            End If
        End With
        With Form1.GO_console_color
            .cb.Checked = col_fg.Checked OrElse col_bg.Checked
            If .cb.Checked Then
                .nud1.Value = col_fg_nud.Value
                .nud2.Value = col_bg_nud.Value
            End If
        End With
        With Form1.GO_console_color_selected
            .cb.Checked = col_sfg.Checked OrElse col_sbg.Checked
            If .cb.Checked Then
                .nud1.Value = col_sfg_nud.Value
                .nud2.Value = col_sbg_nud.Value
            End If
        End With
        Form1.GO_console_color_header.cb.Checked = col_h.Checked
        If col_h.Checked Then Form1.GO_console_color_header.nud.Value = col_h_nud.Value
        Form1.GO_console_color_footer.cb.Checked = col_f.Checked
        If col_f.Checked Then Form1.GO_console_color_footer.nud.Value = col_f_nud.Value
        Form1.GO_console_color_inactive.cb.Checked = col_i.Checked
        If col_i.Checked Then Form1.GO_console_color_inactive.nud.Value = col_i_nud.Value
        Form1.GO_console_color_q.cb.Checked = col_q.Checked
        If col_q.Checked Then Form1.GO_console_color_q.nud.Value = col_q_nud.Value
        Form1.GO_console_transparent.cb.Checked = col_tp.Checked
        If col_tp.Checked Then Form1.GO_console_transparent.arrrad(If(col_tp_on.Checked, 1, 0)).Checked = True
        Me.DialogResult = DialogResult.OK
        Me.Close()
    End Sub

    Private Sub Button7_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button7.Click
        Me.DialogResult = DialogResult.Cancel
        Me.Close()
    End Sub

    Private Sub Button5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button5.Click
        Dim dialog As New OpenFileDialog
        dialog.FileName = TextBox2.Text
        If dialog.ShowDialog() = DialogResult.OK Then
            TextBox2.Text = dialog.FileName
            OpenBackground()
        End If
    End Sub

    Private Sub Button8_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button8.Click
        Dim dialog As New OpenFileDialog
        dialog.FileName = TextBox3.Text
        If dialog.ShowDialog() = DialogResult.OK Then
            TextBox3.Text = dialog.FileName
            OpenOverlay()
        End If
    End Sub

    ''' <summary>
    ''' Shows TextBox2's picture behind the preview. The file is read into memory so it is not
    ''' held open; the stream stays with the image, as GDI+ needs. A failure shows strings(1) and
    ''' the exception text and keeps the old picture.
    ''' </summary>
    Public Sub OpenBackground()
        Try
            Dim img As Image = Image.FromStream(New MemoryStream(File.ReadAllBytes(TextBox2.Text)))
            If Not Panel1.BackgroundImage Is Nothing Then Panel1.BackgroundImage.Dispose()
            Panel1.BackgroundImage = img
        Catch ex As Exception
            MsgBox(strings(1) & ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Loads TextBox3's picture as the overlay and shows it; a failure is shown as in
    ''' OpenBackground.
    ''' </summary>
    Public Sub OpenOverlay()
        Try
            Dim img As Image = Image.FromStream(New MemoryStream(File.ReadAllBytes(TextBox3.Text)))
            If Not overlay Is Nothing Then overlay.Dispose()
            overlay = img
            draw_ol.Checked = True
            Panel1.Invalidate()
        Catch ex As Exception
            MsgBox(strings(1) & ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Swatch and redraw for any colour spinner; a change by the user ticks its box (col_fg_nud
    ''' ticks col_fg).
    ''' </summary>
    Private Sub col_nud_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles col_fg_nud.ValueChanged, _
        col_bg_nud.ValueChanged, col_sfg_nud.ValueChanged, col_sbg_nud.ValueChanged, col_h_nud.ValueChanged, _
        col_f_nud.ValueChanged, col_i_nud.ValueChanged, col_q_nud.ValueChanged
        Dim nud As NumericUpDown = sender
        Dim name As String = nud.Name.Substring(0, nud.Name.Length - 4)
        Controls(name & "_col").BackColor = ACOL(nud.Value)
        If Not loading Then CType(Controls(name), CheckBox).Checked = True
        Panel1.Invalidate()
    End Sub

    Private Sub col_tp_on_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles col_tp_on.CheckedChanged
        If Not loading Then col_tp.Checked = True
        Panel1.Invalidate()
    End Sub

    Private Sub tlcv_x_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tlcv_x.ValueChanged
        If Not loading Then cbcvc.Checked = True
        Panel1.Invalidate()
    End Sub

    Private Sub brcv_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles brcv_x.ValueChanged, brcv_y.ValueChanged
        If Not loading Then cbcvs.Checked = True
        Panel1.Invalidate()
    End Sub

    Private Sub draw_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles draw_cn.CheckedChanged, _
        draw_cnb.CheckedChanged, draw_cv.CheckedChanged, draw_cvb.CheckedChanged, draw_ol.CheckedChanged, draw_text.CheckedChanged
        Panel1.Invalidate()
    End Sub

    ''' <summary>
    ''' 4:3 shows the background unscaled and centred, wide stretches it over the 640x480 preview.
    ''' </summary>
    Private Sub mode_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles modeN.CheckedChanged, modeW.CheckedChanged
        If modeN.Checked Then
            Panel1.BackgroundImageLayout = ImageLayout.Center
        Else
            Panel1.BackgroundImageLayout = ImageLayout.Stretch
        End If
        Panel1.Invalidate()
    End Sub

    ''' <summary>
    ''' Only one corner button stays pressed.
    ''' </summary>
    Private Sub corner_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tlcn_but.CheckedChanged, _
        brcn_but.CheckedChanged, tlcv_but.CheckedChanged, brcv_but.CheckedChanged
        If Not sender.Checked Then Return
        For Each b As CheckBox In New CheckBox() {tlcn_but, brcn_but, tlcv_but, brcv_but}
            If b IsNot sender Then b.Checked = False
        Next
    End Sub

    ''' <summary>
    ''' With a corner button pressed, a click or a drag in the preview puts that corner under the
    ''' pointer, kept on the screen, and ticks its box.
    ''' </summary>
    Private Sub Panel1_MouseDown(ByVal sender As Object, ByVal e As MouseEventArgs) Handles Panel1.MouseDown
        Dim p As New Point(Math.Max(0, Math.Min(640, e.X)), Math.Max(0, Math.Min(480, e.Y)))
        If tlcn_but.Checked Then
            tlcn = p
            cbcnc.Checked = True
        ElseIf brcn_but.Checked Then
            brcn = p
            cbcns.Checked = True
        ElseIf tlcv_but.Checked Then
            tlcv_x.Value = Limit(tlcv_x, p.X)
            tlcv_y = p.Y
            cbcvc.Checked = True
        ElseIf brcv_but.Checked Then
            brcv_x.Value = p.X
            brcv_y.Value = p.Y
            cbcvs.Checked = True
        End If
        Panel1.Invalidate()
    End Sub

    Private Sub Panel1_MouseMove(ByVal sender As Object, ByVal e As MouseEventArgs) Handles Panel1.MouseMove
        pos_x.Text = e.X
        pos_y.Text = e.Y
        If e.Button = MouseButtons.Left Then Panel1_MouseDown(sender, e)
    End Sub

    ''' <summary>
    ''' Over the background (Panel1's own): the overlay, the console area in its background colour
    ''' (none when transparent), the sample lines, the console border, then the cover and its
    ''' border.
    ''' </summary>
    Private Sub Panel1_Paint(ByVal sender As Object, ByVal e As PaintEventArgs) Handles Panel1.Paint
        Dim g As Graphics = e.Graphics
        If draw_ol.Checked AndAlso Not overlay Is Nothing Then
            If modeN.Checked Then
                g.DrawImage(overlay, (640 - overlay.Width) \ 2, (480 - overlay.Height) \ 2, overlay.Width, overlay.Height)
            Else
                g.DrawImage(overlay, 0, 0, 640, 480)
            End If
        End If
        Dim con As Rectangle = Rectangle.FromLTRB(tlcn.X, tlcn.Y, brcn.X, brcn.Y)
        If draw_cn.Checked AndAlso Not col_tp_on.Checked Then
            Using b As New SolidBrush(ACOL(col_bg_nud.Value))
                g.FillRectangle(b, con)
            End Using
        End If
        If draw_text.Checked Then
            ' Header at the top, then a line in each colour, the selected one on its own
            ' background, and the footer at the bottom, all cut to the console area.
            g.SetClip(con)
            Dim h As Integer = fonty.Height
            Using b As New SolidBrush(ACOL(col_sbg_nud.Value))
                g.FillRectangle(b, con.X, con.Y + 2 * h, con.Width, h)
            End Using
            Dim lines() As NumericUpDown = {col_h_nud, col_fg_nud, col_sfg_nud, col_i_nud, col_q_nud}
            For i As Integer = 0 To 4
                Using b As New SolidBrush(ACOL(lines(i).Value))
                    g.DrawString(strings(2 + i), fonty, b, con.X, con.Y + i * h)
                End Using
            Next
            Using b As New SolidBrush(ACOL(col_f_nud.Value))
                g.DrawString(strings(7), fonty, b, con.X, con.Bottom - h)
            End Using
            g.ResetClip()
        End If
        If draw_cnb.Checked Then g.DrawRectangle(Pens.Orange, con.X, con.Y, con.Width - 1, con.Height - 1)
        Dim cov As Rectangle = Rectangle.FromLTRB(tlcv_x.Value, tlcv_y, brcv_x.Value, brcv_y.Value)
        If draw_cv.Checked Then
            Using b As New SolidBrush(Color.FromArgb(160, Color.White))
                g.FillRectangle(b, cov)
            End Using
        End If
        If draw_cvb.Checked Then g.DrawRectangle(Pens.Red, cov.X, cov.Y, cov.Width - 1, cov.Height - 1)
    End Sub
End Class
