' A settings wizard form that lets the user pick a base folder, a theme inside it, a background
' image and base and popup window colours, and previews the resulting menu in PictureBox1.
' Initialise builds the preview tree once, applying translated captions and tooltips from a
' menuwiz.cdb file; later calls only rebind the option rows and refresh. Picking or editing a
' folder runs PathChanged, which looks up each window, page and button image in the theme folder,
' then the base folder, then the built-in resources, and stores it in the ImageFile controls the
' preview draws with. The colb and colp labels hold each window colour as RRGGBBAA text, which
' WindowColorLines writes out and ReadWindowColors parses back. KeepValues snapshots the option
' rows and colour lines so that PutBack can restore them later.
Imports System.IO

Public Class Dialog5
    ''' <summary>
    ''' Set True at the end of the first Initialise; it stops the preview from being built twice and
    ''' keeps UpdateControls away from preview fields that are still Nothing.
    ''' </summary>
    Public loaded As Boolean = False

    ''' <summary>
    ''' Texts used by position: 0 is the window title, 1 and 2 are the folder browser prompts, 3 is
    ''' the error prefix, 4 is a format with {0} for a path, and 5 to 7 are the location labels
    ''' shown in an ImageFile; "stringsN" lines in the language file replace them.
    ''' </summary>
    Dim strings() As String = {"GUI Menu Wizard", _
        "Choose the Base Directory", _
        "Choose the directory of the theme to use", _
        "There was an error: ", _
        "Could not create directory {0}", _
        "Theme dir", "Base dir", "Built-in"}

    ''' <summary>
    ''' The preview elements are held in fields so that UpdateControls can enable, disable, show and
    ''' hide them by display mode.
    ''' </summary>
    Dim window_base As DisplayWindow
    Dim window_popup As DisplayWindow
    Dim button_main As DisplayButton
    Dim button_settings As DisplayButton
    Dim button_quit As DisplayButton
    Dim button_style As DisplayButton
    Dim button_view As DisplayButton
    Dim button_sort As DisplayButton
    Dim button_filter As DisplayButton
    Dim button_favorites As DisplayButton
    ''' <summary>
    ''' Public and created only on the first Initialise, so it is Nothing until then.
    ''' </summary>
    Public fonty As Font

    ''' <summary>
    ''' Safe to call more than once: only the first call builds the preview, while every call
    ''' rebinds the row arrays, resets the title and reselects the first row of each option group.
    ''' </summary>
    Public Sub Initialise()

        If Not loaded Then

            ' Fits the form into the screen working area; with a working area 700 high and bounds
            ' 800 high, the height becomes 700 - 800 + 800 = 700.
            If SystemInformation.WorkingArea.Height < Me.Bounds.Height Then _
                Me.Height = SystemInformation.WorkingArea.Height - Me.Bounds.Height + Me.Height

            If SystemInformation.WorkingArea.Width < Me.Width Then Me.Width = SystemInformation.WorkingArea.Width

            ' The first existing file wins: startup folder, then languages, then cdbs; with none,
            ' the built-in texts and designer captions stay.
            Dim fname As String = IO.Path.Combine(Application.StartupPath, "menuwiz.cdb")
            If Not File.Exists(fname) Then fname = IO.Path.Combine(Application.StartupPath, "languages\menuwiz.cdb")
            If Not File.Exists(fname) Then fname = IO.Path.Combine(Application.StartupPath, "cdbs\menuwiz.cdb")

            If File.Exists(fname) Then
                Using sr As StreamReader = New StreamReader(fname)
                Dim text As String = sr.ReadLine
                Dim i1 As Integer
                Dim i2 As Integer

                Do While Not text Is Nothing
                    ' Escapes are swapped for placeholders before comment and field splitting, so
                    ' an escaped #, | or \ survives; e.g. "lbl|50%% \ ok|Go" gives the tooltip
                    ' "50%", a line break, " ok" and the text "Go". Text that already contains
                    ' {p}, {b}, {v} or {h} also comes out as the escaped character.
                    text = text.Replace("%%", "{p}").Replace("%\", "{b}").Replace("%|", "{v}").Replace("%#", "{h}")
                    ' Remove comment if any and trim the line
                    i1 = text.IndexOf("#"c)
                    If i1 >= 0 Then
                        text = text.Substring(0, i1).Trim
                    Else
                        text = text.Trim
                    End If

                    i1 = text.IndexOf("|"c)
                    ' A line needs a non-empty name before its first "|"; blank lines,
                    ' comment-only lines and lines starting with "|" are skipped.
                    If i1 > 0 Then
                        Dim text2 As String
                        ' Find second separator 
                        i2 = text.IndexOf("|"c, i1 + 1)

                        ' Get Control name
                        Dim name As String = text.Substring(0, i1).Trim
                        ' Three fields mean name|tooltip|text; with only two, the tooltip is set
                        ' and the control's text is left as it was.
                        If i2 > 0 Then
                            text2 = text.Substring(i1 + 1, i2 - i1 - 1).Trim.Replace("\", vbCrLf).Replace("{p}", "%").Replace("{b}", "\").Replace("{v}", "|").Replace("{h}", "#")
                            ' Get Edit value
                            text = text.Substring(i2 + 1).Trim.Replace("\", vbCrLf).Replace("{p}", "%").Replace("{b}", "\").Replace("{v}", "|").Replace("{h}", "#")
                        Else
                            text2 = text.Substring(i1 + 1).Trim.Replace("\", vbCrLf).Replace("{p}", "%").Replace("{b}", "\").Replace("{v}", "|").Replace("{h}", "#")
                            ' Get Edit value
                            text = ""
                        End If
                        Dim ctrl As Control
                        If name.StartsWith("strings") Then
                            ' A name such as "strings3" replaces entry 3. A name with no number
                            ' after "strings", or an index outside the array, is ignored.
                            Dim idx As Integer
                            ' Quotes are stripped after trimming, so a value written as " Theme
                            ' dir " in quotes keeps its outer spaces.
                            If Integer.TryParse(name.Substring(7), idx) AndAlso idx >= 0 AndAlso idx < strings.Length Then strings(idx) = text2.Trim(""""c)
                        ElseIf Not name.StartsWith("F") Then

                            ' Find the control
                            ctrl = findControl(name, Me)

                            ' findControl searches the whole form by exact name; an unknown name
                            ' is ignored. The third field is applied even when empty, so
                            ' "name|tip|" clears the control's text.
                            If Not ctrl Is Nothing Then
                                'add tooltip, option Text
                                ToolTips.SetToolTip(ctrl, text2)
                                If i2 > 0 Then ctrl.Text = text

                            End If
                        End If
                    End If

                    text = sr.ReadLine
                Loop

                End Using

            End If

            fonty = New System.Drawing.Font("Lucida Console", 16, FontStyle.Regular, GraphicsUnit.Pixel)

            ' The window colours start at their unticked defaults, unless a theme file ticked them.
            cbb_CheckedChanged(cbb, EventArgs.Empty)
            cbp_CheckedChanged(cbp, EventArgs.Empty)

            ' PictureBox1_Paint casts every child of PictureBox1 to DisplayItem, so only display
            ' items may be left in this collection.
            PictureBox1.Controls.Clear()

            ' The base preview pairs a window drawn with if_window and a page drawn with if_page,
            ' both coloured from colb; each element gets the option row and image file it
            ' previews.
            window_base = New DisplayWindow(20, 20, 600, 440, colb, if_window)

            Dim page As DisplayWindow = New DisplayWindow(20, 60, 280, 360, colb, if_page)

            window_base.Controls.Add( _
                New DisplayText(4, 4, 592, 52, "Title Text", TO_gui_text_color_title))

            window_base.Controls.Add( _
                New DisplayText(324, 64, 252, 24, "Menu Text", TO_gui_text_color_menu))
            window_base.Controls.Add( _
                New DisplayText(324, 96, 252, 24, "Info Text", TO_gui_text_color_info))

            window_base.Controls.Add( _
                New DisplayButton2(324, 128, 252, 24, TO_gui_text_color_button, DisplayButton2.DBType.standard, "Button", if_button))
            window_base.Controls.Add( _
                New DisplayButton2(324, 160, 252, 24, TO_gui_text_color_checkbox, DisplayButton2.DBType.checkbox, "Checkbox", if_checkbox))
            window_base.Controls.Add( _
                New DisplayButton2(324, 192, 252, 24, TO_gui_text_color_radio, DisplayButton2.DBType.radio, "Radio 1", if_radio))
            window_base.Controls.Add( _
                New DisplayButton2(324, 224, 252, 24, TO_gui_text_color_radio, DisplayButton2.DBType.radio, "Radio 2", if_radio))

            ' The list and its arrows abut: "<" covers x 324 to 348, the list 348 to 552, and ">"
            ' 552 to 576. The page below uses the same layout on a 144-wide column.
            window_base.Controls.Add( _
                New DisplayButton2(348, 256, 204, 24, TO_gui_text_color_button, DisplayButton2.DBType.list, "List", if_button))

            window_base.Controls.Add( _
                New DisplayButton2(324, 256, 24, 24, TO_gui_text_color_button, DisplayButton2.DBType.standard, "<", if_button))
            window_base.Controls.Add( _
                New DisplayButton2(552, 256, 24, 24, TO_gui_text_color_button, DisplayButton2.DBType.standard, ">", if_button))


            page.Controls.Add( _
                New DisplayText(68, 64, 144, 24, "Menu Text", TO_gui_text_color_menu))
            page.Controls.Add( _
                New DisplayText(68, 96, 144, 24, "Info Text", TO_gui_text_color_info))

            page.Controls.Add( _
                New DisplayButton2(68, 128, 144, 24, TO_gui_text_color_button, DisplayButton2.DBType.standard, "Button", if_button))
            page.Controls.Add( _
                New DisplayButton2(68, 160, 144, 24, TO_gui_text_color_checkbox, DisplayButton2.DBType.checkbox, "Checkbox", if_checkbox))
            page.Controls.Add( _
                New DisplayButton2(68, 192, 144, 24, TO_gui_text_color_radio, DisplayButton2.DBType.radio, "Radio 1", if_radio))
            page.Controls.Add( _
                New DisplayButton2(68, 224, 144, 24, TO_gui_text_color_radio, DisplayButton2.DBType.radio, "Radio 2", if_radio))

            page.Controls.Add( _
                New DisplayButton2(92, 256, 96, 24, TO_gui_text_color_button, DisplayButton2.DBType.list, "List", if_button))

            page.Controls.Add( _
                New DisplayButton2(68, 256, 24, 24, TO_gui_text_color_button, DisplayButton2.DBType.standard, "<", if_button))
            page.Controls.Add( _
                New DisplayButton2(188, 256, 24, 24, TO_gui_text_color_button, DisplayButton2.DBType.standard, ">", if_button))

            window_base.Controls.Add(page)

            ' The popup window is offset by 10 and is 20 smaller than the base one, so it sits
            ' inside it; its window and page are coloured from colp.
            window_popup = New DisplayWindow(30, 30, 580, 420, colp, if_window)
            page = New DisplayWindow(20, 60, 540, 340, colp, if_page)

            window_popup.Controls.Add( _
                New DisplayText(4, 4, 532, 52, "Title Text", TO_gui_text_color_title))


            page.Controls.Add( _
                New DisplayText(170, 10, 200, 30, "Menu Text", TO_gui_text_color_menu))
            page.Controls.Add( _
                New DisplayText(170, 50, 200, 30, "Info Text", TO_gui_text_color_info))

            page.Controls.Add( _
                New DisplayButton2(170, 90, 200, 30, TO_gui_text_color_button, DisplayButton2.DBType.standard, "Button", if_button))
            page.Controls.Add( _
                New DisplayButton2(170, 130, 200, 30, TO_gui_text_color_checkbox, DisplayButton2.DBType.checkbox, "Checkbox", if_checkbox))
            page.Controls.Add( _
                New DisplayButton2(170, 170, 200, 30, TO_gui_text_color_radio, DisplayButton2.DBType.radio, "Radio 1", if_radio))
            page.Controls.Add( _
                New DisplayButton2(170, 210, 200, 30, TO_gui_text_color_radio, DisplayButton2.DBType.radio, "Radio 2", if_radio))

            page.Controls.Add( _
                New DisplayButton2(200, 250, 140, 30, TO_gui_text_color_button, DisplayButton2.DBType.list, "List", if_button))

            page.Controls.Add( _
                New DisplayButton2(170, 250, 30, 30, TO_gui_text_color_button, DisplayButton2.DBType.standard, "<", if_button))
            page.Controls.Add( _
                New DisplayButton2(340, 250, 30, 30, TO_gui_text_color_button, DisplayButton2.DBType.standard, ">", if_button))

            window_popup.Controls.Add(page)

            ' These are built from their option row, type, caption and image file only; no
            ' position is passed here.
            button_main = New DisplayButton(TO_gui_button_main, DisplayButton.DBType.standard, "Main", if_main)
            PictureBox1.Controls.Add(button_main)
            button_settings = New DisplayButton(TO_gui_button_settings, DisplayButton.DBType.standard, "Settings", if_settings)
            PictureBox1.Controls.Add(button_settings)
            button_quit = New DisplayButton(TO_gui_button_quit, DisplayButton.DBType.standard, "Quit", if_quit)
            PictureBox1.Controls.Add(button_quit)
            button_style = New DisplayButton(TO_gui_button_style, DisplayButton.DBType.standard, "Style", if_style)
            PictureBox1.Controls.Add(button_style)
            button_view = New DisplayButton(TO_gui_button_view, DisplayButton.DBType.standard, "View", if_view)
            PictureBox1.Controls.Add(button_view)
            button_sort = New DisplayButton(TO_gui_button_sort, DisplayButton.DBType.standard, "Sort", if_sort)
            PictureBox1.Controls.Add(button_sort)
            button_filter = New DisplayButton(TO_gui_button_filter, DisplayButton.DBType.standard, "Filter", if_filter)
            PictureBox1.Controls.Add(button_filter)
            button_favorites = New DisplayButton(TO_gui_button_favorites, DisplayButton.DBType.checkbox, "Favorites", if_favorites)
            PictureBox1.Controls.Add(button_favorites)

            ' Paint walks the children in the order they were added, so the popup is drawn after
            ' the base window and lands on top of it.
            PictureBox1.Controls.Add(window_base)
            PictureBox1.Controls.Add(window_popup)
        End If

        ' Rebuilt on every call; KeepValues reads these two arrays, so Initialise must run before
        ' it.
        Buttonoptions1.buttons = New OptionButton() {TO_gui_button_main, TO_gui_button_quit, _
            TO_gui_button_settings, TO_gui_button_sort, _
            TO_gui_button_style, TO_gui_button_view, _
            TO_gui_button_favorites, TO_gui_button_filter}
        Buttonoptions21.buttons = New OptionButton2() {TO_gui_text_color_menu, TO_gui_text_color_button, _
            TO_gui_text_color_checkbox, TO_gui_text_color_info, _
            TO_gui_text_color_radio, TO_gui_text_color_title}


        ' Set before UpdateControls, which does nothing but repaint while loaded is False.
        loaded = True
        UpdateControls()

        Me.Text = strings(0)

        Buttonoptions1.ButtonClicked(TO_gui_button_main)
        Buttonoptions21.ButtonClicked(TO_gui_text_color_menu)
        ' The TextBox objects themselves are handed over, not their current text.
        Buttonoptions1.base_dir = tb_base
        Buttonoptions1.theme_name = tb_theme
    End Sub

    ''' <summary>
    ''' Depth-first search that tests a control before its children and returns the first match; the
    ''' name comparison is exact and case-sensitive, and Nothing comes back when nothing matches.
    ''' </summary>
    Private Function findControl(ByVal str As String, ByVal cont As Control) As Control
        Dim ctrl As Control
        If cont.Name.Equals(str) Then

            Return cont

        Else
            For Each c As Control In cont.Controls
                ctrl = findControl(str, c)
                If Not ctrl Is Nothing Then
                    Return ctrl
                End If
            Next
        End If

        Return Nothing

    End Function

    Private Sub OK_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OK_Button.Click
        Me.DialogResult = DialogResult.OK
        Me.Close()
    End Sub

    Private Sub Cancel_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cancel_Button.Click
        Me.DialogResult = DialogResult.Cancel
        Me.Close()
    End Sub

    Private Sub butb_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles butb.Click
        Dim ncol As System.Drawing.Color
        ' Seeds the dialog with the current RGB and the spinner's alpha.
        Me.ColorDialog1.Color = System.Drawing.Color.FromArgb(Convert.ToInt32(nudb.Value), colb.BackColor.R, colb.BackColor.G, colb.BackColor.B)

        If Me.ColorDialog1.ShowDialog() = Windows.Forms.DialogResult.OK Then

            ' Ticking cannot reset the colour, because cbb_CheckedChanged acts only on unticking.
            cbb.Checked = True

            ncol = ColorDialog1.Color
            ' Only the RGB comes from the dialog; the opacity stays whatever nudb holds.
            colb.BackColor = System.Drawing.Color.FromArgb(Convert.ToInt32(nudb.Value), ncol.R, ncol.G, ncol.B)

        End If
    End Sub

    Private Sub butp_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles butp.Click
        Dim ncol As System.Drawing.Color
        Me.ColorDialog1.Color = System.Drawing.Color.FromArgb(Convert.ToInt32(nudp.Value), colp.BackColor.R, colp.BackColor.G, colp.BackColor.B)

        If Me.ColorDialog1.ShowDialog() = Windows.Forms.DialogResult.OK Then

            cbp.Checked = True

            ncol = ColorDialog1.Color
            colp.BackColor = System.Drawing.Color.FromArgb(Convert.ToInt32(nudp.Value), ncol.R, ncol.G, ncol.B)

        End If
    End Sub

    Private Sub nudb_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles nudb.ValueChanged
        ' A change the user makes in the shown wizard ticks the box; focus cannot tell, as Mono's
        ' spinner arrows take none and a typed value comes in as the focus leaves. The code sets
        ' Value while the wizard is hidden, or in the resets below after the colour holds it.
        If Visible AndAlso nudb.Value <> colb.BackColor.A Then cbb.Checked = True
        ' Keeps RGB and swaps in the new alpha; setting BackColor triggers col_BackColorChanged,
        ' which rewrites the hex text and repaints.
        colb.BackColor = System.Drawing.Color.FromArgb(Convert.ToInt32(nudb.Value), colb.BackColor.R, colb.BackColor.G, colb.BackColor.B)
    End Sub

    Private Sub nudp_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles nudp.ValueChanged
        ' Same rule as nudb_ValueChanged, applied to the popup colour.
        If Visible AndAlso nudp.Value <> colp.BackColor.A Then cbp.Checked = True
        colp.BackColor = System.Drawing.Color.FromArgb(Convert.ToInt32(nudp.Value), colp.BackColor.R, colp.BackColor.G, colp.BackColor.B)
    End Sub

    Private Sub cbb_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbb.CheckedChanged
        If Not cbb.Checked Then
            colb.BackColor = System.Drawing.Color.FromArgb(128, 255, 255, 255)
            ' This fires nudb_ValueChanged, which puts alpha 128 on the same white, so the default
            ' colour set above stays.
            nudb.Value = 128
        End If
    End Sub

    Private Sub cbp_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbp.CheckedChanged
        If Not cbp.Checked Then
            ' The popup default is white at alpha 176, a little more opaque than the base default
            ' of 128.
            colp.BackColor = System.Drawing.Color.FromArgb(176, 255, 255, 255)
            nudp.Value = 176
        End If
    End Sub

    ''' <summary>
    ''' Shared by both colour labels; each label's text is its colour as RRGGBBAA, the value
    ''' WindowColorLines writes out.
    ''' </summary>
    Private Sub col_BackColorChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles colp.BackColorChanged, colb.BackColorChanged
        Dim c As Label = CType(sender, Label)
        ' Hex gives upper case and PadLeft makes two digits, so white at alpha 128 reads
        ' "FFFFFF80".
        c.Text = Hex(c.BackColor.R).PadLeft(2, "0"c) & Hex(c.BackColor.G).PadLeft(2, "0"c) & Hex(c.BackColor.B).PadLeft(2, "0"c) & Hex(c.BackColor.A).PadLeft(2, "0"c)

        PictureBox1.Invalidate()
    End Sub
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        FolderBrowserDialog.Description = String.Format(strings(1))
        FolderBrowserDialog.ShowNewFolderButton = True
        If FolderBrowserDialog.ShowDialog = Windows.Forms.DialogResult.OK Then
            ' Trailing forward slashes are dropped, then every theme image is looked up again
            ' under the new base.
            tb_base.Text = FolderBrowserDialog.SelectedPath.TrimEnd(New Char() {"/"c})
            PathChanged()
        End If
    End Sub

    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3.Click

        FolderBrowserDialog.Description = String.Format(strings(2))

        Dim dir = IO.Path.Combine(tb_base.Text, "themes")
        ' Check if the directory exists - if not, create it
        Try
            ' The themes folder under the base is created when absent so the browser can open in
            ' it; any failure shows strings(4) with the path and leaves the theme unchanged.
            If Not System.IO.Directory.Exists(dir) AndAlso System.IO.Directory.CreateDirectory(dir) Is Nothing Then
                ' If the directory wasn't created properly
                MsgBox(String.Format(strings(4), dir))
                Exit Sub
            End If
        Catch ex As Exception
            ' CreateDirectory throws when the folder cannot be made.
            MsgBox(String.Format(strings(4), dir))
            Exit Sub
        End Try

        ' Set the browser directory
        FolderBrowserDialog.SelectedPath = dir
        FolderBrowserDialog.ShowNewFolderButton = True

        Dim fname As String
        If FolderBrowserDialog.ShowDialog = Windows.Forms.DialogResult.OK Then
            ' Only the last path segment is kept as the theme name, e.g. "C:\x\themes\dark" gives
            ' "dark"; images are always looked up under base\themes, so a folder picked elsewhere
            ' only contributes its name.
            fname = FolderBrowserDialog.SelectedPath.Trim(New Char() {"/"c})
            If fname.LastIndexOfAny(New Char() {"/"c, "\"c}) >= 0 Then
                tb_theme.Text = fname.Substring(fname.LastIndexOfAny(New Char() {"/"c, "\"c}) + 1)
                PathChanged()
            End If
        End If
    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click

        ' The file dialog opens on the current background path.
        OpenFileDialog.FileName = tb_bg.Text

        If Me.OpenFileDialog.ShowDialog() = Windows.Forms.DialogResult.OK Then
            tb_bg.Text = Me.OpenFileDialog.FileName
            OpenBackground()
        End If

    End Sub

    ''' <summary>
    ''' Reads the whole file into a MemoryStream and decodes from that; the stream is left open
    ''' because an Image made by FromStream needs its stream for its whole lifetime.
    ''' </summary>
    Public Sub OpenBackground()
        Try

            ' Open Image
            Dim image As Image
            Dim mstream As New MemoryStream(File.ReadAllBytes(tb_bg.Text))

            image = Image.FromStream(mstream)

            ' The old background is disposed only after the new one has decoded; on any failure
            ' the old image stays and the error is shown.
            If Not PictureBox1.BackgroundImage Is Nothing Then
                PictureBox1.BackgroundImage.Dispose()
            End If

            PictureBox1.BackgroundImage = image

        Catch ex As Exception
            ' Show an error message
            MsgBox(strings(3) & ex.Message)
        End Try
    End Sub
    Private Sub RadioButton1_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton2.CheckedChanged, RadioButton1.CheckedChanged
        ' Handles both radios: RadioButton1 centres the image, and any other state stretches it.
        If RadioButton1.Checked Then
            PictureBox1.BackgroundImageLayout = ImageLayout.Center
        Else
            PictureBox1.BackgroundImageLayout = ImageLayout.Stretch
        End If
    End Sub

    ''' <summary>
    ''' Draws each child of PictureBox1 in collection order at offset 0,0; the loop variable's type
    ''' makes every child cast to DisplayItem.
    ''' </summary>
    Private Sub PictureBox1_Paint(ByVal sender As System.Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles PictureBox1.Paint
        Dim dispitem As DisplayItem
        For Each dispitem In PictureBox1.Controls
            dispitem.Display(e, 0, 0)
        Next dispitem
    End Sub

    ''' <summary>
    ''' Three modes: none shows only the main menu buttons; base shows the base window alone; popup
    ''' shows the base window disabled behind the enabled popup. With no mode radio ticked, nothing
    ''' but the repaint happens.
    ''' </summary>
    Private Sub UpdateControls()
        If loaded Then

            If radnone.Checked Then
                button_main.Enabled = True
                button_settings.Enabled = True
                button_favorites.Enabled = True
                button_filter.Enabled = True
                button_quit.Enabled = True
                button_sort.Enabled = True
                button_style.Enabled = True
                button_view.Enabled = True
                window_base.Enabled = False
                window_base.Visible = False
                window_popup.Enabled = False
                window_popup.Visible = False
            ElseIf radbase.Checked Then
                button_main.Enabled = False
                button_settings.Enabled = False
                button_favorites.Enabled = False
                button_filter.Enabled = False
                button_quit.Enabled = False
                button_sort.Enabled = False
                button_style.Enabled = False
                button_view.Enabled = False
                window_base.Enabled = True
                window_base.Visible = True
                window_popup.Enabled = False
                window_popup.Visible = False
            ElseIf radpopup.Checked Then
                ' In popup mode the base window stays visible as a backdrop but disabled, so only
                ' popup elements respond.
                button_main.Enabled = False
                button_settings.Enabled = False
                button_favorites.Enabled = False
                button_filter.Enabled = False
                button_quit.Enabled = False
                button_sort.Enabled = False
                button_style.Enabled = False
                button_view.Enabled = False
                window_base.Enabled = False
                window_base.Visible = True
                window_popup.Enabled = True
                window_popup.Visible = True
            End If

        End If

        PictureBox1.Invalidate()
    End Sub

    ''' <summary>
    ''' Shared by all three mode radios; a switch fires it for both the radio ticked and the one
    ''' unticked, and each call just reapplies the current mode.
    ''' </summary>
    Private Sub windows_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles radnone.CheckedChanged, radbase.CheckedChanged, radpopup.CheckedChanged
        UpdateControls()

    End Sub

    ''' <summary>
    ''' Looks up a menu button image in this order: theme/filename, theme/button.png, base/filename,
    ''' base/button.png, then the built-in resource. It fills the ImageFile's location, file name,
    ''' state count and fallback flag; fallback is False only for a theme hit.
    ''' </summary>
    Private Sub FileChanged(ByRef button As OptionButton, ByRef ifile As ImageFile)
        Dim filename As String = button.filename, states As Integer, w As Integer
        Dim path = IO.Path.Combine(IO.Path.Combine(tb_base.Text, "themes"), tb_theme.Text)
        Dim found As Boolean = False, theme As Boolean = True
        Dim use_cfg As Boolean = True
        Try
            ' An empty name means button.png, and use_cfg turns off the button.png retries, which
            ' would only repeat the same lookup.
            If filename.Trim.Equals("") Then
                filename = "button.png"
                use_cfg = False
            End If
            If System.IO.File.Exists(System.IO.Path.Combine(path, filename)) Then
                found = True

            ElseIf use_cfg AndAlso System.IO.File.Exists(System.IO.Path.Combine(path, "button.png")) Then
                filename = "button.png"
                found = True

            ElseIf System.IO.File.Exists(System.IO.Path.Combine(tb_base.Text, filename)) Then
                path = tb_base.Text
                theme = False
                found = True

            ElseIf use_cfg AndAlso System.IO.File.Exists(System.IO.Path.Combine(tb_base.Text, "button.png")) Then
                path = tb_base.Text
                theme = False
                filename = "button.png"
                found = True

            End If

            If found Then

                If theme Then
                    ifile.tb_loc.Text = strings(5)
                    ifile.fallback = False
                Else
                    ifile.tb_loc.Text = strings(6)
                    ifile.fallback = True
                End If

                ifile.tb_file.Text = filename

                ' Load the image
                Try
                    ifile.image = Image.FromFile(System.IO.Path.Combine(path, filename))
                    ' A zero button.w would divide by zero, so it goes straight to the handler
                    ' below, which shows "0" states.
                    If button.w = 0 Then
                        w = 0
                        Throw New Exception
                    End If
                    ' When button.type is true the frame height follows the button's aspect: a
                    ' 200x300 image for a 200x50 button gives 200*50\200 = 50 per frame and 300\50
                    ' = 6 states. Otherwise the frame height is half the image width: 200 wide
                    ' gives 100 and 3 states.
                    If button.type Then
                        w = ifile.image.Width * button.h \ button.w
                    Else
                        w = ifile.image.Width \ 2
                    End If

                    ' An image under 2 pixels wide gives a frame height of 0; the integer division
                    ' then throws and the catch shows "0".
                    states = ifile.image.Height \ w

                    ifile.tb_states.Text = CStr(states)

                    ' A frame taller than the image gives 0 states by integer division, and the
                    ' text shows "0".
                    If states < 1 Then ifile.tb_states.Text = "0"

                Catch ex As Exception
                    ifile.tb_states.Text = "0"
                End Try

            Else
                ifile.tb_loc.Text = strings(7)
                ifile.tb_file.Text = ""
                ifile.tb_states.Text = "1"
                ifile.fallback = True
                ifile.image = My.Resources.button
            End If
        Catch ex As Exception
            ' Any failure outside the image load shows the error and falls back to the built-in
            ' image with one state.
            MsgBox(strings(3) & ex.Message)
            ifile.tb_loc.Text = strings(7)
            ifile.tb_file.Text = ""
            ifile.tb_states.Text = "1"
            ifile.fallback = True
            ifile.image = My.Resources.button
            Return
        End Try

    End Sub

    ''' <summary>
    ''' Same lookup as the button overload, for the fixed checkbox, button and radio images; the
    ''' frame height is always half the image width, so 48x72 gives 24 and 3 states.
    ''' </summary>
    Private Sub FileChanged(ByRef ifile As ImageFile, ByVal filename As String)
        Dim states As Integer, w As Integer
        Dim path = IO.Path.Combine(IO.Path.Combine(tb_base.Text, "themes"), tb_theme.Text)
        Dim found As Boolean = False, theme As Boolean = True
        Dim use_cfg As Boolean = True
        Try

            If filename.Trim.Equals("") Then
                filename = "button.png"
                use_cfg = False
            End If
            If System.IO.File.Exists(System.IO.Path.Combine(path, filename)) Then

                found = True

            ElseIf use_cfg AndAlso System.IO.File.Exists(System.IO.Path.Combine(path, "button.png")) Then
                filename = "button.png"
                found = True

            ElseIf System.IO.File.Exists(System.IO.Path.Combine(tb_base.Text, filename)) Then
                path = tb_base.Text
                theme = False
                found = True

            ElseIf use_cfg AndAlso System.IO.File.Exists(System.IO.Path.Combine(tb_base.Text, "button.png")) Then
                path = tb_base.Text
                theme = False
                filename = "button.png"
                found = True

            End If

            If found Then

                If theme Then
                    ifile.tb_loc.Text = strings(5)
                    ifile.fallback = False
                Else
                    ifile.tb_loc.Text = strings(6)
                    ifile.fallback = True
                End If

                ifile.tb_file.Text = filename

                ' Load the image
                Try

                    ifile.image = Image.FromFile(System.IO.Path.Combine(path, filename))
                    w = ifile.image.Width \ 2
                    states = ifile.image.Height \ w

                    ifile.tb_states.Text = CStr(states)

                    If states < 1 Then ifile.tb_states.Text = "0"
                Catch ex As Exception

                    ifile.tb_states.Text = "0"
                End Try

            Else
                ifile.tb_loc.Text = strings(7)
                ifile.tb_file.Text = ""
                ifile.tb_states.Text = "1"
                ifile.fallback = True
                ifile.image = My.Resources.button
            End If
        Catch ex As Exception
            MsgBox(strings(3) & ex.Message)
            ifile.tb_loc.Text = strings(7)
            ifile.tb_file.Text = ""
            ifile.tb_states.Text = "1"
            ifile.fallback = True
            ifile.image = My.Resources.button
            Return
        End Try
    End Sub

    ''' <summary>
    ''' Each of these handlers looks up one menu button's image again after its row reports a new
    ''' file name.
    ''' </summary>
    Private Sub TO_gui_button_favorites_FileChanged() Handles TO_gui_button_favorites.FileChanged
        FileChanged(TO_gui_button_favorites, if_favorites)
    End Sub

    Private Sub TO_gui_button_main_FileChanged() Handles TO_gui_button_main.FileChanged
        FileChanged(TO_gui_button_main, if_main)
    End Sub

    Private Sub TO_gui_button_settings_FileChanged() Handles TO_gui_button_settings.FileChanged
        FileChanged(TO_gui_button_settings, if_settings)
    End Sub

    Private Sub TO_gui_button_quit_FileChanged() Handles TO_gui_button_quit.FileChanged
        FileChanged(TO_gui_button_quit, if_quit)
    End Sub

    Private Sub TO_gui_button_style_FileChanged() Handles TO_gui_button_style.FileChanged
        FileChanged(TO_gui_button_style, if_style)
    End Sub

    Private Sub TO_gui_button_view_FileChanged() Handles TO_gui_button_view.FileChanged
        FileChanged(TO_gui_button_view, if_view)
    End Sub

    Private Sub TO_gui_button_filter_FileChanged() Handles TO_gui_button_filter.FileChanged
        FileChanged(TO_gui_button_filter, if_filter)
    End Sub

    Private Sub TO_gui_button_sort_FileChanged() Handles TO_gui_button_sort.FileChanged
        FileChanged(TO_gui_button_sort, if_sort)
    End Sub

    ''' <summary>
    ''' Any value change in a button or text colour row only repaints the preview.
    ''' </summary>
    Sub CatchChanges() Handles TO_gui_button_favorites.ValueChanged, _
    TO_gui_button_main.ValueChanged, _
    TO_gui_button_quit.ValueChanged, _
    TO_gui_button_settings.ValueChanged, _
    TO_gui_button_sort.ValueChanged, _
    TO_gui_button_style.ValueChanged, _
    TO_gui_button_view.ValueChanged, _
    TO_gui_button_filter.ValueChanged, _
    TO_gui_text_color_button.ValueChanged, _
    TO_gui_text_color_checkbox.ValueChanged, _
    TO_gui_text_color_info.ValueChanged, _
    TO_gui_text_color_menu.ValueChanged, _
    TO_gui_text_color_radio.ValueChanged, _
    TO_gui_text_color_title.ValueChanged
        PictureBox1.Invalidate()
    End Sub

    ''' <summary>
    ''' Looks up window.png and page.png. A theme window.png stands in for a missing theme page.png,
    ''' then base page.png is tried, then base window.png for both, then the built-in window
    ''' resource. Finally it refreshes all widget and menu button images and repaints.
    ''' </summary>
    Sub PathChanged()
        Dim default_window As String = "window.png"
        Dim default_page As String = "page.png"
        ' path is where the window image comes from and path2 where the page image comes from;
        ' they start equal and can end in different folders.
        Dim path = IO.Path.Combine(IO.Path.Combine(tb_base.Text, "themes"), tb_theme.Text)
        Dim path2 = IO.Path.Combine(IO.Path.Combine(tb_base.Text, "themes"), tb_theme.Text)
        Dim foundw As Boolean = False, foundp As Boolean = False
        Dim thwin As Boolean = True, thpag As Boolean = True
        Try
            If System.IO.File.Exists(System.IO.Path.Combine(path, default_page)) Then
                foundp = True
            End If
            ' If the theme has only window.png and the base has page.png, the page still uses the
            ' theme window.png, because foundp is already True when the base is checked.
            If System.IO.File.Exists(System.IO.Path.Combine(path, default_window)) Then
                foundw = True
                If Not foundp Then
                    foundp = True
                    default_page = default_window
                End If
            End If

            If Not foundp AndAlso System.IO.File.Exists(System.IO.Path.Combine(tb_base.Text, default_page)) Then
                path2 = tb_base.Text
                thpag = False
                foundp = True
            End If

            If Not foundw AndAlso System.IO.File.Exists(System.IO.Path.Combine(tb_base.Text, default_window)) Then
                path = tb_base.Text
                thwin = False
                foundw = True
                If Not foundp Then
                    foundp = True
                    default_page = default_window
                    path2 = tb_base.Text
                    thpag = False
                End If
            End If

            If foundw Then

                If thwin Then
                    if_window.tb_loc.Text = strings(5)
                Else
                    if_window.tb_loc.Text = strings(6)
                End If
                ' The fallback flag is True unless the image came from the theme folder.
                if_window.fallback = Not thwin

                if_window.tb_file.Text = default_window

                ' Load the image
                Try
                    if_window.image = Image.FromFile(System.IO.Path.Combine(path, default_window))
                    if_window.tb_states.Text = "1"

                Catch ex As Exception
                    ' A file that exists but fails to load shows "0" states and keeps the previous
                    ' image, since the assignment never runs.
                    if_window.tb_states.Text = "0"
                End Try
            Else
                if_window.tb_loc.Text = strings(7)
                if_window.tb_file.Text = ""
                if_window.tb_states.Text = "1"
                if_window.image = My.Resources.window
                if_window.fallback = True
            End If

            If foundp Then

                If thpag Then
                    if_page.tb_loc.Text = strings(5)
                Else
                    if_page.tb_loc.Text = strings(6)
                End If
                if_page.fallback = Not thpag

                if_page.tb_file.Text = default_page

                ' Load the image
                Try

                    if_page.image = Image.FromFile(System.IO.Path.Combine(path2, default_page))
                    if_page.tb_states.Text = "1"

                Catch ex As Exception
                    if_page.tb_states.Text = "0"
                End Try

            Else
                if_page.tb_loc.Text = strings(7)
                if_page.tb_file.Text = ""
                if_page.tb_states.Text = "1"
                if_page.image = My.Resources.window
                if_page.fallback = True
            End If

        Catch ex As Exception
            ' This handler resets only the page entry; the widget and menu button lookups below
            ' still run.
            MsgBox(strings(3) & ex.Message)
            if_page.tb_loc.Text = strings(7)
            if_page.tb_file.Text = ""
            if_page.tb_states.Text = "1"
            if_page.image = My.Resources.window
            if_page.fallback = True
        End Try

        ' The widget images are looked up against the same new paths, each with its own default
        ' file name.
        FileChanged(if_checkbox, "checkbox.png")
        FileChanged(if_button, "button.png")
        FileChanged(if_radio, "radio.png")

        FileChanged(TO_gui_button_favorites, if_favorites)
        FileChanged(TO_gui_button_main, if_main)
        FileChanged(TO_gui_button_settings, if_settings)
        FileChanged(TO_gui_button_quit, if_quit)
        FileChanged(TO_gui_button_style, if_style)
        FileChanged(TO_gui_button_view, if_view)
        FileChanged(TO_gui_button_filter, if_filter)
        FileChanged(TO_gui_button_sort, if_sort)
        PictureBox1.Invalidate()
    End Sub

    ''' <summary>
    ''' Runs when focus leaves either text box after it validates, so typed paths are picked up as
    ''' well as browsed ones.
    ''' </summary>
    Private Sub PathChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tb_base.Validated, tb_theme.Validated
        PathChanged()
    End Sub

    ''' <summary>
    ''' Copies of the TO_ rows, each with its row as Over, and the window colour lines. KeepValues
    ''' fills them before the wizard shows; PutBack hands them back to the rows on Cancel.
    ''' </summary>
    Private kept As New List(Of Object)
    ''' <summary>
    ''' Colour lines captured by KeepValues and consumed by PutBack.
    ''' </summary>
    Private kept_colors As List(Of String)

    ''' <summary>
    ''' Copies are built once, one per row in both groups, via Activator.CreateInstance on the row's
    ''' runtime type, so each row type needs a parameterless constructor. All access is late-bound
    ''' through Object. Every call then refreshes the copies and the colour lines.
    ''' </summary>
    Public Sub KeepValues()
        If kept.Count = 0 Then
            Dim rows As New List(Of OptionBase)(Buttonoptions1.buttons)
            rows.AddRange(Buttonoptions21.buttons)
            For Each row As Object In rows
                ' The copy is linked back to its row through Over; the same TransferOver call
                ' works in both directions, with Over naming the other object.
                Dim copy As Object = Activator.CreateInstance(row.GetType())
                copy.bo = row.bo
                copy.Over = row
                kept.Add(copy)
            Next
        End If
        For Each copy As Object In kept
            copy.TransferOver()
        Next
        ' Passing an empty list yields only the lines for the colours that are ticked.
        kept_colors = WindowColorLines(New List(Of String))
    End Sub

    ''' <summary>
    ''' PutBack needs a KeepValues first: with no copies it only rereads the colour lines.
    ''' </summary>
    Public Sub PutBack()
        For Each copy As Object In kept
            ' The row points at its copy only for this one transfer and is then cleared, so no row
            ' keeps an Over link afterwards.
            copy.Over.Over = copy
            copy.Over.TransferOver()
            copy.Over.Over = Nothing
        Next
        ' ReadWindowColors removes the lines it reads, so a second PutBack without a new
        ' KeepValues finds none and leaves both colours unticked at their defaults.
        ReadWindowColors(kept_colors)
    End Sub

    ''' <summary>
    ''' Takes the gui_window_color_base and gui_window_color_popup lines (RRGGBBAA) out of the
    ''' theme file's kept lines and ticks their colours; a colour with no line goes back to its
    ''' default. A value that is not hex stays among the kept lines.
    ''' </summary>
    Public Sub ReadWindowColors(ByVal extra As List(Of String))
        ' Both boxes are unticked first, so a colour with no line ends up at its default.
        cbb.Checked = False
        cbp.Checked = False
        ' The loop runs over a copy, so removing matched lines from extra is safe.
        For Each line As String In extra.ToArray()
            Dim eq As Integer = line.IndexOf("="c)
            Dim n As Long
            ' The value after "=" is read as hex into a Long; a line without "=" or with a non-hex
            ' value is skipped and stays in extra.
            If eq > 0 AndAlso Long.TryParse(line.Substring(eq + 1).Trim, Globalization.NumberStyles.HexNumber, Nothing, n) Then
                ' Bytes are RRGGBBAA from high to low: "FFFFFF80" gives R, G and B of 255 and A of
                ' 128. Shorter values fill from the alpha end, so "80" is black at alpha 128, and
                ' bits above 32 are masked away.
                Dim col As Color = Color.FromArgb(n And 255, n >> 24 And 255, n >> 16 And 255, n >> 8 And 255)
                ' Keys match exactly after trimming, including case; with duplicate keys each line
                ' is applied in order, the last one wins, and all of them are removed.
                Select Case line.Substring(0, eq).Trim
                    Case "gui_window_color_base"
                        ' Value is set before BackColor, so nudb_ValueChanged briefly puts the new
                        ' alpha on the old RGB; the BackColor assignment then puts the full colour
                        ' in place.
                        nudb.Value = col.A
                        cbb.Checked = True
                        colb.BackColor = col
                        extra.Remove(line)
                    Case "gui_window_color_popup"
                        nudp.Value = col.A
                        cbp.Checked = True
                        colp.BackColor = col
                        extra.Remove(line)
                End Select
            End If
        Next
    End Sub

    ''' <summary>
    ''' The theme file's kept lines, after a line for each ticked window colour.
    ''' </summary>
    Public Function WindowColorLines(ByVal extra As List(Of String)) As List(Of String)
        ' Returns a new list with the colour lines first and the other lines after them; extra
        ' itself is not changed.
        Dim lines As New List(Of String)
        ' colb.Text holds the RRGGBBAA text that col_BackColorChanged keeps up to date; an
        ' unticked colour gets no line, so reading the result back restores its default.
        If cbb.Checked Then lines.Add("gui_window_color_base = " & colb.Text)
        If cbp.Checked Then lines.Add("gui_window_color_popup = " & colp.Text)
        lines.AddRange(extra)
        Return lines
    End Function
End Class
