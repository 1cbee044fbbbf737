''' <summary>
''' Edits a four-number option (x, y, width, height) through four numeric up-down boxes plus the
''' base checkbox cb, and reads and writes it as one comma-separated line. LimitType picks a range
''' mode that sets the boxes' minimums and the values GoDefault restores. In mid mode the two
''' ValueChanged handlers keep width and height either both 0 or at least 320 and 10. To switch
''' between those states they share the zeroed flag and the remembered last_w and last_h.
''' </summary>
Public Class OptionNUD4
    Inherits OptionBase

    Public Enum limits
        zero = 0
        nega
        mid
        large
    End Enum
    ''' <summary>
    ''' Tooltip texts set through the TipNUD properties; they reach the boxes only when SetTips
    ''' runs, so they must be assigned before that call.
    ''' </summary>
    Dim nudx_tip$, nudy_tip$, nudw_tip$, nudh_tip$
    Public Property LimitType() As limits
        Get
            Return limit_type
        End Get
        Set(ByVal value As limits)
            limit_type = value
            ' Only minimums change here, and existing values are not reset. In large mode
            ' NumericUpDown raises a value below its new minimum, so a width of 0 becomes 480.
            Select Case limit_type
                Case limits.zero, limits.mid
                    nudx.Minimum = 0
                    nudy.Minimum = 0
                    nudw.Minimum = 0
                    nudh.Minimum = 0
                Case limits.nega
                    nudx.Minimum = -1
                    nudy.Minimum = -1
                    nudw.Minimum = 0
                    nudh.Minimum = 0
                Case limits.large
                    nudx.Minimum = 0
                    nudy.Minimum = 0
                    nudw.Minimum = 480
                    nudh.Minimum = 320
            End Select
        End Set
    End Property
    Public Property TipNUDw() As String
        Get
            Return nudw_tip
        End Get
        Set(ByVal value As String)
            nudw_tip = value
        End Set
    End Property
    Public Property TipNUDh() As String
        Get
            Return nudh_tip
        End Get
        Set(ByVal value As String)
            nudh_tip = value
        End Set
    End Property
    Public Property TipNUDx() As String
        Get
            Return nudx_tip
        End Get
        Set(ByVal value As String)
            nudx_tip = value
        End Set
    End Property
    Public Property TipNUDy() As String
        Get
            Return nudy_tip
        End Get
        Set(ByVal value As String)
            nudy_tip = value
        End Set
    End Property

    Public Overrides Sub SetTips(ByVal tips As System.Windows.Forms.ToolTip)
        tips.SetToolTip(nudx, nudx_tip)
        tips.SetToolTip(nudy, nudy_tip)
        tips.SetToolTip(nudw, nudw_tip)
        tips.SetToolTip(nudh, nudh_tip)
        MyBase.SetTips(tips)
    End Sub

    Public Overrides Sub ReadOption(ByVal optvalue As String)
        ' Exactly four numbers are expected, e.g. "20,24,600,408". A number outside a box's range
        ' throws from the Value setter.
        Dim arr_str() As String = optvalue.Split(","c)
        ' Both failure paths throw before ClearDependents, so dependents are cleared only after a
        ' successful parse.
        If arr_str.Length = 4 Then
            If Not IsNumeric(arr_str(0)) OrElse Not IsNumeric(arr_str(1)) OrElse Not IsNumeric(arr_str(2)) OrElse Not IsNumeric(arr_str(3)) Then Throw New OptionException(OptionException.excptenum.optbadresolution)
            nudx.Value = CDec(arr_str(0))
            nudy.Value = CDec(arr_str(1))
            nudw.Value = CDec(arr_str(2))
            nudh.Value = CDec(arr_str(3))
            cb.Checked = True
        Else
            Throw New OptionException(OptionException.excptenum.optwrongnumargs)
        End If
        ClearDependents()
    End Sub
    Public Overrides Sub WriteOption(ByRef writer As System.IO.TextWriter)
        If cb.Checked Then
            ' Writes each box's displayed text, and nothing at all while cb is unchecked, so an
            ' unset option is left out of the output.
            writer.WriteLine("{0} = {1},{2},{3},{4}", opt_name, nudx.Text, nudy.Text, nudw.Text, nudh.Text)
        End If
    End Sub
    Public Sub TransferOver()
        ' The casts require override to be an OptionNUD4. Width is copied before height, so in mid
        ' mode the width handler may first fill height from last_h, which the next line then
        ' overwrites.
        If Not [override] Is Nothing Then
            cb.Checked = [override].cb.Checked
            nudx.Value = CType([override], OptionNUD4).nudx.Value
            nudy.Value = CType([override], OptionNUD4).nudy.Value
            nudw.Value = CType([override], OptionNUD4).nudw.Value
            nudh.Value = CType([override], OptionNUD4).nudh.Value
        End If
    End Sub

    Private Sub nud_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles nudw.TextChanged, nudh.TextChanged, nudy.TextChanged, nudx.TextChanged
        ' Only edits made while a box has focus mark the option as set; programmatic value changes
        ' leave cb alone here.
        If nudx.ContainsFocus OrElse nudy.ContainsFocus OrElse nudw.ContainsFocus OrElse nudh.ContainsFocus Then cb.Checked = True
        Depends()
    End Sub

    ''' <summary>
    ''' last_w and last_h keep the size from before the pair was zeroed, so turning it back on
    ''' restores it; zeroed records the both-zero state.
    ''' </summary>
    Private last_w As Integer = 0
    Private last_h As Integer = 0
    Private zeroed As Boolean = True
    Private limit_type As limits = limits.zero
    Public Overrides Sub GoDefault()
        Select Case limit_type
            Case limits.zero, limits.mid
                nudx.Value = 0
                nudy.Value = 0
                ' zeroed is set before the boxes are cleared, so the mid-mode handlers see a value
                ' of 0 and do nothing; the current size is saved first for later restoring.
                zeroed = True
                last_w = nudw.Value
                last_h = nudh.Value
                nudw.Value = 0
                nudh.Value = 0
            Case limits.nega
                nudx.Value = -1
                nudy.Value = -1
                nudw.Value = 0
                nudh.Value = 0
            Case limits.large
                nudx.Value = 20
                nudy.Value = 24
                nudw.Value = 600
                nudh.Value = 408
        End Select
        MyBase.GoDefault()
    End Sub
    Private Sub nudw_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles nudw.ValueChanged
        If limit_type <> limits.mid Then Exit Sub
        If zeroed Then
            If nudw.Value > 0 Then
                ' zeroed flips before each assignment, so the handler call that assignment
                ' triggers does nothing. A width of 320 or more, as read from a file, is kept.
                zeroed = False
                nudw.Value = Math.Max(nudw.Value, 320D)
                If last_h > 10 Then
                    nudh.Value = last_h
                Else
                    nudh.Value = 10
                End If
            End If
        Else
            ' Taking the width below 320, for example stepping from 320 to 319, turns the pair
            ' off. The height is saved, zeroed is set first, and both boxes become 0 without the
            ' handlers reacting.
            If nudw.Value < 320 Then
                last_h = nudh.Value
                zeroed = True
                nudw.Value = 0
                nudh.Value = 0
            End If
        End If
    End Sub
    Private Sub nudh_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles nudh.ValueChanged
        If limit_type <> limits.mid Then Exit Sub
        If zeroed Then
            If nudh.Value > 0 Then
                zeroed = False
                ' Any positive height turns the pair on. Stepping 0 to 1 gives height 10 and width
                ' last_w if it is above 320, else 320. zeroed is cleared first so the re-entrant
                ' calls pass.
                nudh.Value = 10
                If last_w > 320 Then
                    nudw.Value = last_w
                Else
                    nudw.Value = 320
                End If
            End If
        Else
            If nudh.Value < 10 Then
                last_w = nudw.Value
                zeroed = True
                nudw.Value = 0
                nudh.Value = 0
            End If
        End If
    End Sub

End Class
