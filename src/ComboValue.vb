''' <summary>
''' A list item: value is the text written to the file, ToString the text the list shows.
''' </summary>
Public Class ComboValue
    Public value As String
    Private text As String

    Public Sub New(ByVal value As String, ByVal text As String)
        Me.value = value
        Me.text = text
    End Sub

    Public Overrides Function ToString() As String
        Return text
    End Function

    ''' <summary>
    ''' A String matches the value up to its first "*", so "size" finds the item "size*".
    ''' </summary>
    Public Overrides Function Equals(ByVal obj As Object) As Boolean
        If TypeOf obj Is String Then
            Dim star As Integer = value.IndexOf("*"c)
            Return If(star < 0, value, value.Substring(0, star)).Equals(obj)
        End If
        Return MyBase.Equals(obj)
    End Function
End Class
