' Keeps the game grid's cover check columns, the four preview boxes and the per-type counters in
' line with PNG files on disk, and starts downloads or deletions from the grid. Each cover type
' has a folder text box whose "*base*" token is replaced by Path_Base.Text. A file is looked up
' first as the full ID plus ".png", then as the first four characters of the ID plus ".png".
' Download paths build a four-slot Boolean mask (2D, 3D, disc, full) and pass it to DownloadCovers
' with a StringWriter that gathers the report text. The report is then shown, with strings(4) in
' its place when nothing was written.
Imports Ionic.Zip
Imports System.IO



Partial Class Dialog2
    Inherits System.Windows.Forms.Form


    ''' <summary>
    ''' Handles two buttons: ButtonSelected works on the selected rows and ButtonAll on every row.
    ''' The progress bar's Maximum equals the number of rows, so it is full once each row has been
    ''' handled.
    ''' </summary>
    Private Sub ButtonAll_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonAll.Click, ButtonSelected.Click
        Dim stw As New StringWriter
        ' ButtonSelected does the same over the selected rows only.
        Dim rows As IList = If(sender Is ButtonSelected, CType(games.SelectedRows, IList), games.Rows)

        Prog.Visible = True
        Prog.Value = 0
        Prog.Maximum = rows.Count


        For Each row In rows
            ' Slot order is 2D, 3D, disc, full, the same order as the UpdateSelected checks and
            ' the CellContentClick column cases. A slot is set when its type box is ticked and
            ' either Mode_All is on or the row's cell says the cover is missing. For example, with
            ' Type_3D ticked, Mode_All off and column_3D already True, slot 1 stays False and the
            ' 3D cover is skipped.
            Dim _types(3) As Boolean

            _types(0) = Type_2D.Checked AndAlso (Mode_All.Checked OrElse row.Cells("column_2D").Value = False)
            _types(1) = Type_3D.Checked AndAlso (Mode_All.Checked OrElse row.Cells("column_3D").Value = False)
            _types(2) = Type_Disc.Checked AndAlso (Mode_All.Checked OrElse row.Cells("column_disc").Value = False)
            _types(3) = Type_Full.Checked AndAlso (Mode_All.Checked OrElse row.Cells("column_full").Value = False)
            ' The row is selected before its download, which raises SelectionChanged and refreshes
            ' the previews and counts for that row.
            row.selected = True
            DownloadCovers(row, _types, stw)
            Prog.Increment(1)
        Next

        ' DownloadCovers writes into one StringWriter for all rows, so the final message lists the
        ' whole batch.
        Dim _result = stw.ToString()

        If _result.Length = 0 Then
            _result = strings(4)
        End If

        MsgBox(strings(5) & vbNewLine & _result)
    End Sub

    ''' <summary>
    ''' Refreshes only the first selected row. For each type it shows the file it finds, or the
    ''' matching placeholder image when there is none, and writes True or False into that row's
    ''' check cell. When no row is selected, or the ID is Nothing, all four boxes get placeholders
    ''' and no cell is changed.
    ''' </summary>
    Private Sub UpdateSelected()
        If (games.SelectedRows.Count > 0 AndAlso games.SelectedRows(0).Cells("column_ID").Value IsNot Nothing) Then
            Dim path2D_2 As String
            ' An ID of "ABCDEF" gives "ABCDEF.png" here and "ABCD.png" as the second candidate.
            ' The second candidate needs an ID of at least four characters, or Substring throws.
            Dim path2D As String = IO.Path.Combine(Path_2D.Text.Replace("*base*", Path_Base.Text), games.SelectedRows(0).Cells("column_ID").Value & ".png")
            ' The 2D fallback drops the last three characters of the 2D folder text before
            ' "*base*" is replaced, and is used only when fallback_2d is set, fallingback_2d is
            ' not, and the first path is missing. The second candidate below gets the same
            ' treatment independently.
            If fallback_2d AndAlso Not fallingback_2d AndAlso Not IO.File.Exists(path2D) Then
                path2D = IO.Path.Combine(Path_2D.Text.Substring(0, Path_2D.Text.Length - 3).Replace("*base*", Path_Base.Text), games.SelectedRows(0).Cells("column_ID").Value & ".png")
            End If
            path2D_2 = IO.Path.Combine(Path_2D.Text.Replace("*base*", Path_Base.Text), games.SelectedRows(0).Cells("column_ID").Value.ToString().Substring(0, 4) & ".png")
            If fallback_2d AndAlso Not fallingback_2d AndAlso Not IO.File.Exists(path2D_2) Then
                path2D_2 = IO.Path.Combine(Path_2D.Text.Substring(0, Path_2D.Text.Length - 3).Replace("*base*", Path_Base.Text), games.SelectedRows(0).Cells("column_ID").Value.ToString().Substring(0, 4) & ".png")
            End If
            ' The full-ID file wins over the four-character file when both exist.
            If File.Exists(path2D) Then
                ShowCover(Image_2D, path2D)
                games.SelectedRows(0).Cells("column_2d").Value = True
            ElseIf File.Exists(path2D_2) Then
                ShowCover(Image_2D, path2D_2)
                games.SelectedRows(0).Cells("column_2d").Value = True
            Else
                Image_2D.Image = My.Resources.noimage2D
                games.SelectedRows(0).Cells("column_2d").Value = False
            End If

            Dim path3D = Path.Combine(Path_3D.Text.Replace("*base*", Path_Base.Text), games.SelectedRows(0).Cells("column_ID").Value & ".png")
            Dim path3D_2 = Path.Combine(Path_3D.Text.Replace("*base*", Path_Base.Text), games.SelectedRows(0).Cells("column_ID").Value.ToString().Substring(0, 4) & ".png")
            If File.Exists(path3D) Then
                ShowCover(Image_3D, path3D)
                games.SelectedRows(0).Cells("column_3d").Value = True
            ElseIf File.Exists(path3D_2) Then
                ShowCover(Image_3D, path3D_2)
                games.SelectedRows(0).Cells("column_3d").Value = True
            Else
                Image_3D.Image = My.Resources.noimage3D
                games.SelectedRows(0).Cells("column_3d").Value = False
            End If

            Dim pathDisc = Path.Combine(Path_Disc.Text.Replace("*base*", Path_Base.Text), games.SelectedRows(0).Cells("column_ID").Value & ".png")
            Dim pathDisc_2 = Path.Combine(Path_Disc.Text.Replace("*base*", Path_Base.Text), games.SelectedRows(0).Cells("column_ID").Value.ToString().Substring(0, 4) & ".png")
            If File.Exists(pathDisc) Then
                ShowCover(Image_disc, pathDisc)
                games.SelectedRows(0).Cells("column_disc").Value = True
            ElseIf File.Exists(pathDisc_2) Then
                ShowCover(Image_disc, pathDisc_2)
                games.SelectedRows(0).Cells("column_disc").Value = True
            Else
                Image_disc.Image = My.Resources.noimageDisc
                games.SelectedRows(0).Cells("column_disc").Value = False
            End If

            Dim pathFull = Path.Combine(Path_Full.Text.Replace("*base*", Path_Base.Text), games.SelectedRows(0).Cells("column_ID").Value & ".png")
            Dim pathFull_2 = Path.Combine(Path_Full.Text.Replace("*base*", Path_Base.Text), games.SelectedRows(0).Cells("column_ID").Value.ToString().Substring(0, 4) & ".png")
            If File.Exists(pathFull) Then
                ShowCover(Image_full, pathFull)
                games.SelectedRows(0).Cells("column_full").Value = True
            ElseIf File.Exists(pathFull_2) Then
                ShowCover(Image_full, pathFull_2)
                games.SelectedRows(0).Cells("column_full").Value = True
            Else
                ' Besides the placeholder, a missing full cover also clears FixFullRes.Text, which
                ' is cleared as well when nothing is selected.
                Image_full.Image = My.Resources.noimage2D
                games.SelectedRows(0).Cells("column_full").Value = False
                FixFullRes.Text = ""
            End If

        Else
            Image_2D.Image = My.Resources.noimage2D
            Image_3D.Image = My.Resources.noimage3D
            Image_disc.Image = My.Resources.noimageDisc
            Image_full.Image = My.Resources.noimage2D
            FixFullRes.Text = ""
        End If
    End Sub

    ''' <summary>
    ''' A checkbox cell that is already True is taken as a request to delete that cover, and one
    ''' that is False as a request to download it. After either branch the previews and counts are
    ''' refreshed, even for clicks on non-checkbox cells.
    ''' </summary>
    Private Sub games_CellContentClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles games.CellContentClick

        If e.RowIndex >= 0 AndAlso TypeOf games.Item(e.ColumnIndex, e.RowIndex) Is DataGridViewCheckBoxCell Then
            'modify selected cell
            Dim selectedCell = CType(games.Item(e.ColumnIndex, e.RowIndex), DataGridViewCheckBoxCell)
            If selectedCell.Value Then 'remove cover
                ' Gathers every existing file that could hold this cover, both the full-ID name
                ' and the four-character name, so that deleting removes each copy. For 2D this
                ' includes the fallback folder when the same flags as in UpdateSelected allow it.
                Dim coll As Collection = New Collection
                Dim coverPath As String = ""
                Dim item As String = ""

                Select Case e.ColumnIndex 'erase covers
                    Case column_2d.Index
                        item = Type_2D.Text
                        coverPath = Path.Combine(Path_2D.Text.Replace("*base*", Path_Base.Text), games.Rows(e.RowIndex).Cells("column_ID").Value & ".png")
                        If File.Exists(coverPath) Then
                            coll.Add(coverPath)
                        End If
                        coverPath = Path.Combine(Path_2D.Text.Replace("*base*", Path_Base.Text), games.Rows(e.RowIndex).Cells("column_ID").Value.ToString.Substring(0, 4) & ".png")
                        If File.Exists(coverPath) Then
                            coll.Add(coverPath)
                        End If
                        If fallback_2d AndAlso Not fallingback_2d Then
                            coverPath = Path.Combine(Path_2D.Text.Substring(0, Path_2D.Text.Length - 3).Replace("*base*", Path_Base.Text), games.Rows(e.RowIndex).Cells("column_ID").Value & ".png")
                            If File.Exists(coverPath) Then
                                coll.Add(coverPath)
                            End If
                            coverPath = Path.Combine(Path_2D.Text.Substring(0, Path_2D.Text.Length - 3).Replace("*base*", Path_Base.Text), games.Rows(e.RowIndex).Cells("column_ID").Value.ToString.Substring(0, 4) & ".png")
                            If File.Exists(coverPath) Then
                                coll.Add(coverPath)
                            End If
                        End If
                    Case column_3d.Index
                        item = Type_3D.Text
                        coverPath = Path.Combine(Path_3D.Text.Replace("*base*", Path_Base.Text), games.Rows(e.RowIndex).Cells("column_ID").Value & ".png")
                        If File.Exists(coverPath) Then
                            coll.Add(coverPath)
                        End If
                        coverPath = Path.Combine(Path_3D.Text.Replace("*base*", Path_Base.Text), games.Rows(e.RowIndex).Cells("column_ID").Value.ToString.Substring(0, 4) & ".png")
                        If File.Exists(coverPath) Then
                            coll.Add(coverPath)
                        End If
                    Case column_disc.Index
                        item = Type_Disc.Text
                        coverPath = Path.Combine(Path_Disc.Text.Replace("*base*", Path_Base.Text), games.Rows(e.RowIndex).Cells("column_ID").Value & ".png")
                        If File.Exists(coverPath) Then
                            coll.Add(coverPath)
                        End If
                        coverPath = Path.Combine(Path_Disc.Text.Replace("*base*", Path_Base.Text), games.Rows(e.RowIndex).Cells("column_ID").Value.ToString.Substring(0, 4) & ".png")
                        If File.Exists(coverPath) Then
                            coll.Add(coverPath)
                        End If
                    Case column_full.Index
                        item = Type_Full.Text
                        coverPath = Path.Combine(Path_Full.Text.Replace("*base*", Path_Base.Text), games.Rows(e.RowIndex).Cells("column_ID").Value & ".png")
                        If File.Exists(coverPath) Then
                            coll.Add(coverPath)
                        End If
                        coverPath = Path.Combine(Path_Full.Text.Replace("*base*", Path_Base.Text), games.Rows(e.RowIndex).Cells("column_ID").Value.ToString.Substring(0, 4) & ".png")
                        If File.Exists(coverPath) Then
                            coll.Add(coverPath)
                        End If
                End Select
                ' strings(14) is formatted with the cover type's label, the game title and the ID.
                ' Answering No calls CancelEdit so the checkbox returns to its old value.
                If MsgBox(String.Format(strings(14), item, games.Rows(e.RowIndex).Cells(column_titles.Index).Value, games.Rows(e.RowIndex).Cells(column_ID.Index).Value), MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then
                    Try 'delete files
                        ' If a delete throws, the loop stops, the counter below is not lowered,
                        ' the edit is cancelled and the error is shown, though files deleted
                        ' before the failure stay deleted.
                        For Each filename As String In coll
                            File.Delete(filename)
                        Next

                        Select Case e.ColumnIndex
                            Case column_2d.Index
                                ' Lowers the counter by one for this type whenever no delete
                                ' threw, even when no matching file was found.
                                count_2D -= 1
                            Case column_3d.Index
                                count_3D -= 1
                            Case column_disc.Index
                                count_Disc -= 1
                            Case column_full.Index
                                count_Full -= 1
                        End Select
                    Catch ex As Exception
                        games.CancelEdit()
                        MessageBox.Show(strings(2) & ex.Message)
                    End Try
                Else
                    games.CancelEdit()
                End If

            Else 'download cover
                Dim stw As New StringWriter

                Dim row As DataGridViewRow = games.Rows(e.RowIndex)
                ' Only the clicked column's slot is set, so a single cover type is downloaded
                ' whatever the type boxes and Mode_All say.
                Dim _types(3) As Boolean

                _types(0) = False
                _types(1) = False
                _types(2) = False
                _types(3) = False

                Select Case e.ColumnIndex
                    Case column_2d.Index
                        _types(0) = True
                    Case column_3d.Index
                        _types(1) = True
                    Case column_disc.Index
                        _types(2) = True
                    Case column_full.Index
                        _types(3) = True
                End Select

                row.Selected = True
                DownloadCovers(row, _types, stw)

                Dim _result = stw.ToString()

                ' An empty report is taken to mean nothing was downloaded, so the checkbox toggle
                ' is cancelled. A non-empty report keeps the new value until UpdateSelected
                ' rewrites the cell from disk.
                If _result.Length = 0 Then
                    _result = strings(4)
                    games.CancelEdit()
                End If

                MsgBox(strings(5) & vbNewLine & _result)
            End If
        End If

        UpdateSelected()
        UpdateCounts(True)
    End Sub

    ''' <summary>
    ''' Does the same as ButtonAll_Click for the one double-clicked row, using the same type and
    ''' mode filter but not the progress bar. Header double-clicks (RowIndex -1) are ignored.
    ''' </summary>
    Private Sub games_CellDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles games.CellDoubleClick
        If e.RowIndex >= 0 Then
            Dim stw As New StringWriter

            Dim row As DataGridViewRow = games.Rows(e.RowIndex)
            Dim _types(3) As Boolean

            _types(0) = Type_2D.Checked AndAlso (Mode_All.Checked OrElse row.Cells("column_2D").Value = False)
            _types(1) = Type_3D.Checked AndAlso (Mode_All.Checked OrElse row.Cells("column_3D").Value = False)
            _types(2) = Type_Disc.Checked AndAlso (Mode_All.Checked OrElse row.Cells("column_disc").Value = False)
            _types(3) = Type_Full.Checked AndAlso (Mode_All.Checked OrElse row.Cells("column_full").Value = False)
            row.Selected = True
            DownloadCovers(row, _types, stw)

            Dim _result = stw.ToString()

            If _result.Length = 0 Then
                _result = strings(4)
            End If

            MsgBox(strings(5) & vbNewLine & _result)
        End If
    End Sub

    Private Sub games_SelectionChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles games.SelectionChanged
        UpdateSelected()
        UpdateCounts(False)
    End Sub

    ''' <summary>
    ''' Rescans one cover folder for every row and rebuilds that type's check column, its counter
    ''' and its preview. The counter is reset and returned through the ByRef count, and col names
    ''' the column to fill.
    ''' </summary>
    Private Sub UpdateDir(ByRef text As TextBox, ByRef image As PictureBox, ByRef count As Integer, ByRef col As String, ByRef noimage As Image, ByRef check As CheckBox)

        count = 0

        ' The folder is used only after "*base*" is replaced. If it is missing the user may create
        ' it; declining, or a failed create, turns the text box red and marks every row False. The
        ' placeholder is shown and the counter stays at 0.
        Dim dirPath As String = text.Text.Replace("*base*", Path_Base.Text)
        If Not IO.Directory.Exists(dirPath) Then
            If MsgBox(String.Format(strings(12), dirPath, check.Text), MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then
                Try
                    IO.Directory.CreateDirectory(dirPath)
                Catch ex As Exception
                    MessageBox.Show(strings(2) & ex.Message)
                    text.ForeColor = Color.Red
                    For Each item As DataGridViewRow In games.Rows
                        item.Cells(col).Value = False
                    Next
                    image.Image = noimage
                    UpdateCounts(False)
                    Return
                End Try
            Else
                text.ForeColor = Color.Red
                For Each item As DataGridViewRow In games.Rows
                    item.Cells(col).Value = False
                Next
                image.Image = noimage
                UpdateCounts(False)
                Return
            End If
        End If
        ' Reaching here means the folder exists, so the normal text colour is restored before the
        ' rows are rescanned.
        text.ForeColor = SystemColors.WindowText
        For Each item As DataGridViewRow In games.Rows
            Dim fileName As String = Path.Combine(dirPath, item.Cells("column_ID").Value.ToString() & ".png")
            Dim fileName_2 As String = Path.Combine(dirPath, item.Cells("column_ID").Value.ToString().Substring(0, 4) & ".png")
            ' A row counts as having this cover if either the full-ID or the four-character file
            ' exists. For example, three rows with two files found leave count at 2.
            item.Cells(col).Value = (File.Exists(fileName) OrElse File.Exists(fileName_2))
            If (File.Exists(fileName) OrElse File.Exists(fileName_2)) Then
                count += 1
            End If
            ' Each selected row updates the preview in turn, so with several rows selected the
            ' last one in grid order is the one shown.
            If item.Selected Then
                If File.Exists(fileName) Then
                    ShowCover(image, fileName)
                ElseIf File.Exists(fileName_2) Then
                    ShowCover(image, fileName_2)
                Else
                    image.Image = noimage
                End If

            End If
        Next
        ' Counts are refreshed once after the whole scan rather than once per row.
        UpdateCounts(False)

    End Sub


End Class
