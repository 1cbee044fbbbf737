''' <summary>
''' Edits one colour option as a mode plus four 0–255 channel values, and reads and writes it as a
''' config line: name = black, white, a two-digit alpha hex, or an eight-digit RRGGBBAA hex. The
''' modes are radio buttons whose CheckedChanged handlers fill and lock the channel boxes. Every
''' channel change goes through nud_changed, which refreshes the preview and pushes black or white
''' into dependents that are in automatic mode. Automatic mode exists only when MasterColor is set:
''' it picks black when the master's average RGB exceeds 128 and white otherwise, and leaves only
''' alpha editable. ReadOption, GoDefault and TransferOver set the mode before the channel values,
''' so the explicit values replace what the handlers filled in.
''' </summary>
Public Class OptionColor
    Inherits CfgLoaderConfigurator.OptionBase

    Public Enum radenum
        none = 0
        black = 1
        white = 2
        full = 3
        alpha = 4
        off = 5
    End Enum

    ''' <summary>
    ''' Mode that GoDefault restores; none and off match no case there, so only the base GoDefault
    ''' runs for them.
    ''' </summary>
    Private opt_default As radenum

    Private master As OptionColor

    ''' <summary>
    ''' Channel defaults that GoDefault applies in full mode; only the alpha default is also used in
    ''' automatic mode.
    ''' </summary>
    Private opt_default_A, opt_default_R, opt_default_G, opt_default_B As Integer

    Public Overrides Property OptionName() As String
        Get
            Return opt_name
        End Get
        Set(ByVal Value As String)
            ' The text set here shows "_color_" as "...", while opt_name keeps the raw name that
            ' WriteOption writes and SetTips quotes.
            cb.Text = Value.Replace("_color_", "...")
            opt_name = Value
        End Set

    End Property

    Public Property MasterColor() As OptionColor
        Get
            Return master
        End Get
        Set(ByVal Value As OptionColor)
            master = Value

            ' Automatic mode is shown only with a master, because rada_CheckedChanged needs the
            ' master's channels to choose black or white.
            If master IsNot Nothing Then
                rada.Visible = True
            Else
                rada.Visible = False
            End If
        End Set

    End Property

    Public Property DefaultR() As Integer
        Get
            Return opt_default_R
        End Get
        Set(ByVal Value As Integer)
            ' Each default setter also loads its box, so the current value matches the new default
            ' at once; GoDefault reapplies the stored value later.
            opt_default_R = Value
            nudr.Value = Value
        End Set
    End Property

    Public Property DefaultG() As Integer
        Get
            Return opt_default_G
        End Get
        Set(ByVal Value As Integer)
            opt_default_G = Value
            nudg.Value = Value
        End Set
    End Property

    Public Property Defaultb() As Integer
        Get
            Return opt_default_B
        End Get
        Set(ByVal Value As Integer)
            opt_default_B = Value
            nudb.Value = Value
        End Set
    End Property


    Public Property DefaultA() As Integer
        Get
            Return opt_default_A
        End Get
        Set(ByVal Value As Integer)
            opt_default_A = Value
            nuda.Value = Value
        End Set
    End Property

    Public Property DefaultRad() As radenum
        Get
            Return opt_default
        End Get
        Set(ByVal Value As radenum)
            opt_default = Value
            ' none and off match no case, so the current radio selection is left as it is.
            Select Case Value
                Case radenum.black
                    radb.Checked = True
                Case radenum.white
                    radw.Checked = True
                Case radenum.full
                    radf.Checked = True
                Case radenum.alpha
                    rada.Checked = True
            End Select

        End Set
    End Property

    Public Overrides Sub SetTips(ByVal tips As System.Windows.Forms.ToolTip)
        tips.SetToolTip(radb, "black = 000000FF")
        tips.SetToolTip(radw, "white = FFFFFFFF")
        tips.SetToolTip(radf, "fully define color")
        If master IsNot Nothing Then
            ' The tip is added only when a master exists, because it quotes the master's opt_name.
            tips.SetToolTip(rada, "Automatically choose black/white based on " & master.opt_name)
        End If
        MyBase.SetTips(tips)
    End Sub

    Public Overrides Sub ReadOption(ByVal optvalue As String)
        ' Matching ignores case. The branch is chosen by content first and then by length, so
        ' "Black" is a keyword and any other value is treated as hex.
        optvalue = optvalue.ToLower
        If optvalue.Equals("black") Then
            radb.Checked = True
        ElseIf optvalue.Equals("white") Then
            radw.Checked = True
        ElseIf (master IsNot Nothing) AndAlso (optvalue.Length <= 2) Then
            rada.Checked = True
            ' An empty or non-hex string makes Long.Parse throw FormatException instead of
            ' OptionException.
            Dim temp As Long = Long.Parse(optvalue, System.Globalization.NumberStyles.HexNumber)
            nuda.Value = temp And &HFF
        ElseIf (optvalue.Length <= 8) Then
            radf.Checked = True
            ' Example: "ff000080" parses to &HFF000080; shifting by 24, 16 and 8 and masking with
            ' &HFF gives R=255, G=0, B=0, A=128.
            Dim temp As Long = Long.Parse(optvalue, System.Globalization.NumberStyles.HexNumber)
            nudr.Value = (temp >> 24) And &HFF
            nudg.Value = (temp >> 16) And &HFF
            nudb.Value = (temp >> 8) And &HFF
            nuda.Value = (temp) And &HFF
        Else
            Throw New OptionException(OptionException.reasons.BAD_INTVAL)
        End If
        ' WriteOption writes only when cb is checked, so a value that was read will be written
        ' back out.
        cb.Checked = True
        ClearDependents()
    End Sub

    Public Overrides Sub WriteOption(ByRef writer As System.IO.TextWriter)
        ' When cb is unchecked nothing is written, not even an empty line.
        If cb.Checked Then
            If radb.Checked Then
                writer.WriteLine("{0} = black", opt_name)
            ElseIf radw.Checked Then
                writer.WriteLine("{0} = white", opt_name)
            ElseIf (master IsNot Nothing) And rada.Checked Then
                ' Hex returns uppercase digits with no leading zero, so PadLeft keeps two digits:
                ' alpha 10 is written as 0A, and full mode writes RRGGBBAA, the layout ReadOption
                ' parses.
                writer.WriteLine("{0} = {1}", opt_name, Hex(nuda.Value).PadLeft(2, "0"c))
            Else
                writer.WriteLine("{0} = {1}{2}{3}{4}", opt_name, Hex(nudr.Value).PadLeft(2, "0"c), Hex(nudg.Value).PadLeft(2, "0"c), Hex(nudb.Value).PadLeft(2, "0"c), Hex(nuda.Value).PadLeft(2, "0"c))

            End If

        End If

    End Sub

    Public Sub TransferOver()
        ' The mode buttons are copied before the channel values, so the copied values replace
        ' anything the CheckedChanged handlers fill in. rada is copied only when this option has a
        ' master.
        If [override] IsNot Nothing Then
            cb.Checked = [override].cb.Checked
            radb.Checked = CType([override], OptionColor).radb.Checked
            radw.Checked = CType([override], OptionColor).radw.Checked
            radf.Checked = CType([override], OptionColor).radf.Checked
            If master IsNot Nothing Then
                rada.Checked = CType([override], OptionColor).rada.Checked
            End If
            nudr.Value = CType([override], OptionColor).nudr.Value
            nudg.Value = CType([override], OptionColor).nudg.Value
            nudb.Value = CType([override], OptionColor).nudb.Value
            nuda.Value = CType([override], OptionColor).nuda.Value
        End If
    End Sub


    ''' <summary>
    ''' Black mode writes as 000000FF. All channels are locked so the stored values always stay pure
    ''' black.
    ''' </summary>
    Private Sub radb_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles radb.CheckedChanged

        If radb.Checked Then
            nuda.Value = 255
            nudr.Value = 0
            nudb.Value = 0
            nudg.Value = 0
            nuda.Enabled = False
            nudr.Enabled = False
            nudg.Enabled = False
            nudb.Enabled = False
        End If

    End Sub

    Private Sub radw_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles radw.CheckedChanged

        If radw.Checked Then
            ' White mode is FFFFFFFF; like black, it is fully opaque and locked.
            nuda.Value = 255
            nudr.Value = 255
            nudb.Value = 255
            nudg.Value = 255
            nuda.Enabled = False
            nudr.Enabled = False
            nudg.Enabled = False
            nudb.Enabled = False
        End If

    End Sub

    Private Sub rada_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rada.CheckedChanged

        If (master IsNot Nothing) AndAlso rada.Checked Then
            ' The master's RGB average uses integer division. For example, 129+129+129=387 gives
            ' 129, which is above 128, so black is chosen; an average of exactly 128 gives white.
            If (Convert.ToInt64(master.nudr.Value + master.nudb.Value + master.nudg.Value) \ 3) > 128 Then
                nudr.Value = 0
                nudb.Value = 0
                nudg.Value = 0
            Else
                nudr.Value = 255
                nudb.Value = 255
                nudg.Value = 255
            End If
            ' Only alpha stays editable, which is the one value that the two-digit form of
            ' WriteOption keeps.
            nuda.Enabled = True
            nudr.Enabled = False
            nudg.Enabled = False
            nudb.Enabled = False
        End If

    End Sub

    Private Sub radf_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles radf.CheckedChanged

        ' Full mode unlocks every channel and keeps the current values, so switching from black or
        ' white starts from those colours.
        If radf.Checked Then
            nuda.Enabled = True
            nudr.Enabled = True
            nudg.Enabled = True
            nudb.Enabled = True
        End If

    End Sub

    Private Sub rad_clicked(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rada.Click, radb.Click, radf.Click, radw.Click
        cb.Checked = True
    End Sub

    Private Sub nud_changed(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles nuda.ValueChanged, nudb.ValueChanged, nudg.ValueChanged, nudr.ValueChanged
        ' cb is set only when a box has focus, so values set by code in ReadOption, GoDefault or
        ' the mode handlers do not mark the option.
        If nudr.ContainsFocus Or nudg.ContainsFocus Or nudb.ContainsFocus Or nuda.ContainsFocus Then
            cb.Checked = True
        End If
        ' Color.FromArgb takes alpha first, while the preview text is in the file's RRGGBBAA
        ' order.
        col.BackColor = Color.FromArgb(Convert.ToInt32(nuda.Value), Convert.ToInt32(nudr.Value), Convert.ToInt32(nudg.Value), Convert.ToInt32(nudb.Value))
        col.Text = Hex(nudr.Value).PadLeft(2, "0"c) & Hex(nudg.Value).PadLeft(2, "0"c) & Hex(nudb.Value).PadLeft(2, "0"c) & Hex(nuda.Value).PadLeft(2, "0"c)
        ' Black text is used on fairly opaque, brighter previews and white text otherwise, so the
        ' hex stays readable.
        If col.BackColor.A >= 64 AndAlso col.BackColor.GetBrightness() > 0.25 Then
            col.ForeColor = Color.Black
        Else
            col.ForeColor = Color.White
        End If

        ' This uses the same rule as rada_CheckedChanged, with this option acting as the master.
        ' Dependents in automatic mode follow its brightness whenever any channel changes.
        For Each dep As OptionBase.dependent In dependents
            Dim optcol As OptionColor = dep.cont
            If optcol.rada.Checked Then
                If (Convert.ToInt64(nudr.Value + nudb.Value + nudg.Value) \ 3) > 128 Then
                    optcol.nudr.Value = 0
                    optcol.nudb.Value = 0
                    optcol.nudg.Value = 0
                Else
                    optcol.nudr.Value = 255
                    optcol.nudb.Value = 255
                    optcol.nudg.Value = 255
                End If
            End If
        Next
        Depends()

    End Sub

    Public Overrides Sub GoDefault()
        Select Case opt_default
            Case radenum.black
                radb.Checked = True
            Case radenum.white
                radw.Checked = True
            Case radenum.full
                radf.Checked = True
                nudr.Value = opt_default_R
                nudg.Value = opt_default_G
                nudb.Value = opt_default_B
                nuda.Value = opt_default_A
            Case radenum.alpha
                rada.Checked = False 'change present non=white/black status so radiobutton calculates ideal
                rada.Checked = True
                nuda.Value = opt_default_A
        End Select
        MyBase.GoDefault()
    End Sub

    Private Sub but_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles but.Click
        ' The dialog starts from the current colour, including alpha.
        Form1.ColorDialog1.Color = Color.FromArgb(Convert.ToInt32(nuda.Value), Convert.ToInt32(nudr.Value), Convert.ToInt32(nudg.Value), Convert.ToInt32(nudb.Value))
        If Form1.ColorDialog1.ShowDialog() = Windows.Forms.DialogResult.OK Then
            cb.Checked = True
            ' Switching to full mode first means the picked RGB is not replaced by the black,
            ' white or automatic values. The dialog's colours are opaque, so alpha stays as set.
            radf.Checked = True
            nudr.Value = Form1.ColorDialog1.Color.R
            nudg.Value = Form1.ColorDialog1.Color.G
            nudb.Value = Form1.ColorDialog1.Color.B
        End If
    End Sub

    
End Class
