' Presents a combo box as a checkable option that is read from and written to a text settings
' stream as "name = value" lines. User edits tick the box and raise IndexChanged, while every
' change, programmatic ones included, runs Depends. The stored drop-down style only reaches the
' combo when SetTips runs.
Imports System.IO

Public Class OptionCombo
    Inherits OptionBase

    Private opt_default As Integer
    Private combo_tip As String
    Private can_edit As ComboBoxStyle = ComboBoxStyle.DropDownList
    Public Event IndexChanged()
    Public Property OptionIndex() As Integer
        Get
            Return opt_default
        End Get
        Set(ByVal value As Integer)
            opt_default = value
        End Set
    End Property
    Public Property TipCombo() As String
        Get
            Return combo_tip
        End Get
        Set(ByVal value As String)
            combo_tip = value
        End Set
    End Property
    Public Property DropDownStyle() As ComboBoxStyle
        Get
            Return can_edit
        End Get
        Set(ByVal value As ComboBoxStyle)
            can_edit = value
        End Set
    End Property

    Public Overrides Sub SetTips(ByVal tips As ToolTip)
        tips.SetToolTip(Me.combo, combo_tip)
        MyBase.SetTips(tips)
        ' Applying the style here means a DropDownStyle set earlier has no effect until SetTips is
        ' called.
        combo.DropDownStyle = can_edit
    End Sub
    Public Overrides Sub ReadOption(ByVal optvalue As String)
        ' An item equal to the value is selected. Otherwise an editable combo accepts only a 4- or
        ' 8-character value as free text. Anything else goes to Form1.Option_Error, which throws
        ' only when the answer is No.
        Dim i As Integer = combo.Items.IndexOf(optvalue)
        If (i >= 0) Then
            cb.Checked = True
            combo.SelectedIndex = i
        ElseIf (combo.DropDownStyle = ComboBoxStyle.DropDown AndAlso (optvalue.Length = 4 OrElse optvalue.Length = 8)) Then
            cb.Checked = True
            combo.SelectedIndex = -1
            combo.Text = optvalue
        Else
            If (Form1.Option_Error(Form1.strings(2)) = MsgBoxResult.No) Then Throw New OptionException(OptionException.reasons.parsefailure)
        End If
        ClearDependents()
    End Sub
    Public Overrides Sub WriteOption(ByRef writer As TextWriter)
        If (cb.Checked) Then
            If (combo.SelectedItem IsNot Nothing) Then
                Dim str As Integer
                Dim s As String
                If (TypeOf (combo.SelectedItem) Is ComboValue) Then
                    s = DirectCast(combo.SelectedItem, ComboValue).value
                Else
                    s = CType(combo.SelectedItem, String)
                End If
                ' The value is cut at its first "*", so "abc*def" is written as "abc"; with no "*"
                ' the whole string is kept.
                str = s.IndexOf("*")
                If (str < 0) Then str = s.Length
                writer.WriteLine("{0} = {1}", opt_name, s.Substring(0, str))
            Else
                ' With no selected item the text was typed in, so the raw combo text is written.
                writer.WriteLine("{0} = {1}", opt_name, combo.Text)
            End If
        End If
    End Sub
    Public Sub TransferOver()
        If (Me.override IsNot Nothing) Then
            cb.Checked = Me.override.cb.Checked
            ' The override must be an OptionCombo or this cast fails.
            combo.Text = DirectCast(Me.override, OptionCombo).combo.Text
        End If
    End Sub
    Private Sub combo_SelectedIndexChanged(ByVal sender As Object, ByVal e As EventArgs) Handles combo.SelectedIndexChanged, combo.TextChanged
        ' Only a focused combo counts as a user edit. Both the index and the text events land
        ' here.
        If (combo.Focused) Then
            cb.Checked = True
            RaiseEvent IndexChanged()
        End If
        Depends()
    End Sub
    Public Overrides Sub GoDefault()
        ' Clearing first leaves nothing selected when the default is past the end, e.g. a default
        ' of 3 with 3 items.
        combo.SelectedIndex = -1
        If (combo.Items.Count > opt_default) Then combo.SelectedIndex = opt_default
        MyBase.GoDefault()
    End Sub
End Class
