''' <summary>
''' Drives the profiles dialog from the main window's menu and checks what OK or Cancel leaves in
''' the profile_names option and in a game's favourites. InDialog starts a 200 ms timer before the
''' menu click and runs the actions once the dialog is visible. The asserts after it rely on the
''' click returning only when the dialog has closed.
''' </summary>
Public Class ProfilesTests
    ' Opens Tools > Profiles with the names of profile_names and, once the dialog shows, acts in it.
    Private Shared Sub InDialog(ByVal act As Action(Of Dialog1))
        Dim dlg As Dialog1 = My.MyProject.Forms.Dialog1
        Dim timer As New Timer With {.Interval = 200}
        AddHandler timer.Tick, Sub()
                                   If Not dlg.Visible Then Return
                                   timer.Stop()
                                   act(dlg)
                               End Sub
        timer.Start()
        My.MyProject.Forms.Form1.MenuProfiles.PerformClick()
    End Sub

    <Fact>
    Public Sub OkWritesTheListBackInOrderAndCarriesRenamesAndDeletesToTheFavorites()
        Dim main As Form1 = My.MyProject.Forms.Form1
        main.GO_profile_names.ReadOption("main, kids,guest")
        main.games.Clear()
        main.games.Add(New GameSettings("Mario", "SMNE01"))
        main.games(0).favorite.AddRange({"kids", "guest", "other"})
        Dim listed() As String = Nothing
        ' Starting from main, kids, guest: rename kids to children, move it up, delete guest and
        ' add new, giving children,main,new; the favourites rename kids, drop guest and keep
        ' other, which is not a profile.
        InDialog(Sub(dlg)
                     listed = dlg.profile_lb.Items.Cast(Of Object).Select(Function(p) p.ToString()).ToArray()
                     dlg.profile_lb.SelectedIndex = 1
                     dlg.profile_text.Text = "children"
                     dlg.ButtonRename.PerformClick()
                     dlg.ButtonUp.PerformClick()
                     dlg.profile_lb.SelectedIndex = 2
                     dlg.ButtonDelete.PerformClick()
                     dlg.profile_text.Text = "new"
                     dlg.ButtonAdd.PerformClick()
                     dlg.OK_Button.PerformClick()
                 End Sub)
        Assert.Equal({"main", "kids", "guest"}, listed)
        Assert.Equal("children,main,new", main.GO_profile_names.text_.Text)
        Assert.True(main.GO_profile_names.cb.Checked)
        Assert.Equal({"children", "other"}, main.games(0).favorite.Cast(Of String).ToArray())

        InDialog(Sub(dlg)
                     dlg.profile_lb.SelectedIndex = 0
                     dlg.ButtonDelete.PerformClick()
                     ' Cancel discards the delete, so the option text stays as OK left it.
                     dlg.Cancel_Button.PerformClick()
                 End Sub)
        Assert.Equal("children,main,new", main.GO_profile_names.text_.Text)
        main.games.Clear()
    End Sub
End Class
