Public Class Release
    Public name As String
    Public url As String = ""
    Public rdate As Date
    Public size As Integer = 0
    Public notes As String = ""

    Public Sub New(ByVal name As String)
        Me.name = name
    End Sub

    ''' <summary>
    ''' The list box shows each release by this name.
    ''' </summary>
    Public Overrides Function toString() As String
        Return name
    End Function

    ''' <summary>
    ''' Reads a release list: one release a line as "name|url|date|size|notes", the date as
    ''' yyyy-MM-dd, the size in bytes, "\" in the notes for a line break; blank lines are skipped.
    ''' The url may be relative to the list's own address.
    ''' </summary>
    Public Shared Function ReadList(ByVal text As String, ByVal address As Uri) As List(Of Release)
        Dim list As New List(Of Release)
        For Each line As String In text.Split(New Char() {ControlChars.Cr, ControlChars.Lf}, StringSplitOptions.RemoveEmptyEntries)
            Dim f() As String = line.Split(New Char() {"|"c}, 5)
            If f.Length < 5 Then Throw New FormatException(line)
            Dim rel As New Release(f(0).Trim())
            rel.url = New Uri(address, f(1).Trim()).ToString()
            rel.rdate = Date.ParseExact(f(2).Trim(), "yyyy-MM-dd", Globalization.CultureInfo.InvariantCulture)
            rel.size = Integer.Parse(f(3).Trim())
            rel.notes = f(4).Trim().Replace("\", vbCrLf)
            list.Add(rel)
        Next
        Return list
    End Function

End Class
