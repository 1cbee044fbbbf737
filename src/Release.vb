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

End Class
