''' <summary>
''' Provides a panel base whose OnPaint is empty, so items never paint themselves. Display draws
''' instead, walking child controls, which must all be DisplayItems, and passing each its ancestors'
''' summed Left and Top.
''' </summary>
Class DisplayItem
    Inherits Panel

    Protected Overrides Sub OnPaint(ByVal e As System.Windows.Forms.PaintEventArgs)
    End Sub

    Protected Sub setstyles()
        SetStyle(ControlStyles.SupportsTransparentBackColor, True)
        SetStyle(ControlStyles.Opaque, False)
        SetStyle(ControlStyles.DoubleBuffer, True)
        SetStyle(ControlStyles.AllPaintingInWmPaint, True)
        SetStyle(ControlStyles.UserPaint, True)
        UpdateStyles()
    End Sub

    Public Overridable Sub Display(ByRef e As Windows.Forms.PaintEventArgs, ByVal xoff As Integer, ByVal yoff As Integer)
        Dim t As DisplayItem
        For Each t In Me.Controls
            t.Display(e, xoff + Left, yoff + Top)
        Next t
    End Sub

End Class
