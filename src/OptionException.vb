Public Class OptionException
    Inherits Exception

    Public errno As Integer

    ''' <summary>
    ''' Codes thrown by OptionButton, valued as the other controls' codes for the same fault.
    ''' </summary>
    Public Enum excptenum
        optcolors = 2
        optbadresolution = 3
        optwrongnumargs = 6
    End Enum

    ''' <summary>
    ''' Codes thrown by OptionButton2 and OptionColor.
    ''' </summary>
    Public Enum reasons
        parsefailure = 2
        BAD_INTVAL = 2
    End Enum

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
