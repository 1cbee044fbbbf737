' Shows one option as a row of radio buttons, laid out left to right, and starts with the default
' index checked. SetValues must run before the other members: it stores the values and builds
' arrrad in the same order, so a button's index picks the value written. Reading a value ticks cb
' and the matching button, and writing emits "name = value" only while cb is ticked.
Imports System.IO

''' <summary>
''' A choice among radio buttons, one for each value the option takes; arrrad is in value order.
''' </summary>
Public Class OptionRadio
    Inherits OptionBase

    Public arrrad() As RadioButton
    Private values() As String
    Private opt_default As Integer
    Public Property OptionIndex() As Integer
        Get
            Return opt_default
        End Get
        Set(ByVal value As Integer)
            opt_default = value
        End Set
    End Property

    ''' <summary>
    ''' Makes one radio button for each value, captioned with the text of the same index.
    ''' </summary>
    Public Sub SetValues(ByVal vals() As String, ByVal texts() As String)
        values = vals
        ReDim arrrad(vals.Length - 1)
        ' Buttons start at x = 132, and each is its text width plus 24 wide. For text widths 40
        ' and 60, the buttons span 132–196 and 200–284, so the control grows to at least 288.
        Dim x As Integer = 132
        For i As Integer = 0 To vals.Length - 1
            arrrad(i) = New RadioButton()
            arrrad(i).Text = texts(i)
            arrrad(i).Bounds = New Rectangle(x, 0, TextRenderer.MeasureText(texts(i), arrrad(i).Font).Width + 24, 24)
            Controls.Add(arrrad(i))
            arrrad(i).BringToFront()
            x = arrrad(i).Right + 4
            AddHandler arrrad(i).Click, AddressOf rad_Click
        Next
        Me.Width = Math.Max(Me.Width, x)
        GoDefault()
    End Sub

    Public Overrides Sub ReadOption(ByVal optvalue As String)
        ' An unknown value gives index -1 and leaves the buttons unchanged. If the user answers
        ' No, parsing stops with parsefailure.
        Dim i As Integer = Array.IndexOf(values, optvalue)
        If (i >= 0) Then
            cb.Checked = True
            arrrad(i).Checked = True
        Else
            If (Form1.Option_Error(Form1.strings(2)) = MsgBoxResult.No) Then Throw New OptionException(OptionException.reasons.parsefailure)
        End If
        ClearDependents()
    End Sub

    Public Overrides Sub WriteOption(ByRef writer As TextWriter)
        If (cb.Checked) Then
            For i As Integer = 0 To arrrad.Length - 1
                If arrrad(i).Checked Then writer.WriteLine("{0} = {1}", opt_name, values(i))
            Next
        End If
    End Sub

    Private Sub rad_Click(ByVal sender As Object, ByVal e As EventArgs)
        ' A click ticks cb first so that Depends sees the option as set.
        cb.Checked = True
        Depends()
    End Sub

    Public Overrides Sub GoDefault()
        ' This does nothing before SetValues has run or when the index is past the last button.
        If arrrad IsNot Nothing AndAlso arrrad.Length > opt_default Then arrrad(opt_default).Checked = True
        MyBase.GoDefault()
    End Sub
End Class
