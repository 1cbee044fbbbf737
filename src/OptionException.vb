Public Class OptionException
    Inherits Exception

    Public errno As Integer

    ''' <summary>
    ''' Codes thrown by OptionButton, and by OptionNUD2 and OptionNUD4 for the same faults; each is
    ''' the index of its message in Form1.strings.
    ''' </summary>
    Public Enum excptenum
        optcolors = 2
        optbadresolution = 3
        optwrongnumargs = 6
    End Enum

    ''' <summary>
    ''' The code for a value that is not one of the option's choices or cannot be read.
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
