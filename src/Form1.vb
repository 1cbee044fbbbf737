Imports System.IO

''' <summary>
''' The main window: hosts the option rows of config.txt and theme.txt and opens the wizards.
''' </summary>
Public Class Form1
    ''' <summary>
    ''' Messages, indexed by the errno an OptionException carries; 0 is the question that follows
    ''' a reading error.
    ''' </summary>
    Public strings() As String = {"Go on reading the file?", _
        "", _
        "The value is not one of this option's choices.", _
        "The value is not a number, or out of range.", _
        "", "", _
        "The value has the wrong number of fields.", _
        "", "", "", _
        "The value must stand in double quotes."}

    Private whatsnew As Form

    Public Sub New()
        InitializeComponent()

        GO_language.combo.Items.AddRange(New Object() {"console", "japanese", "english", "german", "french", "spanish", "italian", "dutch", "s.chinese", "t.chinese", "korean"})
        GO_video.combo.Items.AddRange(New Object() {"system", "game", "auto", "pal50", "pal60", "ntsc"})
        GO_ios.combo.Items.AddRange(New Object() {"249", "222-mload", "223-mload", "224-mload"})
        GO_hooktype.combo.Items.AddRange(New Object() {"vbi", "kpad", "joypad", "gxdraw", "gxflush", "ossleepthread", "axnextframe"})
        GO_video_patch.SetValues(New String() {"0", "1", "all", "sneek"}, New String() {"off", "on", "all", "sneek"})
        GO_clear_patches.SetValues(New String() {"0", "1"}, New String() {"off", "on"})
        GO_block_ios_reload.SetValues(New String() {"0", "1"}, New String() {"off", "on"})
        GO_alt_dol.SetValues(New String() {"0", "1", "disc"}, New String() {"off", "sd", "disc"})
        GO_write_playlog.SetValues(New String() {"0", "1", "2", "3"}, New String() {"0", "1", "2", "3"})
        For Each onoff As OptionRadio In New OptionRadio() {GO_vidtv, GO_country_patch, GO_fix_002, GO_ocarina}
            onoff.SetValues(New String() {"0", "1"}, New String() {"off", "on"})
        Next
        For Each row As Control In GamePanel.Controls
            If TypeOf row Is OptionBase Then
                CType(row, OptionBase).TipCb = "Tick to write " & CType(row, OptionBase).OptionName & " to the file"
                CType(row, OptionBase).SetTips(ToolTips)
                CType(row, OptionBase).GoDefault()
            End If
        Next
    End Sub

    ''' <summary>
    ''' Shows a reading error and asks whether to go on; No stops reading.
    ''' </summary>
    Public Function Option_Error(ByVal message As String) As MsgBoxResult
        Return MsgBox(message & vbCrLf & strings(0), MsgBoxStyle.YesNo Or MsgBoxStyle.Exclamation)
    End Function

    ''' <summary>
    ''' Shows the text of whatsnew.txt beside the program, or hides it when it is showing.
    ''' </summary>
    Public Sub WhatsNewToggle(ByVal sender As Object, ByVal e As EventArgs) Handles MenuWhatsNew.Click
        If whatsnew IsNot Nothing AndAlso whatsnew.Visible Then
            whatsnew.Hide()
            Return
        End If
        If whatsnew Is Nothing Then
            whatsnew = New Form()
            whatsnew.Text = "What's New"
            whatsnew.Size = New Size(520, 400)
            whatsnew.KeyPreview = True
            Dim box As New TextBox()
            box.Multiline = True
            box.ReadOnly = True
            box.ScrollBars = ScrollBars.Vertical
            box.Dock = DockStyle.Fill
            Dim path As String = IO.Path.Combine(Application.StartupPath, "whatsnew.txt")
            If IO.File.Exists(path) Then box.Text = IO.File.ReadAllText(path)
            whatsnew.Controls.Add(box)
            AddHandler whatsnew.KeyDown, AddressOf F3KeyDown
            AddHandler whatsnew.FormClosing, AddressOf WhatsNewClosing
        End If
        whatsnew.Show()
    End Sub

    Private Sub WhatsNewClosing(ByVal sender As Object, ByVal e As FormClosingEventArgs)
        If e.CloseReason = CloseReason.UserClosing Then
            e.Cancel = True
            whatsnew.Hide()
        End If
    End Sub

    Private Sub F3KeyDown(ByVal sender As Object, ByVal e As KeyEventArgs)
        If e.KeyCode = Keys.F3 Then WhatsNewToggle(Me, Nothing)
    End Sub

    Private Sub MenuExit_Click(ByVal sender As Object, ByVal e As EventArgs) Handles MenuExit.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' The overlay wizard is modeless and its Close only hides it, so the one instance keeps its
    ''' boxes between openings.
    ''' </summary>
    Private Sub MenuOverlay_Click(ByVal sender As Object, ByVal e As EventArgs) Handles MenuOverlay.Click
        Form4.Show()
        Form4.Activate()
    End Sub
End Class
