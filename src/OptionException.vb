Public Class OptionException
    Inherits Exception

    Public errno As Integer

    ''' <summary>
    ''' An errno of -1 means no code was given.
    ''' </summary>
    Public Sub New()
        errno = -1
    End Sub
    Public Sub New(ByVal errno As Integer)
        Me.errno = errno
    End Sub

End Class
