' Presents a numeric up-down as a checkable option saved as "name = number". When a colour label
' is attached, every value change paints it with the entry of the 16-colour ACOL table at the
' spinner's value.
Imports System.IO

Public Class OptionNUD
    Inherits OptionBase

    Private opt_default As Integer
    Private nud_tip As String
    Private col As Label
    Private ACOL() As Color = {Color.Black, Color.Maroon, Color.Green, Color.Olive, _
                Color.Navy, Color.Purple, Color.Teal, Color.Silver, _
                Color.Gray, Color.Red, Color.Lime, Color.Yellow, _
                Color.Blue, Color.Magenta, Color.Cyan, Color.White}
    Public Property OptionValue() As Integer
        Get
            Return opt_default
        End Get
        Set(ByVal value As Integer)
            ' Assigning Value throws when it falls outside Minimum and Maximum, so set OptionMax
            ' before a larger default.
            nud.Value = value
            opt_default = value
        End Set
    End Property
    Public Property OptionMax() As Integer
        Get
            Return nud.Maximum
        End Get
        Set(ByVal value As Integer)
            nud.Maximum = value
        End Set
    End Property
    Public Property TipNUD() As String
        Get
            Return nud_tip
        End Get
        Set(ByVal value As String)
            nud_tip = value
        End Set
    End Property
    Public Property ColorLab() As Label
        Get
            Return col
        End Get
        Set(ByVal value As Label)
            col = value
        End Set
    End Property
    Public Overrides Sub SetTips(ByVal tips As ToolTip)
        tips.SetToolTip(Me.nud, nud_tip)
        MyBase.SetTips(tips)
    End Sub
    Public Overrides Sub ReadOption(ByVal optvalue As String)
        ' Numeric text is assigned straight to the decimal Value. Non-numeric text throws code 3
        ' and skips ClearDependents.
        If (IsNumeric(optvalue)) Then
            nud.Value = optvalue
            cb.Checked = True
        Else
            Throw New OptionException(3)
        End If
        ClearDependents()
    End Sub
    Public Overrides Sub WriteOption(ByRef writer As TextWriter)
        If (cb.Checked) Then writer.WriteLine("{0} = {1}", opt_name, nud.Text)
    End Sub
    Public Sub TransferOver()
        If (Me.override IsNot Nothing) Then
            cb.Checked = Me.override.cb.Checked
            nud.Value = DirectCast(Me.override, OptionNUD).nud.Value
        End If
    End Sub
    Private Sub nud_TextChanged(ByVal sender As Object, ByVal e As EventArgs) Handles nud.TextChanged
        ' ContainsFocus also covers the spinner's child controls, so typing or using its arrows
        ' counts as a user edit.
        If (nud.ContainsFocus) Then cb.Checked = True
        ' ACOL is indexed by the value, so with a label attached the value must stay within 0 to
        ' 15.
        If (Not IsNothing(col)) Then col.BackColor = ACOL(nud.Value)
        Depends()
    End Sub
    Public Overrides Sub GoDefault()
        nud.Value = opt_default
        MyBase.GoDefault()
    End Sub
    Private Sub OptionText_SizeChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.SizeChanged
        ' The check box takes the width less 44 pixels, and the spinner is pinned to the right
        ' edge.
        cb.Width = Width - 44
        nud.Left = Width - nud.Width
    End Sub
End Class
