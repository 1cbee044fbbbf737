' Presents a multiline text box as a checkable option whose lines are saved one per settings line
' and rebuilt by appending. WriteOption and the "+" branch of ReadOption form a pair.
Imports System.IO

Public Class OptionMultiline
    Inherits OptionBase

    Private opt_default() As String
    Private text_tip As String
    Public Property OptionString() As String()
        Get
            Return opt_default
        End Get
        Set(ByVal value As String())
            text_.Lines = value
            ' The same array is kept as the default that GoDefault restores.
            opt_default = value
        End Set
    End Property
    Public Property TipText() As String
        Get
            Return text_tip
        End Get
        Set(ByVal value As String)
            text_tip = value
        End Set
    End Property
    Public Overrides Sub SetTips(ByVal tips As ToolTip)
        tips.SetToolTip(Me.text_, text_tip)
        MyBase.SetTips(tips)
    End Sub
    Public Overrides Sub ReadOption(ByVal optvalue As String)
        ' A leading "+" appends a line, e.g. text "a" plus "+ b" gives "a" and "b" on two lines.
        ' Any other value replaces the whole text.
        If (optvalue.StartsWith("+")) Then
            If (text_.Text.Length > 0) Then text_.AppendText(ControlChars.NewLine)
            text_.AppendText(optvalue.Substring(1).Trim)
        Else
            text_.Text = optvalue
        End If
        cb.Checked = True
        ClearDependents()
    End Sub
    Public Overrides Sub WriteOption(ByRef writer As TextWriter)
        Dim k As Integer
        If (cb.Checked) Then
            ' A bare "name =" line comes first. Each non-blank line is then written with a "+"
            ' marker, and blank lines are dropped.
            writer.WriteLine("{0} =", opt_name)
            For k = 0 To text_.Lines.Length - 1
                If (Not (text_.Lines(k).Trim.Equals(""))) Then writer.WriteLine("{0} =+ {1}", opt_name, text_.Lines(k))
            Next
        End If
    End Sub
    Public Sub TransferOver()
        If (Me.override IsNot Nothing) Then
            cb.Checked = Me.override.cb.Checked
            text_.Text = DirectCast(Me.override, OptionMultiline).text_.Text
        End If
    End Sub
    Private Sub text_TextChanged(ByVal sender As Object, ByVal e As EventArgs) Handles text_.TextChanged
        ' Modified tells user edits apart from text set by code, so only the former tick the box.
        If (text_.Modified) Then cb.Checked = True
        Depends()
    End Sub
    Public Overrides Sub GoDefault()
        text_.Lines = opt_default
        MyBase.GoDefault()
    End Sub
    Private Sub OptionText_SizeChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.SizeChanged
        ' The box fills the control width minus a fixed 132-pixel left area.
        text_.Width = Width - 132
    End Sub
End Class
