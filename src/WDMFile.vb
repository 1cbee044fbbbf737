''' <summary>
''' Pairs a file name with a list of names that starts empty.
''' </summary>
Public Class WDMFile
    Public filename As String
    Public names As String()

    Public Sub New(ByVal filename As String)
        names = New String(-1) {}
        Me.filename = filename
    End Sub
End Class
