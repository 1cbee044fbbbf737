''' <summary>
''' Drives the GUI menu wizard, Dialog5, both as a standalone instance and as the shared one opened
''' from the main window's menu. The tests check that a preview follows its row's rectangle and that
''' images are looked up in the theme folder, then the base folder, then built in. A theme file is
''' round-tripped through the main window's rows to show that OK writes the wizard's edits and
''' Cancel leaves the file as it was. Colour pickers must keep the alpha already entered, and an
''' unusable base folder must bring up one message.
''' </summary>
Public Class GuiMenuTests
    ''' <summary>
    ''' Opens the wizard from the main window's menu and runs act inside it once it shows; act must
    ''' close it.
    ''' </summary>
    Private Shared Sub InWizard(ByVal act As Action)
        ' The menu click is expected to wait while the wizard is open, so the timer runs act from
        ' inside that wait and stops itself first so act runs only once.
        Dim t As New Timer With {.Interval = 200}
        AddHandler t.Tick, Sub()
                               If My.MyProject.Forms.Dialog5.Visible Then
                                   t.Stop()
                                   act()
                               End If
                           End Sub
        t.Start()
        My.MyProject.Forms.Form1.MenuGuiMenu.PerformClick()
        t.Stop()
    End Sub

    <Fact>
    Public Sub PreviewButtonStandsWhereItsRowSaysAndFollowsReadOption()
        Using wiz As New Dialog5()
            ' Setting the row before Initialise gives the preview its first rectangle, and the
            ' later ReadOption must move that same control.
            wiz.TO_gui_button_quit.ReadOption("10, 20, 100, 40", True)
            wiz.Initialise()
            Dim preview As Control = wiz.PictureBox1.Controls(2)
            Assert.Equal(New Rectangle(10, 20, 100, 40), preview.Bounds)
            wiz.TO_gui_button_quit.ReadOption("30, 50, 120, 48", True)
            Assert.Equal(New Rectangle(30, 50, 120, 48), preview.Bounds)
        End Using
    End Sub

    <Fact>
    Public Sub ImagesComeFromTheThemeFolderThenTheBaseFolderThenBuiltIn()
        Dim base As String = IO.Path.Combine(IO.Path.GetTempPath(), "guimenutests")
        IO.Directory.CreateDirectory(IO.Path.Combine(base, "themes", "t1"))
        ' Only the button image exists in the base folder, theme t1 holds button and window
        ' images, and no page image is written anywhere.
        For Each name As String In {"button.png", "themes/t1/button.png", "themes/t1/window.png"}
            Using bm As New Bitmap(64, 128)
                bm.Save(IO.Path.Combine(base, name), Imaging.ImageFormat.Png)
            End Using
        Next
        Using wiz As New Dialog5()
            wiz.Initialise()
            wiz.tb_base.Text = base
            wiz.tb_theme.Text = "t1"
            wiz.PathChanged()
            Assert.Equal({"Theme dir", "Theme dir", "Theme dir"}, {wiz.if_main.tb_loc.Text, wiz.if_window.tb_loc.Text, wiz.if_page.tb_loc.Text})
            Assert.False(wiz.if_window.fallback OrElse wiz.if_page.fallback)
            ' Theme t2 has no folder, so the main button is expected to come from the base folder
            ' and the window from the built-in image.
            wiz.tb_theme.Text = "t2"
            wiz.PathChanged()
            Assert.Equal({"Base dir", "Built-in"}, {wiz.if_main.tb_loc.Text, wiz.if_window.tb_loc.Text})
            Assert.True(wiz.if_window.fallback)
        End Using
    End Sub

    <Fact>
    Public Sub WizardEditsAreWrittenAfterSaveAndUndoneByCancel()
        Dim main As Form1 = My.MyProject.Forms.Form1
        Dim wiz As Dialog5 = My.MyProject.Forms.Dialog5
        Dim path As String = IO.Path.GetTempFileName()
        IO.File.WriteAllLines(path, {"gui_button_main = 10, 20, 100, 40, white/A0/44444444, button.png, button, 10", "gui_text_color_menu = black", "gui_window_color_popup = 00FF0080"})
        main.ReadSettings(path, main.ThemeRows(), main.theme_extra)
        wiz.ReadWindowColors(main.theme_extra)
        InWizard(Sub()
                     wiz.Buttonoptions1.nudx.Value = 50
                     ' 200 is hex C8, which is expected as the last byte of a new
                     ' gui_window_color_base line after OK.
                     wiz.nudb.Value = 200
                     wiz.OK_Button.PerformClick()
                 End Sub)
        main.WriteSettings(path, main.ThemeRows(), wiz.WindowColorLines(main.theme_extra))
        Dim saved() As String = IO.File.ReadAllLines(path)
        Assert.Equal({"gui_button_main = 50, 20, 100, 40, white/A0/44444444, button.png, button, 10", "gui_text_color_menu = black", "gui_window_color_base = FFFFFFC8", "gui_window_color_popup = 00FF0080"}, saved)
        ' Cancel must undo every edit, including the unticked rows, so writing again must give the
        ' file saved above.
        InWizard(Sub()
                     wiz.Buttonoptions1.nudx.Value = 300
                     wiz.TO_gui_text_color_menu.cb.Checked = False
                     wiz.cbp.Checked = False
                     Assert.False(wiz.cbp.Checked)
                     wiz.Cancel_Button.PerformClick()
                 End Sub)
        main.WriteSettings(path, main.ThemeRows(), wiz.WindowColorLines(main.theme_extra))
        Assert.Equal(saved, IO.File.ReadAllLines(path))
    End Sub

    <Fact>
    Public Sub ColourPickersKeepTheAlphaAndSetThemeSaysWhenNoThemesFolderCanBeMade()
        Dim main As Form1 = My.MyProject.Forms.Form1
        main.Show()
        main.Tabs.SelectedTab = main.ThemeTab
        main.TO_gui_text_outline.radf.Checked = True
        ' Accepting picks the dialog's first base colour, and the alpha of 128 entered beforehand
        ' must survive that pick.
        main.TO_gui_text_outline.nuda.Value = 128
        Assert.Equal(1, Accepting(Sub() main.TO_gui_text_outline.but.PerformClick()))
        Assert.Equal(128D, main.TO_gui_text_outline.nuda.Value)
        Using wiz As New Dialog5()
            wiz.Initialise()
            wiz.Show()
            wiz.Buttonoptions1.nuda1.Value = 96
            wiz.Buttonoptions21.nuda1.Value = 64
            Accepting(Sub() wiz.Buttonoptions1.but1.PerformClick())
            Accepting(Sub() wiz.Buttonoptions21.but1.PerformClick())
            Assert.Equal({96, 64}, {CInt(wiz.TO_gui_button_main.colc1.A), CInt(wiz.TO_gui_text_color_menu.colc1.A)})

            ' GetTempFileName creates a file, so no themes folder can be made under this base, and
            ' exactly one message is expected.
            wiz.tb_base.Text = IO.Path.GetTempFileName()
            Assert.Equal(1, Accepting(Sub() wiz.Button3.PerformClick()))
        End Using
    End Sub
End Class
