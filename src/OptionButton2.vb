''' <summary>
''' Holds an option made of three colour slots, each a mode from OptionColor.radenum paired with a
''' Color, plus a parallel set of default slots. ReadOption parses a slash-separated text value into
''' the slots, and WriteOption turns them back into a "name = a/b/c" line, so both must keep the
''' same hex layout. GoDefault, TransferOver and Clone fill the slots from the defaults, the
''' override control or another instance. After each of these, the shared buttonoptions2 object
''' refreshes its form if this button is its active one, and ValueChanged is raised. bo must be set
''' before a click, a read or a copy, since all of these use it.
''' </summary>
Public Class OptionButton2
	Inherits OptionBase

	Public colr1 As OptionColor.radenum = OptionColor.radenum.white
	Public colc1 As Color = Color.White
	Public colr2 As OptionColor.radenum = OptionColor.radenum.alpha
	Public colc2 As Color = Color.FromArgb(160, 0, 0, 0)
	Public colr3 As OptionColor.radenum = OptionColor.radenum.full
	Public colc3 As Color = Color.FromArgb(&H44444444)

	Public def_colr1 As OptionColor.radenum = OptionColor.radenum.white
	Public def_colc1 As Color = Color.White
	Public def_colr2 As OptionColor.radenum = OptionColor.radenum.alpha
	Public def_colc2 As Color = Color.FromArgb(160, 0, 0, 0)
	Public def_colr3 As OptionColor.radenum = OptionColor.radenum.full
	Public def_colc3 As Color = Color.FromArgb(&H44444444)

	Public Event ValueChanged()
	''' <summary>
	''' Lets other code raise ValueChanged without changing any value.
	''' </summary>
	Public Sub Raise()
		RaiseEvent ValueChanged()
	End Sub

	Public Overrides Property OptionName() As String
		Get
			Return MyBase.opt_name
		End Get
		Set(ByVal val As String)
			' The radio button's caption shows the name with its "_color_" marker replaced by an
			' ellipsis, while opt_name keeps the raw text that WriteOption writes.
			rb.Text = val.Replace("_color_", "...")
			MyBase.opt_name = val
		End Set
	End Property
	Private bos As buttonoptions2 = Nothing
	Public Property bo() As buttonoptions2
		Get
			Return bos
		End Get
		Set(ByVal val As buttonoptions2)
			bos = val
		End Set
	End Property

	Private rb_tip As String
	Public Property TipRb() As String
		Get
			Return rb_tip
		End Get
		Set(ByVal tip As String)
			rb_tip = tip
		End Set
	End Property

	Public Property DefaultR1() As OptionColor.radenum
		Get
			Return def_colr1
		End Get
		Set(ByVal dc As OptionColor.radenum)
			def_colr1 = dc
		End Set
	End Property
	Public Property DefaultR2() As OptionColor.radenum
		Get
			Return def_colr2
		End Get
		Set(ByVal dc As OptionColor.radenum)
			def_colr2 = dc
		End Set
	End Property
	Public Property DefaultR3() As OptionColor.radenum
		Get
			Return def_colr3
		End Get
		Set(ByVal dc As OptionColor.radenum)
			def_colr3 = dc
		End Set
	End Property

	Public Property DefaultC1() As Color
		Get
			Return def_colc1
		End Get
		Set(ByVal dc As Color)
			def_colc1 = dc
		End Set
	End Property
	Public Property DefaultC2() As Color
		Get
			Return def_colc2
		End Get
		Set(ByVal dc As Color)
			def_colc2 = dc
		End Set
	End Property
	Public Property DefaultC3() As Color
		Get
			Return def_colc3
		End Get
		Set(ByVal dc As Color)
			def_colc3 = dc
		End Set
	End Property

	Public Overrides Sub SetTips(ByVal tips As ToolTip)
		tips.SetToolTip(rb, rb_tip)
		MyBase.SetTips(tips)
	End Sub

	Private Sub optionbutton2_SizeChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.SizeChanged
		' Keeps the radio button 16 pixels narrower than the control as it resizes.
		rb.Width = Me.Width - 16
	End Sub
	Private Sub rb_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rb.Click
		' Hands selection to the shared buttonoptions2; bos is Nothing until bo is set.
		bos.ButtonClicked(Me)
	End Sub

	Public Overrides Sub GoDefault()
		colr1 = def_colr1
		colc1 = def_colc1
		colr2 = def_colr2
		colc2 = def_colc2
		colr3 = def_colr3
		colc3 = def_colc3
		MyBase.GoDefault()
		' Only the active button's values are shown on the shared form, so other buttons skip the
		' refresh.
		If bos.activebutton Is Me Then
			bos.UpdateForm()
		End If
		Depends()
		RaiseEvent ValueChanged()
	End Sub

	Public Overrides Sub ReadOption(ByVal optvalue As String)
		' Lowercasing makes "Black", "WHITE" and the uppercase hex from WriteOption all match the
		' checks below.
		optvalue = optvalue.ToLower
		Dim opts() As String = optvalue.Split("/"c)
		For o As Integer = 0 To opts.Length - 1
			opts(o) = opts(o).Trim
		Next
		' Cases:
		' * black alpha color
		' * black alpha
		' * black color
		' * black
		' * color

		If opts(0).Equals("black") Then
			colr1 = OptionColor.radenum.black
			colc1 = Color.Black
		ElseIf opts(0).Equals("white") Then
			colr1 = OptionColor.radenum.white
			colc1 = Color.White
		ElseIf opts(0).Length <= 8 Then
			colr1 = OptionColor.radenum.full
			' Hex is read as RRGGBBAA. For example, "ff000080" puts alpha 0x80=128 in the low byte
			' and red 255 in bits 24-31. Shorter text fills from the right, so "ff" becomes alpha
			' 255 over black.
			Dim n As Int64 = Long.Parse(opts(0), Globalization.NumberStyles.HexNumber)
			colc1 = Color.FromArgb(CInt(n And &HFF), CInt((n >> 24) And &HFF), CInt((n >> 16) And &HFF), CInt((n >> 8) And &HFF))
		Else
			Throw New OptionException(OptionException.reasons.parsefailure)
		End If

		If opts.Length > 1 Then
			If opts(1).Equals("black") Then
				colr2 = OptionColor.radenum.black
				colc2 = Color.Black
			ElseIf opts(1).Equals("white") Then
				colr2 = OptionColor.radenum.white
				colc2 = Color.White
			ElseIf opts(1).Equals("") Then
				colr2 = OptionColor.radenum.off
				colc2 = Color.Transparent
			ElseIf opts(1).Length <= 2 Then
				colr2 = OptionColor.radenum.alpha
				Dim n As Int64 = Long.Parse(opts(1), Globalization.NumberStyles.HexNumber)
				' The leading 0 makes the sum Integer rather than Byte, so 255+255+255 cannot
				' overflow. A bright first colour (average above 128, e.g. white at 255) gets a
				' black tint, and a dark one gets a white tint.
				If (0 + colc1.R + colc1.B + colc1.G) \ 3 > 128 Then
					colc2 = Color.FromArgb(CInt(n), 0, 0, 0)
				Else
					colc2 = Color.FromArgb(CInt(n), 255, 255, 255)
				End If
			ElseIf opts(1).Length <= 8 Then
				colr2 = OptionColor.radenum.full
				Dim n As Int64 = Long.Parse(opts(1), Globalization.NumberStyles.HexNumber)
				colc2 = Color.FromArgb(CInt(n And &HFF), CInt((n >> 24) And &HFF), CInt((n >> 16) And &HFF), CInt((n >> 8) And &HFF))
			Else
				Throw New OptionException(OptionException.reasons.parsefailure)
			End If
		Else
			' A missing part switches the slot off.
			colr2 = OptionColor.radenum.off
			colc2 = Color.Transparent
		End If

		If opts.Length > 2 Then
			If opts(2).Equals("black") Then
				colr3 = OptionColor.radenum.black
				colc3 = Color.Black
			ElseIf opts(2).Equals("white") Then
				colr3 = OptionColor.radenum.white
				colc3 = Color.White
			ElseIf opts(2).Equals("") Then
				colr3 = OptionColor.radenum.off
				colc3 = Color.Transparent
			ElseIf opts(2).Length <= 2 Then
				colr3 = OptionColor.radenum.alpha
				Dim n As Int64 = Long.Parse(opts(2), Globalization.NumberStyles.HexNumber)
				' The third slot's tint also follows the first colour's brightness, not the
				' second's.
				If (0 + colc1.R + colc1.B + colc1.G) \ 3 > 128 Then
					colc3 = Color.FromArgb(CInt(n), 0, 0, 0)
				Else
					colc3 = Color.FromArgb(CInt(n), 255, 255, 255)
				End If
			ElseIf opts(2).Length <= 8 Then
				colr3 = OptionColor.radenum.full
				Dim n As Int64 = Long.Parse(opts(2), Globalization.NumberStyles.HexNumber)
				colc3 = Color.FromArgb(CInt(n And &HFF), CInt((n >> 24) And &HFF), CInt((n >> 16) And &HFF), CInt((n >> 8) And &HFF))
			Else
				Throw New OptionException(OptionException.reasons.parsefailure)
			End If
		Else
			colr3 = OptionColor.radenum.off
			colc3 = Color.Transparent
		End If

		' A read value marks the option as set, so WriteOption will emit it. Dependents are
		' cleared here, whereas GoDefault and the copy methods call Depends.
		cb.Checked = True
		If bos.activebutton Is Me Then
			bos.UpdateForm()
		End If
		ClearDependents()
		RaiseEvent ValueChanged()
	End Sub


	Public Overrides Sub WriteOption(ByRef writer As System.IO.TextWriter)
		' Unchecked options are left out of the output entirely.
		If Not cb.Checked Then
			Return
		End If
		Dim clr_a As String = "", clr_b As String = "", clr_c As String = ""
		Select Case colr1
			Case OptionColor.radenum.black
				clr_a = "black"
			Case OptionColor.radenum.white
				clr_a = "white"
			Case OptionColor.radenum.full
				' Hex gives unpadded uppercase digits, so each channel is padded to two characters
				' to keep the RRGGBBAA order that ReadOption expects.
				clr_a = Hex(colc1.R).PadLeft(2, "0"c) _
				+ Hex(colc1.G).PadLeft(2, "0"c) + Hex(colc1.B).PadLeft(2, "0"c) _
				+ Hex(colc1.A).PadLeft(2, "0"c)
		End Select
		Select Case colr2
			Case OptionColor.radenum.black
				clr_b = "/black"
			Case OptionColor.radenum.white
				clr_b = "/white"
			Case OptionColor.radenum.full
				clr_b = "/" & Hex(colc2.R).PadLeft(2, "0"c) _
				+ Hex(colc2.G).PadLeft(2, "0"c) + Hex(colc2.B).PadLeft(2, "0"c) _
				+ Hex(colc2.A).PadLeft(2, "0"c)
			Case OptionColor.radenum.alpha
				clr_b = "/" & Hex(colc2.A).PadLeft(2, "0"c)
			Case OptionColor.radenum.off
				' An off second slot writes "/00" only to keep a following third slot in place.
				' When read back, "00" becomes alpha 0 rather than off.
				If Not colr3 = OptionColor.radenum.off Then
					clr_b = "/00"
				End If
		End Select
		Select Case colr3
			Case OptionColor.radenum.black
				clr_c = "/black"
			Case OptionColor.radenum.white
				clr_c = "/white"
			Case OptionColor.radenum.full
				clr_c = "/" & Hex(colc3.R).PadLeft(2, "0"c) _
				+ Hex(colc3.G).PadLeft(2, "0"c) + Hex(colc3.B).PadLeft(2, "0"c) _
				+ Hex(colc3.A).PadLeft(2, "0"c)
			Case OptionColor.radenum.alpha
				clr_c = "/" & Hex(colc3.A).PadLeft(2, "0"c)
		End Select
		' An off third slot adds nothing, so the line ends after the last slot in use.
		writer.WriteLine("{0} = {1}{2}{3}", opt_name, clr_a, clr_b, clr_c)
	End Sub

	Public Sub TransferOver()
		' Without an override nothing changes and no event fires. The cast below needs the
		' override to be an OptionButton2.
		If Not [override] Is Nothing Then
			cb.Checked = [override].cb.Checked
			Dim c As OptionButton2 = CType([override], OptionButton2)
			colr1 = c.colr1
			colc1 = c.colc1
			colr2 = c.colr2
			colc2 = c.colc2
			colr3 = c.colr3
			colc3 = c.colc3
			If bos.activebutton Is Me Then
				bos.UpdateForm()
			End If
			Depends()
			RaiseEvent ValueChanged()
		End If
	End Sub

	''' <summary>
	''' Copies only the colour slots and leaves the checked state alone. Unlike TransferOver, it has
	''' no Nothing check on over.
	''' </summary>
	Public Sub Clone(ByVal over As OptionButton2)
		colr1 = over.colr1
		colc1 = over.colc1
		colr2 = over.colr2
		colc2 = over.colc2
		colr3 = over.colr3
		colc3 = over.colc3
		If bos.activebutton Is Me Then
			bos.UpdateForm()
		End If
		Depends()
		RaiseEvent ValueChanged()
	End Sub

End Class
