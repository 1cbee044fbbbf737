Imports System.IO

Public Class GameSettingsTests
    ''' <summary>
    ''' Writes the lines to a new temp file and returns its path; with no lines it gives an empty
    ''' file for WriteGames to fill.
    ''' </summary>
    Private Shared Function TextFile(ByVal ParamArray lines() As String) As String
        Dim file As String = Path.GetTempFileName()
        IO.File.WriteAllLines(file, lines)
        Return file
    End Function

    <Fact>
    Public Sub GamesFromATitlesFileTakeTheGlobalChoicesOncePerFirstFourCharacters()
        Dim main As Form1 = My.MyProject.Forms.Form1
        ' Index 0 is the global entry, so the ReadOption calls below set the global rows that new
        ' games copy.
        main.GameList.SelectedIndex = 0
        main.GO_video.ReadOption("pal50")
        main.GO_alt_dol.ReadOption("disc")
        main.GO_write_playlog.ReadOption("2")
        main.games.Clear()
        ' RMCE02 shares its first four characters with RMCE01, and the short and ID-less lines are
        ' expected to be skipped, leaving Global plus two games.
        main.AddGames(TextFile("RMCE01 = Kart", "SMNE01 = Mario", "RMCE02 = Kart again", "AB = too short", "no game"))
        Assert.Equal({"Global (config.txt)", "Kart (RMCE01)", "Mario (SMNE01)"}, main.GameList.Items.Cast(Of Object).Select(Function(i) i.ToString()).ToArray())
        Dim game As GameSettings = main.games(1)
        ' Each choice is stored as its index among the row's values: pal50 as 3, disc as 2, and
        ' the playlog value 2 as 2.
        Assert.Equal(3, game.video)
        Assert.Equal(2, game.altdol)
        Assert.Equal(2, game.playlog)
        ' Equals with a string compares by the first four characters, so SMNE99 matches Mario.
        Assert.True(game.Equals("SMNE99") AndAlso Not game.Equals(main.games(0)))
    End Sub

    <Fact>
    Public Sub AGameKeepsItsEditsApartFromTheGlobalRowsAndComesBackFromTheFile()
        Dim main As Form1 = My.MyProject.Forms.Form1
        main.GameList.SelectedIndex = 0
        main.GO_language.ReadOption("english")
        main.GO_alt_dol.ReadOption("0")
        main.games.Clear()
        main.AddGames(TextFile("SMNE01 = Mario", "SB4E01 = Galaxy"))
        main.GameWdmFolder.Text = Path.GetTempPath()
        File.WriteAllLines(Path.Combine(Path.GetTempPath(), "SMNE01.wdm"), {"main.dol", "bonus.dol"})
        main.GameList.SelectedIndex = 1
        main.GO_language.ReadOption("german")
        main.GO_alt_dol.ReadOption("disc")
        Assert.Equal({"main.dol", "bonus.dol"}, main.GameDol.Items.Cast(Of String).ToArray())
        ' games has no global entry, so games(0) is the game shown at list index 1.
        Dim game As GameSettings = main.games(0)
        game.altdolname = "bonus.dol"
        game.favorite.Add("kids")
        game.time = New DateTime(2010, 5, 2, 12, 30, 0)
        ' Returning to Global must show the global rows again, not Mario's german and disc edits.
        main.GameList.SelectedIndex = 0
        Assert.Equal("english", main.GO_language.combo.Text)
        Assert.True(main.GO_alt_dol.arrrad(0).Checked AndAlso main.GO_alt_dol.cb.Checked)
        Assert.False(main.GameDol.Enabled)
        Assert.Equal(3, game.language)
        ' Writing, reading back and writing again must give identical text, which shows ReadGames
        ' restores everything WriteGames wrote.
        Dim saved As String = TextFile(), again As String = TextFile()
        main.WriteGames(saved)
        Assert.True(main.ReadGames(saved))
        main.WriteGames(again)
        Assert.Equal(File.ReadAllText(saved), File.ReadAllText(again))
        Assert.Contains("favorite = kids", File.ReadAllLines(saved))
        Assert.Equal({"Global (config.txt)", "Mario (SMNE01)", "Galaxy (SB4E01)"}, main.GameList.Items.Cast(Of Object).Select(Function(i) i.ToString()).ToArray())
        main.GameList.SelectedIndex = 1
        Assert.Equal("german", main.GO_language.combo.Text)
        Assert.Equal("bonus.dol", main.GameDol.SelectedItem)
        main.GameList.SelectedIndex = 0
        File.Delete(Path.Combine(Path.GetTempPath(), "SMNE01.wdm"))
    End Sub

    <Fact>
    Public Sub BackToGlobalKeepsItsTicksAndABadGamesFileAsksOrSkips()
        Dim main As Form1 = My.MyProject.Forms.Form1
        main.Show()
        main.GameList.SelectedIndex = 0
        main.GO_hooktype.cb.Checked = False
        main.games.Clear()
        main.AddGames(TextFile("SMNE01 = Mario"))
        main.GameList.SelectedIndex = 1
        ' The combo gets focus before its change, as it would for an edit made by the user.
        main.GO_hooktype.combo.Focus()
        main.GO_hooktype.combo.SelectedIndex = 2
        main.GameList.SelectedIndex = 0
        ' The game's edit must not tick the global row, which was unticked before.
        Assert.False(main.GO_hooktype.cb.Checked)
        Dim asked As Integer = 0
        Dim timer As New Timer With {.Interval = 200}
        ' Clicks any Yes button on another visible form and counts how often the read asked.
        AddHandler timer.Tick, Sub()
                                   For Each f As Form In Application.OpenForms.Cast(Of Form).ToArray()
                                       If f IsNot main AndAlso f.Visible Then
                                           For Each b As Control In f.Controls
                                               If TypeOf b Is Button AndAlso b.Text.Contains("Yes") Then
                                                   asked += 1
                                                   CType(b, Button).PerformClick()
                                               End If
                                           Next
                                       End If
                                   Next
                               End Sub
        timer.Start()
        ' AB is too short to be a game, and two values are expected to prompt; answering Yes skips
        ' each value and reading goes on, leaving two games.
        Assert.True(main.ReadGames(TextFile("ID = AB", "language = 2", "ID = RMCE01", "language = 99", "video_patch = 7", "ID = SB4E01", "hooktype = 1")))
        timer.Stop()
        Assert.Equal(2, asked)
        Assert.Equal(2, main.games.Count)
        ' AB's language line is expected not to reach RMCE01, which keeps the global language.
        Assert.Equal(main.GO_language.combo.SelectedIndex, main.games(0).language)
        main.GameList.SelectedIndex = 1
        main.GameList.SelectedIndex = 0
        ' RMCE02 is expected to be skipped because it shares RMCE with a game already read, so
        ' only Mario is added.
        main.AddGames(TextFile("RMCE02 = Kart again", "SMNE01 = Mario"))
        Assert.Equal(3, main.games.Count)
    End Sub
End Class
