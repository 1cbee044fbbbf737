Imports System.IO

Partial Public Class Dialog2
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Refreshes one cover column like UpdateDir, but also looks one level up. The path in pathBox
    ''' must be at least three characters long, because its last three characters are cut off to get
    ''' the parent folder.
    ''' </summary>
    Private Sub UpdateDirFallback(ByRef pathBox As TextBox, ByRef picture As PictureBox,
                          ByRef count As Integer, ByRef col As String, ByRef noimage As Image, ByRef check As CheckBox)

        count = 0

        Dim text_replaced As String = pathBox.Text.Replace("*base*", Path_Base.Text)
        ' Drops a trailing "\2d" or "/2d". For example, "*base*\2d" with base "C:\covers" resolves
        ' to "C:\covers\2d", and this gives "C:\covers".
        Dim text_replaced2 As String = text_replaced.Substring(0, text_replaced.Length - 3)

        If Not Directory.Exists(text_replaced) Then
            ' Declining here or failing to create the folder leaves the path red and clears every
            ' check in the column, so no stale marks stay from an earlier folder.
            If MsgBox(String.Format(strings(12), text_replaced, check.Text), MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then
                Try
                    Directory.CreateDirectory(text_replaced)
                Catch ex As Exception
                    MessageBox.Show(strings(2) + ex.Message)
                    ' in case there are no textures or rows, reset the entire column
                    pathBox.ForeColor = Color.Red
                    For Each row As DataGridViewRow In games.Rows
                        row.Cells(col).Value = False
                    Next
                    picture.Image = noimage
                    UpdateCounts(False)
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
        pathBox.ForeColor = SystemColors.WindowText


        ' A row counts as having a cover if any of four files exists: the full ID or its first
        ' four characters, each looked up in the folder or its parent.
        For Each row As DataGridViewRow In games.Rows
            ' check if either the fullres version or the hires version exist.
            ' if it exists we need to set the cell's checked attribute to true
            Dim imagepath_fullres As String = Path.Combine(text_replaced, row.Cells("column_ID").Value.ToString() & ".png")
            Dim imagepath_fullres2 As String = Path.Combine(text_replaced2, row.Cells("column_ID").Value.ToString() & ".png")
            ' Every ID must be at least four characters long. For example, "ABCD01" is also
            ' matched by "ABCD.png".
            Dim imagepath_hires As String = Path.Combine(text_replaced, row.Cells("column_ID").Value.ToString().Substring(0, 4) & ".png")
            Dim imagepath_hires2 As String = Path.Combine(text_replaced2, row.Cells("column_ID").Value.ToString().Substring(0, 4) & ".png")

            With row.Cells(col)
                .Value = (File.Exists(imagepath_fullres) OrElse
                    File.Exists(imagepath_hires) OrElse
                    File.Exists(imagepath_fullres2) OrElse
                    File.Exists(imagepath_hires2))
            End With
            ' This repeats the four checks so count only grows for rows whose cell was just set to
            ' True.
            If (File.Exists(imagepath_fullres) OrElse
                    File.Exists(imagepath_hires) OrElse
                    File.Exists(imagepath_fullres2) OrElse
                    File.Exists(imagepath_hires2)) Then count += 1

            ' also update the image if this is a selected column
            If row.Selected Then
                ' Preview priority differs from the check order: full ID in the folder, then in
                ' the parent, then the four-character name in the folder, then in the parent.
                If File.Exists(imagepath_fullres) Then
                    picture.ImageLocation = imagepath_fullres
                ElseIf File.Exists(imagepath_fullres2) Then
                    picture.ImageLocation = imagepath_fullres2
                ElseIf File.Exists(imagepath_hires) Then
                    picture.ImageLocation = imagepath_hires
                ElseIf File.Exists(imagepath_hires2) Then
                    picture.ImageLocation = imagepath_hires2
                Else
                    picture.Image = noimage
                End If
            End If
        Next

        UpdateCounts(False)
    End Sub

    Private Sub ButtonChoose2D_Click(sender As Object, e As EventArgs) Handles ButtonChoose2D.Click
        FolderBrowserDialog.Description = String.Format(strings(6), Type_2D.Text)
        FolderBrowserDialog.ShowNewFolderButton = True
        If FolderBrowserDialog.ShowDialog() = Windows.Forms.DialogResult.OK Then
            Path_2D.Text = FolderBrowserDialog.SelectedPath
            UpdateDir(Path_2D, Image_2D, count_2D, "column_2d", My.Resources.noimage2D, Type_2D)
            ' Choosing the 2D folder by hand turns the fallback off, so the base-path handler no
            ' longer rewrites Path_2D.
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

    Private Sub ButtonChooseBase_Click(sender As Object, e As EventArgs) Handles ButtonChooseBase.Click
        FolderBrowserDialog.Description = String.Format(strings(11))
        FolderBrowserDialog.ShowNewFolderButton = True
        If FolderBrowserDialog.ShowDialog() = Windows.Forms.DialogResult.OK Then
            ' Only "/" is trimmed, so a base without a trailing slash does not double it when
            ' "*base*" is replaced.
            Path_Base.Text = FolderBrowserDialog.SelectedPath.TrimEnd("/"c)
            Path_Base.ForeColor = SystemColors.WindowText
            ' Only folders written relative to "*base*" depend on the base, so the others are left
            ' as they are.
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
        ' Enter moves focus to the button instead of inserting text. This triggers Validating and
        ' Validated on Path_Base, and Handled suppresses the key.
        If e.KeyChar = vbCr Then
            ButtonChooseBase.Select()
            e.Handled = True
        End If
    End Sub

    Private Sub Path_Base_Validated(sender As Object, e As EventArgs) Handles Path_Base.Validated
        If Not Path_Base.Modified Then
            Return
        End If
        ' Red means Validating found the base folder missing and it was not created, so no column
        ' is refreshed.
        If Not Path_Base.ForeColor = Color.Red Then
            If Path_2D.Text.Contains("*base*") Then
                ' fallback_2d lets this handler switch Path_2D between "...\2d" and its parent.
                ' fallingback_2d is True while the "2d" part is dropped.
                If fallback_2d = True Then
                    If fallingback_2d = True Then
                        ' in fallback mode: go back to the "2d" subfolder, unless
                        ' the base dir has no "2d" folder but does hold pngs
                        If Directory.Exists(Path.Combine(Path_2D.Text.Replace("*base*", Path_Base.Text), "2d")) _
                            OrElse Not Directory.Exists(Path_2D.Text.Replace("*base*", Path_Base.Text)) _
                            OrElse Directory.GetFiles(Path_2D.Text.Replace("*base*", Path_Base.Text), "*.png").Length <= 0 Then
                            ' Path.Combine adds "\2d", which is exactly the three characters that
                            ' are removed when falling back again.
                            Path_2D.Text = Path.Combine(Path_2D.Text, "2d")
                            fallingback_2d = False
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
                            ' This reverses the append above. For example, "*base*\2d" becomes
                            ' "*base*".
                            Path_2D.Text = Path_2D.Text.Substring(0, Path_2D.Text.Length - 3)
                            fallingback_2d = True
                            UpdateDir(Path_2D, Image_2D, count_2D, "column_2d", My.Resources.noimage2D, Type_2D)
                        Else
                            UpdateDirFallback(Path_2D, Image_2D, count_2D, "column_2d", My.Resources.noimage2D, Type_2D)
                        End If
                    End If
                Else
                    UpdateDir(Path_2D, Image_2D, count_2D, "column_2d", My.Resources.noimage2D, Type_2D)
                End If
            End If
            If Path_3D.Text.Contains("*base*") Then UpdateDir(Path_3D, Image_3D, count_3D, "column_3D", My.Resources.noimage3D, Type_3D)
            If Path_Disc.Text.Contains("*base*") Then UpdateDir(Path_Disc, Image_disc, count_Disc, "column_disc", My.Resources.noimageDisc, Type_Disc)
            If Path_Full.Text.Contains("*base*") Then UpdateDir(Path_Full, Image_full, count_Full, "column_full", My.Resources.noimage2D, Type_Full)
        End If
    End Sub

    Private Sub Path_Base_Validating(sender As Object, e As System.ComponentModel.CancelEventArgs) Handles Path_Base.Validating
        ' Validation is never cancelled, so focus always leaves. A red ForeColor is the only
        ' failure marker that Validated reads.
        If Directory.Exists(Path_Base.Text) Then
            Path_Base.ForeColor = SystemColors.WindowText
        Else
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
        ' Trimming happens after the existence check, so the check and the prompt see the text as
        ' typed.
        Path_Base.Text = Path_Base.Text.TrimEnd("/"c)
    End Sub

    Private Sub Image_full_LoadCompleted(sender As Object, e As System.ComponentModel.AsyncCompletedEventArgs) Handles Image_full.LoadCompleted
        ' This runs only after an asynchronous load through ImageLocation, and it shows the pixel
        ' size of the full-resolution preview.
        FixFullRes.Text = Image_full.Image.Width & " x " & Image_full.Image.Height
    End Sub

    ''' <summary>
    ''' This collects PNGs in all four cover folders whose name matches no key in game_list and is
    ''' not "noimage", then deletes them after one confirmation.
    ''' </summary>
    Private Sub ButtonDeleteSurplus_Click(sender As Object, e As EventArgs) Handles ButtonDeleteSurplus.Click
        Dim deleteList As Collection = New Collection
        Dim writer As StringWriter = New StringWriter
        Dim deleteTypes As Collection
        Dim deleteListFiles As Boolean = False
        deleteTypes = New Collection
        For Each box As TextBox In {Path_2D, Path_3D, Path_Disc, Path_Full}
            Dim dir As String = box.Text.Replace("*base*", Path_Base.Text)
            If Directory.Exists(dir) Then
                For Each filePath As String In Directory.GetFiles(dir)
                    ' The extension comparison is case-sensitive, so ".PNG" files are never
                    ' offered for deletion.
                    If Path.GetExtension(filePath).Equals(".png") Then
                        Dim file_name As String = Path.GetFileNameWithoutExtension(filePath)
                        ' Collection keys compare without case. game_list holds both full IDs and
                        ' their four-character prefixes, so short-named covers also count as
                        ' matched.
                        If Not (game_list.Contains(file_name) OrElse file_name.Equals("noimage")) Then
                            deleteList.Add(filePath)
                            ' The listing shows each name once, but deleteList still holds every
                            ' copy found across the folders.
                            If Not deleteTypes.Contains(file_name) Then
                                deleteTypes.Add(file_name, file_name)
                                writer.WriteLine(file_name)
                            End If
                        End If
                    End If
                Next
            End If
        Next

        If deleteTypes.Count = 0 Then
            MsgBox(strings(15))
        Else
            If MsgBox(strings(17) & vbNewLine & writer.ToString(), MsgBoxStyle.OkCancel) = MsgBoxResult.Ok Then
                ' Collection items are numbered from 1.
                For i As Integer = 1 To deleteList.Count
                    File.Delete(deleteList.Item(i))
                Next
            End If
        End If
    End Sub

    Private Sub ButtonRemove_Click(sender As Object, e As EventArgs)
        If games.SelectedRows IsNot Nothing AndAlso games.SelectedRows.Count > 0 AndAlso games.SelectedRows(0).Index >= 0 Then
            ' Counts are lowered from the row's check cells before the row is removed, because
            ' those values are gone afterwards.
            If CType(games.SelectedRows(0).Cells(column_2d.Index).Value, Boolean) Then count_2D -= 1
            If CType(games.SelectedRows(0).Cells(column_3d.Index).Value, Boolean) Then count_3D -= 1
            If CType(games.SelectedRows(0).Cells(column_disc.Index).Value, Boolean) Then count_Disc -= 1
            If CType(games.SelectedRows(0).Cells(column_full.Index).Value, Boolean) Then count_Full -= 1
            game_list.Remove(games.SelectedRows(0).Cells(column_ID.Index).Value)
            ' Both the full ID and its four-character prefix must be keys in game_list, otherwise
            ' Remove throws.
            game_list.Remove(CType(games.SelectedRows(0).Cells(column_ID.Index).Value, String).Substring(0, 4))
            games.Rows.Remove(games.SelectedRows(0))
            count_total -= 1
            UpdateSelected()
            UpdateCounts(False)
        End If
    End Sub

    Private Sub Image_DoubleClick(sender As Object, e As EventArgs) Handles Image_full.DoubleClick, Image_3D.DoubleClick, Image_2D.DoubleClick, Image_disc.DoubleClick
        Dim picture As PictureBox = DirectCast(sender, PictureBox)
        ' Starting the file opens it with the program associated with it in the shell. Both a
        ' loaded image and a non-empty location are required.
        If picture.Image IsNot Nothing AndAlso picture.ImageLocation IsNot Nothing AndAlso Not (picture.ImageLocation.Equals("")) Then
            System.Diagnostics.Process.Start(picture.ImageLocation)
        End If
    End Sub

    Private Sub Image_disc_Click(sender As Object, e As EventArgs) Handles Image_disc.Click
        Image_disc.Image.Save("C:\scratch\usb-loader\covers\disc\AA-im.png")
        Image_disc.Image.Save("C:\scratch\usb-loader\covers\disc\AA-im2.png")
    End Sub
End Class


''' <summary>
''' Equality uses only the first four characters of ID, so the full-ID and short-ID forms of a game
''' compare equal.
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
        ' Example: title "Foo" with ID "ABCD01" gives "Foo (ABCD01)".
        Return title & " (" & ID & ")"
    End Function

    Public Overrides Function Equals(obj As Object) As Boolean
        If obj Is Nothing Then
            Return False
        ElseIf TypeOf (obj) Is String Then
            ' A string argument is compared by its first four characters too, so it must be at
            ' least four characters long.
            Return ID.Substring(0, 4).Equals(obj.ToString.Substring(0, 4))
        ElseIf Not Me.GetType.Equals(obj.GetType) Then
            Return False
        Else
            Dim that As Game = obj
            Return ID.Substring(0, 4).Equals(that.ID.Substring(0, 4))
        End If
    End Function
End Class
