Imports System.IO
Imports System.Threading

Public Class UpdateTests
    Implements IDisposable
    ''' <summary>
    ''' xUnit builds a new instance for each test, so each test gets its own random folder and
    ''' server.
    ''' </summary>
    Private folder As String = Path.Combine(Path.GetTempPath(), Path.GetRandomFileName())
    Private port As Integer
    Private server As FileServer

    Public Sub New()
        Directory.CreateDirectory(folder)
        ' Binding to port 0 lets the system pick a free port, which is released again so that
        ' FileServer can listen on it.
        Dim probe As New Net.Sockets.TcpListener(Net.IPAddress.Loopback, 0)
        probe.Start()
        port = CType(probe.LocalEndpoint, Net.IPEndPoint).Port
        probe.Stop()
        server = New FileServer(port, folder)
        Dim t As New Thread(AddressOf server.Serve)
        ' A background thread does not keep the test process alive if Serve never returns.
        t.IsBackground = True
        t.Start()
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        server.Stop()
        Directory.Delete(folder, True)
    End Sub

    <Fact>
    Public Sub UpdateLoaderListsTheReleasesWithDateAndNotes()
        ' Fields are separated by |: name, address, date, size and notes. The blank line is
        ' skipped, a relative address resolves against the update address, a backslash in the
        ' notes becomes a line break, and a | beyond the fifth field stays in the notes.
        File.WriteAllText(Path.Combine(folder, "loader.txt"), "v70|zips/v70.zip|2010-05-02|1234|Fixes\More fixes" & vbLf & vbLf & "v69|http://127.0.0.1:1/v69.zip|2010-04-01|99|Old|one" & vbLf)
        My.MyProject.Forms.Form1.Show()
        ' Points the update check at the local server.
        My.Settings("UpdateAddress") = "http://127.0.0.1:" & port & "/"
        Dim dlg As Dialog4 = My.MyProject.Forms.Dialog4
        Dim shown As String = Nothing, title As String = Nothing, meta As Boolean
        Dim timer As New System.Windows.Forms.Timer()
        timer.Interval = 300
        ' The timer captures what the dialog shows, then closes it so the menu click can return.
        AddHandler timer.Tick, Sub()
                                   If Not dlg.Visible Then Return
                                   timer.Stop()
                                   shown = dlg.notes.Text
                                   title = dlg.Text
                                   meta = dlg.metacb.Visible
                                   dlg.Close()
                               End Sub
        timer.Start()
        My.MyProject.Forms.Form1.MenuUpdateLoader.PerformClick()
        Assert.Equal(2, dlg.versions.Items.Count)
        Dim rel As Release = CType(dlg.versions.Items(0), Release)
        Assert.Equal("http://127.0.0.1:" & port & "/zips/v70.zip", rel.url)
        Assert.Equal(New Date(2010, 5, 2), rel.rdate)
        Assert.Equal(1234, rel.size)
        Assert.Equal("Fixes" & vbCrLf & "More fixes", rel.notes)
        Assert.Equal("Old|one", CType(dlg.versions.Items(1), Release).notes)
        ' The notes box shows strings(0) and the release date, then the notes on the next line.
        Assert.Equal(dlg.strings(0) & rel.rdate & vbCrLf & rel.notes, shown)
        Assert.Equal(dlg.strings(1), title)
        Assert.True(meta)
    End Sub

    <Fact>
    Public Sub ReadListRejectsALineWithTooFewFields()
        ' Four fields, with the notes missing, are a format error.
        Assert.Throws(Of FormatException)(Function() Release.ReadList("v1|a.zip|2010-01-01|5", New Uri("http://127.0.0.1/")))
    End Sub

    <Fact>
    Public Sub DownloadReplacesMetaXmlOnlyWhenAskedAndChangesNothingOnErrors()
        Using zip As New Ionic.Zip.ZipFile()
            zip.AddEntry("apps/usbloader/meta.xml", "new meta")
            zip.AddEntry("apps/usbloader/boot.dol", "new boot")
            zip.Save(Path.Combine(folder, "r.zip"))
        End Using
        File.WriteAllText(Path.Combine(folder, "bad.zip"), "not a zip")
        Dim target As String = Path.Combine(folder, "sd")
        Dim app As String = Path.Combine(target, "apps/usbloader")
        Directory.CreateDirectory(app)
        File.WriteAllText(Path.Combine(app, "meta.xml"), "old meta")
        Dim dlg As Dialog4 = My.MyProject.Forms.Dialog4
        Dim rel As New Release("r")
        rel.url = "http://127.0.0.1:" & port & "/r.zip"

        ' With True the existing meta.xml is kept while the other files are extracted; with False
        ' it is replaced.
        dlg.Download(rel, target, True)
        Assert.Equal("old meta", File.ReadAllText(Path.Combine(app, "meta.xml")))
        Assert.Equal("new boot", File.ReadAllText(Path.Combine(app, "boot.dol")))
        dlg.Download(rel, target, False)
        Assert.Equal("new meta", File.ReadAllText(Path.Combine(app, "meta.xml")))

        File.WriteAllText(Path.Combine(app, "meta.xml"), "old meta")
        File.Delete(Path.Combine(app, "boot.dol"))
        Dim bad As New Release("bad")
        bad.url = "http://127.0.0.1:" & port & "/bad.zip"
        Assert.ThrowsAny(Of Exception)(Sub() dlg.Download(bad, target, False))
        ' Stopping the server makes the next download fail at the network step.
        server.Stop()
        Assert.ThrowsAny(Of Exception)(Sub() dlg.Download(rel, target, False))
        ' After a corrupt archive and an unreachable server, boot.dol is still absent and meta.xml
        ' is untouched, so a failed download writes nothing.
        Assert.Equal(New String() {Path.Combine(app, "meta.xml")}, Directory.GetFiles(app))
        Assert.Equal("old meta", File.ReadAllText(Path.Combine(app, "meta.xml")))
    End Sub
End Class
