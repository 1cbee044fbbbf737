''' <summary>
''' Draws two kinds of item on the same painted surface: a window frame stretched from a skin image,
''' and a caption of text. DisplayWindow cuts its image into a three-by-three grid, keeps the
''' corners at their own size and stretches the edges and centre to fit. It can also tint the image
''' by lab's back colour. DisplayText draws only its Text, layering a shadow, an outline and a fill
''' from optbut's colours. Both call the base Display after their own drawing.
''' </summary>
Class DisplayWindow
	Inherits DisplayItem

	''' <summary>
	''' lab's BackColor supplies the tint for a fallback image and is read on every paint.
	''' </summary>
	Public lab As Label = Nothing
	Private ifile As ImageFile

	Sub New(ByVal x As Integer, ByVal y As Integer, ByVal w As Integer, ByVal h As Integer, ByRef lab As Label, ByRef ifile As ImageFile)
		setstyles()
		Me.Left = x
		Me.Top = y
		Me.Width = w
		Me.Height = h
		Me.BackColor = Color.Transparent
		Me.lab = lab
		Me.ifile = ifile

	End Sub
	''' <summary>
	''' Swaps label and image without moving, resizing or invalidating, so the change shows on the
	''' next paint.
	''' </summary>
	Public Sub NewStyle(ByRef lab As Label, ByRef ifile As ImageFile)
		Me.lab = lab
		Me.ifile = ifile
	End Sub
	Public Overrides Sub Display(ByRef e As PaintEventArgs, ByVal xoff As Integer, ByVal yoff As Integer)
		If Me.Visible AndAlso Me.Width > 0 AndAlso Me.Height > 0 Then
			' With no matrix set, the image draws unchanged whenever lab is Nothing or the image
			' is not a fallback.
			Dim col As New System.Drawing.Imaging.ImageAttributes

			If lab IsNot Nothing AndAlso ifile IsNot Nothing AndAlso ifile.fallback Then
				Dim ColorMat As New System.Drawing.Imaging.ColorMatrix
				' Each channel is scaled by the label colour: a back colour of 255, 128, 0 keeps
				' red, halves green and removes blue, and its alpha scales opacity.
				ColorMat.Matrix00 = CSng(lab.BackColor.R / 255)
				ColorMat.Matrix11 = CSng(lab.BackColor.G / 255)
				ColorMat.Matrix22 = CSng(lab.BackColor.B / 255)
				ColorMat.Matrix33 = CSng(lab.BackColor.A / 255)
				col.SetColorMatrix(ColorMat)
			End If

			' Val reads the leading number of the text, so text starting with no digits counts as
			' zero and the frame is skipped.
			If ifile IsNot Nothing AndAlso ifile.image IsNot Nothing AndAlso Val(ifile.tb_states.Text) > 0 Then
				'top sides
				e.Graphics.DrawImage(ifile.image, New Rectangle(Left + xoff, Top + yoff, ifile.image.Width \ 4, ifile.image.Height \ 4), 0, 0, ifile.image.Width \ 4, ifile.image.Height \ 4, GraphicsUnit.Pixel, col)
				e.Graphics.DrawImage(ifile.image, New Rectangle(Left + xoff + (ifile.image.Width \ 4), Top + yoff, Width - (ifile.image.Width \ 2), ifile.image.Height \ 4), ifile.image.Width \ 4, 0, ifile.image.Width \ 2, ifile.image.Height \ 4, GraphicsUnit.Pixel, col)
				e.Graphics.DrawImage(ifile.image, New Rectangle(Left + xoff + Width - (ifile.image.Width \ 4), Top + yoff, ifile.image.Width \ 4, ifile.image.Height \ 4), ((ifile.image.Width * 3) \ 4), 0, ifile.image.Width \ 4, ifile.image.Height \ 4, GraphicsUnit.Pixel, col)

				'middle
				e.Graphics.DrawImage(ifile.image, New Rectangle(Left + xoff, Top + yoff + (ifile.image.Height \ 4), ifile.image.Width \ 4, Height - (ifile.image.Height \ 2)), 0, ifile.image.Height \ 4, ifile.image.Width \ 4, ifile.image.Height \ 2, GraphicsUnit.Pixel, col)
				e.Graphics.DrawImage(ifile.image, New Rectangle(Left + xoff + (ifile.image.Width \ 4), Top + yoff + (ifile.image.Height \ 4), Width - (ifile.image.Width \ 2), Height - (ifile.image.Height \ 2)), ifile.image.Width \ 4, ifile.image.Height \ 4, ifile.image.Width \ 2, ifile.image.Height \ 2, GraphicsUnit.Pixel, col)
				e.Graphics.DrawImage(ifile.image, New Rectangle(Left + xoff + Width - (ifile.image.Width \ 4), Top + yoff + (ifile.image.Height \ 4), ifile.image.Width \ 4, Height - (ifile.image.Height \ 2)), ((ifile.image.Width * 3) \ 4), ifile.image.Height \ 4, ifile.image.Width \ 4, ifile.image.Height \ 2, GraphicsUnit.Pixel, col)

				'bottom sides
				e.Graphics.DrawImage(ifile.image, New Rectangle(Left + xoff, Top + yoff + Height - (ifile.image.Height \ 4), ifile.image.Width \ 4, ifile.image.Height \ 4), 0, ((ifile.image.Height * 3) \ 4), ifile.image.Width \ 4, ifile.image.Height \ 4, GraphicsUnit.Pixel, col)
				e.Graphics.DrawImage(ifile.image, New Rectangle(Left + xoff + (ifile.image.Width \ 4), Top + yoff + Height - (ifile.image.Height \ 4), Width - (ifile.image.Width \ 2), ifile.image.Height \ 4), ifile.image.Width \ 4, ((ifile.image.Height * 3) \ 4), ifile.image.Width \ 2, ifile.image.Height \ 4, GraphicsUnit.Pixel, col)
				e.Graphics.DrawImage(ifile.image, New Rectangle(Left + xoff + Width - (ifile.image.Width \ 4), Top + yoff + Height - (ifile.image.Height \ 4), ifile.image.Width \ 4, ifile.image.Height \ 4), (ifile.image.Width * 3) \ 4, (ifile.image.Height * 3) \ 4, ifile.image.Width \ 4, ifile.image.Height \ 4, GraphicsUnit.Pixel, col)

			End If
			col.Dispose()
			MyBase.Display(e, xoff, yoff)   'draw children
		End If
	End Sub

