Public Class Dialog1
    ''' <summary>
    ''' Message texts indexed by position. The load handler may replace any of them from the
    ''' language file, and entry 5 becomes the window title.
    ''' </summary>
    Dim strings() As String = {
        "You haven't selected a profile.  This error shouldn't be possible.  Please contact the author.",
        "Profile name too short.",
        "Profile name already in list.",
        "Max profiles reached. Cannot have more than 10.",
        "You can't delete the last profile",
        "Profile Management"
        }


    ''' <summary>
    ''' Set after the first load, so the language file is read at most once for each dialog
    ''' instance.
    ''' </summary>
    Dim loaded As Boolean = False

    Private Sub F3KeyDown(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.F3 Then
            ' Passes F3 on to Form1's WhatsNewToggle, with this dialog as the sender.
            Form1.WhatsNewToggle(Me, Nothing)
        End If
    End Sub

    Private Sub OK_Button_Click(sender As System.Object, e As System.EventArgs) Handles OK_Button.Click
        Me.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.Close()
    End Sub

    Private Sub Cancel_Button_Click(sender As System.Object, e As System.EventArgs) Handles Cancel_Button.Click
        Me.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Close()
    End Sub

    Private Sub profile_text_KeyPress(sender As Object, e As System.Windows.Forms.KeyPressEventArgs) Handles profile_text.KeyPress
        ' Trap the comma, because its not valid in a profile name
        If e.KeyChar = ","c Then e.Handled = True
    End Sub

    Private Sub Dialog1_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load
        If Not loaded Then
            ' Open CDB and fill strings
            Dim loc As String = IO.Path.Combine(Application.StartupPath, "profilerename.cdb")
            ' Looks in three places in order: the startup folder, then its languages subfolder,
            ' then its cdbs subfolder. The first file that exists is used.
            If Not IO.File.Exists(loc) Then loc = IO.Path.Combine(Application.StartupPath, "languages\profilerename.cdb")
            If Not IO.File.Exists(loc) Then loc = IO.Path.Combine(Application.StartupPath, "cdbs\profilerename.cdb")


            If IO.File.Exists(loc) Then
                Using reader As New IO.StreamReader(loc)

                Dim line As String = reader.ReadLine

                While line IsNot Nothing
                    ' Swaps the escape pairs %%, %\, %| and %# for placeholders first. This way a
                    ' literal #, | or \ survives the comment cut and the field split below, and
                    ' the placeholders are turned back into the plain characters afterwards.
                    line = line.Replace("%%", "{p}").Replace("%\", "{b}").Replace("%|", "{v}").Replace("%#", "{h}")
                    ' An unescaped # starts a comment, so everything from it to the end of the
                    ' line is dropped.
                    Dim com As Integer = line.IndexOf("#"c)
                    If com >= 0 Then
                        line = line.Substring(0, com).Trim
                    Else
                        line = line.Trim
                    End If
                    Dim pipe As Integer = line.IndexOf("|"c)
                    ' Lines have the form id|value or id|value|text. Requiring the pipe at a
                    ' position above 0 skips lines with an empty id and lines with no pipe at all.
                    If pipe > 0 Then
                        Dim pipe2 As Integer = line.IndexOf("|"c, pipe + 1)
                        Dim id As String = line.Substring(0, pipe).Trim
                        Dim value As String
                        Dim text As String
                        If pipe2 > 0 Then
                            ' A bare backslash becomes a line break. For example, "Add\profile"
                            ' shows on two lines.
                            value = line.Substring(pipe + 1, pipe2 - pipe - 1).Trim.Replace("\", vbCrLf).Replace("{p}", "%").Replace("{b}", "\").Replace("{v}", "|").Replace("{h}", "#")
                            text = line.Substring(pipe2 + 1).Trim.Replace("\", vbCrLf).Replace("{p}", "%").Replace("{b}", "\").Replace("{v}", "|").Replace("{h}", "#")
                        Else
                            value = line.Substring(pipe + 1).Trim.Replace("\", vbCrLf).Replace("{p}", "%").Replace("{b}", "\").Replace("{v}", "|").Replace("{h}", "#")
                            text = ""
                        End If

                        If id.StartsWith("strings") Then
                            ' "strings3" gives index 3; a suffix that is not an integer is
                            ' ignored.
                            Dim index As Integer
                            ' Out-of-range or non-numeric indexes are ignored, so the built-in
                            ' English text stays in place.
                            If Integer.TryParse(id.Substring(7), index) AndAlso index >= 0 AndAlso index < strings.Length Then
                                ' Surrounding double quotes are stripped, which lets a value keep
                                ' leading or trailing spaces inside quotes.
                                strings(index) = value.Trim(""""c)
                            End If
                        ElseIf Not id.StartsWith("F") Then
                            ' Any other id that does not start with F names a control on this
                            ' form. For example, "ButtonAdd|Adds a profile|Add" sets the tooltip
                            ' to "Adds a profile" and the caption to "Add".
                            Dim con As Control = findControl(id, Me)
                            If con IsNot Nothing Then
                                ToolTips.SetToolTip(con, value)
                                ' The caption is replaced only when a third field exists. A
                                ' two-field line changes just the tooltip.
                                If pipe2 > 0 Then
                                    con.Text = text
                                End If
                            End If
                        End If
                    End If
                    line = reader.ReadLine
                End While

                End Using
            End If
        End If
        loaded = True
        ' Applied on every load, after any translation has been read.
        Me.Text = strings(5)
    End Sub

    ''' <summary>
    ''' Pre-order, depth-first search that starts with the container itself and returns the first
    ''' control whose Name matches exactly, case included. It returns Nothing when no control
    ''' matches.
    ''' </summary>
    Private Function findControl(str As String, cont As Control) As Control
        ' Depth-First recursive search
        If cont.Name.Equals(str) Then Return cont
        For Each c As Control In cont.Controls
            Dim result As Control = findControl(str, c)
            If result IsNot Nothing Then Return result
        Next
        Return Nothing
    End Function


    Private Sub ButtonRename_Click(sender As System.Object, e As System.EventArgs) Handles ButtonRename.Click
        Dim index As Integer = profile_lb.SelectedIndex
        If index < 0 Then
            MsgBox(strings(0))
        ElseIf profile_text.Text.Length = 0 Then
            MsgBox(strings(1))
        ElseIf profile_lb.Items.Contains(profile_text.Text) Then
            MsgBox(strings(2))
        Else
            ' Only new_name changes, and old_name keeps the value the profile was created with.
            Dim curprofile As profile = CType(profile_lb.SelectedItem, profile)
            curprofile.new_name = profile_text.Text
            ' The entry is removed and reinserted so the list displays the new ToString text. The
            ' same index is then reselected.
            profile_lb.Items.RemoveAt(index)
            profile_lb.Items.Insert(index, curprofile)
            profile_lb.SelectedIndex = index
            profile_text.Clear()
        End If
        profile_text.Focus()
    End Sub

    Private Sub ButtonAdd_Click(sender As System.Object, e As System.EventArgs) Handles ButtonAdd.Click
        If profile_text.Text.Length = 0 Then
            MsgBox(strings(1))
        ElseIf profile_lb.Items.Count >= 10 Then
            MsgBox(strings(3))
        ElseIf profile_lb.Items.Contains(profile_text.Text) Then
            MsgBox(strings(2))
        Else
            ' With no selection, SelectedIndex is -1, so the new profile goes to the top.
            ' Otherwise it goes just below the selected entry. It starts with an empty old_name.
            profile_lb.Items.Insert(profile_lb.SelectedIndex + 1, New profile(profile_text.Text, ""))
            ' The insert falls after the selected entry, so the selection does not shift, and
            ' adding one selects the new item. From -1, adding one gives 0.
            profile_lb.SelectedIndex = profile_lb.SelectedIndex + 1
            profile_text.Clear()
        End If
        profile_text.Focus()
    End Sub

    Private Sub ButtonDelete_Click(sender As System.Object, e As System.EventArgs) Handles ButtonDelete.Click
        If profile_lb.SelectedIndex < 0 Then
            MsgBox(strings(0))
        ElseIf profile_lb.Items.Count = 1 Then
            MsgBox(strings(4))
        Else
            Dim index As Integer = profile_lb.SelectedIndex
            ' The selection moves before removal so a neighbour stays selected. Example: with
            ' three items and index 1 deleted, index 2 is selected, then after the removal that
            ' item sits at index 1. Deleting the last item selects the one above it instead.
            If index = profile_lb.Items.Count - 1 Then
                profile_lb.SelectedIndex = index - 1
            Else
                profile_lb.SelectedIndex = index + 1
            End If
            profile_lb.Items.RemoveAt(index)
        End If
        profile_text.Focus()
    End Sub

    Private Sub ButtonUp_Click(sender As System.Object, e As System.EventArgs) Handles ButtonUp.Click
        Dim index As Integer = profile_lb.SelectedIndex
        If index < 0 Then
            MsgBox(strings(0))
        ElseIf index > 0 Then
            Dim profile As Object = profile_lb.SelectedItem
            profile_lb.Items.RemoveAt(index)
            profile_lb.Items.Insert(index - 1, profile)
            profile_lb.SelectedIndex = index - 1
        End If
        profile_text.Focus()
    End Sub

    Private Sub ButtonDown_Click(sender As System.Object, e As System.EventArgs) Handles ButtonDown.Click
        Dim index As Integer = profile_lb.SelectedIndex
        If index < 0 Then
            MsgBox(strings(0))
        ElseIf index < profile_lb.Items.Count - 1 Then
            Dim profile As Object = profile_lb.SelectedItem
            profile_lb.Items.RemoveAt(index)
            profile_lb.Items.Insert(index + 1, profile)
            profile_lb.SelectedIndex = index + 1
        End If
        profile_text.Focus()
    End Sub
End Class

''' <summary>
''' List entry for one profile. new_name is what the list shows and what edits change, while
''' old_name holds the name given at construction.
''' </summary>
Public Class profile
    Public Sub New(ByVal new_name As String, ByVal old_name As String)
        Me.new_name = new_name
        Me.old_name = old_name
    End Sub
    Public Overrides Function ToString() As String
        Return new_name
    End Function
    Public Overrides Function Equals(obj As Object) As Boolean
        ' Accepts only a String or another profile, and anything else (including Nothing) is
        ' unequal.
        If Not (obj IsNot Nothing AndAlso (TypeOf obj Is String OrElse TypeOf obj Is profile)) Then Return False

        ' The comparison is case-insensitive. For example, a profile named "Work" equals the
        ' string "work".
        Dim other As String = obj.ToString.ToLower
        Return new_name.ToLower.Equals(other)
    End Function


    Public new_name As String
    Public old_name As String

End Class
