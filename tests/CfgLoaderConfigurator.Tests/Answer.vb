Imports System.Reflection

Friend Module Answer
    ''' <summary>
    ''' Accepts every modal dialog the code under test shows while act runs (message boxes, file
    ''' dialogs with the file name the code preset, and colour dialogs with their first base colour
    ''' chosen), and counts them.
    ''' </summary>
    Friend Function Accepting(ByVal act As Action) As Integer
        Dim answered As Integer = 0
        Dim t As New Timer With {.Interval = 200}
        AddHandler t.Tick, Sub()
                               For Each f As Form In Application.OpenForms
                                   Dim swatch As Control = Find(f, Function(c) c.GetType().Name = "SmallColorControl")
                                   If f.Modal AndAlso swatch IsNot Nothing Then
                                       swatch.GetType().GetMethod("OnClick", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(swatch, {EventArgs.Empty})
                                       CType(Find(f, Function(c) TypeOf c Is Button AndAlso c.Text = "OK"), Button).PerformClick()
                                   ElseIf f.Modal AndAlso f.AcceptButton IsNot Nothing Then
                                       f.AcceptButton.PerformClick()
                                   Else
                                       Continue For
                                   End If
                                   answered += 1
                                   Exit For
                               Next
                           End Sub
        t.Start()
        act()
        t.Stop()
        Return answered
    End Function

    Private Function Find(ByVal parent As Control, ByVal match As Func(Of Control, Boolean)) As Control
        For Each c As Control In parent.Controls
            If match(c) Then Return c
            Dim inner As Control = Find(c, match)
            If inner IsNot Nothing Then Return inner
        Next
        Return Nothing
    End Function
End Module
