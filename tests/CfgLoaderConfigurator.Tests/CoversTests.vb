Imports System.IO

Public Class CoversTests
    ''' <summary>
    ''' Each test builds its own random folder under the temp path, and xUnit makes a new instance
    ''' for each test, so tests never share a folder; each test deletes its folder at the end.
    ''' </summary>
    Private base As String = Path.Combine(Path.GetTempPath(), Path.GetRandomFileName())

    ''' <summary>
    ''' Writes a 4 by 4 PNG, the size the full-cover preview is later expected to report as 4 x 4.
    ''' </summary>
    Private Shared Sub Png(ByVal file As String)
        Using picture As New Bitmap(4, 4)
            picture.Save(file, Imaging.ImageFormat.Png)
        End Using
    End Sub

    ' A shown covers window whose four kind folders exist under base (so no folder prompt comes
    ' up), listing the games of a titles file with Alpha (AAAA01) and Beta (BBBB01).
    Private Function Wizard() As Dialog2
        For Each kind As String In {"2d", "3d", "disc", "full"}
            Directory.CreateDirectory(Path.Combine(base, kind))
        Next
        Dim titles As String = Path.Combine(base, "titles.txt")
        ' The duplicate AAAA01 line and the line without an ID are expected to add no rows, so the
        ' grid holds just Alpha, then Beta.
        File.WriteAllLines(titles, {"AAAA01 = Alpha", "BBBB01 = Beta", "AAAA01 = Alpha again", "no game here"})
        Dim covers As New Dialog2()
        covers.Show()
        covers.Path_Base.Text = base
        covers.Path_2D.Text = Path.Combine("*base*", "2d")
        covers.Path_3D.Text = Path.Combine("*base*", "3d")
        covers.Path_Disc.Text = Path.Combine("*base*", "disc")
        covers.Path_Full.Text = Path.Combine("*base*", "full")
        covers.AddTitles(titles)
        Return covers
    End Function

    <Fact>
    Public Sub AddingFromATitlesFileListsEachNewGameAndTicksTheCoversOnDisk()
        ' Only Beta gets 3D and full covers, so Beta's 3D box is ticked, Alpha's is not, and one
        ' of the two games is missing a 3D cover.
        For Each kind As String In {"3d", "full"}
            Directory.CreateDirectory(Path.Combine(base, kind))
            Png(Path.Combine(base, kind, "BBBB01.png"))
        Next
        Dim covers As Dialog2 = Wizard()
        Assert.Equal(2, covers.games.RowCount)
        Assert.Equal("Beta", covers.games.Rows(1).Cells("column_titles").Value)
        Assert.True(CBool(covers.games.Rows(1).Cells("column_3d").Value))
        Assert.False(CBool(covers.games.Rows(0).Cells("column_3d").Value))
        Assert.True(covers.game_list.Contains("BBBB01") AndAlso covers.game_list.Contains("BBBB"))
        Assert.Equal("Game Titles: (2)", covers.column_titles.HeaderText)
        Assert.Equal("1 Missing", covers.Label_Miss3D.Text)
        ' Remove shows the next game's covers at once, while Alpha's previews may still be loading.
        covers.games.Rows(0).Selected = True
        ' Removing the selected Alpha row leaves Beta, whose 4 by 4 full cover the preview then
        ' reports.
        covers.ButtonRemove.PerformClick()
        Assert.Equal("Game Titles: (1)", covers.column_titles.HeaderText)
        Assert.Equal(1, covers.games.RowCount)
        Assert.Equal("4 x 4", covers.FixFullRes.Text)
        covers.Close()
        Directory.Delete(base, True)
    End Sub

    <Fact>
    Public Sub DownloadCoversSavesWhatTheServerHasAndReportsNothingForTheRest()
        Directory.CreateDirectory(Path.Combine(base, "served", "EN"))
        Png(Path.Combine(base, "served", "EN", "AAAA01.png"))
        ' Port 0 lets the system pick a free port, and the probe is stopped at once so the file
        ' server can bind that port.
        Dim probe As New Net.Sockets.TcpListener(Net.IPAddress.Loopback, 0)
        probe.Start()
        Dim port As Integer = CType(probe.LocalEndpoint, Net.IPEndPoint).Port
        probe.Stop()
        Dim server As New FileServer(port, Path.Combine(base, "served"))
        ' Serve blocks on each request, so it runs on a background thread, which cannot keep the
        ' test process alive.
        Dim serving As New Threading.Thread(AddressOf server.Serve)
        serving.IsBackground = True
        serving.Start()
        Dim covers As Dialog2 = Wizard()
        covers.URL_2D.Text = "http://127.0.0.1:" & port & "/{CC}/{ID}.png"
        Dim found As New StringWriter, notFound As New StringWriter
        ' Only the first kind is requested, and {CC} and {ID} are expected to become EN and the
        ' game ID, which matches Alpha's file but not Beta's.
        covers.DownloadCovers(covers.games.Rows(0), {True, False, False, False}, found)
        covers.DownloadCovers(covers.games.Rows(1), {True, False, False, False}, notFound)
        ' Stopping the server here makes the later download fail, and the report must state that
        ' as an error.
        server.Stop()
        Assert.Equal("Alpha (AAAA01) 2D image found at http://127.0.0.1:" & port & "/EN/AAAA01.png" & Environment.NewLine, found.ToString())
        Assert.Equal("", notFound.ToString())
        Assert.True(File.Exists(Path.Combine(base, "2d", "AAAA01.png")))
        Assert.False(File.Exists(Path.Combine(base, "2d", "BBBB01.png")))
        Assert.True(CBool(covers.games.Rows(0).Cells("column_2d").Value))
        Assert.False(CBool(covers.games.Rows(1).Cells("column_2d").Value))
        Assert.Equal("1 Missing", covers.Label_Miss2D.Text)
        ' The server is gone: the report says so.
        Dim failed As New StringWriter
        covers.DownloadCovers(covers.games.Rows(0), {True, False, False, False}, failed)
        Assert.StartsWith("There was an error: ", failed.ToString())
        covers.Close()
        Directory.Delete(base, True)
    End Sub

    <Fact>
    Public Sub UpdateCountsRecountsTheTicksOnlyWhenAsked()
        Dim covers As Dialog2 = Wizard()
        ' Ticking a cell by hand leaves the label unchanged until UpdateCounts is asked to
        ' recount. With True, Alpha's disc tick brings disc down to one missing, while 2D stays at
        ' two.
        covers.games.Rows(0).Cells("column_disc").Value = True
        covers.UpdateCounts(False)
        Assert.Equal("2 Missing", covers.Label_MissDisc.Text)
        covers.UpdateCounts(True)
        Assert.Equal("1 Missing", covers.Label_MissDisc.Text)
        Assert.Equal("2 Missing", covers.Label_Miss2D.Text)
        covers.Close()
        Directory.Delete(base, True)
    End Sub
End Class
