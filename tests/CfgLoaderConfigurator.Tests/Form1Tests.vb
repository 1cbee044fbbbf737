<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

Public Class Form1Tests
    <Fact>
    Public Sub MainWindowHostsTheGameOptionRows()
        ' The default Form1 instance is shared with the other test classes, so the assembly
        ' attribute runs the tests one at a time.
        Dim main As Form1 = My.MyProject.Forms.Form1
        main.Show()
        Application.DoEvents()
        For Each name As String In New String() {"GO_language", "GO_video", "GO_ios", "GO_hooktype", "GO_video_patch", "GO_clear_patches", "GO_vidtv", "GO_country_patch", "GO_fix_002", "GO_block_ios_reload", "GO_alt_dol", "GO_ocarina", "GO_write_playlog"}
            Assert.True(main.Controls.Find(name, True).Length = 1, name)
        Next
        Assert.Equal(4, main.GO_video_patch.arrrad.Length)
        Assert.Equal(4, main.GO_write_playlog.arrrad.Length)
        ' The ocarina row is expected to start on its first button.
        Assert.True(main.GO_ocarina.arrrad(0).Checked)
    End Sub
End Class
