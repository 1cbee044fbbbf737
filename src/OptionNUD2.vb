' Presents a pair of numeric up-downs as one checkable option saved as "name = first,second".
' ReadOption splits on a comma and WriteOption writes the same form back, so a saved line reloads
' unchanged. Both spinners share one minimum and width, but each has its own maximum, default, tip
' and optional colour label, with ACOL painting each label from its spinner's value. OffsetNUD
' places the first spinner, and the second is kept against the right edge.
Imports System.IO

Public Class OptionNUD2
    Inherits OptionBase

    Private opt_default1 As Integer
    Private opt_default2 As Integer
    Private nud1_tip As String
    Private nud2_tip As String
    Private errno As Integer
    Private col1 As Label
    Private col2 As Label
    Private offset As Integer = 0
    ''' <summary>
    ''' Sixteen colours indexed by spinner value; an attached label needs its value to be within 0
    ''' to 15.
    ''' </summary>
    Private ACOL() As Color = {Color.Black, Color.Maroon, Color.Green, Color.Olive, _
                Color.Navy, Color.Purple, Color.Teal, Color.Silver, _
                Color.Gray, Color.Red, Color.Lime, Color.Yellow, _
                Color.Blue, Color.Magenta, Color.Cyan, Color.White}
    ''' <summary>
    ''' Setting this applies the same minimum to both spinners, while reading it returns the first
    ''' spinner's.
    ''' </summary>
    Public Property OptionMin() As Integer
        Get
            Return nud1.Minimum
        End Get
        Set(ByVal value As Integer)
            nud1.Minimum = value
            nud2.Minimum = value
        End Set
    End Property
    Public Property OffsetNUD() As Integer
        Get
            Return offset
        End Get
        Set(ByVal value As Integer)
            offset = value
            ' The first spinner sits 132 pixels in plus the offset, e.g. an offset of 20 puts it
            ' at 152.
            nud1.Left = 132 + offset
        End Set
    End Property
    Public Property OptionValue1() As Integer
        Get
            Return opt_default1
        End Get
        Set(ByVal value As Integer)
            ' The value must already lie within the spinner's range, so set the maxima and minimum
            ' first.
            nud1.Value = value
            opt_default1 = value
        End Set
    End Property
    Public Property OptionValue2() As Integer
        Get
            Return opt_default2
        End Get
        Set(ByVal value As Integer)
            nud2.Value = value
            opt_default2 = value
        End Set
    End Property
    Public Property OptionMax1() As Integer
        Get
            Return nud1.Maximum
        End Get
        Set(ByVal value As Integer)
            nud1.Maximum = value
        End Set
    End Property
    Public Property Optionmax2() As Integer
        Get
            Return nud2.Maximum
        End Get
        Set(ByVal value As Integer)
            nud2.Maximum = value
        End Set
    End Property
    Public Property TipNUD1() As String
        Get
            Return nud1_tip
        End Get
        Set(ByVal value As String)
            nud1_tip = value
        End Set
    End Property
    Public Property TipNUD2() As String
        Get
            Return nud2_tip
        End Get
        Set(ByVal value As String)
            nud2_tip = value
        End Set
    End Property
    ''' <summary>
    ''' This code is thrown when the value does not split into exactly two parts. Non-numeric parts
    ''' always throw optbadresolution.
    ''' </summary>
    Public Property ErrNum() As Integer
        Get
            Return errno
        End Get
        Set(ByVal value As Integer)
            errno = value
        End Set
    End Property
    Public Property Name1() As String
        Get
            Return nud1.Name
        End Get
        Set(ByVal value As String)
            nud1.Name = value
        End Set
    End Property
    Public Property Name2() As String
        Get
            Return nud2.Name
        End Get
        Set(ByVal value As String)
            nud2.Name = value
        End Set
    End Property
    Public Property Color1() As Label
        Get
            Return col1
        End Get
        Set(ByVal value As Label)
            col1 = value
        End Set
    End Property
    Public Property Color2() As Label
        Get
            Return col2
        End Get
        Set(ByVal value As Label)
            col2 = value
        End Set
    End Property
    ''' <summary>
    ''' Both spinners share one width; the getter reports the first.
    ''' </summary>
    Public Property NUDWidth() As Integer
        Get
            Return nud1.Width
        End Get
        Set(ByVal value As Integer)
            nud1.Width = value
            nud2.Width = value
        End Set
    End Property
    Public Overrides Sub SetTips(ByVal tips As ToolTip)
        tips.SetToolTip(Me.nud1, nud1_tip)
        tips.SetToolTip(Me.nud2, nud2_tip)
        MyBase.SetTips(tips)
    End Sub
    Public Overrides Sub ReadOption(ByVal optvalue As String)
        ' For example, "3,7" fills both spinners, while "3" or "3,7,9" throws the ErrNum code.
        Dim vals() As String = optvalue.Split(","c)
        If (vals.Length = 2) Then
            If (IsNumeric(vals(0)) AndAlso IsNumeric(vals(1))) Then
                ' Numeric strings convert implicitly to the decimal Value, and an out-of-range
                ' number throws from the spinner.
                nud1.Value = vals(0)
                nud2.Value = vals(1)
                cb.Checked = True
            Else
                Throw New OptionException(OptionException.excptenum.optbadresolution)
            End If
        Else
            Throw New OptionException(errno)
        End If
        ClearDependents()
    End Sub
    Public Overrides Sub WriteOption(ByRef writer As TextWriter)
        ' This is the same comma-separated form that ReadOption splits.
        If (cb.Checked) Then writer.WriteLine("{0} = {1},{2}", opt_name, nud1.Text, nud2.Text)
    End Sub
    Public Sub TransferOver()
        If (Me.override IsNot Nothing) Then
            cb.Checked = Me.override.cb.Checked
            ' The override must be an OptionNUD2 for these casts.
            nud1.Value = DirectCast(Me.override, OptionNUD2).nud1.Value
            nud2.Value = DirectCast(Me.override, OptionNUD2).nud2.Value
        End If
    End Sub
    Private Sub nud_TextChanged(ByVal sender As Object, ByVal e As EventArgs) Handles nud1.TextChanged, nud2.TextChanged
        ' Focus in either spinner, including its child edit box, counts as a user edit and ticks
        ' the shared check box.
        If (nud1.ContainsFocus Or nud2.ContainsFocus) Then cb.Checked = True
        ' Both labels are refreshed whichever spinner changed.
        If (Not IsNothing(col1)) Then col1.BackColor = ACOL(nud1.Value)
        If (Not IsNothing(col2)) Then col2.BackColor = ACOL(nud2.Value)
        Depends()
    End Sub
    Public Overrides Sub GoDefault()
        ' Both defaults are restored before the base reset.
        nud1.Value = opt_default1
        nud2.Value = opt_default2
        MyBase.GoDefault()
    End Sub
    Private Sub OptionText_SizeChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.SizeChanged
        ' Only the second spinner is right-aligned; the first keeps its OffsetNUD position.
        nud2.Left = Width - nud2.Width
    End Sub
End Class
