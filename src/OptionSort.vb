''' <summary>
''' Maps a sort setting onto a checkbox, a field combo box and ascending/descending radio buttons,
''' reading and writing it as "field-asc" or "field-desc". User edits to the combo or radios tick
''' the checkbox and call Depends, while a parsed value ends with ClearDependents. GoDefault
''' restores the stored index. TransferOver copies from an override that must also be an OptionSort.
''' </summary>
Public Class OptionSort
    Inherits OptionBase

    ''' <summary>
    ''' Holds a combo box index rather than a field name.
    ''' </summary>
    Private opt_default As Integer
    Public Property OptionIndex() As Integer
        Get
            Return opt_default
        End Get
        Set(ByVal value As Integer)
            opt_default = value
        End Set
    End Property

    Public Overrides Sub SetTips(ByVal tips As ToolTip)
        tips.SetToolTip(combo, "Choose sort field")
        tips.SetToolTip(rada, "ascending sort")
        tips.SetToolTip(radd, "descending sort")
        MyBase.SetTips(tips)
    End Sub

    ''' <summary>
    ''' Lowercases the value and splits it at the first "-". For example, "name-desc" selects "name"
    ''' descending, and "name" alone selects "name" ascending. An unknown field throws
    ''' OptionException(reasons.parsefailure) and leaves the checkbox and selection unchanged.
    ''' </summary>
    Public Overrides Sub ReadOption(ByVal optvalue As String)

        optvalue = optvalue.ToLower()

        Dim index As Integer = optvalue.IndexOf("-"c)
        Dim ascending As Boolean = True
        If index < 0 Then
            index = optvalue.Length
        Else

            ' A trailing "-" or a suffix not starting with "d" or "a" sets the field length to
            ' zero. For example, "name-" or "name-x" looks up an empty field name, which normally
            ' fails and throws.
            Select Case index
                Case optvalue.Length - 1
                    index = 0

                Case Else
                    Select Case optvalue.Chars(index + 1)
                        Case "d"c
                            ascending = False
                        Case "a"c
                        Case Else
                            index = 0
                    End Select

            End Select
        End If

        ' When this throws, ClearDependents below is skipped.
        index = combo.Items.IndexOf(optvalue.Substring(0, index))
        If index >= 0 Then
            cb.Checked = True
            combo.SelectedIndex = index
            If ascending Then
                rada.Checked = True
            Else
                radd.Checked = True
            End If
        Else
            Throw New OptionException(OptionException.reasons.parsefailure)
        End If
        ClearDependents()
    End Sub

    Public Overrides Sub WriteOption(ByRef writer As System.IO.TextWriter)
        If cb.Checked Then
            Dim optvalue As String = DirectCast(combo.SelectedItem, ComboValue).value
            ' Only the part of the item's value before the first "*" is written. For example,
            ' "name*" with descending selected writes "name-desc" after opt_name.
            Dim index As Integer = optvalue.IndexOf("*")
            If index < 0 Then index = optvalue.Length
            writer.WriteLine("{0} = {1}-{2}", opt_name, optvalue.Substring(0, index), If(rada.Checked, "asc", "desc"))
        End If
    End Sub

    Public Sub TransferOver()
        If Not [override] Is Nothing Then
            cb.Checked = [override].cb.Checked
            ' Copies the combo by its text rather than its index, so the two combos need matching
            ' item lists.
            combo.Text = DirectCast([override], OptionSort).combo.Text
            rada.Checked = DirectCast([override], OptionSort).rada.Checked
            radd.Checked = DirectCast([override], OptionSort).radd.Checked
        End If
    End Sub

    Private Sub combo_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles combo.SelectedIndexChanged, combo.TextChanged
        ' The focus test limits auto-ticking to user edits, so selections made by ReadOption or
        ' GoDefault leave the checkbox alone.
        If combo.Focused Then
            cb.Checked = True
        End If
        Depends()
    End Sub

    Private Sub rad_clicked(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rada.Click, radd.Click
        cb.Checked = True
        Depends()
    End Sub

    Public Overrides Sub GoDefault()
        ' Guards only the upper bound. For example, with three items an OptionIndex of 3 keeps the
        ' current selection, but the order is still reset to ascending.
        If combo.Items.Count > opt_default Then
            combo.SelectedIndex = opt_default
        End If
        rada.Checked = True
        MyBase.GoDefault()
    End Sub

End Class
