' Manages a game-cover dialog. It keeps a grid of games, filled from a titles file or from folder
' names, and four cover folders: 2D, 3D, disc and full. A folder path may contain "*base*", which
' is replaced by the base folder box. Scans tick the covers found on disk, show the selected
' game's preview, and feed per-kind counts into the headers and the "missing" labels. Shared state
' is the games grid, game_list (keyed by each ID and by its first four characters), the count
' fields, count_total, the strings array filled by Dialog2_Load, and the
' fallback_2d/fallingback_2d flags that decide how the 2D folder is scanned.
Imports System.IO

Partial Public Class Dialog2
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Scans the 2D folder in its fallback form, where the box path ends in a three-character
    ''' subfolder such as "/2d". Covers are looked for both in that subfolder and in its parent. A
    ''' missing subfolder can be created after a prompt. If it is declined or creation fails, the
    ''' box turns red, the whole column is unticked and the placeholder image is shown.
    ''' </summary>
    Private Sub UpdateDirFallback(ByRef pathBox As TextBox, ByRef picture As PictureBox,
                          ByRef count As Integer, ByRef col As String, ByRef noimage As Image, ByRef check As CheckBox)

        ' count is ByRef, so the caller's field (for example count_2D) is zeroed here and rebuilt
        ' by the scan. The closing UpdateCounts(False) then shows it without a recount.
        count = 0

        Dim text_replaced As String = pathBox.Text.Replace("*base*", Path_Base.Text)
        ' Drops the last three characters, so "C:/covers/2d" gives "C:/covers". The replaced text
        ' must be at least three characters long or Substring throws.
        Dim text_replaced2 As String = text_replaced.Substring(0, text_replaced.Length - 3)

        ' Only the subfolder is checked and offered for creation; the parent is only searched,
        ' never created.
        If Not Directory.Exists(text_replaced) Then
            ' strings(12) receives the folder path as {0} and the kind's checkbox text as {1}.
            If MsgBox(String.Format(strings(12), text_replaced, check.Text), MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then
                Try
                    Directory.CreateDirectory(text_replaced)
                Catch ex As Exception
                    MessageBox.Show(strings(2) + ex.Message)
                    ' in case there are no textures or rows, reset the entire column
                    pathBox.ForeColor = Color.Red
                    ' Unticking every row keeps the column consistent with count, which is already
                    ' zero.
                    For Each row As DataGridViewRow In games.Rows
                        row.Cells(col).Value = False
                    Next
                    picture.Image = noimage
                    UpdateCounts(False)
                    ' Leaving here skips the WindowText reset below, so the box stays red until a
                    ' later scan succeeds.
                    Exit Sub
                End Try

            Else
                ' in case there are no textures or rows, reset the entire column
                pathBox.ForeColor = Color.Red
                For Each row As DataGridViewRow In games.Rows
                    row.Cells(col).Value = False
                Next
                picture.Image = noimage
                UpdateCounts(False)
                Exit Sub
            End If
        End If
        ' A usable folder undoes any red mark left by an earlier failed scan.
        pathBox.ForeColor = SystemColors.WindowText


        ' For ID "ABCD01" this checks ABCD01.png and ABCD.png, each in the folder and in its
        ' parent. Substring(0, 4) relies on AddGame listing only IDs longer than four characters.
        For Each row As DataGridViewRow In games.Rows
            ' check if either the fullres version or the hires version exist.
            ' if it exists we need to set the cell's checked attribute to true
            Dim imagepath_fullres As String = Path.Combine(text_replaced, row.Cells("column_ID").Value.ToString() & ".png")
            Dim imagepath_fullres2 As String = Path.Combine(text_replaced2, row.Cells("column_ID").Value.ToString() & ".png")
            Dim imagepath_hires As String = Path.Combine(text_replaced, row.Cells("column_ID").Value.ToString().Substring(0, 4) & ".png")
            Dim imagepath_hires2 As String = Path.Combine(text_replaced2, row.Cells("column_ID").Value.ToString().Substring(0, 4) & ".png")

            With row.Cells(col)
                ' The cell is ticked if any of the four files exists.
                .Value = (File.Exists(imagepath_fullres) OrElse
                    File.Exists(imagepath_hires) OrElse
                    File.Exists(imagepath_fullres2) OrElse
                    File.Exists(imagepath_hires2))
            End With
            ' Same test as the tick, so count ends equal to the number of ticked rows in this
            ' column.
            If (File.Exists(imagepath_fullres) OrElse
                    File.Exists(imagepath_hires) OrElse
                    File.Exists(imagepath_fullres2) OrElse
                    File.Exists(imagepath_hires2)) Then count += 1

            ' also update the image if this is a selected column
            If row.Selected Then
                ' The preview prefers the full ID over the four-character name, and the subfolder
                ' over the parent. If none exists it shows the placeholder.
                If File.Exists(imagepath_fullres) Then
                    ShowCover(picture, imagepath_fullres)
                ElseIf File.Exists(imagepath_fullres2) Then
                    ShowCover(picture, imagepath_fullres2)
                ElseIf File.Exists(imagepath_hires) Then
                    ShowCover(picture, imagepath_hires)
                ElseIf File.Exists(imagepath_hires2) Then
                    ShowCover(picture, imagepath_hires2)
                Else
                    picture.Image = noimage
                End If
            End If
        Next

        UpdateCounts(False)
    End Sub

    ''' <summary>
    ''' Choosing a 2D folder by hand turns the fallback off. Clearing both flags makes
    ''' Path_Base_Validated and UpdateDirs use UpdateDir on this path as it stands.
    ''' </summary>
    Private Sub ButtonChoose2D_Click(sender As Object, e As EventArgs) Handles ButtonChoose2D.Click
        ' strings(6) receives the kind's checkbox text as {0}.
        FolderBrowserDialog.Description = String.Format(strings(6), Type_2D.Text)
        FolderBrowserDialog.ShowNewFolderButton = True
        If FolderBrowserDialog.ShowDialog() = Windows.Forms.DialogResult.OK Then
            Path_2D.Text = FolderBrowserDialog.SelectedPath
            UpdateDir(Path_2D, Image_2D, count_2D, "column_2d", My.Resources.noimage2D, Type_2D)
            fallback_2d = False
            fallingback_2d = False
        End If
    End Sub

    Private Sub ButtonChoose3D_Click(sender As Object, e As EventArgs) Handles ButtonChoose3D.Click
        FolderBrowserDialog.Description = String.Format(strings(6), Type_3D.Text)
        FolderBrowserDialog.ShowNewFolderButton = True
        If FolderBrowserDialog.ShowDialog() = Windows.Forms.DialogResult.OK Then
            Path_3D.Text = FolderBrowserDialog.SelectedPath
            UpdateDir(Path_3D, Image_3D, count_3D, "column_3d", My.Resources.noimage3D, Type_3D)
        End If
    End Sub

    Private Sub ButtonChooseDisc_Click(sender As Object, e As EventArgs) Handles ButtonChooseDisc.Click
        FolderBrowserDialog.Description = String.Format(strings(6), Type_Disc.Text)
        FolderBrowserDialog.ShowNewFolderButton = True
        If FolderBrowserDialog.ShowDialog() = Windows.Forms.DialogResult.OK Then
            Path_Disc.Text = FolderBrowserDialog.SelectedPath
            UpdateDir(Path_Disc, Image_disc, count_Disc, "column_disc", My.Resources.noimageDisc, Type_Disc)
        End If
    End Sub

    Private Sub ButtonChooseFull_Click(sender As Object, e As EventArgs) Handles ButtonChooseFull.Click
        FolderBrowserDialog.Description = String.Format(strings(6), Type_Full.Text)
        FolderBrowserDialog.ShowNewFolderButton = True
        If FolderBrowserDialog.ShowDialog() = Windows.Forms.DialogResult.OK Then
            Path_Full.Text = FolderBrowserDialog.SelectedPath
            UpdateDir(Path_Full, Image_full, count_Full, "column_full", My.Resources.noimage2D, Type_Full)
        End If
    End Sub

    ''' <summary>
    ''' The chosen base is marked usable straight away, without the create prompt of
    ''' Path_Base_Validating. Only boxes containing "*base*" are rescanned, and the 2D box always
    ''' gets UpdateDir here, never the fallback handling.
    ''' </summary>
    Private Sub ButtonChooseBase_Click(sender As Object, e As EventArgs) Handles ButtonChooseBase.Click
        FolderBrowserDialog.Description = String.Format(strings(11))
        FolderBrowserDialog.ShowNewFolderButton = True
        If FolderBrowserDialog.ShowDialog() = Windows.Forms.DialogResult.OK Then
            Path_Base.Text = FolderBrowserDialog.SelectedPath.TrimEnd("/"c)
            Path_Base.ForeColor = SystemColors.WindowText
            If Path_2D.Text.Contains("*base*") Then UpdateDir(Path_2D, Image_2D, count_2D, "column_2d", My.Resources.noimage2D, Type_2D)
            If Path_3D.Text.Contains("*base*") Then UpdateDir(Path_3D, Image_3D, count_3D, "column_3D", My.Resources.noimage3D, Type_3D)
            If Path_Disc.Text.Contains("*base*") Then UpdateDir(Path_Disc, Image_disc, count_Disc, "column_disc", My.Resources.noimageDisc, Type_Disc)
            If Path_Full.Text.Contains("*base*") Then UpdateDir(Path_Full, Image_full, count_Full, "column_full", My.Resources.noimage2D, Type_Full)
        End If
    End Sub

    Private Sub Path_Base_DoubleClick(sender As Object, e As EventArgs) Handles Path_Base.DoubleClick
        Path_Base.SelectAll()
    End Sub

    Private Sub Path_Base_KeyPress(sender As Object, e As KeyPressEventArgs) Handles Path_Base.KeyPress
        ' Enter moves focus to the browse button. The box then loses focus and runs Validating and
        ' then Validated. Handled keeps the key from reaching the box.
        If e.KeyChar = vbCr Then
            ButtonChooseBase.Select()
            e.Handled = True
        End If
    End Sub

    ''' <summary>
    ''' Runs after Path_Base_Validating, which records a rejected base as red text. Unchanged text
    ''' needs no rescan.
    ''' </summary>
    Private Sub Path_Base_Validated(sender As Object, e As EventArgs) Handles Path_Base.Validated
        If Not Path_Base.Modified Then
            Return
        End If
        ' A red base means the folder is missing and was not created, so no box is rescanned.
        If Not Path_Base.ForeColor = Color.Red Then
            If Path_2D.Text.Contains("*base*") Then
                If fallback_2d = True Then
                    ' fallingback_2d True means the "/2d" suffix has already been dropped and
                    ' covers are read straight from the base folder.
                    If fallingback_2d = True Then
                        ' in fallback mode: go back to the "2d" subfolder, unless
                        ' the base dir has no "2d" folder but does hold pngs
                        If Directory.Exists(Path.Combine(Path_2D.Text.Replace("*base*", Path_Base.Text), "2d")) _
                            OrElse Not Directory.Exists(Path_2D.Text.Replace("*base*", Path_Base.Text)) _
                            OrElse Directory.GetFiles(Path_2D.Text.Replace("*base*", Path_Base.Text), "*.png").Length <= 0 Then
                            Path_2D.Text = Path.Combine(Path_2D.Text, "2d")
                            fallingback_2d = False
                            ' The fallback scan offers to create the restored subfolder and also
                            ' searches the base itself.
                            UpdateDirFallback(Path_2D, Image_2D, count_2D, "column_2d", My.Resources.noimage2D, Type_2D)
                        Else
                            UpdateDir(Path_2D, Image_2D, count_2D, "column_2d", My.Resources.noimage2D, Type_2D)
                        End If
                    Else
                        ' not in fallback mode: drop the "/2d" only if that dir doesn't exist
                        ' but its parent exists and holds pngs
                        If Not Directory.Exists(Path_2D.Text.Replace("*base*", Path_Base.Text)) _
                            AndAlso Directory.Exists(Path_2D.Text.Substring(0, Path_2D.Text.Length - 3).Replace("*base*", Path_Base.Text)) _
                            AndAlso Directory.GetFiles(Path_2D.Text.Substring(0, Path_2D.Text.Length - 3).Replace("*base*", Path_Base.Text), "*.png").Length > 0 Then
                            Path_2D.Text = Path_2D.Text.Substring(0, Path_2D.Text.Length - 3)
                            fallingback_2d = True
                            UpdateDir(Path_2D, Image_2D, count_2D, "column_2d", My.Resources.noimage2D, Type_2D)
                        Else
                            ' The suffix stays; the fallback scan may create the subfolder and
                            ' still finds covers in the base.
                            UpdateDirFallback(Path_2D, Image_2D, count_2D, "column_2d", My.Resources.noimage2D, Type_2D)
                        End If
                    End If
                Else
                    ' With the fallback off, the 2D path is used as typed.
                    UpdateDir(Path_2D, Image_2D, count_2D, "column_2d", My.Resources.noimage2D, Type_2D)
                End If
            End If
            ' The 3D, disc and full boxes have no fallback and are simply rescanned.
            If Path_3D.Text.Contains("*base*") Then UpdateDir(Path_3D, Image_3D, count_3D, "column_3D", My.Resources.noimage3D, Type_3D)
            If Path_Disc.Text.Contains("*base*") Then UpdateDir(Path_Disc, Image_disc, count_Disc, "column_disc", My.Resources.noimageDisc, Type_Disc)
            If Path_Full.Text.Contains("*base*") Then UpdateDir(Path_Full, Image_full, count_Full, "column_full", My.Resources.noimage2D, Type_Full)
        End If
    End Sub

    Private Sub Path_Base_Validating(sender As Object, e As System.ComponentModel.CancelEventArgs) Handles Path_Base.Validating
        ' e.Cancel is never set, so focus always moves on. The outcome reaches Path_Base_Validated
        ' only through ForeColor.
        If Directory.Exists(Path_Base.Text) Then
            Path_Base.ForeColor = SystemColors.WindowText
        Else
            ' strings(13) receives the typed path as {0} and asks whether to create it.
            If MsgBox(String.Format(strings(13), Path_Base.Text), MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then
                Try
                    Directory.CreateDirectory(Path_Base.Text)
                    Path_Base.ForeColor = SystemColors.WindowText
                Catch ex As Exception
                    MessageBox.Show(strings(2) + ex.Message)
                    Path_Base.ForeColor = Color.Red
                End Try
            Else
                Path_Base.ForeColor = Color.Red
            End If
        End If
        ' Trimming happens after the existence check, which therefore sees the text as typed.
        Path_Base.Text = Path_Base.Text.TrimEnd("/"c)
    End Sub

    ''' <summary>
    ''' Shows a cover file in a preview, loaded before this returns: setting ImageLocation starts an
    ''' asynchronous load, and on Mono the next one throws while it still runs. LoadCompleted
    ''' follows only asynchronous loads, so the full preview's handler is called here. Mono's loader
    ''' is native and gets the full path, in which a "\" from a folder box has become "/".
    ''' </summary>
    Private Sub ShowCover(ByVal picture As PictureBox, ByVal file As String)
        picture.Load(Path.GetFullPath(file))
        If picture Is Image_full Then Image_full_LoadCompleted(picture, Nothing)
    End Sub

    Private Sub Image_full_LoadCompleted(sender As Object, e As System.ComponentModel.AsyncCompletedEventArgs) Handles Image_full.LoadCompleted
        ' This runs after ShowCover loads the full-resolution preview, and it shows its pixel size.
        FixFullRes.Text = Image_full.Image.Width & " x " & Image_full.Image.Height
    End Sub

    ''' <summary>
    ''' Finds surplus covers. These are .png files directly in any of the four folders whose name is
    ''' neither a listed ID nor a four-character key, and is not "noimage". The extension test is
    ''' case-sensitive, so ".PNG" files are left alone. Nothing is deleted until the listing is
    ''' confirmed.
    ''' </summary>
    Private Sub ButtonDeleteSurplus_Click(sender As Object, e As EventArgs) Handles ButtonDeleteSurplus.Click
        Dim deleteList As Collection = New Collection
        Dim writer As StringWriter = New StringWriter
        ' Keyed by file name, so a surplus cover found in several folders appears once in the
        ' message, while every path stays in deleteList.
        Dim deleteNames As New Collection
        For Each box As TextBox In {Path_2D, Path_3D, Path_Disc, Path_Full}
            Dim dir As String = box.Text.Replace("*base*", Path_Base.Text)
            If Directory.Exists(dir) Then
                For Each filePath As String In Directory.GetFiles(dir)
                    If Path.GetExtension(filePath).Equals(".png") Then
                        Dim file_name As String = Path.GetFileNameWithoutExtension(filePath)
                        If Not (game_list.Contains(file_name) OrElse file_name.Equals("noimage")) Then
                            deleteList.Add(filePath)
                            If Not deleteNames.Contains(file_name) Then
                                ' The name is also passed as the key because Contains on this
                                ' Collection looks up keys.
                                deleteNames.Add(file_name, file_name)
                                writer.WriteLine(file_name)
                            End If
                        End If
                    End If
                Next
            End If
        Next

        If deleteNames.Count = 0 Then
            MsgBox(strings(15))
        Else
            If MsgBox(strings(17) & vbNewLine & writer.ToString(), MsgBoxStyle.OkCancel) = MsgBoxResult.Ok Then
                ' Collection indexes start at 1. No rescan follows, as the deleted names belong to
                ' no grid row.
                For i As Integer = 1 To deleteList.Count
                    File.Delete(deleteList.Item(i))
                Next
            End If
        End If
    End Sub

    ''' <summary>
    ''' Removes only the first selected row. Counts for its ticked cells are decremented first, so
    ''' the missing labels stay right without a recount.
    ''' </summary>
    Private Sub ButtonRemove_Click(sender As Object, e As EventArgs) Handles ButtonRemove.Click
        If games.SelectedRows IsNot Nothing AndAlso games.SelectedRows.Count > 0 AndAlso games.SelectedRows(0).Index >= 0 Then
            If CType(games.SelectedRows(0).Cells(column_2d.Index).Value, Boolean) Then count_2D -= 1
            If CType(games.SelectedRows(0).Cells(column_3d.Index).Value, Boolean) Then count_3D -= 1
            If CType(games.SelectedRows(0).Cells(column_disc.Index).Value, Boolean) Then count_Disc -= 1
            If CType(games.SelectedRows(0).Cells(column_full.Index).Value, Boolean) Then count_Full -= 1
            ' Both keys are removed because AddGame added both. The four-character Substring
            ' relies on AddGame's length rule.
            game_list.Remove(games.SelectedRows(0).Cells(column_ID.Index).Value)
            game_list.Remove(CType(games.SelectedRows(0).Cells(column_ID.Index).Value, String).Substring(0, 4))
            games.Rows.Remove(games.SelectedRows(0))
            count_total -= 1
            UpdateSelected()
            UpdateCounts(False)
        End If
    End Sub

    ''' <summary>
    ''' One handler serves all four previews. ImageLocation is set by picture.Load in ShowCover, and
    ''' Process.Start opens that file with the system's default program.
    ''' </summary>
    Private Sub Image_DoubleClick(sender As Object, e As EventArgs) Handles Image_full.DoubleClick, Image_3D.DoubleClick, Image_2D.DoubleClick, Image_disc.DoubleClick
        Dim picture As PictureBox = DirectCast(sender, PictureBox)
        If picture.Image IsNot Nothing AndAlso picture.ImageLocation IsNot Nothing AndAlso Not (picture.ImageLocation.Equals("")) Then
            System.Diagnostics.Process.Start(picture.ImageLocation)
        End If
    End Sub

    ''' <summary>
    ''' The language file is searched in three places, and the first existing one is used. Each line
    ''' has the form "id | value | text".
    ''' </summary>
    Private Sub Dialog2_Load(sender As Object, e As EventArgs) Handles Me.Load
        ' The language file is read once; a second Load of the same window keeps what it set.
        If Not loaded Then
            Dim loc As String = Path.Combine(Application.StartupPath, "coverswiz.cdb")
            If Not File.Exists(loc) Then loc = Path.Combine(Application.StartupPath, "languages\coverswiz.cdb")
            If Not File.Exists(loc) Then loc = Path.Combine(Application.StartupPath, "cdbs\coverswiz.cdb")
            If File.Exists(loc) Then
                Using reader As New StreamReader(loc)
                Dim line As String = reader.ReadLine
                While line IsNot Nothing
                    ' Escaped pairs become placeholders before the '#' comment strip and the '|'
                    ' split, so %# and %| survive as literal characters.
                    line = line.Replace("%%", "{p}").Replace("%\", "{b}").Replace("%|", "{v}").Replace("%#", "{h}")
                    ' Runs after the escape replacement, so only an unescaped "#" starts a
                    ' comment.
                    Dim com As Integer = line.IndexOf("#"c)
                    If com >= 0 Then
                        line = line.Substring(0, com).Trim
                    Else
                        line = line.Trim
                    End If
                    Dim pipe As Integer = line.IndexOf("|"c)
                    ' pipe > 0 needs a non-empty id. Blank lines, comment-only lines and lines
                    ' without "|" are ignored.
                    If pipe > 0 Then
                        Dim pipe2 As Integer = line.IndexOf("|"c, pipe + 1)
                        Dim id As String = line.Substring(0, pipe).Trim
                        Dim value As String
                        Dim text As String
                        If pipe2 > 0 Then
                            ' "ButtonExit | Leave the dialog | Exit" gives tooltip "Leave the
                            ' dialog" and text "Exit". A bare "\" becomes a line break before {b}
                            ' turns back into a backslash, so "%\" stays literal.
                            value = line.Substring(pipe + 1, pipe2 - pipe - 1).Trim.Replace("\", vbCrLf).Replace("{p}", "%").Replace("{b}", "\").Replace("{v}", "|").Replace("{h}", "#")
                            text = line.Substring(pipe2 + 1).Trim.Replace("\", vbCrLf).Replace("{p}", "%").Replace("{b}", "\").Replace("{v}", "|").Replace("{h}", "#")
                        Else
                            value = line.Substring(pipe + 1).Trim.Replace("\", vbCrLf).Replace("{p}", "%").Replace("{b}", "\").Replace("{v}", "|").Replace("{h}", "#")
                            text = ""
                        End If
                        If id.StartsWith("strings") Then
                            Dim index As Integer
                            ' "strings12" fills strings(12); a non-numeric or out-of-range index
                            ' is ignored. Quotes are trimmed after spaces, so a value such as "" x
                            ' "" keeps its inner spaces.
                            If Integer.TryParse(id.Substring(7), index) AndAlso index >= 0 AndAlso index < strings.Length Then strings(index) = value.Trim(""""c)
                        ElseIf Not id.StartsWith("F") Then
                            ' findControl matches Name exactly, so ids are case-sensitive.
                            Dim con As Control = findControl(id, Me)
                            If con IsNot Nothing Then
                                ' The control text changes only when a second '|' exists.
                                ToolTips.SetToolTip(con, value)
                                If pipe2 > 0 Then con.Text = text
                            End If
                        End If
                    End If
                    line = reader.ReadLine
                End While
                End Using
            End If
            ' The 2D fallback starts on only with the first Load, so a later folder choice that
            ' clears it is not undone by another Load.
            fallback_2d = True
        End If
        loaded = True
        ' Set after loading so a translated title and headers are used.
        Me.Text = strings(10)
        UpdateCounts(False)
    End Sub

    ''' <summary>
    ''' Depth-first, case-sensitive name match; the first control found wins.
    ''' </summary>
    Private Function findControl(str As String, cont As Control) As Control
        If cont.Name.Equals(str) Then Return cont
        For Each c As Control In cont.Controls
            Dim result As Control = findControl(str, c)
            If result IsNot Nothing Then Return result
        Next
        Return Nothing
    End Function

    ''' <summary>
    ''' Only F3 is acted on; other keys pass through unchanged.
    ''' </summary>
    Private Sub F3KeyDown(sender As Object, e As KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.F3 Then Form1.WhatsNewToggle(Me, Nothing)
    End Sub

    Private Sub Dialog2_Resize(sender As Object, e As EventArgs) Handles Me.Resize
        ' Grows the grid and the previews by how far the client area exceeds its 900x580 design
        ' size: the grid takes the extra width and half the extra height, the previews the rest.
        Dim w As Integer = Me.ClientSize.Width - 900
        Dim h As Integer = Me.ClientSize.Height - 580
        ' With a 1000x600 client area, w = 100 and h = 20. The grid becomes 636x340, and each
        ' preview is 155x190 at top 366, spaced 159 apart.
        games.Size = New Size(536 + w, 330 + h \ 2)
        Dim pictures() As PictureBox = {Image_2D, Image_3D, Image_disc, Image_full}
        Dim labels() As Label = {Label_2D, Label_3D, Label_Disc, Label_full}
        Dim misses() As Label = {Label_Miss2D, Label_Miss3D, Label_MissDisc, Label_MissFull}
        For i As Integer = 0 To 3
            ' Integer division splits the extra height. For h = 21 the grid gets 10 and the
            ' previews get 11, so no pixel is lost.
            pictures(i).SetBounds(4 + i * (134 + w \ 4), 356 + h \ 2, 130 + w \ 4, 180 + h - h \ 2)
            labels(i).Location = New Point(pictures(i).Left, pictures(i).Top - 16)
            misses(i).Location = New Point(pictures(i).Left, pictures(i).Bottom + 4)
        Next
        ' The full-resolution size label sits on the full preview's caption row, 40 pixels in.
        FixFullRes.Location = New Point(Image_full.Left + 40, Label_full.Top)
    End Sub

    Private Sub ButtonExit_Click(sender As Object, e As EventArgs) Handles ButtonExit.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Lists one game: a Game, a grid row and two game_list keys, the ID and its first four
    ''' characters (ButtonRemove_Click removes both). An ID whose first four characters are
    ''' already listed is skipped, and so is an ID of four characters or fewer, whose two keys
    ''' would be the same.
    ''' </summary>
    Private Sub AddGame(ByVal title As String, ByVal ID As String)
        ' For ID "ABCD01" the keys are "ABCD01" and "ABCD". If the full ID were already listed,
        ' its prefix would be too, so this one test also prevents duplicate keys on both Add
        ' calls.
        If ID.Length <= 4 OrElse game_list.Contains(ID.Substring(0, 4)) Then Return
        Dim game As New Game(title, ID)
        ' Rows.Add returns the new row's index. The four cover cells start unticked until
        ' UpdateDirs scans.
        game.row = games.Rows(games.Rows.Add(title, ID, False, False, False, False))
        game_list.Add(game, ID)
        game_list.Add(game, ID.Substring(0, 4))
        count_total += 1
    End Sub

    ''' <summary>
    ''' Rescans the four cover folders: ticks the covers on disk and sets the counts.
    ''' </summary>
    Private Sub UpdateDirs()
        ' With the fallback on but the suffix not yet dropped, the fallback scan searches both the
        ' 2D subfolder and its parent.
        If fallback_2d AndAlso Not fallingback_2d Then
            UpdateDirFallback(Path_2D, Image_2D, count_2D, "column_2d", My.Resources.noimage2D, Type_2D)
        Else
            UpdateDir(Path_2D, Image_2D, count_2D, "column_2d", My.Resources.noimage2D, Type_2D)
        End If
        UpdateDir(Path_3D, Image_3D, count_3D, "column_3d", My.Resources.noimage3D, Type_3D)
        UpdateDir(Path_Disc, Image_disc, count_Disc, "column_disc", My.Resources.noimageDisc, Type_Disc)
        UpdateDir(Path_Full, Image_full, count_Full, "column_full", My.Resources.noimage2D, Type_Full)
    End Sub

    ''' <summary>
    ''' Adds the games of a titles file, one a line as "ID = Title", then rescans the folders.
    ''' </summary>
    Friend Sub AddTitles(ByVal fileName As String)
        ' Each line is split at its first "=". "ABCD01 = Some = Title" gives ID "ABCD01" and title
        ' "Some = Title". i > 0 skips lines with no "=" or nothing before it.
        For Each line As String In File.ReadAllLines(fileName)
            Dim i As Integer = line.IndexOf("="c)
            If i > 0 Then AddGame(line.Substring(i + 1).Trim(), line.Substring(0, i).Trim())
        Next
        ' One rescan covers every game added from the file.
        UpdateDirs()
    End Sub

    Private Sub ButtonAddTxt_Click(sender As Object, e As EventArgs) Handles ButtonAddTxt.Click
        OpenFileDialogTitles.Title = strings(9)
        If OpenFileDialogTitles.ShowDialog() = Windows.Forms.DialogResult.OK Then AddTitles(OpenFileDialogTitles.FileName)
    End Sub

    Private Sub ButtonAddFolder_Click(sender As Object, e As EventArgs) Handles ButtonAddFolder.Click
        FolderBrowserDialog.Description = strings(3)
        FolderBrowserDialog.ShowNewFolderButton = False
        If FolderBrowserDialog.ShowDialog() = Windows.Forms.DialogResult.OK Then
            ' Each game is a sub-folder or file whose name holds the ID in brackets, e.g.
            ' "Title [ABCD01]".
            For Each entry As String In Directory.GetFileSystemEntries(FolderBrowserDialog.SelectedPath)
                Dim name As String = Path.GetFileName(entry)
                ' "Title [ABCD01].iso" gives title "Title" and ID "ABCD01". The "]" is searched
                ' only after the "[", and entries without such a pair are skipped.
                Dim i As Integer = name.IndexOf("["c)
                Dim j As Integer = name.IndexOf("]"c, i + 1)
                If i >= 0 AndAlso j > i Then AddGame(name.Substring(0, i).Trim(), name.Substring(i + 1, j - i - 1))
            Next
            UpdateDirs()
        End If
    End Sub

    Private Sub ButtonReset_Click(sender As Object, e As EventArgs) Handles ButtonReset.Click
        ' With no rows left, the counts are zeroed directly rather than recounted.
        games.Rows.Clear()
        game_list.Clear()
        count_total = 0
        count_2D = 0
        count_3D = 0
        count_Disc = 0
        count_Full = 0
        UpdateSelected()
        UpdateCounts(False)
    End Sub

    ''' <summary>
    ''' Deletes the covers of the kinds ticked under the types for the selected rows, after one
    ''' confirmation.
    ''' </summary>
    Private Sub ButtonDeleteSelected_Click(sender As Object, e As EventArgs) Handles ButtonDeleteSelected.Click
        ' checks and paths are parallel, index 0 to 3 for 2D, 3D, disc and full.
        Dim checks() As CheckBox = {Type_2D, Type_3D, Type_Disc, Type_Full}
        Dim paths() As TextBox = {Path_2D, Path_3D, Path_Disc, Path_Full}
        Dim files As New List(Of String), kinds As New List(Of String), titles As New List(Of String), IDs As New List(Of String)
        For Each row As DataGridViewRow In games.SelectedRows
            titles.Add(row.Cells("column_titles").Value.ToString())
            IDs.Add(row.Cells("column_ID").Value.ToString())
        Next
        For i As Integer = 0 To 3
            If checks(i).Checked Then
                kinds.Add(checks(i).Text)
                For Each ID As String In IDs
                    ' Both the full ID and its four-character name are deleted, matching the names
                    ' the scans accept.
                    For Each name As String In {ID, ID.Substring(0, 4)}
                        Dim coverPath As String = Path.Combine(paths(i).Text.Replace("*base*", Path_Base.Text), name & ".png")
                        If File.Exists(coverPath) Then files.Add(coverPath)
                    Next
                Next
            End If
        Next
        If files.Count = 0 Then
            MsgBox(strings(15))
        ElseIf MsgBox(String.Format(strings(14), String.Join(", ", kinds), String.Join(", ", titles), String.Join(", ", IDs)), MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then
            For Each coverPath As String In files
                File.Delete(coverPath)
            Next
            ' strings(16) receives the deleted paths one per line. The rescan then unticks the
            ' removed covers.
            MsgBox(String.Format(strings(16), String.Join(vbNewLine, files)))
            UpdateDirs()
        End If
    End Sub

    ''' <summary>
    ''' Fetches the kinds flagged in types (0 = 2D, 1 = 3D, 2 = disc, 3 = full) for one row. In a
    ''' URL box {ID} stands for the game ID and {CC} for the CC box; each cover is saved as ID.png
    ''' in its kind's folder. A cover the server does not have (404) writes nothing to stw.
    ''' </summary>
    Friend Sub DownloadCovers(ByVal row As DataGridViewRow, ByVal types() As Boolean, ByVal stw As StringWriter)
        ' The arrays run parallel to types, index 0 to 3.
        Dim urls() As TextBox = {URL_2D, URL_3D, URL_Disc, URL_Full}
        Dim paths() As TextBox = {Path_2D, Path_3D, Path_Disc, Path_Full}
        Dim kinds() As CheckBox = {Type_2D, Type_3D, Type_Disc, Type_Full}
        Dim cols() As String = {"column_2d", "column_3d", "column_disc", "column_full"}
        Dim ID As String = row.Cells("column_ID").Value.ToString()
        Using client As New Net.WebClient
            For i As Integer = 0 To 3
                If types(i) Then
                    ' A box ending "…/{CC}/{ID}.png" with CC "EN" and ID "ABCD01" gives
                    ' "…/EN/ABCD01.png".
                    Dim url As String = urls(i).Text.Replace("{ID}", ID).Replace("{CC}", CC.Text)
                    Try
                        Dim data() As Byte = client.DownloadData(url)
                        ' Always saved under the full ID. If the folder does not exist, the write
                        ' throws and the error is written to stw by the general Catch.
                        File.WriteAllBytes(Path.Combine(paths(i).Text.Replace("*base*", Path_Base.Text), ID & ".png"), data)
                        ' strings(7) receives title, ID, URL and kind text as {0} to {3}.
                        stw.WriteLine(String.Format(strings(7), row.Cells("column_titles").Value, ID, url, kinds(i).Text))
                        ' A cover fetched again in Mode_All is already counted.
                        If Not CBool(row.Cells(cols(i)).Value) Then
                            Select Case i
                                Case 0
                                    count_2D += 1
                                Case 1
                                    count_3D += 1
                                Case 2
                                    count_Disc += 1
                                Case 3
                                    count_Full += 1
                            End Select
                        End If
                        ' The tick is set after the count check, so each row adds at most one to
                        ' each count.
                        row.Cells(cols(i)).Value = True
                    Catch ex As Net.WebException When TypeOf ex.Response Is Net.HttpWebResponse AndAlso CType(ex.Response, Net.HttpWebResponse).StatusCode = Net.HttpStatusCode.NotFound
                        ' The server has no such cover: nothing is reported.
                    Catch ex As Exception
                        ' Every other failure, including HTTP statuses other than 404 and write
                        ' errors, is reported with the strings(2) prefix.
                        stw.WriteLine(strings(2) & ex.Message)
                    End Try
                End If
            Next
        End Using
        ' Only the selected game's covers are on show.
        If row.Selected Then UpdateSelected()
        UpdateCounts(False)
    End Sub

    ''' <summary>
    ''' Shows the counts in the column headers and the Label_Miss* labels. With refresh, the four
    ''' cover counts are first recounted from the ticks in the grid.
    ''' </summary>
    Friend Sub UpdateCounts(ByVal refresh As Boolean)
        ' Recounting from the ticks repairs counts after changes that bypass the per-cell
        ' bookkeeping.
        If refresh Then
            count_2D = 0
            count_3D = 0
            count_Disc = 0
            count_Full = 0
            For Each row As DataGridViewRow In games.Rows
                If CBool(row.Cells("column_2d").Value) Then count_2D += 1
                If CBool(row.Cells("column_3d").Value) Then count_3D += 1
                If CBool(row.Cells("column_disc").Value) Then count_Disc += 1
                If CBool(row.Cells("column_full").Value) Then count_Full += 1
            Next
        End If
        ' With count_total 10 and count_2D 7, Label_Miss2D shows strings(8) with 3.
        column_titles.HeaderText = String.Format(strings(0), count_total)
        column_ID.HeaderText = strings(1)
        Label_Miss2D.Text = String.Format(strings(8), count_total - count_2D)
        Label_Miss3D.Text = String.Format(strings(8), count_total - count_3D)
        Label_MissDisc.Text = String.Format(strings(8), count_total - count_Disc)
        Label_MissFull.Text = String.Format(strings(8), count_total - count_Full)
    End Sub
End Class


''' <summary>
''' Holds a game's title, ID and grid row. Equals compares only the first four ID characters, either
''' with another Game or with a string, so "ABCD01" equals "ABCD02" and the string "ABCDxx".
''' ToString gives "Title (ID)".
''' </summary>
Public Class Game
    Public title As String
    Public ID As String
    Public row As DataGridViewRow

    Public Sub New(title As String, ID As String)
        Me.title = title
        Me.ID = ID
    End Sub

    Public Overrides Function ToString() As String
        Return title & " (" & ID & ")"
    End Function

    Public Overrides Function Equals(obj As Object) As Boolean
        If obj Is Nothing Then
            Return False
        ElseIf TypeOf (obj) Is String Then
            ' A string argument is compared by its own first four characters.
            Return ID.Substring(0, 4).Equals(obj.ToString.Substring(0, 4))
        ElseIf Not Me.GetType.Equals(obj.GetType) Then
            Return False
        Else
            Dim that As Game = obj
            Return ID.Substring(0, 4).Equals(that.ID.Substring(0, 4))
        End If
    End Function
End Class
