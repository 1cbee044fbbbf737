''' <summary>
''' Holds an image and a fallback flag that starts True. Its label text is not stored here; it is
''' read from and written to the label control's Text.
''' </summary>
Public Class ImageFile

    Public Property labeltext() As String
        Get
            Return label.Text
        End Get
        Set(ByVal value As String)
            label.Text = value
        End Set
    End Property

    Private imagey As Image = Nothing
    Public Property image() As Image
        Get
            Return imagey
        End Get
        Set(ByVal value As Image)
            imagey = value
        End Set
    End Property

    Private fall As Boolean = True
    Public Property fallback() As Boolean
        Get
            Return fall
        End Get
        Set(ByVal value As Boolean)
            fall = value
        End Set
    End Property


End Class