End Class

Class DisplayText
	Inherits DisplayItem

	Private optbut As OptionButton2

	Sub New(ByVal x As Integer, ByVal y As Integer, ByVal w As Integer, ByVal h As Integer, ByVal text As String, ByRef optbut As OptionButton2)
		setstyles()
		Me.Left = x
		Me.Top = y
		Me.Width = w
		Me.Height = h
		Me.BackColor = Color.Transparent
		Me.Text = text
		Me.optbut = optbut

	End Sub
	Public Overrides Sub Display(ByRef e As PaintEventArgs, ByVal xoff As Integer, ByVal yoff As Integer)
		' The format is built before the visibility check and disposed after it, so every path
		' releases it.
		Dim centerformat As New StringFormat(StringFormatFlags.NoWrap Or StringFormatFlags.NoClip)
		centerformat.Alignment = StringAlignment.Center
		centerformat.LineAlignment = StringAlignment.Center

		If Me.Visible AndAlso Me.Width > 0 AndAlso Me.Height > 0 Then
			' Layers shadow, outline and fill in the same order as the button caption.
			If optbut.colc3.A > 0 Then
				Dim colb As New SolidBrush(optbut.colc3)
				Dim offset As Integer = 0
				If optbut.colc2.A > 0 Then offset = 1
				e.Graphics.DrawString(Text, Dialog5.fonty, colb, New Rectangle(Left + xoff + offset + 1, Top + yoff + offset + 0, Width, Height), centerformat)
				e.Graphics.DrawString(Text, Dialog5.fonty, colb, New Rectangle(Left + xoff + offset + 0, Top + yoff + offset + 1, Width, Height), centerformat)
				e.Graphics.DrawString(Text, Dialog5.fonty, colb, New Rectangle(Left + xoff + offset + 1, Top + yoff + offset + 1, Width, Height), centerformat)
				e.Graphics.DrawString(Text, Dialog5.fonty, colb, New Rectangle(Left + xoff + offset + 2, Top + yoff + offset + 2, Width, Height), centerformat)
				colb.Dispose()
			End If

			If optbut.colc2.A > 0 Then
				Dim colb As New SolidBrush(optbut.colc2)
				e.Graphics.DrawString(Text, Dialog5.fonty, colb, New Rectangle(Left + xoff - 1, Top + yoff + 0, Width, Height), centerformat)
				e.Graphics.DrawString(Text, Dialog5.fonty, colb, New Rectangle(Left + xoff + 1, Top + yoff + 0, Width, Height), centerformat)
				e.Graphics.DrawString(Text, Dialog5.fonty, colb, New Rectangle(Left + xoff + 0, Top + yoff - 1, Width, Height), centerformat)
				e.Graphics.DrawString(Text, Dialog5.fonty, colb, New Rectangle(Left + xoff + 0, Top + yoff + 1, Width, Height), centerformat)
				colb.Dispose()
			End If
			Using colb As New SolidBrush(optbut.colc1)
				e.Graphics.DrawString(Text, Dialog5.fonty, colb, New Rectangle(Left + xoff, Top + yoff, Width, Height), centerformat)
			End Using

			' The base drawing follows the text, so anything it draws covers the caption.
			MyBase.Display(e, xoff, yoff)
		End If
		centerformat.Dispose()
	End Sub
End Class
