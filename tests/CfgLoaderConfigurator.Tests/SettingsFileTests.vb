Imports System.IO

Public Class SettingsFileTests
    ''' <summary>
    ''' Writes the lines to a temp file and reads them into the rows, with unrecognised lines
    ''' gathered in extra. It then writes rows and extra back over the same file and returns what
    ''' the file now holds; the read must succeed.
    ''' </summary>
    Private Function RoundTrip(ByVal rows As List(Of OptionBase), ByVal lines() As String) As String()
        Dim main As Form1 = My.MyProject.Forms.Form1
        Dim path As String = IO.Path.GetTempFileName()
        File.WriteAllLines(path, lines)
        Dim extra As New List(Of String)
        Assert.True(main.ReadSettings(path, rows, extra))
        main.WriteSettings(path, rows, extra)
        Return File.ReadAllLines(path)
    End Function

    <Fact>
    Public Sub ConfigComesBackTheSameThroughEveryRowAndKeepsUnknownLines()
        Dim lines() As String = {"language = german", "video = pal50", "video_patch = all", "clear_patches = 1", "vidtv = 1", "country_patch = 1", "fix_002 = 1", "ios = 223-mload", "block_ios_reload = 1", "alt_dol = disc", "ocarina = 1", "hooktype = kpad", "write_playlog = 2", "partition = ask", _
            "sort = size-desc", "hide_game =", "hide_game =+ ABCD", "hide_game =+ EFGH", "profile_names = one,two", "console_coords = 30,40,500,400", "covers_coords = 400,50", "covers_size = 150,200", "console_color = 14,1", "console_color_selected = 1,14", "console_color_header = 12", "console_color_footer = 10", "console_color_inactive = 7", "console_color_q = 3", "console_transparent = 1", "unknown_option = 5"}
        Dim main As Form1 = My.MyProject.Forms.Form1
        ' Every known row, the repeated hide_game =+ lines and the unknown line must come back
        ' unchanged and in order.
        Assert.Equal(lines, RoundTrip(main.ConfigRows(), lines))
        ' A file with one option gets back only that line, so rows absent from the input are not
        ' written.
        Assert.Equal({"partition = fat2"}, RoundTrip(main.ConfigRows(), {"partition = fat2"}))
    End Sub

    <Fact>
    Public Sub ThemeComesBackTheSameThroughEveryRow()
        Dim lines() As String = {"gui_text_outline = FF0000FF", "gui_reflection = 666666FF, 00000000", "gui_button_main = 10, 20, 100, 40, white/A0/44444444, button.png, button, 10", "gui_text_color_info = black/80", "my_theme_value = x"}
        Dim main As Form1 = My.MyProject.Forms.Form1
        ' Theme rows keep colour/alpha forms and multi-field values exactly as read, along with
        ' the unrecognised my_theme_value line.
        Assert.Equal(lines, RoundTrip(main.ThemeRows(), lines))
    End Sub

    <Fact>
    Public Sub ABadValueAsksAndStopsOnNo()
        Dim main As Form1 = My.MyProject.Forms.Form1
        Dim path As String = IO.Path.GetTempFileName()
        ' covers_size needs a width and a height, as in 150,200, so the single 150 is rejected
        ' before the video line is reached.
        File.WriteAllLines(path, {"covers_size = 150", "video = pal50"})
        Dim timer As New Timer()
        timer.Interval = 200
        ' Every 200 ms, any visible form other than the main window gets its No button clicked,
        ' answering the question the bad value raises.
        AddHandler timer.Tick, Sub()
                                   For Each f As Form In Application.OpenForms.Cast(Of Form).ToArray()
                                       If f IsNot main AndAlso f.Visible Then
                                           For Each b As Control In f.Controls
                                               If TypeOf b Is Button AndAlso b.Text.Contains("No") Then CType(b, Button).PerformClick()
                                           Next
                                       End If
                                   Next
                               End Sub
        timer.Start()
        Assert.False(main.ReadSettings(path, main.ConfigRows(), New List(Of String)))
        timer.Stop()
        ' Answering No makes the read return False and leaves the video line after the bad one
        ' unapplied.
        Assert.False(main.GO_video.cb.Checked)
    End Sub
End Class
