''' <summary>
''' Edits a reflection option made of two RGBA colors, a top and a bottom, each held in four numeric
''' up-down controls. ReadOption parses hex text into the eight controls. WriteOption turns them
''' back into "name = RRGGBBAA, RRGGBBAA". The value-changed handlers refresh the two color swatches
''' and call Depends. Choosing "no reflection" zeroes and disables all eight controls. The checkbox
''' cb gates whether WriteOption writes anything. TransferOver copies every control from override,
''' whose casts require it to be an OptionReflect.
''' </summary>
Public Class OptionReflect
    Inherits OptionBase

    Public Overrides Sub SetTips(ByVal tips As System.Windows.Forms.ToolTip)
        tips.SetToolTip(Me.rad0, "no reflection")
        tips.SetToolTip(Me.radf, "fully define colors")
        MyBase.SetTips(tips)
    End Sub

    ''' <summary>
    ''' A single value applies to both colors, so "80808080" sets top and bottom alike. Two comma
    ''' parts are each parsed as hex, and HexNumber allows surrounding whitespace, so the ", " that
    ''' WriteOption emits reads back. Any other part count throws parsefailure.
    ''' </summary>
    Public Overrides Sub ReadOption(ByVal optvalue As String)
        Dim parts() As String = optvalue.Split(","c)
        If parts.Length = 1 Then
            ReDim Preserve parts(1)
            parts(1) = parts(0)
        End If

        If parts.Length = 2 Then
            Dim top As Int64 = Int64.Parse(parts(0), System.Globalization.NumberStyles.HexNumber)
            Dim bottom As Int64 = Int64.Parse(parts(1), System.Globalization.NumberStyles.HexNumber)

            ' Only when both values are zero is no reflection selected. If just one is zero, the
            ' fully defined branch is used with that color all zeros.
            If top = 0 AndAlso bottom = 0 Then
                Me.rad0.Checked = True
                Me.nudrt.Value = 0D : Me.nudgt.Value = 0D : Me.nudbt.Value = 0D : Me.nudat.Value = 0D
                Me.nudrb.Value = 0D : Me.nudgb.Value = 0D : Me.nudbb.Value = 0D : Me.nudab.Value = 0D
            Else
                Me.radf.Checked = True
                ' Bits 31–24 give red, 23–16 green, 15–8 blue and 7–0 alpha. For example, 666666FF
                ' gives R=G=B=102 and A=255. Bits above 32 are dropped by the masks.
                Me.nudrt.Value = (top >> 24) And &HFFL
                Me.nudgt.Value = (top >> 16) And &HFFL
                Me.nudbt.Value = (top >> 8) And &HFFL
                Me.nudat.Value = (top >> 0) And &HFFL
                Me.nudrb.Value = (bottom >> 24) And &HFFL
                Me.nudgb.Value = (bottom >> 16) And &HFFL
                Me.nudbb.Value = (bottom >> 8) And &HFFL
                Me.nudab.Value = (bottom >> 0) And &HFFL
            End If

            ' Reading a value always marks the option as set, even for the zero case.
            Me.cb.Checked = True
        Else
            Throw New OptionException(OptionException.reasons.parsefailure)
        End If

        Me.ClearDependents()
    End Sub

    Public Overrides Sub WriteOption(ByRef writer As System.IO.TextWriter)
        If Me.cb.Checked Then
            If rad0.Checked Then
                ' Writes "0,0", which ReadOption maps back to the no-reflection radio.
                writer.WriteLine("{0} = 0,0", Me.opt_name)
            Else
                ' Each channel is padded to two hex digits, so 10 becomes "0A". The R, G, B, A
                ' order matches the shifts in ReadOption.
                writer.WriteLine("{0} = {1}{2}{3}{4}, {5}{6}{7}{8}", Me.opt_name, Hex(Me.nudrt.Value).PadLeft(2, "0"c), Hex(Me.nudgt.Value).PadLeft(2, "0"c), Hex(Me.nudbt.Value).PadLeft(2, "0"c), Hex(Me.nudat.Value).PadLeft(2, "0"c), Hex(Me.nudrb.Value).PadLeft(2, "0"c), Hex(Me.nudgb.Value).PadLeft(2, "0"c), Hex(Me.nudbb.Value).PadLeft(2, "0"c), Hex(Me.nudab.Value).PadLeft(2, "0"c))
            End If
        End If
    End Sub

    Public Sub TransferOver()
        If Not Me.override Is Nothing Then
            ' cb is read without a cast, unlike the controls below.
            Me.cb.Checked = Me.override.cb.Checked
            Me.rad0.Checked = DirectCast(Me.override, OptionReflect).rad0.Checked
            Me.radf.Checked = DirectCast(Me.override, OptionReflect).radf.Checked
            Me.nudrt.Value = DirectCast(Me.override, OptionReflect).nudrt.Value
            Me.nudgt.Value = DirectCast(Me.override, OptionReflect).nudgt.Value
            Me.nudbt.Value = DirectCast(Me.override, OptionReflect).nudbt.Value
            Me.nudat.Value = DirectCast(Me.override, OptionReflect).nudat.Value
            Me.nudrb.Value = DirectCast(Me.override, OptionReflect).nudrb.Value
            Me.nudgb.Value = DirectCast(Me.override, OptionReflect).nudgb.Value
            Me.nudbb.Value = DirectCast(Me.override, OptionReflect).nudbb.Value
            Me.nudab.Value = DirectCast(Me.override, OptionReflect).nudab.Value
        End If
    End Sub

    ''' <summary>
    ''' Values are zeroed before the controls are disabled. Each assignment that changes a value
    ''' raises the value-changed handlers, which repaint the swatches. Selecting radf later
    ''' re-enables the controls but leaves them at zero.
    ''' </summary>
    Private Sub rad0_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rad0.CheckedChanged
        If Me.rad0.Checked Then
            Me.nudat.Value = 0D
            Me.nudrt.Value = 0D
            Me.nudbt.Value = 0D
            Me.nudgt.Value = 0D
            Me.nudat.Enabled = False
            Me.nudrt.Enabled = False
            Me.nudgt.Enabled = False
            Me.nudbt.Enabled = False
            Me.nudab.Value = 0D
            Me.nudrb.Value = 0D
            Me.nudbb.Value = 0D
            Me.nudgb.Value = 0D
            Me.nudab.Enabled = False
            Me.nudrb.Enabled = False
            Me.nudgb.Enabled = False
            Me.nudbb.Enabled = False
        End If
    End Sub

    Private Sub radf_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles radf.CheckedChanged
        If Me.radf.Checked Then
            Me.nudat.Enabled = True
            Me.nudrt.Enabled = True
            Me.nudgt.Enabled = True
            Me.nudbt.Enabled = True
            Me.nudab.Enabled = True
            Me.nudrb.Enabled = True
            Me.nudgb.Enabled = True
            Me.nudbb.Enabled = True
        End If
    End Sub

    ''' <summary>
    ''' Any user click on either radio marks the option as set. Setting Checked from code does not
    ''' raise Click.
    ''' </summary>
    Private Sub rad_clicked(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles radf.Click, rad0.Click
        Me.cb.Checked = True
    End Sub

    Private Sub nudt_changed(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles nudat.ValueChanged, nudbt.ValueChanged, nudgt.ValueChanged, nudrt.ValueChanged
        ' Only edits made while one of these controls has focus tick cb. Values set by ReadOption,
        ' GoDefault or the zeroing in rad0_CheckedChanged therefore do not mark the option by
        ' themselves.
        If Me.nudrt.ContainsFocus Or Me.nudgt.ContainsFocus Or Me.nudbt.ContainsFocus Or Me.nudat.ContainsFocus Then
            Me.cb.Checked = True
        End If
        ' FromArgb takes alpha first, while the label text shows RRGGBBAA.
        Me.colt.BackColor = Color.FromArgb(Me.nudat.Value, Me.nudrt.Value, Me.nudgt.Value, Me.nudbt.Value)
        Me.colt.Text = Hex(Me.nudrt.Value).PadLeft(2, "0"c) + Hex(Me.nudgt.Value).PadLeft(2, "0"c) + Hex(Me.nudbt.Value).PadLeft(2, "0"c) + Hex(Me.nudat.Value).PadLeft(2, "0"c)
        Me.Depends()
    End Sub

    Private Sub nudb_changed(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles nudab.ValueChanged, nudbb.ValueChanged, nudgb.ValueChanged, nudrb.ValueChanged
        If Me.nudrb.ContainsFocus Or Me.nudgb.ContainsFocus Or Me.nudbb.ContainsFocus Or Me.nudab.ContainsFocus Then
            Me.cb.Checked = True
        End If
        Me.colb.BackColor = Color.FromArgb(Me.nudab.Value, Me.nudrb.Value, Me.nudgb.Value, Me.nudbb.Value)
        Me.colb.Text = Hex(Me.nudrb.Value).PadLeft(2, "0"c) + Hex(Me.nudgb.Value).PadLeft(2, "0"c) + Hex(Me.nudbb.Value).PadLeft(2, "0"c) + Hex(Me.nudab.Value).PadLeft(2, "0"c)
        Me.Depends()
    End Sub

    Public Overrides Sub GoDefault()
        ' The defaults are top 102,102,102,255 ("666666FF") and bottom 170,170,170,51
        ' ("AAAAAA33"). The base GoDefault runs after they are set.
        Me.radf.Checked = True
        Me.nudrt.Value = 102D
        Me.nudgt.Value = 102D
        Me.nudbt.Value = 102D
        Me.nudat.Value = 255D
        Me.nudrb.Value = 170D
        Me.nudgb.Value = 170D
        Me.nudbb.Value = 170D
        Me.nudab.Value = 51D
        MyBase.GoDefault()
    End Sub

    Private Sub butt_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles butt.Click
        ' The shared dialog is preloaded with the current top color. On OK, it forces full mode
        ' and copies all four channels, including alpha, into the top controls.
        Form1.ColorDialog1.Color = Color.FromArgb(Me.nudat.Value, Me.nudrt.Value, Me.nudgt.Value, Me.nudbt.Value)
        If Form1.ColorDialog1.ShowDialog = DialogResult.OK Then
            Me.cb.Checked = True
            Me.radf.Checked = True
            Me.nudrt.Value = Form1.ColorDialog1.Color.R
            Me.nudgt.Value = Form1.ColorDialog1.Color.G
            Me.nudbt.Value = Form1.ColorDialog1.Color.B
            Me.nudat.Value = Form1.ColorDialog1.Color.A
        End If
    End Sub

    Private Sub butb_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles butb.Click
        ' This mirrors butt_Click for the bottom color controls.
        Form1.ColorDialog1.Color = Color.FromArgb(Me.nudab.Value, Me.nudrb.Value, Me.nudgb.Value, Me.nudbb.Value)
        If Form1.ColorDialog1.ShowDialog = DialogResult.OK Then
            Me.cb.Checked = True
            Me.radf.Checked = True
            Me.nudrb.Value = Form1.ColorDialog1.Color.R
            Me.nudgb.Value = Form1.ColorDialog1.Color.G
            Me.nudbb.Value = Form1.ColorDialog1.Color.B
            Me.nudab.Value = Form1.ColorDialog1.Color.A
        End If
    End Sub
End Class
