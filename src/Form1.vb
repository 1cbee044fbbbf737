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
        For Each rad As RadioButton In GO_alt_dol.arrrad
            AddHandler rad.CheckedChanged, AddressOf OfferDols
        Next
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
        Using reader As New StreamReader(path)
            Return ReadSettings(reader, rows, extra)
        End Using
    End Function

    Private Function ReadSettings(ByVal reader As TextReader, ByVal rows As List(Of OptionBase), ByVal extra As List(Of String)) As Boolean
        extra.Clear()
        ' A list with the focus would take the defaults below for a user's choice and tick its row.
        Tabs.Focus()
        For Each row As OptionBase In rows
            row.cb.Checked = False
            row.GoDefault()
        Next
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
        GameList.SelectedIndex = 0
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
        GameList.SelectedIndex = 0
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

    ''' <summary>
    ''' The games with options of their own, listed beside the rows of the Game options tab.
    ''' </summary>
    Public games As New List(Of GameSettings)
    ' The game the GO_ rows show, Nothing for the global options, which global_rows keeps while
    ' a game is shown.
    Private shown_game As GameSettings
    Private global_rows As String = ""

    ''' <summary>
    ''' The rows a game has options of its own for.
    ''' </summary>
    Private Function GameRows() As List(Of OptionBase)
        Return New List(Of OptionBase)(New OptionBase() {GO_language, GO_video, GO_video_patch, GO_clear_patches, GO_vidtv, GO_country_patch, GO_fix_002, GO_ios, GO_block_ios_reload, GO_alt_dol, GO_ocarina, GO_hooktype, GO_write_playlog})
    End Function

    ''' <summary>
    ''' Adds the games of a titles file ("ID = Title" a line) not listed yet, each starting from
    ''' the global options; IDs shorter than four characters are skipped.
    ''' </summary>
    Friend Sub AddGames(ByVal fileName As String)
        GameList.SelectedIndex = 0
        For Each line As String In File.ReadAllLines(fileName)
            Dim i As Integer = line.IndexOf("="c)
            If i < 0 OrElse line.Substring(0, i).Trim().Length < 4 Then Continue For
            Dim game As New GameSettings(line.Substring(i + 1).Trim(), line.Substring(0, i).Trim())
            If Not games.Contains(game) Then games.Add(game)
        Next
        ListGames()
    End Sub

    Private Sub ListGames()
        While GameList.Items.Count > 1
            GameList.Items.RemoveAt(1)
        End While
        GameList.Items.AddRange(games.ToArray())
    End Sub

    ''' <summary>
    ''' Keeps what the rows show (the global options, or the game's) and shows the selection's.
    ''' </summary>
    Private Sub GameList_SelectedIndexChanged(ByVal sender As Object, ByVal e As EventArgs) Handles GameList.SelectedIndexChanged
        If shown_game Is Nothing Then
            Dim text As New StringWriter()
            For Each row As OptionBase In GameRows()
                row.WriteOption(text, True)
            Next
            global_rows = text.ToString()
        Else
            KeepGame(shown_game)
        End If
        shown_game = TryCast(GameList.SelectedItem, GameSettings)
        If shown_game Is Nothing Then
            ReadSettings(New StringReader(global_rows), GameRows(), New List(Of String))
        Else
            ShowGame(shown_game)
        End If
        OfferDols()
    End Sub

    ''' <summary>
    ''' Takes the rows' choices into a game, read through a new entry made from them.
    ''' </summary>
    Private Sub KeepGame(ByVal game As GameSettings)
        Dim now As New GameSettings(game.title, game.ID)
        game.language = now.language
        game.video = now.video
        game.video_patch = now.video_patch
        game.clear_patches = now.clear_patches
        game.vidtv = now.vidtv
        game.country = now.country
        game.anti = now.anti
        game.ios = now.ios
        game.block = now.block
        game.altdol = now.altdol
        game.ocarina = now.ocarina
        game.hooktype = now.hooktype
        game.playlog = now.playlog
    End Sub

    Private Sub ShowGame(ByVal game As GameSettings)
        For Each row As OptionBase In GameRows()
            row.cb.Checked = True
        Next
        GO_language.combo.SelectedIndex = game.language
        GO_video.combo.SelectedIndex = game.video
        GO_ios.combo.SelectedIndex = game.ios
        GO_hooktype.combo.SelectedIndex = game.hooktype
        CheckRadio(GO_video_patch, game.video_patch)
        CheckRadio(GO_clear_patches, game.clear_patches)
        CheckRadio(GO_vidtv, If(game.vidtv, 1, 0))
        CheckRadio(GO_country_patch, If(game.country, 1, 0))
        CheckRadio(GO_fix_002, If(game.anti, 1, 0))
        CheckRadio(GO_block_ios_reload, game.block)
        CheckRadio(GO_alt_dol, game.altdol)
        CheckRadio(GO_ocarina, If(game.ocarina, 1, 0))
        CheckRadio(GO_write_playlog, game.playlog)
    End Sub

    ''' <summary>
    ''' Checks the button of that index; an index past the buttons leaves none checked.
    ''' </summary>
    Private Sub CheckRadio(ByVal row As OptionRadio, ByVal index As Integer)
        For i As Integer = 0 To row.arrrad.Length - 1
            row.arrrad(i).Checked = (i = index)
        Next
    End Sub

    ''' <summary>
    ''' While a game is shown with alt_dol on disc, offers the DOL names of its WDM file (ID.wdm in
    ''' the WDM folder).
    ''' </summary>
    Private Sub OfferDols() Handles GameWdmFolder.TextChanged
        GameDol.Items.Clear()
        GameDol.Enabled = shown_game IsNot Nothing AndAlso GO_alt_dol.arrrad(2).Checked
        If Not GameDol.Enabled Then Return
        Dim wdm As New WDMFile(Path.Combine(GameWdmFolder.Text, shown_game.ID & ".wdm"))
        If File.Exists(wdm.filename) Then wdm.names = File.ReadAllLines(wdm.filename)
        GameDol.Items.AddRange(wdm.names)
        GameDol.SelectedIndex = Array.IndexOf(wdm.names, shown_game.altdolname)
    End Sub

    ''' <summary>
    ''' altdolval is the name's line in the WDM file, the first being 1.
    ''' </summary>
    Private Sub GameDol_SelectionChangeCommitted(ByVal sender As Object, ByVal e As EventArgs) Handles GameDol.SelectionChangeCommitted
        shown_game.altdolname = CStr(GameDol.SelectedItem)
        shown_game.altdolval = GameDol.SelectedIndex + 1
    End Sub

    Private Sub GameWdmBrowse_Click(ByVal sender As Object, ByVal e As EventArgs) Handles GameWdmBrowse.Click
        If FolderBrowserDialog1.ShowDialog() = DialogResult.OK Then GameWdmFolder.Text = FolderBrowserDialog1.SelectedPath
    End Sub

    Private Sub GameAdd_Click(ByVal sender As Object, ByVal e As EventArgs) Handles GameAdd.Click
        OpenFileDialog1.FileName = "titles.txt"
        If OpenFileDialog1.ShowDialog() = DialogResult.OK Then AddGames(OpenFileDialog1.FileName)
    End Sub

    Private Sub GameOpen_Click(ByVal sender As Object, ByVal e As EventArgs) Handles GameOpen.Click
        OpenFileDialog1.FileName = "games.txt"
        If OpenFileDialog1.ShowDialog() = DialogResult.OK Then ReadGames(OpenFileDialog1.FileName)
    End Sub

    Private Sub GameSave_Click(ByVal sender As Object, ByVal e As EventArgs) Handles GameSave.Click
        SaveFileDialog1.FileName = "games.txt"
        If SaveFileDialog1.ShowDialog() = DialogResult.OK Then WriteGames(SaveFileDialog1.FileName)
    End Sub

    Private Const TimeFormat As String = "yyyy-MM-dd HH:mm:ss"

    ''' <summary>
    ''' Writes each game as an "ID = " line, then a "name = value" line for each other field of
    ''' GameSettings: flags as 0/1, favorite as a comma-separated list.
    ''' </summary>
    Friend Sub WriteGames(ByVal path As String)
        If shown_game IsNot Nothing Then KeepGame(shown_game)
        Using writer As New StreamWriter(path)
            For Each game As GameSettings In games
                writer.WriteLine("ID = " & game.ID)
                For Each field As Reflection.FieldInfo In GetType(GameSettings).GetFields()
                    Dim value As Object = field.GetValue(game)
                    If TypeOf value Is Boolean Then value = If(CBool(value), 1, 0)
                    If TypeOf value Is DateTime Then value = CDate(value).ToString(TimeFormat, Globalization.CultureInfo.InvariantCulture)
                    If TypeOf value Is Specialized.StringCollection Then
                        Dim names(game.favorite.Count - 1) As String
                        game.favorite.CopyTo(names, 0)
                        value = String.Join(",", names)
                    End If
                    If field.Name <> "ID" Then writer.WriteLine("{0} = {1}", field.Name, value)
                Next
            Next
        End Using
    End Sub

    ''' <summary>
    ''' The positions that the row of each GameSettings field takes: from the first number to the
    ''' one before the second; a list's -1 stands for none.
    ''' </summary>
    Private Function Choices() As Dictionary(Of String, Integer())
        Return New Dictionary(Of String, Integer()) From {{"language", {-1, GO_language.combo.Items.Count}}, {"video", {-1, GO_video.combo.Items.Count}}, {"ios", {-1, GO_ios.combo.Items.Count}}, {"hooktype", {-1, GO_hooktype.combo.Items.Count}}, _
            {"video_patch", {0, GO_video_patch.arrrad.Length}}, {"clear_patches", {0, GO_clear_patches.arrrad.Length}}, {"block", {0, GO_block_ios_reload.arrrad.Length}}, {"altdol", {0, GO_alt_dol.arrrad.Length}}, {"playlog", {0, GO_write_playlog.arrrad.Length}}}
    End Function

    ''' <summary>
    ''' Replaces the games with those of a file WriteGames wrote; a field a game's lines leave out
    ''' keeps the global option. # comments, lines without "=", unknown names and games whose ID is
    ''' shorter than four characters are skipped; a bad value, or a position past its row's choices,
    ''' asks whether to go on. Returns False when the user stops.
    ''' </summary>
    Friend Function ReadGames(ByVal path As String) As Boolean
        GameList.SelectedIndex = 0
        games.Clear()
        Dim game As GameSettings = Nothing
        Dim ranges As Dictionary(Of String, Integer()) = Choices()
        Try
            For Each line As String In File.ReadAllLines(path)
                Dim eq As Integer = line.IndexOf("="c)
                If line.Trim().StartsWith("#") OrElse eq <= 0 Then Continue For
                Dim field As Reflection.FieldInfo = GetType(GameSettings).GetField(line.Substring(0, eq).Trim())
                Dim value As String = line.Substring(eq + 1).Trim()
                Try
                    If field Is Nothing OrElse (game Is Nothing AndAlso field.Name <> "ID") Then
                    ElseIf field.Name = "ID" Then
                        game = If(value.Length < 4, Nothing, New GameSettings("", value))
                        If game IsNot Nothing AndAlso Not games.Contains(game) Then games.Add(game)
                    ElseIf field.FieldType Is GetType(Specialized.StringCollection) Then
                        game.favorite.Clear()
                        game.favorite.AddRange(value.Split(New Char() {","c}, StringSplitOptions.RemoveEmptyEntries))
                    ElseIf field.FieldType Is GetType(DateTime) Then
                        game.time = DateTime.ParseExact(value, TimeFormat, Globalization.CultureInfo.InvariantCulture)
                    ElseIf field.FieldType Is GetType(Boolean) Then
                        field.SetValue(game, value = "1")
                    ElseIf ranges.ContainsKey(field.Name) AndAlso (CInt(value) < ranges(field.Name)(0) OrElse CInt(value) >= ranges(field.Name)(1)) Then
                        Throw New ArgumentException(strings(3))
                    Else
                        field.SetValue(game, Convert.ChangeType(value, field.FieldType, Globalization.CultureInfo.InvariantCulture))
                    End If
                Catch ex As Exception
                    If Option_Error(line & vbCrLf & ex.Message) = MsgBoxResult.No Then Return False
                End Try
            Next
        Finally
            ListGames()
        End Try
        Return True
    End Function

    ''' <summary>
    ''' Tools > Profiles: edits the names of profile_names in Dialog1; OK writes them back.
    ''' </summary>
    Private Sub MenuProfiles_Click(ByVal sender As Object, ByVal e As EventArgs) Handles MenuProfiles.Click
        Dialog1.profile_lb.Items.Clear()
        For Each name As String In GO_profile_names.text_.Text.Split(New Char() {","c}, StringSplitOptions.RemoveEmptyEntries)
            Dialog1.profile_lb.Items.Add(New profile(name.Trim(), name.Trim()))
        Next
        If Dialog1.ShowDialog(Me) = DialogResult.OK Then TakeProfiles(Dialog1.profile_lb.Items)
    End Sub

    ''' <summary>
    ''' Writes the profiles' names into profile_names in their order (ticked, so Save writes it)
    ''' and carries each rename into the games' favorite lists; a name profile_names held that no
    ''' profile keeps is dropped from them.
    ''' </summary>
    Friend Sub TakeProfiles(ByVal profiles As IList)
        Dim old() As String = Array.ConvertAll(GO_profile_names.text_.Text.Split(","c), Function(name) name.Trim())
        Dim names As New List(Of String)
        For Each p As profile In profiles
            names.Add(p.new_name)
        Next
        For Each game As GameSettings In games
            Dim kept As New Specialized.StringCollection
            For Each favorite As String In game.favorite
                If Array.IndexOf(old, favorite) < 0 Then kept.Add(favorite)
                For Each p As profile In profiles
                    If p.old_name = favorite Then kept.Add(p.new_name)
                Next
            Next
            game.favorite = kept
        Next
        GO_profile_names.text_.Text = String.Join(",", names.ToArray())
        GO_profile_names.cb.Checked = True
    End Sub
End Class
