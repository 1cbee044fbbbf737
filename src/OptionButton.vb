''' <summary>
''' Holds one button or icon option: its x, y, w and h numbers, an image file name, a zoom and three
''' colours, each stored as a mode plus a concrete Color. ReadOption parses a comma-separated option
''' string into these fields, and WriteOption writes them back in the same layout, but only while cb
''' is checked. GoDefault, TransferOver and Clone overwrite the same fields from defaults or from
''' another OptionButton. After each change the shared buttonoptions form is refreshed if this is
''' its active button, and ValueChanged is raised; FileChanged is raised when the file name or type
''' may need reloading. bos must be assigned before any of these methods run or rb is clicked,
''' because they dereference it without a null check.
''' </summary>
Public Class OptionButton
    Inherits OptionBase

    ''' <summary>
    ''' Tooltip text for rb, applied only when SetTips runs, so setting TipRb afterwards has no
    ''' effect until SetTips is called again.
    ''' </summary>
    Dim rb_tip As String

    ''' <summary>
    ''' Geometry taken from the first four option fields; ReadOption assigns them from strings that
    ''' have passed IsNumeric.
    ''' </summary>
    Public x As Integer = 0
    Public y As Integer = 0
    Public w As Integer = 0
    Public h As Integer = 0

    ''' <summary>
    ''' These defaults, and the colour defaults below, are repeated in GoDefault and ReadOption, so
    ''' all three places must change together.
    ''' </summary>
    Public filename As String = "button.png"
    Public type As Boolean = False 'false for button, true for icon
    Public zoom As Integer = 10

    ''' <summary>
    ''' Each colour is a mode and a Color; WriteOption uses the mode to choose between a keyword, a
    ''' full RRGGBBAA value, a two-digit alpha or nothing.
    ''' </summary>
    Public colr1 As OptionColor.radenum = OptionColor.radenum.white
    Public colc1 As Color = Color.White
    Public colr2 As OptionColor.radenum = OptionColor.radenum.alpha
    Public colc2 As Color = Color.FromArgb(160, 0, 0, 0)
    Public colr3 As OptionColor.radenum = OptionColor.radenum.full
    Public colc3 As Color = Color.FromArgb(&H44444444)

    ''' <summary>
    ''' ValueChanged means some field changed; FileChanged signals that filename or type may differ.
    ''' </summary>
    Public Event ValueChanged()
    Public Event FileChanged()

    ''' <summary>
    ''' Raise and RaiseFile let outside code fire the events without changing any field.
    ''' </summary>
    Public Sub Raise()
        RaiseEvent ValueChanged()
    End Sub

    Public Sub RaiseFile()
        RaiseEvent FileChanged()
    End Sub

    Public Overrides Property OptionName() As String
        Get
            Return opt_name
        End Get
        Set(ByVal value As String)
            ' Keeps the radio button's caption equal to the option name.
            rb.Text = value
            opt_name = value
        End Set
    End Property

    Dim bos As buttonoptions = Nothing
    Public Property bo() As buttonoptions
        Get
            Return bos
        End Get
        Set(ByVal value As buttonoptions)
            bos = value
        End Set
    End Property

    Public Property TipRb() As String
        Get
            Return rb_tip
        End Get
        Set(ByVal value As String)
            rb_tip = value
        End Set
    End Property

    Public Overrides Sub SetTips(ByVal tips As System.Windows.Forms.ToolTip)
        tips.SetToolTip(rb, rb_tip)
        MyBase.SetTips(tips)
    End Sub

    Private Sub OptionButton_SizeChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.SizeChanged
        ' Keeps rb 16 pixels narrower than the control on every resize.
        rb.Width = Me.Width - 16
    End Sub

    Private Sub rb_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rb.Click
        ' The click is handled by the owning buttonoptions, which receives this instance.
        bos.ButtonClicked(Me)
    End Sub

    Public Overrides Sub GoDefault()

        ' The old file and type are kept so FileChanged fires only when one of them actually
        ' changes.
        Dim oldfile As String = filename
        Dim oldtype As Boolean = type

        x = 0
        y = 0
        w = 0
        h = 0

        filename = "button.png"
        type = False
        zoom = 10

        colr1 = OptionColor.radenum.white
        colc1 = Color.White
        colr2 = OptionColor.radenum.alpha
        colc2 = Color.FromArgb(160, 0, 0, 0)
        colr3 = OptionColor.radenum.full
        colc3 = Color.FromArgb(&H44444444)

        MyBase.GoDefault()
        ' Only the active button's values are shown on the shared form, so other buttons skip the
        ' refresh.
        If bos.activebutton Is Me Then
            bos.UpdateForm()
        End If
        Depends()
        RaiseEvent ValueChanged()
        If Not oldfile.Equals(filename) Or Not oldtype.Equals(type) Then
            RaiseEvent FileChanged()
        End If
    End Sub

    Public Overrides Sub ReadOption(ByVal optvalue As String)
        ' Lowercasing lets keywords such as "black" or "icon" match in any case; it also
        ' lowercases the file name.
        optvalue = optvalue.ToLower()
        'parse values
        Dim arr() As String = optvalue.Split(",")
        Dim c As Integer = arr.Length
        For i As Integer = 0 To c - 1
            arr(i) = arr(i).Trim
        Next
        'how long can things get?
        'x, y, w, h, bgclr/outline/fill, filename, type, zoom
        If c < 4 OrElse c > 8 Then
            ' Accepted layout is x, y, w, h, colours, filename, type, zoom, so 4 to 8 fields.
            Throw New OptionException(OptionException.excptenum.optwrongnumargs)
        End If

        If Not IsNumeric(arr(0)) OrElse _
            Not IsNumeric(arr(1)) OrElse _
            Not IsNumeric(arr(2)) OrElse _
            Not IsNumeric(arr(3)) Then
            Throw New OptionException(OptionException.excptenum.optbadresolution)
        End If

        x = arr(0)
        y = arr(1)
        w = arr(2)
        h = arr(3)
        ' Optional fields are reset first so that values omitted from a shorter string do not keep
        ' earlier settings.
        type = False
        filename = "button.png"
        zoom = 10
        colr1 = OptionColor.radenum.white
        colc1 = Color.White
        colr2 = OptionColor.radenum.alpha
        colc2 = Color.FromArgb(160, 0, 0, 0)
        colr3 = OptionColor.radenum.full
        colc3 = Color.FromArgb(&H44444444)

        If c >= 5 Then
            ' The colour field holds up to three parts separated by "/", e.g. "white/a0/44444444".
            Dim cset() As String = arr(4).Split("/")
            Dim cset_c As Integer = cset.Length
            For i As Integer = 0 To cset_c - 1
                cset(i) = cset(i).Trim
            Next
            If cset(0).Equals("black") Then
                colr1 = OptionColor.radenum.black
                colc1 = Color.Black
            ElseIf cset(0).Equals("white") Then
                colr1 = OptionColor.radenum.white
                colc1 = Color.White
            ElseIf cset(0).Length <= 8 Then
                colr1 = OptionColor.radenum.full
                ' Hex is read as RRGGBBAA. For "ff000080", exte is &HFF000080, so A is 128, R is
                ' 255 and G and B are 0. A shorter value such as "ff" gives A 255 and R, G and B
                ' 0. Text that is not hex raises Int64.Parse's FormatException, not
                ' OptionException.
                Dim exte As Long = Int64.Parse(cset(0), Globalization.NumberStyles.HexNumber)
                colc1 = Color.FromArgb(exte And 255, exte >> 24 And 255, exte >> 16 And 255, exte >> 8 And 255)
            Else
                Throw New OptionException(OptionException.excptenum.optcolors)
            End If

            ' A missing second part turns that colour off rather than leaving the alpha default.
            If cset.Length > 1 Then
                If cset(1).Equals("black") Then
                    colr2 = OptionColor.radenum.black
                    colc2 = Color.Black
                ElseIf cset(1).Equals("white") Then
                    colr2 = OptionColor.radenum.white
                    colc2 = Color.White
                ElseIf cset(1).Equals("") Then
                    colr2 = OptionColor.radenum.off
                    colc2 = Color.Transparent
                ElseIf cset(1).Length <= 2 Then
                    colr2 = OptionColor.radenum.alpha
                    Dim exte As Long = Int64.Parse(cset(1), Globalization.NumberStyles.HexNumber)
                    ' Starting from 0 makes the sum Integer arithmetic; adding the three Byte
                    ' channels directly would overflow at 255 + 255.
                    Dim avg As Integer = 0 + colc1.R + colc1.B + colc1.G
                    avg = avg \ 3
                    If avg > 128 Then
                        colc2 = Color.FromArgb(exte, 0, 0, 0)
                    Else
                        colc2 = Color.FromArgb(exte, 255, 255, 255)
                    End If
                ElseIf cset(1).Length <= 8 Then
                    colr2 = OptionColor.radenum.full
                    Dim exte As Long = Int64.Parse(cset(1), Globalization.NumberStyles.HexNumber)
                    colc2 = Color.FromArgb(exte And 255, exte >> 24 And 255, exte >> 16 And 255, exte >> 8 And 255)
                Else
                    Throw New OptionException(OptionException.excptenum.optcolors)
                End If
            Else
                ' As with the second colour, an absent third part means off.
                colr2 = OptionColor.radenum.off
                colc2 = Color.Transparent
            End If
            If cset.Length > 2 Then
                If cset(2).Equals("black") Then
                    colr3 = OptionColor.radenum.black
                    colc3 = Color.Black
                ElseIf cset(2).Equals("white") Then
                    colr3 = OptionColor.radenum.white
                    colc3 = Color.White
                ElseIf cset(2).Equals("") Then
                    colr3 = OptionColor.radenum.off
                    colc3 = Color.Transparent
                ElseIf cset(2).Length <= 2 Then
                    colr3 = OptionColor.radenum.alpha
                    Dim exte As Long = Int64.Parse(cset(2), Globalization.NumberStyles.HexNumber)
                    Dim avg As Integer = 0 + colc1.R + colc1.B + colc1.G
                    avg = avg \ 3
                    If avg > 128 Then
                        colc3 = Color.FromArgb(exte, 0, 0, 0)
                    Else
                        colc3 = Color.FromArgb(exte, 255, 255, 255)
                    End If
                ElseIf cset(2).Length <= 8 Then
                    colr3 = OptionColor.radenum.full
                    Dim exte As Long = Int64.Parse(cset(2), Globalization.NumberStyles.HexNumber)
                    colc3 = Color.FromArgb(exte And 255, exte >> 24 And 255, exte >> 16 And 255, exte >> 8 And 255)
                Else
                    Throw New OptionException(OptionException.excptenum.optcolors)
                End If
            Else
                colr3 = OptionColor.radenum.off
                colc3 = Color.Transparent
            End If
        End If

        If c >= 6 Then
            ' The file name is stored already lowercased and trimmed.
            filename = arr(5)
            If c >= 7 Then
                ' Any word other than "icon", including "button", leaves type False.
                If arr(6).Equals("icon") Then
                    type = True
                End If
                If c >= 8 Then
                    ' A non-numeric zoom is ignored and the default of 10 stays.
                    If IsNumeric(arr(7)) Then
                        zoom = arr(7)
                    End If
                End If
            End If
        End If

        ' Reading a value from the file enables the option.
        cb.Checked = True
        If bos.activebutton Is Me Then
            bos.UpdateForm()
        End If
        Me.ClearDependents()
        RaiseEvent ValueChanged()
        ' FileChanged is raised every time here, without comparing against the old file and type.
        RaiseEvent FileChanged()
    End Sub

    Public Overrides Sub WriteOption(ByRef writer As System.IO.TextWriter)
        ' Unchecked options write nothing, so they fall back to defaults on the next read.
        If cb.Checked Then
            Dim col_1 As String = ""
            Dim col_2 As String = ""
            Dim col_3 As String = ""
            Select Case colr1
                Case OptionColor.radenum.black
                    col_1 = "black"
                Case OptionColor.radenum.white
                    col_1 = "white"
                Case OptionColor.radenum.full
                    ' Written as R, G, B, A in uppercase hex, the order ReadOption expects. Red at
                    ' alpha 128 becomes "FF000080", which reads back the same once lowercased.
                    col_1 = Hex(colc1.R).PadLeft(2, "0"c) & Hex(colc1.G).PadLeft(2, "0"c) & _
                        Hex(colc1.B).PadLeft(2, "0"c) & Hex(colc1.A).PadLeft(2, "0"c)
            End Select
            Select Case colr2
                Case OptionColor.radenum.black
                    col_2 = "/black"
                Case OptionColor.radenum.white
                    col_2 = "/white"
                Case OptionColor.radenum.full
                    col_2 = "/" & Hex(colc2.R).PadLeft(2, "0"c) & Hex(colc2.G).PadLeft(2, "0"c) & _
                        Hex(colc2.B).PadLeft(2, "0"c) & Hex(colc2.A).PadLeft(2, "0"c)
                Case OptionColor.radenum.alpha
                    col_2 = "/" & Hex(colc2.A).PadLeft(2, "0"c)
                Case OptionColor.radenum.off
                    ' An off second colour is written as "/00" only when a third colour follows,
                    ' so the third part stays in the third slot; on reading, "00" becomes alpha
                    ' mode with alpha 0 rather than off.
                    If colr3 <> OptionColor.radenum.off Then
                        col_2 = "/00"
                    End If
            End Select
            Select Case colr3
                Case OptionColor.radenum.black
                    col_3 = "/black"
                Case OptionColor.radenum.white
                    col_3 = "/white"
                Case OptionColor.radenum.full
                    col_3 = "/" & Hex(colc3.R).PadLeft(2, "0"c) & Hex(colc3.G).PadLeft(2, "0"c) & _
                        Hex(colc3.B).PadLeft(2, "0"c) & Hex(colc3.A).PadLeft(2, "0"c)
                Case OptionColor.radenum.alpha
                    col_3 = "/" & Hex(colc3.A).PadLeft(2, "0"c)
            End Select

            ' Output looks like "name = 0, 0, 0, 0, white/A0/44444444, button.png, button, 10";
            ' the type is written as a word that ReadOption maps back to the Boolean.
            writer.WriteLine("{0} = {1}, {2}, {3}, {4}, {5}{6}{7}, {8}, {9}, {10}", _
                             opt_name, x, y, w, h, col_1, col_2, col_3, _
                             filename, If(type, "icon", "button"), zoom)
        End If
    End Sub

    ''' <summary>
    ''' Copies every field and the checked state from override when one is set; the cast requires
    ''' override to be an OptionButton.
    ''' </summary>
    Public Sub TransferOver()
        If Not override Is Nothing Then
            Dim oldfile As String = Me.filename
            Dim oldtype As Boolean = Me.type
            With CType(override, OptionButton)
                cb.Checked = override.cb.Checked
                Me.x = .x
                Me.y = .y
                Me.w = .w
                Me.h = .h
                Me.filename = .filename
                Me.type = .type
                Me.zoom = .zoom
                Me.colr1 = .colr1
                Me.colc1 = .colc1
                Me.colr2 = .colr2
                Me.colc2 = .colc2
                Me.colr3 = .colr3
                Me.colc3 = .colc3
            End With
            If bos.activebutton Is Me Then
                bos.UpdateForm()
            End If
            Depends()
            RaiseEvent ValueChanged()
            If Not oldfile.Equals(Me.filename) Or Not oldtype.Equals(Me.type) Then
                RaiseEvent FileChanged()
            End If
        End If
    End Sub

    ''' <summary>
    ''' Copies the same fields as TransferOver but leaves cb as it is, and always raises
    ''' FileChanged.
    ''' </summary>
    Public Sub Clone(ByVal over As OptionButton)
        Dim oldfile As String = Me.filename
        Dim oldtype As Boolean = Me.type
        Me.x = over.x
        Me.y = over.y
        Me.w = over.w
        Me.h = over.h
        Me.filename = over.filename
        Me.type = over.type
        Me.zoom = over.zoom
        Me.colr1 = over.colr1
        Me.colc1 = over.colc1
        Me.colr2 = over.colr2
        Me.colc2 = over.colc2
        Me.colr3 = over.colr3
        Me.colc3 = over.colc3
        If bos.activebutton Is Me Then
            bos.UpdateForm()
        End If
        Depends()
        RaiseEvent ValueChanged()
        RaiseEvent FileChanged()
    End Sub

End Class
