' Lets the user pick a release from the versions list, shows its date and notes, and unpacks its
' zip into a chosen folder. Initialise reads update.cdb once, trying the startup folder, then its
' languages and cdbs subfolders. Its lines overwrite entries of strings and set tooltips and texts
' on named controls. ModeChange sets the title and whether metacb shows. OK_Button_Click reads
' that visibility to choose the starting folder and whether an existing meta.xml is kept.
' ModeChange copies titles from strings when called, so Initialise must run first for replaced
' titles to show.
Imports System.IO
Imports Ionic.Zip

Public Class Dialog4
    ''' <summary>
    ''' Entry 0 prefixes the release date, 1 and 2 are window titles, 3 is the folder prompt, 4 the
    ''' error prefix and 5 the done message ({0} release, {1} folder); "stringsN" lines overwrite
    ''' them by index.
    ''' </summary>
    Public strings() As String = {"Released: ", "Update Configurable USB Loader", "Update Configurator", _
        "Choose the folder to unpack the release into", "The update failed: ", "{0} is unpacked into {1}"}
    ''' <summary>
    ''' Set even when no file is found, so each instance searches for and reads the file at most
    ''' once.
    ''' </summary>
    Private loaded As Boolean = False

    Private Sub F3KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        If (e.KeyCode = Keys.F3) Then
            ' F3 hands this dialog to Form1.WhatsNewToggle with no event args.
            Form1.WhatsNewToggle(Me, Nothing)
        End If
    End Sub

    Private Sub OK_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OK_Button.Click
        Dim rel As Release = CType(versions.SelectedItem, Release)
        If rel Is Nothing Then Return
        FolderBrowserDialog.Description = strings(3)
        ' With metacb hidden the browser starts in the program's folder; otherwise it keeps the
        ' last chosen path.
        If Not metacb.Visible Then FolderBrowserDialog.SelectedPath = Application.StartupPath
        If FolderBrowserDialog.ShowDialog() <> Windows.Forms.DialogResult.OK Then Return
        Try
            ' keepMeta is true only while the checkbox shows and is unchecked, so with metacb
            ' hidden meta.xml is always overwritten.
            Download(rel, FolderBrowserDialog.SelectedPath, metacb.Visible AndAlso Not metacb.Checked)
        Catch ex As Exception
            ' Any download or extract failure shows strings(4) with the message and leaves the
            ' dialog open; the done message and OK result follow only a full extract.
            MsgBox(strings(4) & ex.Message)
            Return
        End Try
        MsgBox(String.Format(strings(5), rel.name, FolderBrowserDialog.SelectedPath))
        Me.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.Close()
    End Sub

    Private Sub Cancel_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cancel_Button.Click
        Me.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Close()
    End Sub

    Private Sub versions_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles versions.SelectedIndexChanged
        Dim rel As Release = CType(versions.SelectedItem, Release)
        If rel IsNot Nothing Then
            ' The Date is joined by default conversion, so its format follows the current culture.
            notes.Text = strings(0) & rel.rdate & vbCrLf & rel.notes
        End If
    End Sub

    Public Sub Initialise()
        If Not loaded Then
            Dim strngFilename As String = Path.Combine(Application.StartupPath, "update.cdb")
            If Not File.Exists(strngFilename) Then
                strngFilename = Path.Combine(Application.StartupPath, "languages\update.cdb")
            End If
            If Not File.Exists(strngFilename) Then
                strngFilename = Path.Combine(Application.StartupPath, "cdbs\update.cdb")
            End If
            If File.Exists(strngFilename) Then
                Using objReader As New System.IO.StreamReader(strngFilename)
                Dim line As String = objReader.ReadLine()
                Do Until line Is Nothing
                    ' allow for some weird chars
                    line = line.Replace("%%", "{p}").Replace("%\", "{b}").Replace("%|", "{v}").Replace("%#", "{h}")
                    ' check for comment char and strip from end of line 
                    Dim i As Integer = line.IndexOf("#"c)
                    ' The "%" escapes became placeholders first, so an escaped "#" or "|" survives
                    ' both this cut and the split; "a%#b#c" becomes "a{h}b", later "a#b".
                    If i >= 0 Then
                        line = line.Substring(0, i).Trim()
                    Else
                        line = line.Trim()
                    End If
                    ' divide line into control name etc and text
                    i = line.IndexOf("|"c)
                    ' i > 0 needs a non-empty name before the first "|", so lines without one are
                    ' ignored. "OK_Button|Save\now|Go" gives tooltip "Save", line break, "now",
                    ' and text "Go".
                    If i > 0 Then
                        Dim j As Integer = line.IndexOf("|"c, i + 1)
                        Dim fname As String = line.Substring(0, i).Trim()
                        Dim ttip As String
                        Dim btext As String
                        If j > 0 Then
                            ' Bare "\" becomes a line break before placeholders are restored, so
                            ' an escaped "\" stays literal.
                            ttip = line.Substring(i + 1, j - i - 1).Trim().Replace("\", vbCrLf).Replace("{p}", "%").Replace("{b}", "\").Replace("{v}", "|").Replace("{h}", "#")
                            btext = line.Substring(j + 1).Trim().Replace("\", vbCrLf).Replace("{p}", "%").Replace("{b}", "\").Replace("{v}", "|").Replace("{h}", "#")
                        Else
                            ttip = line.Substring(i + 1).Trim().Replace("\", vbCrLf).Replace("{p}", "%").Replace("{b}", "\").Replace("{v}", "|").Replace("{h}", "#")
                            btext = ""
                        End If
                        If fname.StartsWith("strings") Then
                            ' For "strings3|Pick a folder", Substring(7) is "3", so strings(3)
                            ' takes the second field with quotes trimmed. Non-numbers and indices
                            ' outside the array are dropped, and any third field is ignored.
                            If Integer.TryParse(fname.Substring(7), i) AndAlso i >= 0 AndAlso i < strings.Length Then
                                strings(i) = ttip.Trim(""""c)
                            End If
                        ElseIf Not fname.StartsWith("F") Then
                            Dim vis As Control = findControl(fname, Me)
                            If vis IsNot Nothing Then
                                ToolTips.SetToolTip(vis, ttip)
                                ' Text changes only when a third field exists, even an empty one;
                                ' two-field lines set just the tooltip.
                                If j > 0 Then
                                    vis.Text = btext
                                End If
                            End If
                        End If
                    End If
                    line = objReader.ReadLine()
                Loop
                End Using
            End If
        End If
        loaded = True
    End Sub

    ''' <summary>
    ''' Depth-first from cont itself through all nested children with a case-sensitive match,
    ''' returning the first hit or Nothing.
    ''' </summary>
    Private Function findControl(ByVal str As String, ByVal cont As Control) As Control
        If cont.Name.Equals(str) Then
            Return cont
        End If
        For Each con As Control In cont.Controls
            Dim vis As Control = findControl(str, con)
            If vis IsNot Nothing Then
                Return vis
            End If
        Next
        Return Nothing
    End Function

    Private Sub Dialog4_Resize(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Resize
        ' At width 410 notes is 264 wide; at height 260 notes is 172 and versions 173 tall; both
        ' grow one for one with the form.
        notes.Width = Me.Width - 410 + 264
        notes.Height = Me.Height - 260 + 172
        versions.Height = Me.Height - 260 + 173
    End Sub

    ''' <summary>
    ''' Fetches the release's zip and unpacks it into folder, overwriting what is there except an
    ''' existing meta.xml when keepMeta is set. A fetch that fails or data that is no zip throws
    ''' before anything is written.
    ''' </summary>
    Friend Sub Download(ByVal rel As Release, ByVal folder As String, ByVal keepMeta As Boolean)
        ' The whole archive is held in memory, so nothing is written until it opens as a zip.
        Using zip As ZipFile = ZipFile.Read(New MemoryStream(New Net.WebClient().DownloadData(rel.url)))
            For Each entry As ZipEntry In zip
                ' Only the entry's file name is compared, ignoring case, so a meta.xml in any zip
                ' folder is kept if it exists.
                entry.Extract(folder, If(keepMeta AndAlso Path.GetFileName(entry.FileName).ToLower() = "meta.xml", ExtractExistingFileAction.DoNotOverwrite, ExtractExistingFileAction.OverwriteSilently))
            Next
        End Using
    End Sub

    ''' <summary>
    ''' True gives title strings(2) and hides metacb; false gives strings(1) and shows it.
    ''' </summary>
    Public Sub ModeChange(ByVal mode As Boolean)
        If mode Then
            Me.Text = strings(2)
            metacb.Visible = False
        Else
            Me.Text = strings(1)
            metacb.Visible = True
        End If
    End Sub

End Class
