''' <summary>
''' Draws a skinned button on a shared picture surface and keeps its checked, hover and inactive
''' state in step with the mouse. The skin image is a vertical strip of rows, each half the image
''' width tall. Display picks a row for the current state, or, when the strip has too few rows,
''' tints, zooms or turns the first row instead. It then stretches that row into three slices and
''' draws the caption with colours from optbut. The mouse handlers only change state and invalidate
''' Dialog5.PictureBox1, so drawing waits for the next paint, and checking a radio button unchecks
''' every other radio sibling.
''' </summary>
Class DisplayButton2
    Inherits DisplayItem

    Private optbut As OptionButton2
    ''' <summary>
    ''' Standard and list buttons never change state on a click, checkbox buttons toggle, and radio
    ''' buttons check once and clear their siblings.
    ''' </summary>
    Enum DBType
        standard
        checkbox
        radio
        list
    End Enum
    Private type As DBType = DBType.standard
    Private state As DBstate = DBstate.unchecked
    Private ifile As ImageFile
    ''' <summary>
    ''' Checked and unchecked each have a hover and an inactive variant; the mouse moves a button in
    ''' and out of hover, while only a double click enters or leaves an inactive state.
    ''' </summary>
    Private Enum DBstate
        unchecked
        checked
        uncheckedhover
        checkedhover
        uncheckedinactive
        checkedinactive
    End Enum

    ''' <summary>
    ''' Display reads optbut's colours without a check, so optbut must be set whenever a skin image
    ''' is drawn.
    ''' </summary>
    Sub New(ByVal x As Integer, ByVal y As Integer, ByVal w As Integer, ByVal h As Integer, ByRef optbut As OptionButton2, ByVal type As DBType, ByVal text As String, ByRef ifile As ImageFile)
        MyBase.New()
        setstyles()
        Me.Left = x
        Me.Top = y
        Me.Width = w
        Me.Height = h
        Me.BackColor = Color.Transparent
        Me.optbut = optbut
        Me.type = type
        Me.Text = text
        Me.ifile = ifile
        Me.state = DBstate.unchecked

    End Sub
    Public Overrides Sub Display(ByRef e As PaintEventArgs, ByVal xoff As Integer, ByVal yoff As Integer)
        ' A hidden or zero-sized button draws nothing, not even the base drawing.
        If Me.Visible AndAlso Me.Width > 0 AndAlso Me.Height > 0 Then

            ' NoWrap and NoClip keep the caption on one line and let the zoom or the shadow
            ' offsets spill past the layout box.
            Dim centerformat As New StringFormat(StringFormatFlags.NoWrap Or StringFormatFlags.NoClip)
            centerformat.Alignment = StringAlignment.Center
            centerformat.LineAlignment = StringAlignment.Center

            ' A states box without a count above zero skips the image and the text, but the base
            ' Display still runs.
            If ifile IsNot Nothing AndAlso ifile.image IsNot Nothing AndAlso Val(ifile.tb_states.Text) > 0 Then
                ' A new ColorMatrix is the identity, so a state that leaves it alone draws the
                ' skin unchanged.
                Dim col As New System.Drawing.Imaging.ImageAttributes
                Dim ColorMat As New System.Drawing.Imaging.ColorMatrix
                ' The transforms start from the one the item is drawn with, which under Mono moves
                ' a transparent child's background painting to the parent's origin.
                Dim shift As System.Drawing.Drawing2D.Matrix = e.Graphics.Transform
                Dim matrix1 As System.Drawing.Drawing2D.Matrix = e.Graphics.Transform
                Dim matrix2 As System.Drawing.Drawing2D.Matrix = e.Graphics.Transform

                ' img is the source y of the chosen row, and row 0 is used whenever a state sets
                ' no other row.
                Dim img As Integer = 0
                ' Each row is half the image width tall, so h counts rows: a 40×120 strip gives w
                ' = 20 and h = 6, enough for every row read below.
                Dim w As Integer = ifile.image.Width \ 2
                Dim h As Integer = ifile.image.Height \ w
                Dim buttontext As String = ""
                Dim drawbut As Boolean = True

                Select Case type
                    Case DBType.standard, DBType.checkbox, DBType.radio
                        Select Case state
                            Case DBstate.unchecked
                            Case DBstate.checked
                                ' The checked fallback dims the row, keeping more blue, and turns
                                ' it 180 degrees about the button centre. matrix2 stays unturned,
                                ' so the text is not turned.
                                If (h < 4) Then
                                    ColorMat.Matrix00 = CSng(160 / 255)
                                    ColorMat.Matrix11 = CSng(160 / 255)
                                    ColorMat.Matrix22 = CSng(192 / 255)
                                    matrix1.RotateAt(180, New PointF(Left + xoff + (Width \ 2), Top + yoff + (Height \ 2)))
                                Else
                                    ' With four rows or more, checked uses row 3; for w = 20 that
                                    ' starts at y = 60.
                                    img = 3 * w
                                End If
                            Case DBstate.uncheckedhover
                                ' Hover uses row 2 from three rows up; otherwise it scales red and
                                ' green to 224/255 and leaves blue at full.
                                If (h < 3) Then
                                    ColorMat.Matrix00 = CSng(224 / 255)
                                    ColorMat.Matrix11 = CSng(224 / 255)
                                Else
                                    img = 2 * w
                                End If

                                ' Matrix calls prepend by default, so points move the button
                                ' centre to the origin, scale by 1.1 and move back. A 100×30
                                ' button grows to about 110×33 around its centre.
                                matrix1.Translate(Left + xoff + (Width \ 2), Top + yoff + (Height \ 2))
                                matrix1.Scale(CSng(1.1), CSng(1.1))
                                matrix1.Translate(0 - (Left + xoff + (Width \ 2)), 0 - (Top + yoff + (Height \ 2)))

                                matrix2.Dispose()
                                ' The caption then takes the same zoom as the skin.
                                matrix2 = matrix1
                            Case DBstate.checkedhover
                                Dim minus As Boolean = False
                                ' Checked hover uses row 4 from five rows up; otherwise it
                                ' multiplies the checked and hover tints, about 0.55 for red and
                                ' green, and sets minus.
                                If (h < 5) Then
                                    ColorMat.Matrix00 = CSng((160 / 255) * (224 / 255))
                                    ColorMat.Matrix11 = CSng((160 / 255) * (224 / 255))
                                    ColorMat.Matrix22 = CSng(192 / 255)
                                    minus = True
                                Else
                                    img = 4 * w
                                End If

                                matrix1.Translate(Left + xoff + (Width \ 2), Top + yoff + (Height \ 2))
                                If (minus) Then
                                    ' A scale of -1.1 on both axes zooms and turns the skin 180
                                    ' degrees in one step.
                                    matrix1.Scale(CSng(-1.1), CSng(-1.1))
                                Else
                                    matrix1.Scale(CSng(1.1), CSng(1.1))
                                End If
                                matrix1.Translate(0 - (Left + xoff + (Width \ 2)), 0 - (Top + yoff + (Height \ 2)))

                                ' matrix2 gets the zoom without the turn, so the caption grows
                                ' with the skin but stays upright.
                                matrix2.Translate(Left + xoff + (Width \ 2), Top + yoff + (Height \ 2))
                                matrix2.Scale(CSng(1.1), CSng(1.1))
                                matrix2.Translate(0 - (Left + xoff + (Width \ 2)), 0 - (Top + yoff + (Height \ 2)))
                            Case DBstate.checkedinactive, DBstate.uncheckedinactive
                                ' Both inactive states share row 5 when there are six rows.
                                ' Otherwise they scale every colour channel to 176/255 and opacity
                                ' to 160/255, with no zoom or turn.
                                If (h < 6) Then
                                    ColorMat.Matrix00 = CSng(176 / 255)
                                    ColorMat.Matrix11 = CSng(176 / 255)
                                    ColorMat.Matrix22 = CSng(176 / 255)
                                    ColorMat.Matrix33 = CSng(160 / 255)
                                Else
                                    img = 5 * w
                                End If
                        End Select

                    ' List items use row 0 with no tint or transform and draw no skin while
                    ' unchecked or unchecked-inactive, so the caption alone shows in those states.
                    Case DBType.list
                        Select Case state
                            Case DBstate.unchecked, DBstate.uncheckedinactive
                                drawbut = False

                        End Select
                End Select

                ' Any checked variant, hover or inactive, gives " : On", and every other state
                ' gives " : Off".
                If type = DBType.checkbox Then
                    Select Case state
                        Case DBstate.checked, DBstate.checkedhover, DBstate.checkedinactive
                            buttontext = " : On"
                        Case Else
                            buttontext = " : Off"
                    End Select
                End If

                col.SetColorMatrix(ColorMat)

                ' The skin is drawn under matrix1 and the caption under matrix2, so each can carry
                ' its own zoom or turn.
                e.Graphics.Transform = matrix1
                If drawbut Then
                    ' The left and right quarters of the row become end caps Height\2 wide, and
                    ' the middle half stretches across Width - Height. A 100×30 button gets caps
                    ' at x 0 to 15 and 85 to 100 and a 70-pixel middle, each cut from a source row
                    ' w pixels tall.
                    e.Graphics.DrawImage(ifile.image, New Rectangle(Left + xoff, Top + yoff, Height \ 2, Height), 0, img, ifile.image.Width \ 4, ifile.image.Width \ 2, GraphicsUnit.Pixel, col)
                    e.Graphics.DrawImage(ifile.image, New Rectangle(Left + xoff + Width - (Height \ 2), Top + yoff, Height \ 2, Height), ((ifile.image.Width * 3) \ 4), img, ifile.image.Width \ 4, ifile.image.Width \ 2, GraphicsUnit.Pixel, col)
                    e.Graphics.DrawImage(ifile.image, New Rectangle(Left + xoff + (Height \ 2), Top + yoff, Width - Height, Height), ifile.image.Width \ 4, img, ifile.image.Width \ 2, ifile.image.Width \ 2, GraphicsUnit.Pixel, col)
                End If

                e.Graphics.Transform = matrix2
                ' The shadow is drawn at four offsets down and right, moved one more pixel when an
                ' outline follows; a zero alpha skips the layer.
                If optbut.colc3.A > 0 Then
                    Dim colb As New SolidBrush(optbut.colc3)
                    Dim offset As Integer = 0
                    If optbut.colc2.A > 0 Then offset = 1
                    e.Graphics.DrawString(Text & buttontext, Dialog5.fonty, colb, New Rectangle(Left + xoff + offset + 1, Top + yoff + offset + 0, Width, Height), centerformat)
                    e.Graphics.DrawString(Text & buttontext, Dialog5.fonty, colb, New Rectangle(Left + xoff + offset + 0, Top + yoff + offset + 1, Width, Height), centerformat)
                    e.Graphics.DrawString(Text & buttontext, Dialog5.fonty, colb, New Rectangle(Left + xoff + offset + 1, Top + yoff + offset + 1, Width, Height), centerformat)
                    e.Graphics.DrawString(Text & buttontext, Dialog5.fonty, colb, New Rectangle(Left + xoff + offset + 2, Top + yoff + offset + 2, Width, Height), centerformat)
                    colb.Dispose()
                End If

                ' The outline goes at the four one-pixel neighbours over the shadow.
                If optbut.colc2.A > 0 Then
                    Dim colb As New SolidBrush(optbut.colc2)
                    e.Graphics.DrawString(Text & buttontext, Dialog5.fonty, colb, New Rectangle(Left + xoff - 1, Top + yoff + 0, Width, Height), centerformat)
                    e.Graphics.DrawString(Text & buttontext, Dialog5.fonty, colb, New Rectangle(Left + xoff + 1, Top + yoff + 0, Width, Height), centerformat)
                    e.Graphics.DrawString(Text & buttontext, Dialog5.fonty, colb, New Rectangle(Left + xoff + 0, Top + yoff - 1, Width, Height), centerformat)
                    e.Graphics.DrawString(Text & buttontext, Dialog5.fonty, colb, New Rectangle(Left + xoff + 0, Top + yoff + 1, Width, Height), centerformat)
                    colb.Dispose()
                End If
                ' The fill is drawn whatever its alpha, last, so it covers outline and shadow.
                Using colb As New SolidBrush(optbut.colc1)
                    e.Graphics.DrawString(Text & buttontext, Dialog5.fonty, colb, New Rectangle(Left + xoff, Top + yoff, Width, Height), centerformat)
                End Using

                ' Restores the transform so the zoom and turn do not reach the base drawing.
                e.Graphics.Transform = shift
                col.Dispose()
                matrix1.Dispose()
                matrix2.Dispose()
                shift.Dispose()

            End If
            centerformat.Dispose()
            MyBase.Display(e, xoff, yoff)
        End If

    End Sub
    Private Sub clearradios()
        ' The loop variable is typed DisplayItem, so every control in the parent must be one or
        ' the cast throws.
        For Each cont As DisplayItem In Parent.Controls
            If TypeOf (cont) Is DisplayButton2 AndAlso Not (cont.Equals(Me)) Then
                Dim but As DisplayButton2 = CType(cont, DisplayButton2)
                If but.type = DBType.radio Then
                    ' A sibling is set to plain unchecked even if it was inactive or hovered.
                    but.clearstate()
                End If
            End If
        Next
    End Sub
    Private Sub clearstate()
        state = DBstate.unchecked
        Dialog5.PictureBox1.Invalidate()
    End Sub
    ''' <summary>
    ''' Checkbox clicks flip checked and unchecked and keep the hover variant. Radio clicks only
    ''' check an unchecked button, so a second click leaves it checked. Inactive buttons keep their
    ''' state.
    ''' </summary>
    Private Sub DisplayButton2_Click(sender As Object, e As System.EventArgs) Handles Me.Click
        Select Case type
            Case DBType.checkbox
                Select Case state
                    Case DBstate.unchecked
                        state = DBstate.checked
                    Case DBstate.checked
                        state = DBstate.unchecked
                    Case DBstate.uncheckedhover
                        state = DBstate.checkedhover
                    Case DBstate.checkedhover
                        state = DBstate.uncheckedhover
                End Select
                Dialog5.PictureBox1.Invalidate()
            Case DBType.radio
                Select Case state
                    Case DBstate.unchecked
                        state = DBstate.checked
                        ' Own state is set first; clearradios skips Me, so clearing the siblings
                        ' cannot undo it.
                        clearradios()
                    Case DBstate.uncheckedhover
                        state = DBstate.checkedhover
                        clearradios()
                End Select
                Dialog5.PictureBox1.Invalidate()
        End Select

    End Sub

    ''' <summary>
    ''' Leaving inactive lands in a hover state, since the pointer is over the button, and
    ''' MouseLeave then returns it to plain.
    ''' </summary>
    Private Sub DisplayButton2_DoubleClick(sender As Object, e As System.EventArgs) Handles Me.DoubleClick
        Select Case state
            Case DBstate.checkedinactive
                state = DBstate.checkedhover
            Case DBstate.uncheckedinactive
                state = DBstate.uncheckedhover
            Case DBstate.checked, DBstate.checkedhover
                state = DBstate.checkedinactive
            Case DBstate.unchecked, DBstate.uncheckedhover
                state = DBstate.uncheckedinactive
        End Select
        Dialog5.PictureBox1.Invalidate()

    End Sub

    Private Sub DisplayButton2_MouseEnter(sender As Object, e As System.EventArgs) Handles Me.MouseEnter
        ' Inactive states get no hover variant, and the picture box repaints only when the state
        ' changes.
        Select Case state
            Case DBstate.unchecked
                state = DBstate.uncheckedhover
                Dialog5.PictureBox1.Invalidate()
            Case DBstate.checked
                state = DBstate.checkedhover
                Dialog5.PictureBox1.Invalidate()
        End Select
    End Sub

    Private Sub DisplayButton2_MouseLeave(sender As Object, e As System.EventArgs) Handles Me.MouseLeave
        ' Each hover variant falls back to its plain state, and inactive states stay as they are.
        Select Case state
            Case DBstate.uncheckedhover
                state = DBstate.unchecked
                Dialog5.PictureBox1.Invalidate()
            Case DBstate.checkedhover
                state = DBstate.checked
                Dialog5.PictureBox1.Invalidate()
        End Select
    End Sub
End Class
