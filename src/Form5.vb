' Fills this window's control captions and tooltips from a text file, read once on the first Load
' and kept afterwards because the close button only hides the form. Each line has the form
' name|tooltip|caption, and a # starts a comment. findControl finds the named control anywhere in
' the form's control tree. F3 hands off to Form1.WhatsNewToggle.
Imports System.ComponentModel
Imports System.Windows.Forms
Imports System.IO

Public Class Form5
    Private Sub F3KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.F3 Then Form1.WhatsNewToggle(Me, Nothing)
    End Sub

    Public Sub New()
        ' This call is required by the Windows Form Designer.
        InitializeComponent()

    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        'To close window, just hide it.  The contents won't disappear that way.
        Me.Hide()
    End Sub

    ''' <summary>
    ''' Set after the first Load, so the file is parsed at most once for each instance even if Load
    ''' runs again.
    ''' </summary>
    Dim loaded As Boolean = False
    Private Sub Form5_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        If Not loaded Then
            ' Looks in the startup folder, then languages, then cdbs, and uses the first file that
            ' exists. If none is found, the controls keep their designer text.
            Dim fileloc As String = IO.Path.Combine(Application.StartupPath, "overlaywizinst.cdb")
            If Not IO.File.Exists(fileloc) Then
                fileloc = IO.Path.Combine(Application.StartupPath, "languages\overlaywizinst.cdb")
            End If
            If Not IO.File.Exists(fileloc) Then
                fileloc = IO.Path.Combine(Application.StartupPath, "cdbs\overlaywizinst.cdb")
            End If
            If IO.File.Exists(fileloc) Then
                Dim sr As StreamReader = New StreamReader(fileloc)

                Dim oneLine As String = sr.ReadLine

                Dim tipname, tiptext, captext As String
                Dim r, delimc As Integer
                While Not oneLine Is Nothing
                    ' Escaped characters become placeholders before the # and | splitting, then
                    ' are restored per field, so "%#" ends up as a literal # rather than starting
                    ' a comment.
                    oneLine = oneLine.Replace("%%", "{p}").Replace("%\", "{b}").Replace("%|", "{v}").Replace("%#", "{h}")

                    delimc = oneLine.IndexOf("#"c)
                    If delimc >= 0 Then
                        oneLine = oneLine.Substring(0, delimc).Trim()
                    Else
                        oneLine = oneLine.Trim()
                    End If

                    delimc = oneLine.IndexOf("|"c)
                    ' Requires a nonempty name before the first |, so lines starting with | or
                    ' lacking one are ignored.
                    If delimc > 0 Then
                        r = oneLine.IndexOf("|"c, delimc + 1)
                        tipname = oneLine.Substring(0, delimc).Trim 'we don't need any spaces in the control name
                        If r > 0 Then
                            ' A bare backslash becomes a line break. Placeholders are restored
                            ' afterwards, so "%\" still yields a literal backslash.
                            tiptext = oneLine.Substring(delimc + 1, r - delimc - 1).Trim().Replace("\", vbCrLf).Replace("{p}", "%").Replace("{b}", "\").Replace("{v}", "|").Replace("{h}", "#")
                            captext = oneLine.Substring(r + 1).Trim().Replace("\", vbCrLf).Replace("{p}", "%").Replace("{b}", "\").Replace("{v}", "|").Replace("{h}", "#")
                        Else
                            tiptext = oneLine.Substring(delimc + 1).Trim().Replace("\", vbCrLf).Replace("{p}", "%").Replace("{b}", "\").Replace("{v}", "|").Replace("{h}", "#")
                            captext = ""
                        End If

                        ' Names starting with "F" are skipped.
                        If Not tipname.StartsWith("F") Then
                            Dim found As Control = findControl(tipname, Me)
                            If Not found Is Nothing Then
                                ToolTips.SetToolTip(found, tiptext)
                                ' "Button1|Close window" sets only the tooltip, while
                                ' "Button1|Close|Done" also sets the caption to Done.
                                If r > 0 Then 'increases flexibility to have no text or different text as tool tip
                                    found.Text = captext
                                End If
                            End If
                        End If
                    End If

                    oneLine = sr.ReadLine
                End While
                sr.Close()
            End If
            loaded = True
        End If
    End Sub

    ''' <summary>
    ''' Depth-first search that returns the first control whose name matches exactly and
    ''' case-sensitively, or Nothing.
    ''' </summary>
    Private Function findControl(ByVal str As String, ByVal cont As Control) As Control
        If cont.Name.Equals(str) Then
            Return cont
        Else
            Dim ctlch As Control
            For Each ctlch In cont.Controls
                Dim found As Control = findControl(str, ctlch)
                If Not found Is Nothing Then Return found
            Next
        End If
        Return Nothing
    End Function

End Class
