''' <summary>
''' Edits a startup partition choice as a combo of six modes plus a number box, and parses values
''' made of a type prefix with one digit, or "ask" or "auto". When cb is checked it writes the
''' selected item's value, appending the number for numbered types. Combo indexes follow the
''' partition enum order, so GoDefault assigns OptionIndex directly as the index. Changing the combo
''' enables the number box only for numbered types and sets its maximum.
''' </summary>
Public Class OptionPartition
    Inherits OptionBase

    Public Enum partition
        auto = 0
        ask
        wbfs
        fat
        ntfs
        ext
    End Enum

    Private opt_default As partition = partition.auto
    ''' <summary>
    ''' Sets only the default that GoDefault selects; the current combo selection is unchanged.
    ''' </summary>
    Public Property OptionIndex() As partition
        Get
            Return opt_default
        End Get
        Set(ByVal value As partition)
            opt_default = value
        End Set
    End Property


    Public Overrides Sub SetTips(ByVal tips As System.Windows.Forms.ToolTip)
        tips.SetToolTip(combo, "Choose partition type to load at startup." & vbCrLf & "auto = WBFS1, FAT1 or NTFS1, whichever has games." & vbCrLf & "ask = list all partitions and choose." & vbCrLf & "others = partition type, using specificed number")
        tips.SetToolTip(nud, "number of the chosen partition type")
        MyBase.SetTips(tips)
    End Sub
    Public Overrides Sub ReadOption(ByVal optvalue As String)
        optvalue = optvalue.ToLower
        ' ToLower makes matching case-insensitive. Mid is 1-based and Substring is 0-based, so
        ' both read the single character after the prefix. A bare "wbfs" has no digit and ends in
        ' parsefailure.
        If optvalue.StartsWith("wbfs") AndAlso IsNumeric(Mid(optvalue, 5, 1)) Then
            ' The index is set before the number, so the combo handler has already lowered the
            ' maximum to 4; a value such as wbfs7 then throws from the Value setter.
            combo.SelectedIndex = 2
            nud.Value = CDec(optvalue.Substring(4, 1))
        ElseIf optvalue.StartsWith("fat") AndAlso IsNumeric(Mid(optvalue, 4, 1)) Then
            combo.SelectedIndex = 3
            nud.Value = CDec(optvalue.Substring(3, 1))
        ElseIf optvalue.StartsWith("ntfs") AndAlso IsNumeric(Mid(optvalue, 5, 1)) Then
            combo.SelectedIndex = 4
            nud.Value = CDec(optvalue.Substring(4, 1))
        ElseIf optvalue.StartsWith("ext") AndAlso IsNumeric(Mid(optvalue, 4, 1)) Then
            combo.SelectedIndex = 5
            nud.Value = CDec(optvalue.Substring(3, 1))
        ElseIf optvalue.Equals("ask") Then
            combo.SelectedIndex = 1
        ElseIf optvalue.Equals("auto") Then
            combo.SelectedIndex = 0
        Else
            Throw New OptionException(OptionException.reasons.parsefailure)
        End If
        cb.Checked = True
        ClearDependents()
    End Sub
    Public Overrides Sub WriteOption(ByRef writer As System.IO.TextWriter)
        If cb.Checked Then
            If combo.SelectedIndex > 1 Then
                writer.WriteLine("{0} = {1}{2}", opt_name, CType(combo.SelectedItem, ComboValue).value, nud.Value)
            Else
                writer.WriteLine("{0} = {1}", opt_name, CType(combo.SelectedItem, ComboValue).value)
            End If
        End If
    End Sub
    Public Sub TransferOver()
        If Not [override] Is Nothing Then
            cb.Checked = [override].cb.Checked
            combo.SelectedIndex = CType([override], OptionPartition).combo.SelectedIndex
            nud.Value = CType([override], OptionPartition).nud.Value
        End If
    End Sub

    Private Sub combo_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles combo.SelectedIndexChanged
        Select Case combo.SelectedIndex
            Case 0, 1 : nud.Enabled = False
            Case 2
                ' Values above 4 are reset to 1 before Maximum is lowered, so switching from a
                ' number of 7 to index 2 gives 1 rather than a clamped 4.
                If nud.Value > 4 Then nud.Value = 1
                nud.Maximum = 4
                nud.Enabled = True
            Case 3, 4, 5 : nud.Maximum = 9 : nud.Enabled = True
        End Select
        If combo.Focused Then cb.Checked = True
        Depends()
    End Sub

    Private Sub GO_partition_nud_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles nud.TextChanged
        If nud.ContainsFocus Then cb.Checked = True
        Depends()
    End Sub

    Public Overrides Sub GoDefault()
        combo.SelectedIndex = opt_default
        nud.Value = 1
        MyBase.GoDefault()
    End Sub

End Class
