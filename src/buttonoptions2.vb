''' <summary>
''' Lets the user edit three colours (numbered 1 to 3) of whichever OptionButton2 is currently
''' active. Each colour has a set of preset radio buttons and four spinners (red, green, blue,
''' alpha). ButtonClicked picks the active button and calls UpdateForm, which loads its stored
''' colours and radio choices into the controls. After that, every radio and spinner handler writes
''' its change back into activebutton's colr/colc fields and calls its Depends method. Spinner
''' handlers also call Raise. Colours 2 and 3 in "alpha" mode take black or white from colour 1's
''' brightness, so edits to colour 1 flow into them.
''' </summary>
Public Class buttonoptions2
    ''' <summary>
    ''' Every handler that writes back checks this for Nothing first, so the controls can change
    ''' before any button is chosen without raising an error.
    ''' </summary>
    Public activebutton As OptionButton2 = Nothing
    ''' <summary>
    ''' ButtonClicked walks every entry, so the caller must assign this array, with no Nothing
    ''' entries, before the first click.
    ''' </summary>
    Public buttons() As OptionButton2 = Nothing
    Sub New()

        ' This call is required by the Windows Form Designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.

    End Sub
    ''' <summary>
    ''' Requires activebutton to be set, because it is read without a Nothing check.
    ''' </summary>
    Public Sub UpdateForm()
        ' The colours are copied into locals first because each radio and spinner assignment below
        ' fires a handler that overwrites activebutton.colc1 to colc3 with partly updated values.
        Dim coltext As Color = activebutton.colc1
        Dim colout As Color = activebutton.colc2
        Dim colshad As Color = activebutton.colc3
        ' Colour 1 has only black, white and full radios, so alpha or off values of colr1 select
        ' nothing here.
        Select Case activebutton.colr1
            Case OptionColor.radenum.black
                radb1.Checked = True
            Case OptionColor.radenum.white
                radw1.Checked = True
            Case OptionColor.radenum.full
                radf1.Checked = True
        End Select
        ' Spinners are written after the radio so that the stored colour wins over the preset
        ' values the radio handler just put in.
        nudr1.Value = coltext.R
        nudg1.Value = coltext.G
        nudb1.Value = coltext.B
        nuda1.Value = coltext.A
        Select Case activebutton.colr2
            Case OptionColor.radenum.black
                radb2.Checked = True
            Case OptionColor.radenum.white
                radw2.Checked = True
            Case OptionColor.radenum.full
                radf2.Checked = True
            Case OptionColor.radenum.alpha
                rada2.Checked = True
            Case OptionColor.radenum.off
                rado2.Checked = True
        End Select
        nudr2.Value = colout.R
        nudg2.Value = colout.G
        nudb2.Value = colout.B
        nuda2.Value = colout.A
        Select Case activebutton.colr3
            Case OptionColor.radenum.black
                radb3.Checked = True
            Case OptionColor.radenum.white
                radw3.Checked = True
            Case OptionColor.radenum.full
                radf3.Checked = True
            Case OptionColor.radenum.alpha
                rada3.Checked = True
            Case OptionColor.radenum.off
                rado3.Checked = True
        End Select
        nudr3.Value = colshad.R
        nudg3.Value = colshad.G
        nudb3.Value = colshad.B
        nuda3.Value = colshad.A
    End Sub
    ''' <summary>
    ''' Makes sender the only button whose rb is checked, then shows its colours.
    ''' </summary>
    Public Sub ButtonClicked(ByRef sender As OptionButton2)
        Dim i As Integer
        For i = 0 To buttons.Length - 1
            ' This is a reference comparison, so only the very same object is skipped.
            If buttons(i) IsNot sender Then
                buttons(i).rb.Checked = False
            End If
        Next
        sender.rb.Checked = True
        activebutton = sender
        UpdateForm()
    End Sub

    ''' <summary>
    ''' The spinners are set while activebutton is still attached, so each assignment fires
    ''' nud1_changed and stores the colour as it changes. Opaque black ends up in colc1 before colr1
    ''' and Depends are updated.
    ''' </summary>
    Private Sub radb1_CheckedChanged(sender As Object, e As System.EventArgs) Handles radb1.CheckedChanged
        If radb1.Checked Then
            nuda1.Value = 255
            nudr1.Value = 0
            nudb1.Value = 0
            nudg1.Value = 0
            ' Disabling the spinners keeps the preset fixed until a different radio is chosen.
            nuda1.Enabled = False
            nudr1.Enabled = False
            nudg1.Enabled = False
            nudb1.Enabled = False
            If Not activebutton Is Nothing Then
                activebutton.colr1 = OptionColor.radenum.black
                activebutton.Depends()
            End If
        End If
    End Sub

    Private Sub radw1_CheckedChanged(sender As Object, e As System.EventArgs) Handles radw1.CheckedChanged
        If radw1.Checked Then
            nuda1.Value = 255
            nudr1.Value = 255
            nudb1.Value = 255
            nudg1.Value = 255
            nuda1.Enabled = False
            nudr1.Enabled = False
            nudg1.Enabled = False
            nudb1.Enabled = False
            If Not activebutton Is Nothing Then
                activebutton.colr1 = OptionColor.radenum.white
                activebutton.Depends()
            End If
        End If
    End Sub

    ''' <summary>
    ''' The "full" preset keeps whatever values are already in the spinners and only unlocks them
    ''' for editing.
    ''' </summary>
    Private Sub radf1_CheckedChanged(sender As Object, e As System.EventArgs) Handles radf1.CheckedChanged
        If radf1.Checked Then
            nuda1.Enabled = True
            nudr1.Enabled = True
            nudg1.Enabled = True
            nudb1.Enabled = True
            If Not activebutton Is Nothing Then
                activebutton.colr1 = OptionColor.radenum.full
                activebutton.Depends()
            End If
        End If
    End Sub

    ''' <summary>
    ''' Colour 2's black, white and full handlers mirror colour 1's, but they act on the second
    ''' spinner set and on colr2.
    ''' </summary>
    Private Sub radb2_CheckedChanged(sender As Object, e As System.EventArgs) Handles radb2.CheckedChanged
        If radb2.Checked Then
            nuda2.Value = 255
            nudr2.Value = 0
            nudb2.Value = 0
            nudg2.Value = 0
            nuda2.Enabled = False
            nudr2.Enabled = False
            nudg2.Enabled = False
            nudb2.Enabled = False
            If Not activebutton Is Nothing Then
                activebutton.colr2 = OptionColor.radenum.black
                activebutton.Depends()
            End If
        End If
    End Sub

    Private Sub radw2_CheckedChanged(sender As Object, e As System.EventArgs) Handles radw2.CheckedChanged
        If radw2.Checked Then
            nuda2.Value = 255
            nudr2.Value = 255
            nudb2.Value = 255
            nudg2.Value = 255
            nuda2.Enabled = False
            nudr2.Enabled = False
            nudg2.Enabled = False
            nudb2.Enabled = False
            If Not activebutton Is Nothing Then
                activebutton.colr2 = OptionColor.radenum.white
                activebutton.Depends()
            End If
        End If
    End Sub

    Private Sub radf2_CheckedChanged(sender As Object, e As System.EventArgs) Handles radf2.CheckedChanged
        If radf2.Checked Then
            nuda2.Enabled = True
            nudr2.Enabled = True
            nudg2.Enabled = True
            nudb2.Enabled = True
            If Not activebutton Is Nothing Then
                activebutton.colr2 = OptionColor.radenum.full
                activebutton.Depends()
            End If
        End If
    End Sub

    ''' <summary>
    ''' Colour 3's presets follow the same pattern, acting on the third spinner set and on colr3.
    ''' </summary>
    Private Sub radb3_CheckedChanged(sender As Object, e As System.EventArgs) Handles radb3.CheckedChanged
        If radb3.Checked Then
            nuda3.Value = 255
            nudr3.Value = 0
            nudb3.Value = 0
            nudg3.Value = 0
            nuda3.Enabled = False
            nudr3.Enabled = False
            nudg3.Enabled = False
            nudb3.Enabled = False
            If Not activebutton Is Nothing Then
                activebutton.colr3 = OptionColor.radenum.black
                activebutton.Depends()
            End If
        End If
    End Sub

    Private Sub radw3_CheckedChanged(sender As Object, e As System.EventArgs) Handles radw3.CheckedChanged
        If radw3.Checked Then
            nuda3.Value = 255
            nudr3.Value = 255
            nudb3.Value = 255
            nudg3.Value = 255
            nuda3.Enabled = False
            nudr3.Enabled = False
            nudg3.Enabled = False
            nudb3.Enabled = False
            If Not activebutton Is Nothing Then
                activebutton.colr3 = OptionColor.radenum.white
                activebutton.Depends()
            End If
        End If
    End Sub

    Private Sub radf3_CheckedChanged(sender As Object, e As System.EventArgs) Handles radf3.CheckedChanged
        If radf3.Checked Then
            nuda3.Enabled = True
            nudr3.Enabled = True
            nudg3.Enabled = True
            nudb3.Enabled = True
            If Not activebutton Is Nothing Then
                activebutton.colr3 = OptionColor.radenum.full
                activebutton.Depends()
            End If
        End If
    End Sub

    ''' <summary>
    ''' Colour 2 contrasts with colour 1. Take colour 1 as r=200, g=150, b=40: 390 \ 3 = 130, which
    ''' is above 128, so colour 2 becomes black. For grey 128,128,128 the average is exactly 128, so
    ''' it becomes white. Only alpha stays editable.
    ''' </summary>
    Private Sub rada2_CheckedChanged(sender As Object, e As System.EventArgs) Handles rada2.CheckedChanged
        If rada2.Checked Then
            ' \ is integer division, so a fractional average is truncated before the comparison.
            If (nudr1.Value + nudb1.Value + nudg1.Value) \ 3 > 128 Then
                nudr2.Value = 0
                nudb2.Value = 0
                nudg2.Value = 0
            Else
                nudr2.Value = 255
                nudb2.Value = 255
                nudg2.Value = 255
            End If
            nuda2.Enabled = True
            nudr2.Enabled = False
            nudg2.Enabled = False
            nudb2.Enabled = False
            If Not activebutton Is Nothing Then
                activebutton.colr2 = OptionColor.radenum.alpha
                activebutton.Depends()
            End If
        End If
    End Sub

    ''' <summary>
    ''' This is the same contrast rule as rada2, applied to colour 3 and again based on colour 1's
    ''' channels.
    ''' </summary>
    Private Sub rada3_CheckedChanged(sender As Object, e As System.EventArgs) Handles rada3.CheckedChanged
        If rada3.Checked Then
            If (nudr1.Value + nudb1.Value + nudg1.Value) \ 3 > 128 Then
                nudr3.Value = 0
                nudb3.Value = 0
                nudg3.Value = 0
            Else
                nudr3.Value = 255
                nudb3.Value = 255
                nudg3.Value = 255
            End If
            nuda3.Enabled = True
            nudr3.Enabled = False
            nudg3.Enabled = False
            nudb3.Enabled = False
            If Not activebutton Is Nothing Then
                activebutton.colr3 = OptionColor.radenum.alpha
                activebutton.Depends()
            End If
        End If
    End Sub

    ''' <summary>
    ''' "Off" sets only alpha to 0, so colour 3 becomes fully transparent but keeps its earlier red,
    ''' green and blue values.
    ''' </summary>
    Private Sub rado3_CheckedChanged(sender As Object, e As System.EventArgs) Handles rado3.CheckedChanged
        If rado3.Checked Then
            nuda3.Value = 0
            nuda3.Enabled = False
            nudr3.Enabled = False
            nudg3.Enabled = False
            nudb3.Enabled = False
            If Not activebutton Is Nothing Then
                activebutton.colr3 = OptionColor.radenum.off
                activebutton.Depends()
            End If
        End If
    End Sub

    ''' <summary>
    ''' This is the same as rado3, but for colour 2.
    ''' </summary>
    Private Sub rado2_CheckedChanged(sender As Object, e As System.EventArgs) Handles rado2.CheckedChanged
        If rado2.Checked Then
            nuda2.Value = 0
            nuda2.Enabled = False
            nudr2.Enabled = False
            nudg2.Enabled = False
            nudb2.Enabled = False
            If Not activebutton Is Nothing Then
                activebutton.colr2 = OptionColor.radenum.off
                activebutton.Depends()
            End If
        End If
    End Sub

    ''' <summary>
    ''' Click fires only for user input, not when UpdateForm sets Checked. So choosing a button does
    ''' not set activebutton.cb, but a user's radio click does.
    ''' </summary>
    Private Sub rad_clicked(sender As Object, e As System.EventArgs) Handles rado2.Click, rada2.Click, radb2.Click, radf2.Click, radw2.Click, radb1.Click, radf1.Click, radw1.Click, radf3.Click, radw3.Click, radb3.Click, rada3.Click, rado3.Click
        If Not activebutton Is Nothing Then activebutton.cb.Checked = True
    End Sub

    ''' <summary>
    ''' Rebuilds the colour 1 swatch from the spinners, stores it in activebutton.colc1, and
    ''' recomputes colours 2 and 3 when they are in alpha mode.
    ''' </summary>
    Private Sub nud1_changed(sender As Object, e As System.EventArgs) Handles nuda1.ValueChanged, nudb1.ValueChanged, nudg1.ValueChanged, nudr1.ValueChanged
        ' Focus separates user typing from programmatic changes made by UpdateForm or the preset
        ' handlers, and only user typing sets cb.
        If nudr1.ContainsFocus Or nudg1.ContainsFocus Or nudb1.ContainsFocus Or nuda1.ContainsFocus Then
            If Not activebutton Is Nothing Then
                activebutton.cb.Checked = True
            End If
        End If
        ' FromArgb takes alpha first. The spinner values are converted to Integer for this call.
        col1.BackColor = System.Drawing.Color.FromArgb(nuda1.Value, nudr1.Value, nudg1.Value, nudb1.Value)
        ' The label shows RRGGBBAA, each channel padded to two hex digits. For example, r=255,
        ' g=0, b=16, a=255 gives "FF0010FF".
        col1.Text = Hex(nudr1.Value).PadLeft(2, "0") + Hex(nudg1.Value).PadLeft(2, "0") + Hex(nudb1.Value).PadLeft(2, "0") + Hex(nuda1.Value).PadLeft(2, "0")
        If Not activebutton Is Nothing Then
            activebutton.colc1 = col1.BackColor
        End If
        ' Text is black on mostly transparent or lighter swatches and white otherwise. Pure blue
        ' has brightness 0.5, so it gets black text. Grey 50,50,50 has brightness about 0.196, so
        ' it gets white text.
        If col1.BackColor.A < 64 OrElse col1.BackColor.GetBrightness > 0.25 Then
            col1.ForeColor = System.Drawing.Color.Black
        Else
            col1.ForeColor = System.Drawing.Color.White
        End If
        ' Writing these spinners fires nud2_changed, which stores the new contrast colour in
        ' colc2.
        If rada2.Checked Then
            If (nudr1.Value + nudb1.Value + nudg1.Value) \ 3 > 128 Then
                nudr2.Value = 0
                nudb2.Value = 0
                nudg2.Value = 0
            Else
                nudr2.Value = 255
                nudb2.Value = 255
                nudg2.Value = 255
            End If
        End If

        If rada3.Checked Then
            If (nudr1.Value + nudb1.Value + nudg1.Value) \ 3 > 128 Then
                nudr3.Value = 0
                nudb3.Value = 0
                nudg3.Value = 0
            Else
                nudr3.Value = 255
                nudb3.Value = 255
                nudg3.Value = 255
            End If
        End If
        ' Depends runs before Raise, once the new colc1 and any alpha-driven colours have been
        ' stored.
        If Not activebutton Is Nothing Then
            activebutton.Depends()
            activebutton.Raise()
        End If
    End Sub

    ''' <summary>
    ''' This works like nud1_changed, but it affects no other colour, because only colour 1 drives
    ''' the alpha presets.
    ''' </summary>
    Private Sub nud2_changed(sender As Object, e As System.EventArgs) Handles nuda2.ValueChanged, nudb2.ValueChanged, nudg2.ValueChanged, nudr2.ValueChanged
        If nudr2.ContainsFocus Or nudg2.ContainsFocus Or nudb2.ContainsFocus Or nuda2.ContainsFocus Then
            If Not activebutton Is Nothing Then
                activebutton.cb.Checked = True
            End If
        End If
        col2.BackColor = System.Drawing.Color.FromArgb(nuda2.Value, nudr2.Value, nudg2.Value, nudb2.Value)
        col2.Text = Hex(nudr2.Value).PadLeft(2, "0") + Hex(nudg2.Value).PadLeft(2, "0") + Hex(nudb2.Value).PadLeft(2, "0") + Hex(nuda2.Value).PadLeft(2, "0")
        If Not activebutton Is Nothing Then
            activebutton.colc2 = col2.BackColor
        End If
        If col2.BackColor.A < 64 OrElse col2.BackColor.GetBrightness > 0.25 Then
            col2.ForeColor = System.Drawing.Color.Black
        Else
            col2.ForeColor = System.Drawing.Color.White
        End If
        If Not activebutton Is Nothing Then
            activebutton.Depends()
            activebutton.Raise()
        End If
    End Sub

    ''' <summary>
    ''' This is the same as nud2_changed, for colour 3.
    ''' </summary>
    Private Sub nud3_changed(sender As Object, e As System.EventArgs) Handles nuda3.ValueChanged, nudb3.ValueChanged, nudg3.ValueChanged, nudr3.ValueChanged
        If nudr3.ContainsFocus Or nudg3.ContainsFocus Or nudb3.ContainsFocus Or nuda3.ContainsFocus Then
            If Not activebutton Is Nothing Then
                activebutton.cb.Checked = True
            End If
        End If
        col3.BackColor = System.Drawing.Color.FromArgb(nuda3.Value, nudr3.Value, nudg3.Value, nudb3.Value)
        col3.Text = Hex(nudr3.Value).PadLeft(2, "0") + Hex(nudg3.Value).PadLeft(2, "0") + Hex(nudb3.Value).PadLeft(2, "0") + Hex(nuda3.Value).PadLeft(2, "0")
        If Not activebutton Is Nothing Then
            activebutton.colc3 = col3.BackColor
        End If
        If col3.BackColor.A < 64 OrElse col3.BackColor.GetBrightness > 0.25 Then
            col3.ForeColor = System.Drawing.Color.Black
        Else
            col3.ForeColor = System.Drawing.Color.White
        End If
        If Not activebutton Is Nothing Then
            activebutton.Depends()
            activebutton.Raise()
        End If
    End Sub

    ''' <summary>
    ''' The dialog starts from the current spinner colour. Cancelling leaves the spinners and the
    ''' button untouched.
    ''' </summary>
    Private Sub but1_Click(sender As System.Object, e As System.EventArgs) Handles but1.Click
        Form1.ColorDialog1.Color = Color.FromArgb(nuda1.Value, nudr1.Value, nudg1.Value, nudb1.Value)
        If Form1.ColorDialog1.ShowDialog = Windows.Forms.DialogResult.OK Then
            If Not activebutton Is Nothing Then activebutton.cb.Checked = True
            ' Switch to full before copying the picked values. A preset radio that was still
            ' checked would otherwise keep the spinners disabled, and checking it later would
            ' overwrite them. The dialog's colours are opaque, so alpha stays as set.
            radf1.Checked = True
            nudr1.Value = Form1.ColorDialog1.Color.R
            nudg1.Value = Form1.ColorDialog1.Color.G
            nudb1.Value = Form1.ColorDialog1.Color.B
        End If
    End Sub

    ''' <summary>
    ''' This uses the same steps and order as but1_Click, for colour 2. Checking radf2 first unlocks
    ''' the spinners, and it also takes colour 2 out of alpha mode, so later edits to colour 1 no
    ''' longer overwrite it.
    ''' </summary>
    Private Sub but2_Click(sender As System.Object, e As System.EventArgs) Handles but2.Click
        Form1.ColorDialog1.Color = Color.FromArgb(nuda2.Value, nudr2.Value, nudg2.Value, nudb2.Value)
        If Form1.ColorDialog1.ShowDialog = Windows.Forms.DialogResult.OK Then
            If Not activebutton Is Nothing Then activebutton.cb.Checked = True
            radf2.Checked = True
            nudr2.Value = Form1.ColorDialog1.Color.R
            nudg2.Value = Form1.ColorDialog1.Color.G
            nudb2.Value = Form1.ColorDialog1.Color.B
        End If
    End Sub

    ''' <summary>
    ''' This is the same as but2_Click, for colour 3. It switches colour 3 to full before copying
    ''' red, green and blue from the dialog.
    ''' </summary>
    Private Sub but3_Click(sender As System.Object, e As System.EventArgs) Handles but3.Click
        Form1.ColorDialog1.Color = Color.FromArgb(nuda3.Value, nudr3.Value, nudg3.Value, nudb3.Value)
        If Form1.ColorDialog1.ShowDialog = Windows.Forms.DialogResult.OK Then
            If Not activebutton Is Nothing Then activebutton.cb.Checked = True
            radf3.Checked = True
            nudr3.Value = Form1.ColorDialog1.Color.R
            nudg3.Value = Form1.ColorDialog1.Color.G
            nudb3.Value = Form1.ColorDialog1.Color.B
        End If
    End Sub
End Class
