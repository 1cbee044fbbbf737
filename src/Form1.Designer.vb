<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Form1
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Me.ColorDialog1 = New System.Windows.Forms.ColorDialog
        Me.ToolTips = New System.Windows.Forms.ToolTip(Me.components)
        Me.MenuStrip1 = New System.Windows.Forms.MenuStrip
        Me.MenuFile = New System.Windows.Forms.ToolStripMenuItem
        Me.MenuExit = New System.Windows.Forms.ToolStripMenuItem
        Me.MenuTools = New System.Windows.Forms.ToolStripMenuItem
        Me.MenuCovers = New System.Windows.Forms.ToolStripMenuItem
        Me.MenuOverlay = New System.Windows.Forms.ToolStripMenuItem
        Me.MenuGuiMenu = New System.Windows.Forms.ToolStripMenuItem
        Me.MenuLayout = New System.Windows.Forms.ToolStripMenuItem
        Me.MenuProfiles = New System.Windows.Forms.ToolStripMenuItem
        Me.MenuUpdateLoader = New System.Windows.Forms.ToolStripMenuItem
        Me.MenuUpdateConfigurator = New System.Windows.Forms.ToolStripMenuItem
        Me.MenuHelp = New System.Windows.Forms.ToolStripMenuItem
        Me.MenuWhatsNew = New System.Windows.Forms.ToolStripMenuItem
        Me.Tabs = New System.Windows.Forms.TabControl
        Me.GameTab = New System.Windows.Forms.TabPage
        Me.GamePanel = New System.Windows.Forms.FlowLayoutPanel
        Me.GO_language = New CfgLoaderConfigurator.OptionCombo
        Me.GO_video = New CfgLoaderConfigurator.OptionCombo
        Me.GO_video_patch = New CfgLoaderConfigurator.OptionRadio
        Me.GO_clear_patches = New CfgLoaderConfigurator.OptionRadio
        Me.GO_vidtv = New CfgLoaderConfigurator.OptionRadio
        Me.GO_country_patch = New CfgLoaderConfigurator.OptionRadio
        Me.GO_fix_002 = New CfgLoaderConfigurator.OptionRadio
        Me.GO_ios = New CfgLoaderConfigurator.OptionCombo
        Me.GO_block_ios_reload = New CfgLoaderConfigurator.OptionRadio
        Me.GO_alt_dol = New CfgLoaderConfigurator.OptionRadio
        Me.GO_ocarina = New CfgLoaderConfigurator.OptionRadio
        Me.GO_hooktype = New CfgLoaderConfigurator.OptionCombo
        Me.GO_write_playlog = New CfgLoaderConfigurator.OptionRadio
        Me.MenuStrip1.SuspendLayout()
        Me.Tabs.SuspendLayout()
        Me.SuspendLayout()
        '
        'MenuStrip1
        '
        Me.MenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.MenuFile, Me.MenuTools, Me.MenuHelp})
        Me.MenuStrip1.Name = "MenuStrip1"
        Me.MenuFile.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.MenuExit})
        Me.MenuFile.Text = "&File"
        Me.MenuExit.Text = "E&xit"
        Me.MenuTools.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.MenuCovers, Me.MenuOverlay, Me.MenuGuiMenu, Me.MenuLayout, Me.MenuProfiles, Me.MenuUpdateLoader, Me.MenuUpdateConfigurator})
        Me.MenuTools.Text = "&Tools"
        Me.MenuCovers.Text = "&Covers..."
        Me.MenuOverlay.Text = "&Overlay..."
        Me.MenuGuiMenu.Text = "&GUI menu..."
        Me.MenuLayout.Text = "&Layout..."
        Me.MenuProfiles.Text = "&Profiles..."
        Me.MenuUpdateLoader.Text = "Update &loader..."
        Me.MenuUpdateConfigurator.Text = "Update &configurator..."
        Me.MenuHelp.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.MenuWhatsNew})
        Me.MenuHelp.Text = "&Help"
        Me.MenuWhatsNew.Text = "What's New"
        Me.MenuWhatsNew.ShortcutKeys = System.Windows.Forms.Keys.F3
        '
        'Tabs
        '
        Me.Tabs.Controls.Add(Me.GameTab)
        Me.Tabs.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Tabs.Name = "Tabs"
        Me.GameTab.Controls.Add(Me.GamePanel)
        Me.GameTab.Text = "Game options"
        Me.GamePanel.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GamePanel.FlowDirection = System.Windows.Forms.FlowDirection.TopDown
        Me.GamePanel.WrapContents = False
        Me.GamePanel.AutoScroll = True
        Me.GamePanel.Name = "GamePanel"
        Me.GO_language.Name = "GO_language"
        Me.GO_language.OptionName = "language"
        Me.GamePanel.Controls.Add(Me.GO_language)
        Me.GO_video.Name = "GO_video"
        Me.GO_video.OptionName = "video"
        Me.GamePanel.Controls.Add(Me.GO_video)
        Me.GO_video_patch.Name = "GO_video_patch"
        Me.GO_video_patch.OptionName = "video_patch"
        Me.GamePanel.Controls.Add(Me.GO_video_patch)
        Me.GO_clear_patches.Name = "GO_clear_patches"
        Me.GO_clear_patches.OptionName = "clear_patches"
        Me.GamePanel.Controls.Add(Me.GO_clear_patches)
        Me.GO_vidtv.Name = "GO_vidtv"
        Me.GO_vidtv.OptionName = "vidtv"
        Me.GamePanel.Controls.Add(Me.GO_vidtv)
        Me.GO_country_patch.Name = "GO_country_patch"
        Me.GO_country_patch.OptionName = "country_patch"
        Me.GamePanel.Controls.Add(Me.GO_country_patch)
        Me.GO_fix_002.Name = "GO_fix_002"
        Me.GO_fix_002.OptionName = "fix_002"
        Me.GamePanel.Controls.Add(Me.GO_fix_002)
        Me.GO_ios.Name = "GO_ios"
        Me.GO_ios.OptionName = "ios"
        Me.GamePanel.Controls.Add(Me.GO_ios)
        Me.GO_block_ios_reload.Name = "GO_block_ios_reload"
        Me.GO_block_ios_reload.OptionName = "block_ios_reload"
        Me.GamePanel.Controls.Add(Me.GO_block_ios_reload)
        Me.GO_alt_dol.Name = "GO_alt_dol"
        Me.GO_alt_dol.OptionName = "alt_dol"
        Me.GamePanel.Controls.Add(Me.GO_alt_dol)
        Me.GO_ocarina.Name = "GO_ocarina"
        Me.GO_ocarina.OptionName = "ocarina"
        Me.GamePanel.Controls.Add(Me.GO_ocarina)
        Me.GO_hooktype.Name = "GO_hooktype"
        Me.GO_hooktype.OptionName = "hooktype"
        Me.GamePanel.Controls.Add(Me.GO_hooktype)
        Me.GO_write_playlog.Name = "GO_write_playlog"
        Me.GO_write_playlog.OptionName = "write_playlog"
        Me.GamePanel.Controls.Add(Me.GO_write_playlog)
        '
        'Form1
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(800, 560)
        Me.Controls.Add(Me.Tabs)
        Me.Controls.Add(Me.MenuStrip1)
        Me.MainMenuStrip = Me.MenuStrip1
        Me.KeyPreview = True
        Me.Name = "Form1"
        Me.Text = "Configurator"
        Me.MenuStrip1.ResumeLayout(False)
        Me.Tabs.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents ColorDialog1 As System.Windows.Forms.ColorDialog
    Friend WithEvents ToolTips As System.Windows.Forms.ToolTip
    Friend WithEvents MenuStrip1 As System.Windows.Forms.MenuStrip
    Friend WithEvents MenuFile As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MenuExit As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MenuTools As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MenuCovers As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MenuOverlay As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MenuGuiMenu As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MenuLayout As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MenuProfiles As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MenuUpdateLoader As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MenuUpdateConfigurator As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MenuHelp As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MenuWhatsNew As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Tabs As System.Windows.Forms.TabControl
    Friend WithEvents GameTab As System.Windows.Forms.TabPage
    Friend WithEvents GamePanel As System.Windows.Forms.FlowLayoutPanel
    Friend WithEvents GO_language As CfgLoaderConfigurator.OptionCombo
    Friend WithEvents GO_video As CfgLoaderConfigurator.OptionCombo
    Friend WithEvents GO_video_patch As CfgLoaderConfigurator.OptionRadio
    Friend WithEvents GO_clear_patches As CfgLoaderConfigurator.OptionRadio
    Friend WithEvents GO_vidtv As CfgLoaderConfigurator.OptionRadio
    Friend WithEvents GO_country_patch As CfgLoaderConfigurator.OptionRadio
    Friend WithEvents GO_fix_002 As CfgLoaderConfigurator.OptionRadio
    Friend WithEvents GO_ios As CfgLoaderConfigurator.OptionCombo
    Friend WithEvents GO_block_ios_reload As CfgLoaderConfigurator.OptionRadio
    Friend WithEvents GO_alt_dol As CfgLoaderConfigurator.OptionRadio
    Friend WithEvents GO_ocarina As CfgLoaderConfigurator.OptionRadio
    Friend WithEvents GO_hooktype As CfgLoaderConfigurator.OptionCombo
    Friend WithEvents GO_write_playlog As CfgLoaderConfigurator.OptionRadio
End Class
