''' <summary>
''' Draws one option row as a transparent panel whose look comes entirely from Display: a strip
''' image cut into stacked state sections, then a caption with an optional shadow and outline. Its
''' position and size follow the OptionButton passed in, both at construction and on each
''' ValueChanged event. Mouse enter, leave, click and double click only move the private state
''' between its six values and ask Dialog5.PictureBox1 to repaint, so the change appears the next
''' time the owner calls Display. A radio row that becomes checked clears every other radio row on
''' the same parent.
''' </summary>
Class DisplayButton

    Inherits DisplayItem
    ''' <summary>
    ''' Supplies the geometry, zoom, colours and slicing mode. WithEvents lets CatchChanges follow
    ''' its ValueChanged event. When it is Nothing, Display draws nothing for this row itself.
    ''' </summary>
    Dim WithEvents optbut As OptionButton
    Dim type As DBType
    ''' <summary>
    ''' Hover and inactive values keep the checked bit, so leaving hover or reactivating returns to
    ''' the matching plain or hover value.
    ''' </summary>
    Dim state As DBstate
    ''' <summary>
    ''' Its states text box must hold a positive number, or no image or caption is drawn.
    ''' </summary>
    Dim ifile As ImageFile

    Enum DBType
        standard
        checkbox
        radio
        list
        inactive
    End Enum

    Private Enum DBstate
        unchecked
        checked
        uncheckedhover
        checkedhover
        uncheckedinactive
        checkedinactive

    End Enum

    ''' <summary>
    ''' The styles are set before the transparent BackColor is assigned, because a control rejects a
    ''' transparent back colour unless SupportsTransparentBackColor is on.
    ''' </summary>
    Public Sub New(ByRef optbut As OptionButton, ByVal type As DBType, ByVal text As String, ByRef ifile As ImageFile)
        MyBase.New()
        Me.type = type
        state = DBstate.unchecked
        setstyles()
        Me.BackColor = Drawing.Color.Transparent
        Me.optbut = optbut
        ' Without an option button, the control keeps its default bounds.
        If Not (optbut Is Nothing) Then
            Me.Left = optbut.x
            Me.Top = optbut.y
            Me.Width = optbut.w
            Me.Height = optbut.h
        End If
        Me.type = type
        Me.Text = text
        Me.ifile = ifile
    End Sub

    Public Overrides Sub Display(ByRef e As Windows.Forms.PaintEventArgs, ByVal xoff As Integer, ByVal yoff As Integer)
        ' Returning on zero width also keeps the divisions by Me.Width below from ever dividing by
        ' zero. The row's size decides, since Mono keeps a control at least 1x1.
        If Not Me.Visible OrElse optbut Is Nothing OrElse optbut.w <= 0 OrElse optbut.h <= 0 Then
            Return
        End If
        Dim sf As New Drawing.StringFormat(StringFormatFlags.NoWrap Or StringFormatFlags.NoClip)
        sf.Alignment = StringAlignment.Center
        sf.LineAlignment = StringAlignment.Center
        ' When there is no image, or the states value is not positive, the image, caption and
        ' transforms are all skipped and only child items are drawn.
        If ifile IsNot Nothing AndAlso ifile.image IsNot Nothing AndAlso (Val(ifile.tb_states.Text) > 0) Then

            Dim imgatt As New Imaging.ImageAttributes
            Dim colmat As New Imaging.ColorMatrix
            ' The transforms start from the one the item is drawn with, which under Mono moves a
            ' transparent child's background painting to the parent's origin.
            Dim shift As Drawing2D.Matrix = e.Graphics.Transform
            Dim matrix As Drawing2D.Matrix = e.Graphics.Transform
            Dim textmatrix As Drawing2D.Matrix = e.Graphics.Transform
            Dim offset As Integer = 0
            ' This is the height of one state section in the source image. By default a section is
            ' half the image width tall, so an 80-wide strip gives 40. When optbut.type is set,
            ' the height follows the row's aspect instead: an 80-wide image on a 200x50 row gives
            ' 80*50\200 = 20.
            Dim onstate As Integer = ifile.image.Width \ 2
            If optbut.type Then
                onstate = (ifile.image.Width * Me.Height \ Me.Width)
            End If
            ' Each state uses its own section only if the image is tall enough; otherwise it tints
            ' or transforms section 0. For example, 40-pixel sections in a 120-high image give 3,
            ' so uncheckedhover uses offset 80 while checked falls back to a tinted, rotated copy.
            Dim sectioncount As Integer = (ifile.image.Height \ onstate)
            Dim tx As String = ""
            Dim drawbut As Boolean = True
            Select Case type
                Case DBType.standard, DBType.checkbox, DBType.radio
                    Select Case state
                        Case DBstate.unchecked

                        Case DBstate.checked
                            If sectioncount < 4 Then
                                colmat.Matrix00 = 160 / 255
                                colmat.Matrix11 = 160 / 255
                                colmat.Matrix22 = 192 / 255
                                ' Turning the unchecked section 180 degrees about the row centre
                                ' keeps a one-section image visibly different when checked.
                                matrix.RotateAt(180, New PointF(CSng((Me.Left + xoff + (Me.Width \ 2))), CSng((Me.Top + yoff + (Me.Height \ 2)))))
                            Else
                                offset = 3 * onstate
                            End If
                        Case DBstate.uncheckedhover
                            If sectioncount < 3 Then
                                colmat.Matrix00 = 224 / 255
                                colmat.Matrix11 = 224 / 255
                            Else
                                offset = 2 * onstate
                            End If
                            ' With the default prepend order, translating, scaling and translating
                            ' back zooms about the row centre by 1 + zoom/100; a zoom of 20 gives
                            ' 1.2.
                            matrix.Translate(CSng((Me.Left + xoff + (Me.Width \ 2))), CSng((Me.Top + yoff + (Me.Height \ 2))))
                            matrix.Scale(CSng(1 + optbut.zoom / 100), CSng(1 + optbut.zoom / 100))
                            matrix.Translate(CSng(-(Me.Left + xoff + (Me.Width \ 2))), CSng(-(Me.Top + yoff + (Me.Height \ 2))))
                            ' The caption shares the zoomed matrix. The old text matrix is
                            ' disposed first because its reference is being replaced.
                            textmatrix.Dispose()
                            textmatrix = matrix

                        Case DBstate.checkedhover

                            Dim flip As Boolean = False
                            If sectioncount < 5 Then
                                colmat.Matrix00 = 224 / 255 * 160 / 255
                                colmat.Matrix11 = 224 / 255 * 160 / 255
                                colmat.Matrix22 = 192 / 255
                                flip = True
                            Else
                                offset = 4 * onstate
                            End If
                            matrix.Translate(CSng((Me.Left + xoff + (Me.Width \ 2))), CSng((Me.Top + yoff + (Me.Height \ 2))))
                            If flip Then
                                ' Negative scales on both axes give the same 180-degree turn used
                                ' for checked, combined with the zoom.
                                matrix.Scale(CSng(-(1 + optbut.zoom / 100)), CSng(-(1 + optbut.zoom / 100)))
                            Else
                                matrix.Scale(CSng(1 + optbut.zoom / 100), CSng(1 + optbut.zoom / 100))
                            End If
                            matrix.Translate(CSng(-(Me.Left + xoff + (Me.Width \ 2))), CSng(-(Me.Top + yoff + (Me.Height \ 2))))
                            ' The caption gets only the zoom and never the flip, so the text stays
                            ' readable.
                            textmatrix.Translate(CSng((Me.Left + xoff + (Me.Width \ 2))), CSng((Me.Top + yoff + (Me.Height \ 2))))
                            textmatrix.Scale(CSng(1 + optbut.zoom / 100), CSng(1 + optbut.zoom / 100))
                            textmatrix.Translate(CSng(-(Me.Left + xoff + (Me.Width \ 2))), CSng(-(Me.Top + yoff + (Me.Height \ 2))))

                        Case DBstate.checkedinactive, DBstate.uncheckedinactive
                            ' Without a sixth section, the colours are greyed and alpha drops to
                            ' 160/255.
                            If sectioncount < 6 Then
                                colmat.Matrix00 = 176 / 255
                                colmat.Matrix11 = 176 / 255
                                colmat.Matrix22 = 176 / 255
                                colmat.Matrix33 = 160 / 255
                            Else
                                offset = 5 * onstate
                            End If
                    End Select

                ' List rows skip the image while unchecked and show only the caption. Their other
                ' states draw section 0 untinted.
                Case DBType.list
                    Select Case state
                        Case DBstate.unchecked, DBstate.uncheckedinactive
                            drawbut = False
                    End Select

            End Select
            ' The suffix depends only on the checked bit, so hover and inactive values read the
            ' same as their plain state.
            If type = DBType.checkbox Then
                Select Case state
                    Case DBstate.checked, DBstate.checkedhover, DBstate.checkedinactive
                        tx = " : On"
                    Case Else
                        tx = " : Off"

                End Select
            End If
            ' A fresh ColorMatrix is the identity, so states without a tint draw the section
            ' unchanged.
            imgatt.SetColorMatrix(colmat)
            e.Graphics.Transform = matrix
            If drawbut Then
                ' In stretched mode one section fills the whole row. Otherwise the section splits
                ' into three columns: the outer quarters become end caps half the row height wide,
                ' and the middle half stretches between them. This lets the row be wider than the
                ' image without distorting the ends.
                If optbut.type Then
                    e.Graphics.DrawImage(ifile.image, New Rectangle(Me.Left + xoff, Me.Top + yoff, Me.Width, Me.Height), 0, offset, ifile.image.Width, (Me.Height * ifile.image.Width) \ Me.Width, GraphicsUnit.Pixel, imgatt)
                Else
                    e.Graphics.DrawImage(ifile.image, New Rectangle(Me.Left + xoff, Me.Top + yoff, Me.Height \ 2, Me.Height), 0, offset, ifile.image.Width \ 4, ifile.image.Width \ 2, GraphicsUnit.Pixel, imgatt)
                    e.Graphics.DrawImage(ifile.image, New Rectangle(Me.Left + xoff + Me.Width - (Me.Height \ 2), Me.Top + yoff, Me.Height \ 2, Me.Height), (ifile.image.Width * 3) \ 4, offset, ifile.image.Width \ 4, ifile.image.Width \ 2, GraphicsUnit.Pixel, imgatt)
                    e.Graphics.DrawImage(ifile.image, New Rectangle(Me.Left + xoff + (Me.Height \ 2), Me.Top + yoff, Me.Width - Me.Height, Me.Height), ifile.image.Width \ 4, offset, ifile.image.Width \ 2, ifile.image.Width \ 2, GraphicsUnit.Pixel, imgatt)
                End If
            End If
            e.Graphics.Transform = textmatrix

            ' The shadow is four copies shifted down and right by up to 2 pixels. When an outline
            ' is also drawn, they move one pixel further so the shadow sits outside it.
            If optbut.colc3.A > 0 Then
                Dim bs As New Drawing.SolidBrush(optbut.colc3)
                Dim subt As Integer = 0
                If optbut.colc2.A > 0 Then
                    subt = 1
                End If
                e.Graphics.DrawString(Text & tx, Dialog5.fonty, bs, New Rectangle(Me.Left + xoff + subt + 1, Me.Top + yoff + subt + 0, Me.Width, Me.Height), sf)
                e.Graphics.DrawString(Text & tx, Dialog5.fonty, bs, New Rectangle(Me.Left + xoff + subt + 0, Me.Top + yoff + subt + 1, Me.Width, Me.Height), sf)
                e.Graphics.DrawString(Text & tx, Dialog5.fonty, bs, New Rectangle(Me.Left + xoff + subt + 1, Me.Top + yoff + subt + 1, Me.Width, Me.Height), sf)
                e.Graphics.DrawString(Text & tx, Dialog5.fonty, bs, New Rectangle(Me.Left + xoff + subt + 2, Me.Top + yoff + subt + 2, Me.Width, Me.Height), sf)
                bs.Dispose()
            End If

            ' The outline is four copies shifted one pixel left, right, up and down.
            If optbut.colc2.A > 0 Then
                Dim bs As New Drawing.SolidBrush(optbut.colc2)
                e.Graphics.DrawString(Text & tx, Dialog5.fonty, bs, New Rectangle(Me.Left + xoff - 1, Me.Top + yoff + 0, Me.Width, Me.Height), sf)
                e.Graphics.DrawString(Text & tx, Dialog5.fonty, bs, New Rectangle(Me.Left + xoff + 1, Me.Top + yoff + 0, Me.Width, Me.Height), sf)
                e.Graphics.DrawString(Text & tx, Dialog5.fonty, bs, New Rectangle(Me.Left + xoff + 0, Me.Top + yoff - 1, Me.Width, Me.Height), sf)
                e.Graphics.DrawString(Text & tx, Dialog5.fonty, bs, New Rectangle(Me.Left + xoff + 0, Me.Top + yoff + 1, Me.Width, Me.Height), sf)
                bs.Dispose()
            End If

            ' The main text is drawn last so it sits on top of the shadow and outline.
            Using bs As New Drawing.SolidBrush(optbut.colc1)
                e.Graphics.DrawString(Text & tx, Dialog5.fonty, bs, New Rectangle(Me.Left + xoff, Me.Top + yoff, Me.Width, Me.Height), sf)
            End Using
            ' Restoring here keeps the zoom and flip off the child items drawn next.
            e.Graphics.Transform = shift
            imgatt.Dispose()
            matrix.Dispose()
            textmatrix.Dispose()
            shift.Dispose()
        End If
        sf.Dispose()
        ' Child items are drawn after this row, with the original transform back in place.
        MyBase.Display(e, xoff, yoff)
    End Sub

    ''' <summary>
    ''' Only sibling DisplayButtons of radio type are reset; Equals skips the row itself. Because
    ''' the loop variable is a DisplayItem, every control on the parent must be one.
    ''' </summary>
    Private Sub clearradios()
        Dim t As DisplayItem
        Dim t2 As DisplayButton
        For Each t In Me.Parent.Controls
            If TypeOf (t) Is DisplayButton AndAlso Not t.Equals(Me) Then
                t2 = t
                If t2.type = DBType.radio Then
                    t2.clearstate()
                End If
            End If
        Next

    End Sub

    ''' <summary>
    ''' This resets to plain unchecked from any state, including hover and inactive, and then
    ''' repaints.
    ''' </summary>
    Private Sub clearstate()
        state = DBstate.unchecked
        Dialog5.PictureBox1.Invalidate()
    End Sub

    ''' <summary>
    ''' Standard rows ignore clicks. Checkbox rows flip the checked bit and keep hover, while
    ''' inactive values pass through unchanged.
    ''' </summary>
    Private Sub displaybutton_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Click
        Select Case type
            Case DBType.standard
            Case DBType.checkbox
                Dim s As DBstate = state
                Select Case state
                    Case DBstate.checked
                        s = DBstate.unchecked
                    Case DBstate.unchecked
                        s = DBstate.checked
                    Case DBstate.checkedhover
                        s = DBstate.uncheckedhover
                    Case DBstate.uncheckedhover
                        s = DBstate.checkedhover
                End Select
                state = s
                Dialog5.PictureBox1.Invalidate()
            ' A click only ever checks a radio row, and clicking a checked one leaves it checked.
            ' Siblings are cleared after this row's state is set.
            Case DBType.radio
                Select Case state
                    Case DBstate.unchecked
                        state = DBstate.checked
                        clearradios()
                    Case DBstate.uncheckedhover
                        state = DBstate.checkedhover
                        clearradios()
                End Select
                Dialog5.PictureBox1.Invalidate()
        End Select
    End Sub

    ''' <summary>
    ''' This toggles between active and inactive while keeping the checked bit. Reactivating lands
    ''' in the hover value because the pointer is over the row.
    ''' </summary>
    Private Sub displaybutton_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.DoubleClick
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

    ''' <summary>
    ''' Inactive rows ignore hover, so they keep their greyed look.
    ''' </summary>
    Private Sub displaybutton_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.MouseEnter
        Select Case state
            Case DBstate.unchecked
                state = DBstate.uncheckedhover
                Dialog5.PictureBox1.Invalidate()
            Case DBstate.checked
                state = DBstate.checkedhover
                Dialog5.PictureBox1.Invalidate()
        End Select
    End Sub

    Private Sub displaybutton_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.MouseLeave
        Select Case state
            Case DBstate.uncheckedhover
                state = DBstate.unchecked
                Dialog5.PictureBox1.Invalidate()
            Case DBstate.checkedhover
                state = DBstate.checked
                Dialog5.PictureBox1.Invalidate()
        End Select
    End Sub

    ''' <summary>
    ''' This keeps the bounds in step with the option button each time it reports a value change.
    ''' </summary>
    Private Sub CatchChanges() Handles optbut.ValueChanged
        Left = optbut.x
        Top = optbut.y
        Width = optbut.w
        Height = optbut.h
    End Sub
End Class
