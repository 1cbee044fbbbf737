Imports System.IO

''' <summary>
''' The main window: hosts the option rows of config.txt and theme.txt and opens the wizards.
''' </summary>
Public Class Form1
    ''' <summary>
    ''' Messages, indexed by the errno an OptionException carries; 0 is the question that follows
    ''' a reading error.
    ''' </summary>
    Public strings() As String = {"Go on reading the file?", _
        "", _
        "The value is not one of this option's choices.", _
        "The value is not a number, or out of range.", _
        "", "", _
        "The value has the wrong number of fields.", _
        "The text is too long.", "", "", _
        "The value must stand in double quotes."}

    Private whatsnew As Form

    ''' <summary>
    ''' Lines of config.txt and theme.txt whose name no row holds, written back unchanged on save.
    ''' </summary>
    Public config_extra As New List(Of String)
    Public theme_extra As New List(Of String)

    Public Sub New()
        InitializeComponent()

        GO_language.combo.Items.AddRange(New Object() {"console", "japanese", "english", "german", "french", "spanish", "italian", "dutch", "s.chinese", "t.chinese", "korean"})
        GO_video.combo.Items.AddRange(New Object() {"system", "game", "auto", "pal50", "pal60", "ntsc"})
        GO_ios.combo.Items.AddRange(New Object() {"249", "222-mload", "223-mload", "224-mload"})
        GO_hooktype.combo.Items.AddRange(New Object() {"vbi", "kpad", "joypad", "gxdraw", "gxflush", "ossleepthread", "axnextframe"})
        GO_video_patch.SetValues(New String() {"0", "1", "all", "sneek"}, New String() {"off", "on", "all", "sneek"})
        GO_clear_patches.SetValues(New String() {"0", "1"}, New String() {"off", "on"})
        GO_block_ios_reload.SetValues(New String() {"0", "1"}, New String() {"off", "on"})
        GO_alt_dol.SetValues(New String() {"0", "1", "disc"}, New String() {"off", "sd", "disc"})
        GO_write_playlog.SetValues(New String() {"0", "1", "2", "3"}, New String() {"0", "1", "2", "3"})
        For Each onoff As OptionRadio In New OptionRadio() {GO_vidtv, GO_country_patch, GO_fix_002, GO_ocarina}
            onoff.SetValues(New String() {"0", "1"}, New String() {"off", "on"})
        Next
        GO_console_transparent.SetValues(New String() {"0", "1"}, New String() {"off", "on"})
        GO_partition.combo.Items.AddRange(New Object() {New ComboValue("auto", "auto"), New ComboValue("ask", "ask"), New ComboValue("wbfs", "wbfs"), New ComboValue("fat", "fat"), New ComboValue("ntfs", "ntfs"), New ComboValue("ext", "ext")})
        GO_sort.combo.Items.AddRange(New Object() {New ComboValue("name", "name"), New ComboValue("size*", "size"), New ComboValue("play_count", "play count"), New ComboValue("install", "install date")})
        Dim rows As List(Of OptionBase) = ConfigRows()
        For Each row As OptionBase In ThemePanel.Controls
            rows.Add(row)
        Next
        For Each row As OptionBase In rows
            row.TipCb = "Tick to write " & row.OptionName & " to the file"
            row.SetTips(ToolTips)
            row.GoDefault()
            ' Under Mono a row's font scaling moves its parts after its own resize handler ran; a
            ' resize lays them out again.
            row.Width += 1
        Next
    End Sub

    ''' <summary>
    ''' The rows of config.txt, in the order they are written.
    ''' </summary>
    Public Function ConfigRows() As List(Of OptionBase)
        Dim rows As New List(Of OptionBase)
        For Each row As Control In GamePanel.Controls
            If TypeOf row Is OptionBase Then rows.Add(row)
        Next
        For Each row As Control In DisplayPanel.Controls
            If TypeOf row Is OptionBase Then rows.Add(row)
        Next
        Return rows
    End Function

    ''' <summary>
    ''' The rows of theme.txt: this window's theme rows, then the GUI menu wizard's TO_ rows.
    ''' </summary>
    Public Function ThemeRows() As List(Of OptionBase)
        Dim rows As New List(Of OptionBase)
        For Each row As OptionBase In ThemePanel.Controls
            rows.Add(row)
        Next
        AddThemeRows(Dialog5, rows)
        Return rows
    End Function

    Private Sub AddThemeRows(ByVal cont As Control, ByVal rows As List(Of OptionBase))
        For Each ctrl As Control In cont.Controls
            If TypeOf ctrl Is OptionBase AndAlso ctrl.Name.StartsWith("TO_") Then
                rows.Add(ctrl)
            Else
                AddThemeRows(ctrl, rows)
            End If
        Next
    End Sub

    ''' <summary>
    ''' Resets the rows, then hands each "name = value" line to the row of that name; blank lines
    ''' and # comments are skipped, and lines no row holds are kept in extra. Returns False when
    ''' the user stops at an error.
    ''' </summary>
    Public Function ReadSettings(ByVal path As String, ByVal rows As List(Of OptionBase), ByVal extra As List(Of String)) As Boolean
        extra.Clear()
        For Each row As OptionBase In rows
            row.cb.Checked = False
            row.GoDefault()
        Next
        Using reader As New StreamReader(path)
            Dim line As String = reader.ReadLine()
            While line IsNot Nothing
                Dim trimmed As String = line.Trim()
                If trimmed.Length > 0 AndAlso Not trimmed.StartsWith("#") Then
                    Dim eq As Integer = trimmed.IndexOf("="c)
                    Dim row As OptionBase = Nothing
                    If eq > 0 Then row = rows.Find(Function(r) r.OptionName = trimmed.Substring(0, eq).Trim())
                    If row Is Nothing Then
                        extra.Add(line)
                    Else
                        Try
                            row.ReadOption(trimmed.Substring(eq + 1).Trim(), False)
                        Catch ex As OptionException
                            ' The list rows have asked already before they throw.
                            If TypeOf row Is OptionCombo OrElse TypeOf row Is OptionRadio Then Return False
                            If Option_Error(line & vbCrLf & strings(ex.errno)) = MsgBoxResult.No Then Return False
                        Catch ex As Exception
                            If Option_Error(line & vbCrLf & ex.Message) = MsgBoxResult.No Then Return False
                        End Try
                    End If
                End If
                line = reader.ReadLine()
            End While
        End Using
        Return True
    End Function

    ''' <summary>
    ''' Writes every ticked row, then the kept lines.
    ''' </summary>
    Public Sub WriteSettings(ByVal path As String, ByVal rows As List(Of OptionBase), ByVal extra As List(Of String))
        Dim writer As TextWriter = New StreamWriter(path)
        Try
            For Each row As OptionBase In rows
                row.WriteOption(writer, False)
            Next
            For Each line As String In extra
                writer.WriteLine(line)
            Next
        Finally
            writer.Close()
        End Try
    End Sub

    Private Sub MenuOpen_Click(ByVal sender As Object, ByVal e As EventArgs) Handles MenuOpenConfig.Click, MenuOpenTheme.Click
        OpenFileDialog1.FileName = If(sender Is MenuOpenConfig, "config.txt", "theme.txt")
        If OpenFileDialog1.ShowDialog() <> DialogResult.OK Then Return
        If sender Is MenuOpenConfig Then
            ReadSettings(OpenFileDialog1.FileName, ConfigRows(), config_extra)
        Else
            ReadSettings(OpenFileDialog1.FileName, ThemeRows(), theme_extra)
            Dialog5.ReadWindowColors(theme_extra)
        End If
    End Sub

    Private Sub MenuSave_Click(ByVal sender As Object, ByVal e As EventArgs) Handles MenuSaveConfig.Click, MenuSaveTheme.Click
        SaveFileDialog1.FileName = If(sender Is MenuSaveConfig, "config.txt", "theme.txt")
        If SaveFileDialog1.ShowDialog() <> DialogResult.OK Then Return
        If sender Is MenuSaveConfig Then
            WriteSettings(SaveFileDialog1.FileName, ConfigRows(), config_extra)
        Else
            WriteSettings(SaveFileDialog1.FileName, ThemeRows(), Dialog5.WindowColorLines(theme_extra))
        End If
    End Sub

    ''' <summary>
    ''' Shows a reading error and asks whether to go on; No stops reading.
    ''' </summary>
    Public Function Option_Error(ByVal message As String) As MsgBoxResult
        Return MsgBox(message & vbCrLf & strings(0), MsgBoxStyle.YesNo Or MsgBoxStyle.Exclamation)
    End Function

    ''' <summary>
    ''' Shows the text of whatsnew.txt beside the program, or hides it when it is showing.
    ''' </summary>
    Public Sub WhatsNewToggle(ByVal sender As Object, ByVal e As EventArgs) Handles MenuWhatsNew.Click
        If whatsnew IsNot Nothing AndAlso whatsnew.Visible Then
            whatsnew.Hide()
            Return
        End If
        If whatsnew Is Nothing Then
            whatsnew = New Form()
            whatsnew.Text = "What's New"
            whatsnew.Size = New Size(520, 400)
            whatsnew.KeyPreview = True
            Dim box As New TextBox()
            box.Multiline = True
            box.ReadOnly = True
            box.ScrollBars = ScrollBars.Vertical
            box.Dock = DockStyle.Fill
            Dim path As String = IO.Path.Combine(Application.StartupPath, "whatsnew.txt")
            If IO.File.Exists(path) Then box.Text = IO.File.ReadAllText(path)
            whatsnew.Controls.Add(box)
            AddHandler whatsnew.KeyDown, AddressOf F3KeyDown
            AddHandler whatsnew.FormClosing, AddressOf WhatsNewClosing
        End If
        whatsnew.Show()
    End Sub

    Private Sub WhatsNewClosing(ByVal sender As Object, ByVal e As FormClosingEventArgs)
        If e.CloseReason = CloseReason.UserClosing Then
            e.Cancel = True
            whatsnew.Hide()
        End If
    End Sub

    Private Sub F3KeyDown(ByVal sender As Object, ByVal e As KeyEventArgs)
        If e.KeyCode = Keys.F3 Then WhatsNewToggle(Me, Nothing)
    End Sub

    Private Sub MenuExit_Click(ByVal sender As Object, ByVal e As EventArgs) Handles MenuExit.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Tools > Update loader / Update configurator: lists the releases of loader.txt or
    ''' configurator.txt at the update address in Dialog4.
    ''' </summary>
    Private Sub MenuUpdate_Click(ByVal sender As Object, ByVal e As EventArgs) Handles MenuUpdateLoader.Click, MenuUpdateConfigurator.Click
        Dim mode As Boolean = sender Is MenuUpdateConfigurator
        Dialog4.Initialise()
        Dialog4.ModeChange(mode)
        Try
            Dim address As New Uri(New Uri(My.Settings.UpdateAddress), If(mode, "configurator.txt", "loader.txt"))
            Dim releases As List(Of Release) = Release.ReadList(New Net.WebClient().DownloadString(address), address)
            Dialog4.versions.Items.Clear()
            Dialog4.versions.Items.AddRange(releases.ToArray())
        Catch ex As Exception
            MsgBox(Dialog4.strings(4) & ex.Message)
            Return
        End Try
        If Dialog4.versions.Items.Count > 0 Then Dialog4.versions.SelectedIndex = 0
        Dialog4.ShowDialog(Me)
    End Sub

    Private Sub MenuCovers_Click(ByVal sender As Object, ByVal e As EventArgs) Handles MenuCovers.Click
        Dialog2.ShowDialog(Me)
    End Sub

    ''' <summary>
    ''' The overlay wizard is modeless and its Close only hides it, so the one instance keeps its
    ''' boxes between openings.
    ''' </summary>
    Private Sub MenuOverlay_Click(ByVal sender As Object, ByVal e As EventArgs) Handles MenuOverlay.Click
        Form4.Show()
        Form4.Activate()
    End Sub

    ''' <summary>
    ''' The layout wizard starts from the rows' values each time; OK writes them back.
    ''' </summary>
    Private Sub MenuLayout_Click(ByVal sender As Object, ByVal e As EventArgs) Handles MenuLayout.Click
        Form2.Initialise()
        Form2.ShowDialog(Me)
    End Sub

    ''' <summary>
    ''' The GUI menu wizard edits theme.txt's TO_ rows and window colours in place; Cancel puts
    ''' back what they held.
    ''' </summary>
    Private Sub MenuGuiMenu_Click(ByVal sender As Object, ByVal e As EventArgs) Handles MenuGuiMenu.Click
        Dialog5.Initialise()
        Dialog5.PathChanged()
        Dialog5.KeepValues()
        If Dialog5.ShowDialog(Me) <> DialogResult.OK Then Dialog5.PutBack()
    End Sub
End Class
