''' <summary>
''' An editor panel that shows and changes the settings of one OptionButton at a time. ButtonClicked
''' makes a button active, clears rb on the other entries in buttons, and calls UpdateForm to copy
''' the button's position, size, zoom, file name, type and three colour sets into the controls. The
''' control event handlers then write edits back to activebutton, call Depends and Raise on it, and
''' check its cb box when the user made the change. Each colour set has mode radios that preset or
''' lock its channel spinners; in alpha mode, sets 2 and 3 take their RGB from set 1's brightness.
''' buttons must be assigned before ButtonClicked runs, and a button must be active before a
''' colour-picker button is used.
''' </summary>
Public Class buttonoptions

    ''' <summary>
    ''' The button being edited; Nothing until ButtonClicked runs. Every handler except the three
    ''' colour-picker buttons checks for Nothing before touching it.
    ''' </summary>
    Public activebutton As OptionButton = Nothing
    ''' <summary>
    ''' ButtonClicked walks every index of this array, so it must be assigned and hold no Nothing
    ''' entries before any button is clicked.
    ''' </summary>
    Public buttons() As OptionButton = Nothing 'this array must be set manually
    Private hasSet As Boolean = False
    Public theme_name As TextBox = Nothing
    Public base_dir As TextBox = Nothing

    ''' <summary>
    ''' Setting the property also shows or hides butf, so the flag and that button's visibility stay
    ''' in step; writing hasSet directly would skip that.
    ''' </summary>
    Public Property hasSetButton() As Boolean
        Get
            Return hasSet
        End Get
        Set(ByVal value As Boolean)
            hasSet = value
            butf.Visible = value
        End Set
    End Property

    ''' <summary>
    ''' Requires activebutton to be set. Every assignment below raises the matching control handler,
    ''' and those handlers write the same values back into activebutton and call Depends and Raise.
    ''' The focus and Modified tests in those handlers decide whether cb gets checked. A value
    ''' outside a spinner's Minimum to Maximum range makes NumericUpDown throw.
    ''' </summary>
    Public Sub UpdateForm()
        nudx.Value = activebutton.x
        nudy.Value = activebutton.y
        nudw.Value = activebutton.w
        nudh.Value = activebutton.h
        nudz.Value = activebutton.zoom
        txtf.Text = activebutton.filename


        ' True selects radi and False selects radb; rad_CheckedChanged then writes radi.Checked
        ' back into type.
        If activebutton.type Then
            radi.Checked = True
        Else
            radb.Checked = True
        End If

        ' All three colours are copied before any colour control is touched. Setting a mode radio
        ' or a set 1 channel raises handlers that rewrite that set's spinners (and, in alpha mode,
        ' those of sets 2 and 3) and store the result in colc1 to colc3. Reading the button's
        ' colours later would pick up those overwritten values.
        Dim col1 As Color = activebutton.colc1
        Dim col2 As Color = activebutton.colc2
        Dim col3 As Color = activebutton.colc3

        ' Black, white and full select their radio. Any other mode leaves the current radio as it
        ' is; set 1 has no alpha-only or off radio.
        Select Case activebutton.colr1

            Case OptionColor.radenum.black
                radb1.Checked = True

            Case OptionColor.radenum.white
                radw1.Checked = True

            Case OptionColor.radenum.full
                radf1.Checked = True

        End Select
        ' The channels are set after the radio, so the saved colour, not the radio's preset, ends
        ' up in the spinners and in colc1. These writes can also recompute sets 2 and 3 while they
        ' are in alpha mode, which is why their colours were saved too.
        nudr1.Value = col1.R
        nudg1.Value = col1.G
        nudb1.Value = col1.B
        nuda1.Value = col1.A

        ' Sets 2 and 3 also have alpha-only and off.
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
        nudr2.Value = col2.R
        nudg2.Value = col2.G
        nudb2.Value = col2.B
        nuda2.Value = col2.A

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
        ' As with sets 1 and 2, these values are written after the radio so the saved colour wins
        ' over any preset.
        nudr3.Value = col3.R
        nudg3.Value = col3.G
        nudb3.Value = col3.B
        nuda3.Value = col3.A

    End Sub

    ''' <summary>
    ''' Identity (IsNot) decides which entry stays checked, so every array slot that holds sender
    ''' keeps rb checked. An empty array only checks sender.
    ''' </summary>
    Public Sub ButtonClicked(ByRef sender As OptionButton)
        Dim i As Integer = 0

        While i <= buttons.Length - 1
            If buttons(i) IsNot sender Then buttons(i).rb.Checked = False
            i = i + 1
        End While

        sender.rb.Checked = True

        ' activebutton is assigned before UpdateForm so the handlers fired by the refresh write
        ' into the new button. If this were done afterwards, the new values would be written into
        ' the previously active button.
        activebutton = sender
        Call UpdateForm()
    End Sub

    ''' <summary>
    ''' Fits three equal label widths into the space left in pano. Example: nudz.Right 400 and three
    ''' 50-wide labels leave a fixed part of 250. With pano.Width 451, each label becomes (451 -
    ''' 250) \ 3 = 67, and the 1-pixel remainder is dropped.
    ''' </summary>
    Public Sub ExpandBuffers()
        Dim len As Integer = nudz.Right - labs1.Width - labs2.Width - labs3.Width
        len = (pano.Width - len) \ 3
        labs1.Width = len
        labs2.Width = len
        labs3.Width = len
    End Sub

    ''' <summary>
    ''' TextChanged fires while the user types, before the value is committed. cb is checked only
    ''' when focus is in one of these spinners, so values set from code do not check it. The
    ''' ValueChanged handlers further down store the value itself.
    ''' </summary>
    Private Sub nud_TextChanged(ByVal sender As Object, ByVal e As EventArgs) Handles nudx.TextChanged, nudy.TextChanged, nudw.TextChanged, nudh.TextChanged, nudz.TextChanged
        If activebutton IsNot Nothing Then
            If (nudx.ContainsFocus OrElse nudy.ContainsFocus OrElse nudw.ContainsFocus OrElse nudh.ContainsFocus OrElse nudz.ContainsFocus) Then activebutton.cb.Checked = True
            activebutton.Depends()
        End If
    End Sub

    ''' <summary>
    ''' Modified is true only for user edits, so only those check cb. The file name is stored, and
    ''' Depends, RaiseFile and Raise run, for every change, including the one UpdateForm makes.
    ''' </summary>
    Private Sub text_TextChanged(ByVal sender As Object, ByVal e As EventArgs) Handles txtf.TextChanged
        If txtf.Modified AndAlso activebutton IsNot Nothing Then activebutton.cb.Checked = True
        If activebutton IsNot Nothing Then
            activebutton.filename = txtf.Text
            activebutton.Depends()
            activebutton.RaiseFile()
            activebutton.Raise()
        End If
    End Sub

    ''' <summary>
    ''' Handles both radios but always reads radi.Checked, so the stored type is the same whichever
    ''' radio raised the event.
    ''' </summary>
    Private Sub rad_CheckedChanged(ByVal sender As Object, ByVal e As EventArgs) Handles radi.CheckedChanged, radb.CheckedChanged
        If activebutton IsNot Nothing Then
            activebutton.type = radi.Checked
            activebutton.Depends()
            activebutton.RaiseFile()
            activebutton.Raise()
        End If
    End Sub

    ''' <summary>
    ''' Click comes from the user choosing a radio, not from code setting Checked, so only a user
    ''' choice checks cb here.
    ''' </summary>
    Private Sub RadClicked(ByVal sender As Object, ByVal e As EventArgs) Handles radi.Click, radb.Click
        If activebutton IsNot Nothing Then
            activebutton.cb.Checked = True
            activebutton.Depends()
        End If
    End Sub

    ''' <summary>
    ''' Black mode forces opaque black and locks all four channels. The value writes raise
    ''' nud1_changed, which stores colc1 before colr1 is set on the last line.
    ''' </summary>
    Private Sub radb1_CheckedChanged(ByVal sender As Object, ByVal e As EventArgs) Handles radb1.CheckedChanged
        If radb1.Checked Then
            nuda1.Value = 255
            nudr1.Value = 0
            nudb1.Value = 0
            nudg1.Value = 0
            nuda1.Enabled = False
            nudr1.Enabled = False
            nudg1.Enabled = False
            nudb1.Enabled = False
            If activebutton IsNot Nothing Then activebutton.colr1 = OptionColor.radenum.black
        End If
    End Sub

    ''' <summary>
    ''' White mode: same pattern as black, with 255 in every channel.
    ''' </summary>
    Private Sub radw1_CheckedChanged(ByVal sender As Object, ByVal e As EventArgs) Handles radw1.CheckedChanged
        If radw1.Checked Then
            nuda1.Value = 255
            nudr1.Value = 255
            nudb1.Value = 255
            nudg1.Value = 255
            nuda1.Enabled = False
            nudr1.Enabled = False
            nudg1.Enabled = False
            nudb1.Enabled = False
            If activebutton IsNot Nothing Then activebutton.colr1 = OptionColor.radenum.white
        End If
    End Sub

    ''' <summary>
    ''' Full mode only unlocks the channels, so the previous colour stays as the starting point.
    ''' </summary>
    Private Sub radf1_CheckedChanged(ByVal sender As Object, ByVal e As EventArgs) Handles radf1.CheckedChanged
        If radf1.Checked Then
            nuda1.Enabled = True
            nudr1.Enabled = True
            nudg1.Enabled = True
            nudb1.Enabled = True
            If activebutton IsNot Nothing Then activebutton.colr1 = OptionColor.radenum.full
        End If
    End Sub

    ''' <summary>
    ''' Set 2 modes follow the same pattern as set 1, with each handler recording its own mode in
    ''' colr2.
    ''' </summary>
    Private Sub radb2_CheckedChanged(ByVal sender As Object, ByVal e As EventArgs) Handles radb2.CheckedChanged
        If radb2.Checked Then
            nuda2.Value = 255
            nudr2.Value = 0
            nudb2.Value = 0
            nudg2.Value = 0
            nuda2.Enabled = False
            nudr2.Enabled = False
            nudg2.Enabled = False
            nudb2.Enabled = False
            If activebutton IsNot Nothing Then activebutton.colr2 = OptionColor.radenum.black
        End If
    End Sub

    Private Sub radw2_CheckedChanged(ByVal sender As Object, ByVal e As EventArgs) Handles radw2.CheckedChanged
        If radw2.Checked Then
            nuda2.Value = 255
            nudr2.Value = 255
            nudb2.Value = 255
            nudg2.Value = 255
            nuda2.Enabled = False
            nudr2.Enabled = False
            nudg2.Enabled = False
            nudb2.Enabled = False
            If activebutton IsNot Nothing Then activebutton.colr2 = OptionColor.radenum.white
        End If
    End Sub

    Private Sub radf2_CheckedChanged(ByVal sender As Object, ByVal e As EventArgs) Handles radf2.CheckedChanged
        If radf2.Checked Then
            nuda2.Enabled = True
            nudr2.Enabled = True
            nudg2.Enabled = True
            nudb2.Enabled = True
            If activebutton IsNot Nothing Then activebutton.colr2 = OptionColor.radenum.full
        End If
    End Sub

    ''' <summary>
    ''' Set 3 modes follow the same pattern as set 1, with each handler recording its own mode in
    ''' colr3.
    ''' </summary>
    Private Sub radb3_CheckedChanged(ByVal sender As Object, ByVal e As EventArgs) Handles radb3.CheckedChanged
        If radb3.Checked Then
            nuda3.Value = 255
            nudr3.Value = 0
            nudb3.Value = 0
            nudg3.Value = 0
            nuda3.Enabled = False
            nudr3.Enabled = False
            nudg3.Enabled = False
            nudb3.Enabled = False
            If activebutton IsNot Nothing Then activebutton.colr3 = OptionColor.radenum.black
        End If
    End Sub

    Private Sub radw3_CheckedChanged(ByVal sender As Object, ByVal e As EventArgs) Handles radw3.CheckedChanged
        If radw3.Checked Then
            nuda3.Value = 255
            nudr3.Value = 255
            nudb3.Value = 255
            nudg3.Value = 255
            nuda3.Enabled = False
            nudr3.Enabled = False
            nudg3.Enabled = False
            nudb3.Enabled = False
            If activebutton IsNot Nothing Then activebutton.colr3 = OptionColor.radenum.white
        End If
    End Sub

    Private Sub radf3_CheckedChanged(ByVal sender As Object, ByVal e As EventArgs) Handles radf3.CheckedChanged
        If radf3.Checked Then
            nuda3.Enabled = True
            nudr3.Enabled = True
            nudg3.Enabled = True
            nudb3.Enabled = True
            If activebutton IsNot Nothing Then activebutton.colr3 = OptionColor.radenum.full
        End If
    End Sub

    ''' <summary>
    ''' Alpha mode picks a contrasting RGB from set 1's average. For example, (200,150,100) sums to
    ''' 450, and 450 \ 3 = 150 is above 128, so the result is black. (200,100,40) gives 340 \ 3 =
    ''' 113, so the result is white, and an average of exactly 128 also gives white. Only alpha
    ''' stays editable.
    ''' </summary>
    Private Sub rada2_CheckedChanged(ByVal sender As Object, ByVal e As EventArgs) Handles rada2.CheckedChanged
        If rada2.Checked Then
            If CLng(nudr1.Value + nudb1.Value + nudg1.Value) \ 3 > 128 Then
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
            If activebutton IsNot Nothing Then activebutton.colr2 = OptionColor.radenum.alpha
        End If
    End Sub

    ''' <summary>
    ''' Set 3's alpha mode is also keyed to set 1, not set 2.
    ''' </summary>
    Private Sub rada3_CheckedChanged(ByVal sender As Object, ByVal e As EventArgs) Handles rada3.CheckedChanged
        If rada3.Checked Then
            If CLng(nudr1.Value + nudb1.Value + nudg1.Value) \ 3 > 128 Then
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
            If activebutton IsNot Nothing Then activebutton.colr3 = OptionColor.radenum.alpha
        End If
    End Sub

    ''' <summary>
    ''' Off mode sets alpha to 0 and locks every channel, but keeps the RGB values, so the colour
    ''' becomes fully transparent.
    ''' </summary>
    Private Sub rado3_CheckedChanged(ByVal sender As Object, ByVal e As EventArgs) Handles rado3.CheckedChanged
        If rado3.Checked Then
            nuda3.Value = 0
            nuda3.Enabled = False
            nudr3.Enabled = False
            nudg3.Enabled = False
            nudb3.Enabled = False
            If activebutton IsNot Nothing Then activebutton.colr3 = OptionColor.radenum.off
        End If
    End Sub

    Private Sub rado2_CheckedChanged(ByVal sender As Object, ByVal e As EventArgs) Handles rado2.CheckedChanged
        If rado2.Checked Then
            nuda2.Value = 0
            nuda2.Enabled = False
            nudr2.Enabled = False
            nudg2.Enabled = False
            nudb2.Enabled = False
            If activebutton IsNot Nothing Then activebutton.colr2 = OptionColor.radenum.off
        End If
    End Sub

    ''' <summary>
    ''' Shared Click handler for all 13 colour mode radios; it marks the button as changed only when
    ''' the user picks a mode.
    ''' </summary>
    Private Sub rad_clicked(ByVal sender As Object, ByVal e As EventArgs) Handles radw2.Click, radb2.Click, rada2.Click, rado2.Click, radf2.Click, radw3.Click, radf3.Click, rada3.Click, radb3.Click, rado3.Click, radb1.Click, radw1.Click, radf1.Click
        If activebutton IsNot Nothing Then activebutton.cb.Checked = True
    End Sub

    ''' <summary>
    ''' Runs once for each channel whose value actually changes, so a preset that changes four
    ''' channels runs it four times. The text is RRGGBBAA in hex; for example, r 255, g 128, b 0, a
    ''' 255 gives FF8000FF.
    ''' </summary>
    Private Sub nud1_changed(ByVal sender As Object, ByVal e As EventArgs) Handles nudr1.ValueChanged, nudg1.ValueChanged, nudb1.ValueChanged, nuda1.ValueChanged
        If (nudr1.ContainsFocus Or nudg1.ContainsFocus Or nudb1.ContainsFocus Or nuda1.ContainsFocus) Then
            If activebutton IsNot Nothing Then activebutton.cb.Checked = True
        End If


        col1.BackColor = Color.FromArgb(nuda1.Value, nudr1.Value, nudg1.Value, nudb1.Value)
        col1.Text = Hex(nudr1.Value).PadLeft(2, "0"c) + Hex(nudg1.Value).PadLeft(2, "0"c) + Hex(nudb1.Value).PadLeft(2, "0"c) + Hex(nuda1.Value).PadLeft(2, "0"c)
        If activebutton IsNot Nothing Then activebutton.colc1 = col1.BackColor
        ' Black text is used unless alpha is at least &H40 and brightness is 0.25 or less; only
        ' dark, mostly opaque colours get white text.
        If Not (col1.BackColor.A >= &H40 AndAlso col1.BackColor.GetBrightness() <= 0.25) Then
            col1.ForeColor = Color.Black
        Else
            col1.ForeColor = Color.White
        End If

        ' Keeps sets 2 and 3 contrasting with set 1 while they are in alpha mode. These writes
        ' raise nud2_changed and nud3_changed, which store and raise those sets.
        If rada2.Checked Then
            If CLng(nudr1.Value + nudb1.Value + nudg1.Value) \ 3 > 128 Then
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
            If CLng(nudr1.Value + nudb1.Value + nudg1.Value) \ 3 > 128 Then
                nudr3.Value = 0
                nudb3.Value = 0
                nudg3.Value = 0
            Else
                nudr3.Value = 255
                nudb3.Value = 255
                nudg3.Value = 255
            End If
        End If

        If activebutton IsNot Nothing Then
            activebutton.Depends()
            activebutton.Raise()
        End If

    End Sub

    ''' <summary>
    ''' Same steps as set 1, without the follow-up step, because no other set depends on set 2.
    ''' </summary>
    Private Sub nud2_changed(ByVal sender As Object, ByVal e As EventArgs) Handles nudr2.ValueChanged, nudg2.ValueChanged, nudb2.ValueChanged, nuda2.ValueChanged
        If (nudr2.ContainsFocus Or nudg2.ContainsFocus Or nudb2.ContainsFocus Or nuda2.ContainsFocus) Then
            If activebutton IsNot Nothing Then activebutton.cb.Checked = True
        End If
            col2.BackColor = Color.FromArgb(nuda2.Value, nudr2.Value, nudg2.Value, nudb2.Value)

            col2.Text = Hex(nudr2.Value).PadLeft(2, "0"c) + Hex(nudg2.Value).PadLeft(2, "0"c) + Hex(nudb2.Value).PadLeft(2, "0"c) + Hex(nuda2.Value).PadLeft(2, "0"c)
            If activebutton IsNot Nothing Then activebutton.colc2 = col2.BackColor
            If Not (col2.BackColor.A >= &H40 AndAlso col2.BackColor.GetBrightness() <= 0.25) Then
                col2.ForeColor = Color.Black
            Else
                col2.ForeColor = Color.White
            End If

            If activebutton IsNot Nothing Then
                activebutton.Depends()
                activebutton.Raise()
            End If
    End Sub

    Private Sub nud3_changed(ByVal sender As Object, ByVal e As EventArgs) Handles nudr3.ValueChanged, nudg3.ValueChanged, nudb3.ValueChanged, nuda3.ValueChanged
        If (nudr3.ContainsFocus Or nudg3.ContainsFocus Or nudb3.ContainsFocus Or nuda3.ContainsFocus) Then
            If activebutton IsNot Nothing Then activebutton.cb.Checked = True
        End If

            col3.BackColor = Color.FromArgb(nuda3.Value, nudr3.Value, nudg3.Value, nudb3.Value)

            col3.Text = Hex(nudr3.Value).PadLeft(2, "0"c) + Hex(nudg3.Value).PadLeft(2, "0"c) + Hex(nudb3.Value).PadLeft(2, "0"c) + Hex(nuda3.Value).PadLeft(2, "0"c)
            If activebutton IsNot Nothing Then activebutton.colc3 = col3.BackColor
            If Not (col3.BackColor.A >= &H40 AndAlso col3.BackColor.GetBrightness() <= 0.25) Then
                col3.ForeColor = Color.Black
            Else
                col3.ForeColor = Color.White
            End If

            If activebutton IsNot Nothing Then
                activebutton.Depends()
                activebutton.Raise()
            End If
    End Sub


    ''' <summary>
    ''' The dialog is seeded with the current colour. After OK, activebutton is used without a
    ''' Nothing check, so a button must already be selected. Only R, G and B are copied from the
    ''' dialog.
    ''' </summary>
    Private Sub but1_Click(ByVal sender As Object, ByVal e As EventArgs) Handles but1.Click
        Form1.ColorDialog1.Color = Color.FromArgb(nuda1.Value, nudr1.Value, nudg1.Value, nudb1.Value)

        If Form1.ColorDialog1.ShowDialog() = Windows.Forms.DialogResult.OK Then
            activebutton.cb.Checked = True
            ' Switching to full first stores colr1 as full and unlocks the channels before the
            ' picked values arrive; alpha stays as set.
            radf1.Checked = True
            nudr1.Value = Form1.ColorDialog1.Color.R
            nudg1.Value = Form1.ColorDialog1.Color.G
            nudb1.Value = Form1.ColorDialog1.Color.B
        End If
    End Sub

    ''' <summary>
    ''' Switching to full mode also leaves alpha or off mode. A colour picked while set 2 was off
    ''' therefore becomes a full-mode colour that keeps alpha 0.
    ''' </summary>
    Private Sub but2_Click(ByVal sender As Object, ByVal e As EventArgs) Handles but2.Click

        Form1.ColorDialog1.Color = Color.FromArgb(nuda2.Value, nudr2.Value, nudg2.Value, nudb2.Value)

        If Form1.ColorDialog1.ShowDialog() = Windows.Forms.DialogResult.OK Then
            activebutton.cb.Checked = True
            radf2.Checked = True
            nudr2.Value = Form1.ColorDialog1.Color.R
            nudg2.Value = Form1.ColorDialog1.Color.G
            nudb2.Value = Form1.ColorDialog1.Color.B
        End If
    End Sub

    Private Sub but3_Click(ByVal sender As Object, ByVal e As EventArgs) Handles but3.Click
        Form1.ColorDialog1.Color = Color.FromArgb(nuda3.Value, nudr3.Value, nudg3.Value, nudb3.Value)

        If Form1.ColorDialog1.ShowDialog() = Windows.Forms.DialogResult.OK Then
            activebutton.cb.Checked = True
            radf3.Checked = True
            nudr3.Value = Form1.ColorDialog1.Color.R
            nudg3.Value = Form1.ColorDialog1.Color.G
            nudb3.Value = Form1.ColorDialog1.Color.B
        End If
    End Sub

    ''' <summary>
    ''' The position, size and zoom ValueChanged handlers store the committed value and call Raise.
    ''' Checking cb and calling Depends happen in nud_TextChanged.
    ''' </summary>
    Private Sub nudx_ValueChanged(ByVal sender As Object, ByVal e As EventArgs) Handles nudx.ValueChanged
        If activebutton IsNot Nothing Then
            activebutton.x = nudx.Value
            activebutton.Raise()
        End If
    End Sub
    Private Sub nudy_ValueChanged(ByVal sender As Object, ByVal e As EventArgs) Handles nudy.ValueChanged
        If activebutton IsNot Nothing Then
            activebutton.y = nudy.Value
            activebutton.Raise()
        End If
    End Sub
    Private Sub nudw_ValueChanged(ByVal sender As Object, ByVal e As EventArgs) Handles nudw.ValueChanged
        If activebutton IsNot Nothing Then
            activebutton.w = nudw.Value
            activebutton.Raise()
        End If
    End Sub
    Private Sub nudh_ValueChanged(ByVal sender As Object, ByVal e As EventArgs) Handles nudh.ValueChanged
        If activebutton IsNot Nothing Then
            activebutton.h = nudh.Value
            activebutton.Raise()
        End If
    End Sub
    Private Sub nudz_ValueChanged(ByVal sender As Object, ByVal e As EventArgs) Handles nudz.ValueChanged
        If activebutton IsNot Nothing Then
            activebutton.zoom = nudz.Value
            activebutton.Raise()
        End If
    End Sub

    ''' <summary>
    ''' Joins base_dir with a relative themes path named by theme_name. Both text boxes start as
    ''' Nothing and must be assigned before this runs.
    ''' </summary>
    Private Sub butf_Click(ByVal sender As Object, ByVal e As EventArgs) Handles butf.Click

        Dim path As String = System.IO.Path.Combine(base_dir.Text, "themes/" + theme_name.Text)

    End Sub
End Class
