''' <summary>
''' Binds a free-text setting to a checkbox and a text box, reading and writing it as a "name =
''' value" line, optionally wrapped in double quotes. The length limit comes from the text box's
''' MaxLength, and a value over that limit throws the configurable ErrNum code. User typing ticks
''' the checkbox and calls Depends, while parsing ends with ClearDependents.
''' </summary>
Public Class OptionText
    Inherits OptionBase

    Private opt_default As String

    Public Property OptionString() As String
        Get
            Return opt_default
        End Get
        Set(ByVal value As String)
            ' Setting the default also fills the text box at once, not only on GoDefault.
            text_.Text = value
            opt_default = value
        End Set
    End Property

    Private text_tip As String
    Public Property TipText() As String
        Get
            Return text_tip
        End Get
        Set(ByVal value As String)
            text_tip = value
        End Set
    End Property

    Private quotes As Boolean
    Public Property Quoted() As Boolean
        Get
            Return quotes
        End Get
        Set(ByVal value As Boolean)
            quotes = value
        End Set
    End Property

    Private errno As Integer
    Public Property ErrNum() As Integer
        Get
            Return errno
        End Get
        Set(ByVal value As Integer)
            errno = value
        End Set
    End Property

    Public Property maxlength() As Integer
        Get
            Return text_.MaxLength
        End Get
        Set(ByVal value As Integer)
            text_.MaxLength = value
        End Set
    End Property

    Public Overrides Sub SetTips(ByVal tips As ToolTip)
        tips.SetToolTip(text_, text_tip)
        MyBase.SetTips(tips)
    End Sub

    Public Overrides Sub ReadOption(ByVal optvalue As String)
        If quotes Then
            ' This test requires at least two characters, so the value "" (two quote marks) passes
            ' and gives an empty text.
            If optvalue.Length < 2 OrElse Not (optvalue.StartsWith("""") AndAlso optvalue.EndsWith("""")) Then
                Throw New OptionException(10) 'not quoted as it ought
            End If
            ' The quotes are not counted against the limit. For example, with MaxLength 5, "hello"
            ' in quotes has length 7 and passes because 7 - 2 = 5.
            If optvalue.Length - 2 > text_.MaxLength Then Throw New OptionException(errno) 'rejected
            cb.Checked = True
            text_.Text = optvalue.Substring(1, optvalue.Length - 2)
        Else
            If optvalue.Length > text_.MaxLength Then Throw New OptionException(errno) 'rejected
            cb.Checked = True
            text_.Text = optvalue
        End If
        ClearDependents()
    End Sub

    Public Overrides Sub WriteOption(ByRef writer As System.IO.TextWriter)
        If cb.Checked Then
            If quotes Then
                ' Writes the text between quote marks exactly as it stands.
                writer.WriteLine("{0} = ""{1}""", opt_name, text_.Text)
            Else
                writer.WriteLine("{0} = {1}", opt_name, text_.Text)
            End If
        End If
    End Sub

    Public Sub TransferOver()
        If Not [override] Is Nothing Then
            cb.Checked = [override].cb.Checked
            text_.Text = DirectCast([override], OptionText).text_.Text
        End If
    End Sub

    Private Sub text_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles text_.TextChanged
        ' Modified is set by typing, not by assigning Text in code, so GoDefault and TransferOver
        ' do not tick the checkbox here.
        If text_.Modified Then
            cb.Checked = True
        End If
        Depends()
    End Sub

    Public Overrides Sub GoDefault()
        text_.Text = opt_default
        MyBase.GoDefault()
    End Sub

    Private Sub OptionText_SizeChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.SizeChanged
        ' Keeps the text box 132 pixels narrower than the control as it resizes.
        text_.Width = Me.Width - 132
    End Sub

End Class
