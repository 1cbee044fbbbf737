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
        Me.OpenFileDialog1 = New System.Windows.Forms.OpenFileDialog
        Me.SaveFileDialog1 = New System.Windows.Forms.SaveFileDialog
        Me.ToolTips = New System.Windows.Forms.ToolTip(Me.components)
        Me.MenuStrip1 = New System.Windows.Forms.MenuStrip
        Me.MenuFile = New System.Windows.Forms.ToolStripMenuItem
        Me.MenuTools = New System.Windows.Forms.ToolStripMenuItem
        Me.MenuHelp = New System.Windows.Forms.ToolStripMenuItem
        Me.MenuWhatsNew = New System.Windows.Forms.ToolStripMenuItem
        Me.Tabs = New System.Windows.Forms.TabControl
        Me.MenuOpenConfig = New System.Windows.Forms.ToolStripMenuItem
        Me.MenuSaveConfig = New System.Windows.Forms.ToolStripMenuItem
        Me.MenuOpenTheme = New System.Windows.Forms.ToolStripMenuItem
        Me.MenuSaveTheme = New System.Windows.Forms.ToolStripMenuItem
        Me.MenuExit = New System.Windows.Forms.ToolStripMenuItem
        Me.MenuCovers = New System.Windows.Forms.ToolStripMenuItem
        Me.MenuOverlay = New System.Windows.Forms.ToolStripMenuItem
        Me.MenuGuiMenu = New System.Windows.Forms.ToolStripMenuItem
        Me.MenuLayout = New System.Windows.Forms.ToolStripMenuItem
        Me.MenuProfiles = New System.Windows.Forms.ToolStripMenuItem
        Me.MenuUpdateLoader = New System.Windows.Forms.ToolStripMenuItem
        Me.MenuUpdateConfigurator = New System.Windows.Forms.ToolStripMenuItem
        Me.GameTab = New System.Windows.Forms.TabPage
        Me.GamePanel = New System.Windows.Forms.FlowLayoutPanel
        Me.DisplayTab = New System.Windows.Forms.TabPage
        Me.DisplayPanel = New System.Windows.Forms.FlowLayoutPanel
        Me.ThemeTab = New System.Windows.Forms.TabPage
        Me.ThemePanel = New System.Windows.Forms.FlowLayoutPanel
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
        Me.GO_partition = New CfgLoaderConfigurator.OptionPartition
        Me.GO_sort = New CfgLoaderConfigurator.OptionSort
        Me.GO_hide_game = New CfgLoaderConfigurator.OptionMultiline
        Me.GO_profile_names = New CfgLoaderConfigurator.OptionText
        Me.GO_console_coords = New CfgLoaderConfigurator.OptionNUD4
        Me.GO_covers_coords = New CfgLoaderConfigurator.OptionNUD2
        Me.GO_covers_size = New CfgLoaderConfigurator.OptionNUD2
        Me.GO_console_color = New CfgLoaderConfigurator.OptionNUD2
        Me.GO_console_color_col1 = New System.Windows.Forms.Label
        Me.GO_console_color_col2 = New System.Windows.Forms.Label
        Me.GO_console_color_selected = New CfgLoaderConfigurator.OptionNUD2
        Me.GO_console_color_selected_col1 = New System.Windows.Forms.Label
        Me.GO_console_color_selected_col2 = New System.Windows.Forms.Label
        Me.GO_console_color_header = New CfgLoaderConfigurator.OptionNUD
        Me.GO_console_color_header_col = New System.Windows.Forms.Label
        Me.GO_console_color_footer = New CfgLoaderConfigurator.OptionNUD
        Me.GO_console_color_footer_col = New System.Windows.Forms.Label
        Me.GO_console_color_inactive = New CfgLoaderConfigurator.OptionNUD
        Me.GO_console_color_inactive_col = New System.Windows.Forms.Label
        Me.GO_console_color_q = New CfgLoaderConfigurator.OptionNUD
        Me.GO_console_color_q_col = New System.Windows.Forms.Label
        Me.GO_console_transparent = New CfgLoaderConfigurator.OptionRadio
        Me.TO_gui_text_outline = New CfgLoaderConfigurator.OptionColor
        Me.TO_gui_reflection = New CfgLoaderConfigurator.OptionReflect
        Me.GameBox = New System.Windows.Forms.Panel
        Me.GameList = New System.Windows.Forms.ListBox
        Me.GameAdd = New System.Windows.Forms.Button
        Me.GameOpen = New System.Windows.Forms.Button
        Me.GameSave = New System.Windows.Forms.Button
        Me.GameWdmLabel = New System.Windows.Forms.Label
        Me.GameWdmFolder = New System.Windows.Forms.TextBox
        Me.GameWdmBrowse = New System.Windows.Forms.Button
        Me.GameDolLabel = New System.Windows.Forms.Label
        Me.GameDol = New System.Windows.Forms.ComboBox
        Me.FolderBrowserDialog1 = New System.Windows.Forms.FolderBrowserDialog
        Me.MenuStrip1.SuspendLayout()
        Me.Tabs.SuspendLayout()
        Me.SuspendLayout()
        '
        'MenuStrip1
        '
        Me.MenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.MenuFile, Me.MenuTools, Me.MenuHelp})
        Me.MenuStrip1.Name = "MenuStrip1"
        Me.MenuFile.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.MenuOpenConfig, Me.MenuSaveConfig, Me.MenuOpenTheme, Me.MenuSaveTheme, Me.MenuExit})
        Me.MenuFile.Text = "&File"
        Me.MenuOpenConfig.Text = "&Open config.txt..."
        Me.MenuSaveConfig.Text = "&Save config.txt..."
        Me.MenuOpenTheme.Text = "Open &theme.txt..."
        Me.MenuSaveTheme.Text = "Save t&heme.txt..."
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
        Me.OpenFileDialog1.Filter = "Text files (*.txt)|*.txt|All files (*.*)|*.*"
        Me.SaveFileDialog1.Filter = "Text files (*.txt)|*.txt|All files (*.*)|*.*"
        '
        'Tabs
        '
        Me.Tabs.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Tabs.Name = "Tabs"
        Me.Tabs.Controls.Add(Me.GameTab)
        Me.GameTab.Controls.Add(Me.GamePanel)
        Me.GameTab.Controls.Add(Me.GameBox)
        Me.GameTab.Name = "GameTab"
        Me.GameTab.Text = "Game options"
        Me.GamePanel.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GamePanel.AutoScroll = True
        Me.GamePanel.Name = "GamePanel"
        Me.Tabs.Controls.Add(Me.DisplayTab)
        Me.DisplayTab.Controls.Add(Me.DisplayPanel)
        Me.DisplayTab.Name = "DisplayTab"
        Me.DisplayTab.Text = "Display"
        Me.DisplayPanel.Dock = System.Windows.Forms.DockStyle.Fill
        Me.DisplayPanel.AutoScroll = True
        Me.DisplayPanel.Name = "DisplayPanel"
        Me.Tabs.Controls.Add(Me.ThemeTab)
        Me.ThemeTab.Controls.Add(Me.ThemePanel)
        Me.ThemeTab.Name = "ThemeTab"
        Me.ThemeTab.Text = "Theme"
        Me.ThemePanel.Dock = System.Windows.Forms.DockStyle.Fill
        Me.ThemePanel.AutoScroll = True
        Me.ThemePanel.Name = "ThemePanel"
        '
        'GameBox
        '
        Me.GameBox.Dock = System.Windows.Forms.DockStyle.Left
        Me.GameBox.Name = "GameBox"
        Me.GameBox.Size = New System.Drawing.Size(190, 500)
        Me.GameBox.Controls.Add(Me.GameList)
        Me.GameBox.Controls.Add(Me.GameAdd)
        Me.GameBox.Controls.Add(Me.GameOpen)
        Me.GameBox.Controls.Add(Me.GameSave)
        Me.GameBox.Controls.Add(Me.GameWdmLabel)
        Me.GameBox.Controls.Add(Me.GameWdmFolder)
        Me.GameBox.Controls.Add(Me.GameWdmBrowse)
        Me.GameBox.Controls.Add(Me.GameDolLabel)
        Me.GameBox.Controls.Add(Me.GameDol)
        '
        'GameList
        '
        Me.GameList.Location = New System.Drawing.Point(4, 4)
        Me.GameList.Name = "GameList"
        Me.GameList.Size = New System.Drawing.Size(182, 238)
        Me.GameList.Items.AddRange(New Object() {"Global (config.txt)"})
        Me.ToolTips.SetToolTip(Me.GameList, "Select a game to show and change its own options in the rows, or Global for config.txt's")
        '
        'GameAdd
        '
        Me.GameAdd.Location = New System.Drawing.Point(4, 246)
        Me.GameAdd.Name = "GameAdd"
        Me.GameAdd.Size = New System.Drawing.Size(182, 23)
        Me.GameAdd.Text = "Add titles.txt..."
        Me.ToolTips.SetToolTip(Me.GameAdd, "Adds the games of a titles file (ID = Title a line), each starting from the global options")
        '
        'GameOpen
        '
        Me.GameOpen.Location = New System.Drawing.Point(4, 272)
        Me.GameOpen.Name = "GameOpen"
        Me.GameOpen.Size = New System.Drawing.Size(88, 23)
        Me.GameOpen.Text = "Open..."
        Me.ToolTips.SetToolTip(Me.GameOpen, "Reads the per-game settings file")
        '
        'GameSave
        '
        Me.GameSave.Location = New System.Drawing.Point(98, 272)
        Me.GameSave.Name = "GameSave"
        Me.GameSave.Size = New System.Drawing.Size(88, 23)
        Me.GameSave.Text = "Save..."
        Me.ToolTips.SetToolTip(Me.GameSave, "Writes the per-game settings file")
        '
        'GameWdmLabel
        '
        Me.GameWdmLabel.AutoSize = True
        Me.GameWdmLabel.Location = New System.Drawing.Point(4, 302)
        Me.GameWdmLabel.Name = "GameWdmLabel"
        Me.GameWdmLabel.Text = "WDM folder:"
        '
        'GameWdmFolder
        '
        Me.GameWdmFolder.Location = New System.Drawing.Point(4, 318)
        Me.GameWdmFolder.Name = "GameWdmFolder"
        Me.GameWdmFolder.Size = New System.Drawing.Size(150, 20)
        Me.ToolTips.SetToolTip(Me.GameWdmFolder, "Folder of the WDM files: ID.wdm, one DOL name a line")
        '
        'GameWdmBrowse
        '
        Me.GameWdmBrowse.Location = New System.Drawing.Point(158, 317)
        Me.GameWdmBrowse.Name = "GameWdmBrowse"
        Me.GameWdmBrowse.Size = New System.Drawing.Size(28, 22)
        Me.GameWdmBrowse.Text = "..."
        '
        'GameDolLabel
        '
        Me.GameDolLabel.AutoSize = True
        Me.GameDolLabel.Location = New System.Drawing.Point(4, 344)
        Me.GameDolLabel.Name = "GameDolLabel"
        Me.GameDolLabel.Text = "Alt DOL name:"
        '
        'GameDol
        '
        Me.GameDol.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.GameDol.Enabled = False
        Me.GameDol.Location = New System.Drawing.Point(4, 360)
        Me.GameDol.Name = "GameDol"
        Me.GameDol.Size = New System.Drawing.Size(182, 21)
        Me.ToolTips.SetToolTip(Me.GameDol, "The DOL of the game's WDM file to start when its alt_dol is disc")
        '
        'GO_language
        '
        Me.GO_language.Name = "GO_language"
        Me.GO_language.OptionName = "language"
        Me.GamePanel.Controls.Add(Me.GO_language)
        Me.GamePanel.SetFlowBreak(Me.GO_language, True)
        '
        'GO_video
        '
        Me.GO_video.Name = "GO_video"
        Me.GO_video.OptionName = "video"
        Me.GamePanel.Controls.Add(Me.GO_video)
        Me.GamePanel.SetFlowBreak(Me.GO_video, True)
        '
        'GO_video_patch
        '
        Me.GO_video_patch.Name = "GO_video_patch"
        Me.GO_video_patch.OptionName = "video_patch"
        Me.GamePanel.Controls.Add(Me.GO_video_patch)
        Me.GamePanel.SetFlowBreak(Me.GO_video_patch, True)
        '
        'GO_clear_patches
        '
        Me.GO_clear_patches.Name = "GO_clear_patches"
        Me.GO_clear_patches.OptionName = "clear_patches"
        Me.GamePanel.Controls.Add(Me.GO_clear_patches)
        Me.GamePanel.SetFlowBreak(Me.GO_clear_patches, True)
        '
        'GO_vidtv
        '
        Me.GO_vidtv.Name = "GO_vidtv"
        Me.GO_vidtv.OptionName = "vidtv"
        Me.GamePanel.Controls.Add(Me.GO_vidtv)
        Me.GamePanel.SetFlowBreak(Me.GO_vidtv, True)
        '
        'GO_country_patch
        '
        Me.GO_country_patch.Name = "GO_country_patch"
        Me.GO_country_patch.OptionName = "country_patch"
        Me.GamePanel.Controls.Add(Me.GO_country_patch)
        Me.GamePanel.SetFlowBreak(Me.GO_country_patch, True)
        '
        'GO_fix_002
        '
        Me.GO_fix_002.Name = "GO_fix_002"
        Me.GO_fix_002.OptionName = "fix_002"
        Me.GamePanel.Controls.Add(Me.GO_fix_002)
        Me.GamePanel.SetFlowBreak(Me.GO_fix_002, True)
        '
        'GO_ios
        '
        Me.GO_ios.Name = "GO_ios"
        Me.GO_ios.OptionName = "ios"
        Me.GamePanel.Controls.Add(Me.GO_ios)
        Me.GamePanel.SetFlowBreak(Me.GO_ios, True)
        '
        'GO_block_ios_reload
        '
        Me.GO_block_ios_reload.Name = "GO_block_ios_reload"
        Me.GO_block_ios_reload.OptionName = "block_ios_reload"
        Me.GamePanel.Controls.Add(Me.GO_block_ios_reload)
        Me.GamePanel.SetFlowBreak(Me.GO_block_ios_reload, True)
        '
        'GO_alt_dol
        '
        Me.GO_alt_dol.Name = "GO_alt_dol"
        Me.GO_alt_dol.OptionName = "alt_dol"
        Me.GamePanel.Controls.Add(Me.GO_alt_dol)
        Me.GamePanel.SetFlowBreak(Me.GO_alt_dol, True)
        '
        'GO_ocarina
        '
        Me.GO_ocarina.Name = "GO_ocarina"
        Me.GO_ocarina.OptionName = "ocarina"
        Me.GamePanel.Controls.Add(Me.GO_ocarina)
        Me.GamePanel.SetFlowBreak(Me.GO_ocarina, True)
        '
        'GO_hooktype
        '
        Me.GO_hooktype.Name = "GO_hooktype"
        Me.GO_hooktype.OptionName = "hooktype"
        Me.GamePanel.Controls.Add(Me.GO_hooktype)
        Me.GamePanel.SetFlowBreak(Me.GO_hooktype, True)
        '
        'GO_write_playlog
        '
        Me.GO_write_playlog.Name = "GO_write_playlog"
        Me.GO_write_playlog.OptionName = "write_playlog"
        Me.GamePanel.Controls.Add(Me.GO_write_playlog)
        Me.GamePanel.SetFlowBreak(Me.GO_write_playlog, True)
        '
        'GO_partition
        '
        Me.GO_partition.Name = "GO_partition"
        Me.GO_partition.OptionName = "partition"
        Me.GamePanel.Controls.Add(Me.GO_partition)
        Me.GamePanel.SetFlowBreak(Me.GO_partition, True)
        '
        'GO_sort
        '
        Me.GO_sort.Name = "GO_sort"
        Me.GO_sort.OptionName = "sort"
        Me.DisplayPanel.Controls.Add(Me.GO_sort)
        Me.DisplayPanel.SetFlowBreak(Me.GO_sort, True)
        '
        'GO_hide_game
        '
        Me.GO_hide_game.Name = "GO_hide_game"
        Me.GO_hide_game.OptionName = "hide_game"
        Me.GO_hide_game.OptionString = New String() {}
        Me.GO_hide_game.TipText = "One game ID a line"
        Me.DisplayPanel.Controls.Add(Me.GO_hide_game)
        Me.DisplayPanel.SetFlowBreak(Me.GO_hide_game, True)
        '
        'GO_profile_names
        '
        Me.GO_profile_names.Name = "GO_profile_names"
        Me.GO_profile_names.OptionName = "profile_names"
        Me.GO_profile_names.maxlength = 200
        Me.GO_profile_names.ErrNum = 7
        Me.GO_profile_names.TipText = "Profile names, separated by commas"
        Me.DisplayPanel.Controls.Add(Me.GO_profile_names)
        Me.DisplayPanel.SetFlowBreak(Me.GO_profile_names, True)
        '
        'GO_console_coords
        '
        Me.GO_console_coords.Name = "GO_console_coords"
        Me.GO_console_coords.OptionName = "console_coords"
        Me.GO_console_coords.LimitType = CfgLoaderConfigurator.OptionNUD4.limits.large
        Me.GO_console_coords.TipNUDx = "left"
        Me.GO_console_coords.TipNUDy = "top"
        Me.GO_console_coords.TipNUDw = "width"
        Me.GO_console_coords.TipNUDh = "height"
        Me.DisplayPanel.Controls.Add(Me.GO_console_coords)
        Me.DisplayPanel.SetFlowBreak(Me.GO_console_coords, True)
        '
        'GO_covers_coords
        '
        Me.GO_covers_coords.Name = "GO_covers_coords"
        Me.GO_covers_coords.OptionName = "covers_coords"
        Me.GO_covers_coords.OptionValue1 = 460
        Me.GO_covers_coords.OptionValue2 = 60
        Me.GO_covers_coords.ErrNum = 6
        Me.GO_covers_coords.TipNUD1 = "left"
        Me.GO_covers_coords.TipNUD2 = "top"
        Me.DisplayPanel.Controls.Add(Me.GO_covers_coords)
        Me.DisplayPanel.SetFlowBreak(Me.GO_covers_coords, True)
        '
        'GO_covers_size
        '
        Me.GO_covers_size.Name = "GO_covers_size"
        Me.GO_covers_size.OptionName = "covers_size"
        Me.GO_covers_size.OptionMax1 = 640
        Me.GO_covers_size.Optionmax2 = 480
        Me.GO_covers_size.OptionValue1 = 160
        Me.GO_covers_size.OptionValue2 = 224
        Me.GO_covers_size.ErrNum = 6
        Me.GO_covers_size.TipNUD1 = "width"
        Me.GO_covers_size.TipNUD2 = "height"
        Me.DisplayPanel.Controls.Add(Me.GO_covers_size)
        Me.DisplayPanel.SetFlowBreak(Me.GO_covers_size, True)
        '
        'GO_console_color
        '
        Me.GO_console_color.Name = "GO_console_color"
        Me.GO_console_color.OptionName = "console_color"
        Me.GO_console_color.Color1 = Me.GO_console_color_col1
        Me.GO_console_color.Color2 = Me.GO_console_color_col2
        Me.GO_console_color_col1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.GO_console_color_col1.Size = New System.Drawing.Size(20, 20)
        Me.GO_console_color_col1.Name = "GO_console_color_col1"
        Me.GO_console_color_col2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.GO_console_color_col2.Size = New System.Drawing.Size(20, 20)
        Me.GO_console_color_col2.Name = "GO_console_color_col2"
        Me.GO_console_color.OptionMax1 = 15
        Me.GO_console_color.Optionmax2 = 15
        Me.GO_console_color.OptionValue1 = 15
        Me.GO_console_color.OptionValue2 = 0
        Me.GO_console_color.ErrNum = 6
        Me.GO_console_color.TipNUD1 = "foreground colour index"
        Me.GO_console_color.TipNUD2 = "background colour index"
        Me.DisplayPanel.Controls.Add(Me.GO_console_color)
        Me.DisplayPanel.Controls.Add(Me.GO_console_color_col1)
        Me.DisplayPanel.Controls.Add(Me.GO_console_color_col2)
        Me.DisplayPanel.SetFlowBreak(Me.GO_console_color_col2, True)
        '
        'GO_console_color_selected
        '
        Me.GO_console_color_selected.Name = "GO_console_color_selected"
        Me.GO_console_color_selected.OptionName = "console_color_selected"
        Me.GO_console_color_selected.Color1 = Me.GO_console_color_selected_col1
        Me.GO_console_color_selected.Color2 = Me.GO_console_color_selected_col2
        Me.GO_console_color_selected_col1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.GO_console_color_selected_col1.Size = New System.Drawing.Size(20, 20)
        Me.GO_console_color_selected_col1.Name = "GO_console_color_selected_col1"
        Me.GO_console_color_selected_col2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.GO_console_color_selected_col2.Size = New System.Drawing.Size(20, 20)
        Me.GO_console_color_selected_col2.Name = "GO_console_color_selected_col2"
        Me.GO_console_color_selected.OptionMax1 = 15
        Me.GO_console_color_selected.Optionmax2 = 15
        Me.GO_console_color_selected.OptionValue1 = 0
        Me.GO_console_color_selected.OptionValue2 = 15
        Me.GO_console_color_selected.ErrNum = 6
        Me.GO_console_color_selected.TipNUD1 = "foreground colour index"
        Me.GO_console_color_selected.TipNUD2 = "background colour index"
        Me.DisplayPanel.Controls.Add(Me.GO_console_color_selected)
        Me.DisplayPanel.Controls.Add(Me.GO_console_color_selected_col1)
        Me.DisplayPanel.Controls.Add(Me.GO_console_color_selected_col2)
        Me.DisplayPanel.SetFlowBreak(Me.GO_console_color_selected_col2, True)
        '
        'GO_console_color_header
        '
        Me.GO_console_color_header.Name = "GO_console_color_header"
        Me.GO_console_color_header.OptionName = "console_color_header"
        Me.GO_console_color_header.ColorLab = Me.GO_console_color_header_col
        Me.GO_console_color_header_col.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.GO_console_color_header_col.Size = New System.Drawing.Size(20, 20)
        Me.GO_console_color_header_col.Name = "GO_console_color_header_col"
        Me.GO_console_color_header.OptionMax = 15
        Me.GO_console_color_header.OptionValue = 11
        Me.GO_console_color_header.TipNUD = "colour index"
        Me.DisplayPanel.Controls.Add(Me.GO_console_color_header)
        Me.DisplayPanel.Controls.Add(Me.GO_console_color_header_col)
        Me.DisplayPanel.SetFlowBreak(Me.GO_console_color_header_col, True)
        '
        'GO_console_color_footer
        '
        Me.GO_console_color_footer.Name = "GO_console_color_footer"
        Me.GO_console_color_footer.OptionName = "console_color_footer"
        Me.GO_console_color_footer.ColorLab = Me.GO_console_color_footer_col
        Me.GO_console_color_footer_col.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.GO_console_color_footer_col.Size = New System.Drawing.Size(20, 20)
        Me.GO_console_color_footer_col.Name = "GO_console_color_footer_col"
        Me.GO_console_color_footer.OptionMax = 15
        Me.GO_console_color_footer.OptionValue = 11
        Me.GO_console_color_footer.TipNUD = "colour index"
        Me.DisplayPanel.Controls.Add(Me.GO_console_color_footer)
        Me.DisplayPanel.Controls.Add(Me.GO_console_color_footer_col)
        Me.DisplayPanel.SetFlowBreak(Me.GO_console_color_footer_col, True)
        '
        'GO_console_color_inactive
        '
        Me.GO_console_color_inactive.Name = "GO_console_color_inactive"
        Me.GO_console_color_inactive.OptionName = "console_color_inactive"
        Me.GO_console_color_inactive.ColorLab = Me.GO_console_color_inactive_col
        Me.GO_console_color_inactive_col.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.GO_console_color_inactive_col.Size = New System.Drawing.Size(20, 20)
        Me.GO_console_color_inactive_col.Name = "GO_console_color_inactive_col"
        Me.GO_console_color_inactive.OptionMax = 15
        Me.GO_console_color_inactive.OptionValue = 8
        Me.GO_console_color_inactive.TipNUD = "colour index"
        Me.DisplayPanel.Controls.Add(Me.GO_console_color_inactive)
        Me.DisplayPanel.Controls.Add(Me.GO_console_color_inactive_col)
        Me.DisplayPanel.SetFlowBreak(Me.GO_console_color_inactive_col, True)
        '
        'GO_console_color_q
        '
        Me.GO_console_color_q.Name = "GO_console_color_q"
        Me.GO_console_color_q.OptionName = "console_color_q"
        Me.GO_console_color_q.ColorLab = Me.GO_console_color_q_col
        Me.GO_console_color_q_col.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.GO_console_color_q_col.Size = New System.Drawing.Size(20, 20)
        Me.GO_console_color_q_col.Name = "GO_console_color_q_col"
        Me.GO_console_color_q.OptionMax = 15
        Me.GO_console_color_q.OptionValue = 9
        Me.GO_console_color_q.TipNUD = "colour index"
        Me.DisplayPanel.Controls.Add(Me.GO_console_color_q)
        Me.DisplayPanel.Controls.Add(Me.GO_console_color_q_col)
        Me.DisplayPanel.SetFlowBreak(Me.GO_console_color_q_col, True)
        '
        'GO_console_transparent
        '
        Me.GO_console_transparent.Name = "GO_console_transparent"
        Me.GO_console_transparent.OptionName = "console_transparent"
        Me.DisplayPanel.Controls.Add(Me.GO_console_transparent)
        Me.DisplayPanel.SetFlowBreak(Me.GO_console_transparent, True)
        '
        'TO_gui_text_outline
        '
        Me.TO_gui_text_outline.Name = "TO_gui_text_outline"
        Me.TO_gui_text_outline.OptionName = "gui_text_outline"
        Me.TO_gui_text_outline.DefaultRad = CfgLoaderConfigurator.OptionColor.radenum.black
        Me.ThemePanel.Controls.Add(Me.TO_gui_text_outline)
        Me.ThemePanel.SetFlowBreak(Me.TO_gui_text_outline, True)
        '
        'TO_gui_reflection
        '
        Me.TO_gui_reflection.Name = "TO_gui_reflection"
        Me.TO_gui_reflection.OptionName = "gui_reflection"
        Me.ThemePanel.Controls.Add(Me.TO_gui_reflection)
        Me.ThemePanel.SetFlowBreak(Me.TO_gui_reflection, True)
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
    Friend WithEvents OpenFileDialog1 As System.Windows.Forms.OpenFileDialog
    Friend WithEvents SaveFileDialog1 As System.Windows.Forms.SaveFileDialog
    Friend WithEvents ToolTips As System.Windows.Forms.ToolTip
    Friend WithEvents MenuStrip1 As System.Windows.Forms.MenuStrip
    Friend WithEvents MenuFile As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MenuTools As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MenuHelp As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MenuWhatsNew As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Tabs As System.Windows.Forms.TabControl
    Friend WithEvents MenuOpenConfig As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MenuSaveConfig As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MenuOpenTheme As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MenuSaveTheme As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MenuExit As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MenuCovers As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MenuOverlay As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MenuGuiMenu As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MenuLayout As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MenuProfiles As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MenuUpdateLoader As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MenuUpdateConfigurator As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents GameTab As System.Windows.Forms.TabPage
    Friend WithEvents GamePanel As System.Windows.Forms.FlowLayoutPanel
    Friend WithEvents DisplayTab As System.Windows.Forms.TabPage
    Friend WithEvents DisplayPanel As System.Windows.Forms.FlowLayoutPanel
    Friend WithEvents ThemeTab As System.Windows.Forms.TabPage
    Friend WithEvents ThemePanel As System.Windows.Forms.FlowLayoutPanel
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
    Friend WithEvents GO_partition As CfgLoaderConfigurator.OptionPartition
    Friend WithEvents GO_sort As CfgLoaderConfigurator.OptionSort
    Friend WithEvents GO_hide_game As CfgLoaderConfigurator.OptionMultiline
    Friend WithEvents GO_profile_names As CfgLoaderConfigurator.OptionText
    Friend WithEvents GO_console_coords As CfgLoaderConfigurator.OptionNUD4
    Friend WithEvents GO_covers_coords As CfgLoaderConfigurator.OptionNUD2
    Friend WithEvents GO_covers_size As CfgLoaderConfigurator.OptionNUD2
    Friend WithEvents GO_console_color As CfgLoaderConfigurator.OptionNUD2
    Friend WithEvents GO_console_color_col1 As System.Windows.Forms.Label
    Friend WithEvents GO_console_color_col2 As System.Windows.Forms.Label
    Friend WithEvents GO_console_color_selected As CfgLoaderConfigurator.OptionNUD2
    Friend WithEvents GO_console_color_selected_col1 As System.Windows.Forms.Label
    Friend WithEvents GO_console_color_selected_col2 As System.Windows.Forms.Label
    Friend WithEvents GO_console_color_header As CfgLoaderConfigurator.OptionNUD
    Friend WithEvents GO_console_color_header_col As System.Windows.Forms.Label
    Friend WithEvents GO_console_color_footer As CfgLoaderConfigurator.OptionNUD
    Friend WithEvents GO_console_color_footer_col As System.Windows.Forms.Label
    Friend WithEvents GO_console_color_inactive As CfgLoaderConfigurator.OptionNUD
    Friend WithEvents GO_console_color_inactive_col As System.Windows.Forms.Label
    Friend WithEvents GO_console_color_q As CfgLoaderConfigurator.OptionNUD
    Friend WithEvents GO_console_color_q_col As System.Windows.Forms.Label
    Friend WithEvents GO_console_transparent As CfgLoaderConfigurator.OptionRadio
    Friend WithEvents TO_gui_text_outline As CfgLoaderConfigurator.OptionColor
    Friend WithEvents TO_gui_reflection As CfgLoaderConfigurator.OptionReflect
    Friend WithEvents GameBox As System.Windows.Forms.Panel
    Friend WithEvents GameList As System.Windows.Forms.ListBox
    Friend WithEvents GameAdd As System.Windows.Forms.Button
    Friend WithEvents GameOpen As System.Windows.Forms.Button
    Friend WithEvents GameSave As System.Windows.Forms.Button
    Friend WithEvents GameWdmLabel As System.Windows.Forms.Label
    Friend WithEvents GameWdmFolder As System.Windows.Forms.TextBox
    Friend WithEvents GameWdmBrowse As System.Windows.Forms.Button
    Friend WithEvents GameDolLabel As System.Windows.Forms.Label
    Friend WithEvents GameDol As System.Windows.Forms.ComboBox
    Friend WithEvents FolderBrowserDialog1 As System.Windows.Forms.FolderBrowserDialog
End Class
