''' <summary>
''' Tests the console and covers layout wizard, Form2, which the main window opens from its Layout
''' menu item. Layout reads the given lines as config rows, then a timer waits for the wizard to
''' show and runs act inside it. If an assertion fails there, the failure is stored and the wizard
''' closed, so the menu click returns and the failure is thrown from the test itself. Click imitates
''' a corner pick: it ticks the corner's box and raises a left mouse-down on the preview panel.
''' Saved writes the rows to a fresh file, so tests compare exactly the lines that would be saved.
''' </summary>
Public Class LayoutTests
    ''' <summary>
    ''' The console at 40,60, sized 520 by 340, has its bottom-right at 560,400, and the covers at
    ''' 420,80, sized 160 by 224, end at 580,304, which are the values the first test expects.
    ''' </summary>
    Private ReadOnly config() As String = {"console_coords = 40,60,520,340", "covers_coords = 420,80", "covers_size = 160,224", "console_color = 14,1", "console_color_header = 12"}

    ''' <summary>
    ''' Reads lines as config.txt into the main window, opens Tools > Layout and runs act in the
    ''' shown wizard; act closes it. A failure in act closes it too and is thrown here.
    ''' </summary>
    Private Shared Function Layout(ByVal lines() As String, ByVal act As Action(Of Form2)) As Form1
        Dim main As Form1 = My.MyProject.Forms.Form1
        Dim path As String = IO.Path.GetTempFileName()
        IO.File.WriteAllLines(path, lines)
        Assert.True(main.ReadSettings(path, main.ConfigRows(), main.config_extra))
        Dim failure As Exception = Nothing
        Dim t As New Timer With {.Interval = 200}
        AddHandler t.Tick, Sub()
                               If Not My.MyProject.Forms.Form2.Visible Then Return
                               t.Stop()
                               Try
                                   act(My.MyProject.Forms.Form2)
                               Catch ex As Exception
                                   failure = ex
                                   My.MyProject.Forms.Form2.Close()
                               End Try
                           End Sub
        t.Start()
        main.MenuLayout.PerformClick()
        If failure IsNot Nothing Then Throw failure
        Return main
    End Function

    Private Shared Sub Click(ByVal wiz As Form2, ByVal corner As CheckBox, ByVal x As Integer, ByVal y As Integer)
        corner.Checked = True
        ' OnMouseDown is protected, so reflection calls it on Panel1 with a single left click at
        ' x,y.
        GetType(Control).GetMethod("OnMouseDown", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(wiz.Panel1, New Object() {New MouseEventArgs(MouseButtons.Left, 1, x, y, 0)})
    End Sub

    Private Shared Function Saved(ByVal main As Form1) As String()
        Dim path As String = IO.Path.GetTempFileName()
        main.WriteSettings(path, main.ConfigRows(), main.config_extra)
        Return IO.File.ReadAllLines(path)
    End Function

    <Theory>
    <InlineData(True)>
    <InlineData(False)>
    Public Sub WizardStartsFromTheRowsAndOkWritesTheChangesBackCancelNothing(ByVal ok As Boolean)
        Dim main As Form1 = Layout(config, Sub(wiz)
                                               Assert.Equal(New Point(40, 60), wiz.tlcn)
                                               Assert.Equal(New Point(560, 400), wiz.brcn)
                                               Assert.Equal({420D, 80D, 580D, 304D}, {wiz.tlcv_x.Value, wiz.tlcv_y, wiz.brcv_x.Value, wiz.brcv_y.Value})
                                               Assert.True(wiz.cbcns.Checked AndAlso wiz.cbcvs.Checked AndAlso wiz.col_bg.Checked AndAlso wiz.col_h.Checked)
                                               Assert.False(wiz.col_i.Checked OrElse wiz.col_tp.Checked)
                                               ' The swatches show the main window's palette.
                                               Assert.Equal(Color.Cyan, wiz.col_fg_col.BackColor)
                                               Assert.Equal(My.MyProject.Forms.Form1.GO_console_color_header_col.BackColor, wiz.col_h_col.BackColor)
                                               ' Moving the covers corner from 420,80 to 600,420
                                               ' makes the covers 180 by 340, as the saved
                                               ' covers_size line expects.
                                               Click(wiz, wiz.brcv_but, 600, 420)
                                               ' Setting the inactive colour ticks its row, which
                                               ' makes OK add a console_color_inactive line.
                                               wiz.col_i_nud.Value = 10
                                               Assert.True(wiz.col_i.Checked)
                                               Assert.Equal(Color.Lime, wiz.col_i_col.BackColor)
                                               If ok Then wiz.Button6.PerformClick() Else wiz.Button7.PerformClick()
                                           End Sub)
        If ok Then
            Assert.Equal({"console_coords = 40,60,520,340", "covers_coords = 420,80", "covers_size = 180,340", "console_color = 14,1", "console_color_header = 12", "console_color_inactive = 10"}, Saved(main))
        Else
            Assert.Equal(config, Saved(main))
        End If
    End Sub

    <Fact>
    Public Sub OkKeepsTheConsoleAtItsSmallestSizeAndUntickedRowsGoBackToDefault()
        Dim main As Form1 = Layout(config, Sub(wiz)
                                               ' Corners at 200,100 and 600,300 would give a 400 by
                                               ' 200 console, but the saved size stays 480 by 320
                                               ' from the new top-left, and the corner box unticks
                                               ' after its pick.
                                               Click(wiz, wiz.tlcn_but, 200, 100)
                                               Click(wiz, wiz.brcn_but, 600, 300)
                                               Assert.False(wiz.tlcn_but.Checked)
                                               ' Unticked colour rows are expected to leave the
                                               ' main row unticked and back at its defaults of 15
                                               ' and 0.
                                               wiz.col_fg.Checked = False
                                               wiz.col_bg.Checked = False
                                               wiz.Button6.PerformClick()
                                           End Sub)
        Assert.Equal("console_coords = 200,100,480,320", Saved(main)(0))
        Assert.False(main.GO_console_color.cb.Checked)
        Assert.Equal({15D, 0D}, {main.GO_console_color.nud1.Value, main.GO_console_color.nud2.Value})
        ' Reopening the wizard shows that the corner boxes start unticked.
        Layout(config, Sub(wiz)
                           Assert.False(wiz.brcn_but.Checked)
                           wiz.Button7.PerformClick()
                       End Sub)
    End Sub

    <Fact>
    Public Sub PreviewDrawsTheBackgroundByModeAndTheConsoleUnlessTransparent()
        Dim bg As String = IO.Path.GetTempFileName()
        ' A plain blue 320 by 240 image makes any background pixel easy to recognise.
        Using bm As New Bitmap(320, 240), g As Graphics = Graphics.FromImage(bm)
            g.Clear(Color.Blue)
            bm.Save(bg, Imaging.ImageFormat.Png)
        End Using
        Layout(config, Sub(wiz)
                           wiz.TextBox2.Text = bg
                           wiz.OpenBackground()
                           ' Renders the panel to a new bitmap and returns one pixel's colour, so
                           ' each call sees the drawing as it is at that moment.
                           Dim pixels = Function(x As Integer, y As Integer) As Integer
                                            Using shot As New Bitmap(wiz.Panel1.Width, wiz.Panel1.Height)
                                                wiz.Panel1.DrawToBitmap(shot, New Rectangle(Point.Empty, shot.Size))
                                                Return shot.GetPixel(x, y).ToArgb()
                                            End Using
                                        End Function
                           ' 4:3 centres the small picture; wide stretches it to the corners.
                           Assert.NotEqual(Color.Blue.ToArgb(), pixels(20, 20))
                           wiz.modeW.Checked = True
                           Assert.Equal(Color.Blue.ToArgb(), pixels(20, 20))
                           ' Point 300,300 lies inside the console rectangle from 40,60 to
                           ' 560,400, so it shows the console fill until transparency lets the
                           ' blue through.
                           Assert.Equal(Color.Maroon.ToArgb(), pixels(300, 300))
                           wiz.col_tp_on.Checked = True
                           Assert.Equal(Color.Blue.ToArgb(), pixels(300, 300))
                           Assert.True(wiz.col_tp.Checked)
                           wiz.Button7.PerformClick()
                       End Sub)
    End Sub
End Class
