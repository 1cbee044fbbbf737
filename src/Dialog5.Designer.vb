<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Dialog5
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

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Me.TableLayoutPanel1 = New System.Windows.Forms.TableLayoutPanel
        Me.OK_Button = New System.Windows.Forms.Button
        Me.Cancel_Button = New System.Windows.Forms.Button
        Me.Panel1 = New System.Windows.Forms.Panel
        Me.PictureBox1 = New System.Windows.Forms.PictureBox
        Me.Label1 = New System.Windows.Forms.Label
        Me.tb_base = New System.Windows.Forms.TextBox
        Me.Button1 = New System.Windows.Forms.Button
        Me.tb_theme = New System.Windows.Forms.TextBox
        Me.Label4 = New System.Windows.Forms.Label
        Me.Button2 = New System.Windows.Forms.Button
        Me.tb_bg = New System.Windows.Forms.TextBox
        Me.Label2 = New System.Windows.Forms.Label
        Me.Label3 = New System.Windows.Forms.Label
        Me.cbb = New System.Windows.Forms.CheckBox
        Me.cbp = New System.Windows.Forms.CheckBox
        Me.butb = New System.Windows.Forms.Button
        Me.nudb = New System.Windows.Forms.NumericUpDown
        Me.colb = New System.Windows.Forms.Label
        Me.Label5 = New System.Windows.Forms.Label
        Me.Label6 = New System.Windows.Forms.Label
        Me.butp = New System.Windows.Forms.Button
        Me.nudp = New System.Windows.Forms.NumericUpDown
        Me.colp = New System.Windows.Forms.Label
        Me.Label8 = New System.Windows.Forms.Label
        Me.Panel2 = New System.Windows.Forms.Panel
        Me.RadioButton2 = New System.Windows.Forms.RadioButton
        Me.RadioButton1 = New System.Windows.Forms.RadioButton
        Me.Panel3 = New System.Windows.Forms.Panel
        Me.radpopup = New System.Windows.Forms.RadioButton
        Me.radbase = New System.Windows.Forms.RadioButton
        Me.radnone = New System.Windows.Forms.RadioButton
        Me.ColorDialog1 = New System.Windows.Forms.ColorDialog
        Me.ToolTips = New System.Windows.Forms.ToolTip(Me.components)
        Me.OpenFileDialog = New System.Windows.Forms.OpenFileDialog
        Me.FolderBrowserDialog = New System.Windows.Forms.FolderBrowserDialog
        Me.Button3 = New System.Windows.Forms.Button
        Me.SaveFileDialog1 = New System.Windows.Forms.SaveFileDialog
        Me.Label9 = New System.Windows.Forms.Label
        Me.Label10 = New System.Windows.Forms.Label
        Me.Label11 = New System.Windows.Forms.Label
        Me.Label7 = New System.Windows.Forms.Label
        Me.if_favorites = New CfgLoaderConfigurator.ImageFile
        Me.if_sort = New CfgLoaderConfigurator.ImageFile
        Me.if_filter = New CfgLoaderConfigurator.ImageFile
        Me.if_view = New CfgLoaderConfigurator.ImageFile
        Me.if_style = New CfgLoaderConfigurator.ImageFile
        Me.if_quit = New CfgLoaderConfigurator.ImageFile
        Me.if_settings = New CfgLoaderConfigurator.ImageFile
        Me.if_main = New CfgLoaderConfigurator.ImageFile
        Me.if_radio = New CfgLoaderConfigurator.ImageFile
        Me.if_checkbox = New CfgLoaderConfigurator.ImageFile
        Me.if_button = New CfgLoaderConfigurator.ImageFile
        Me.if_page = New CfgLoaderConfigurator.ImageFile
        Me.if_window = New CfgLoaderConfigurator.ImageFile
        Me.TO_gui_button_main = New CfgLoaderConfigurator.OptionButton
        Me.Buttonoptions1 = New CfgLoaderConfigurator.buttonoptions
        Me.TO_gui_button_settings = New CfgLoaderConfigurator.OptionButton
        Me.TO_gui_button_quit = New CfgLoaderConfigurator.OptionButton
        Me.TO_gui_button_style = New CfgLoaderConfigurator.OptionButton
        Me.TO_gui_button_view = New CfgLoaderConfigurator.OptionButton
        Me.TO_gui_button_sort = New CfgLoaderConfigurator.OptionButton
        Me.TO_gui_button_filter = New CfgLoaderConfigurator.OptionButton
        Me.TO_gui_button_favorites = New CfgLoaderConfigurator.OptionButton
        Me.TO_gui_text_color_menu = New CfgLoaderConfigurator.OptionButton2
        Me.Buttonoptions21 = New CfgLoaderConfigurator.buttonoptions2
        Me.TO_gui_text_color_info = New CfgLoaderConfigurator.OptionButton2
        Me.TO_gui_text_color_title = New CfgLoaderConfigurator.OptionButton2
        Me.TO_gui_text_color_button = New CfgLoaderConfigurator.OptionButton2
        Me.TO_gui_text_color_radio = New CfgLoaderConfigurator.OptionButton2
        Me.TO_gui_text_color_checkbox = New CfgLoaderConfigurator.OptionButton2
        Me.TableLayoutPanel1.SuspendLayout()
        Me.Panel1.SuspendLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nudb, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nudp, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel2.SuspendLayout()
        Me.Panel3.SuspendLayout()
        Me.SuspendLayout()
        '
        'TableLayoutPanel1
        '
        Me.TableLayoutPanel1.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.TableLayoutPanel1.ColumnCount = 2
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel1.Controls.Add(Me.OK_Button, 0, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.Cancel_Button, 1, 0)
        Me.TableLayoutPanel1.Location = New System.Drawing.Point(0, 627)
        Me.TableLayoutPanel1.Name = "TableLayoutPanel1"
        Me.TableLayoutPanel1.RowCount = 1
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel1.Size = New System.Drawing.Size(146, 29)
        Me.TableLayoutPanel1.TabIndex = 52
        '
        'OK_Button
        '
        Me.OK_Button.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.OK_Button.Location = New System.Drawing.Point(3, 3)
        Me.OK_Button.Name = "OK_Button"
        Me.OK_Button.Size = New System.Drawing.Size(67, 23)
        Me.OK_Button.TabIndex = 0
        Me.OK_Button.Text = "Save"
        '
        'Cancel_Button
        '
        Me.Cancel_Button.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.Cancel_Button.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Cancel_Button.Location = New System.Drawing.Point(76, 3)
        Me.Cancel_Button.Name = "Cancel_Button"
        Me.Cancel_Button.Size = New System.Drawing.Size(67, 23)
        Me.Cancel_Button.TabIndex = 1
        Me.Cancel_Button.Text = "Cancel"
        '
        'Panel1
        '
        Me.Panel1.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Panel1.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Panel1.Controls.Add(Me.PictureBox1)
        Me.Panel1.Location = New System.Drawing.Point(376, 174)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(644, 484)
        Me.Panel1.TabIndex = 2
        '
        'PictureBox1
        '
        Me.PictureBox1.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.PictureBox1.Location = New System.Drawing.Point(0, 0)
        Me.PictureBox1.MaximumSize = New System.Drawing.Size(1500, 480)
        Me.PictureBox1.MinimumSize = New System.Drawing.Size(640, 480)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(640, 480)
        Me.PictureBox1.TabIndex = 0
        Me.PictureBox1.TabStop = False
        '
        'Label1
        '
        Me.Label1.Location = New System.Drawing.Point(4, 220)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(116, 20)
        Me.Label1.TabIndex = 26
        Me.Label1.Text = "Base Folder:"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'tb_base
        '
        Me.tb_base.Location = New System.Drawing.Point(124, 220)
        Me.tb_base.Name = "tb_base"
        Me.tb_base.Size = New System.Drawing.Size(184, 20)
        Me.tb_base.TabIndex = 27
        '
        'Button1
        '
        Me.Button1.Location = New System.Drawing.Point(308, 220)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(64, 20)
        Me.Button1.TabIndex = 28
        Me.Button1.Text = "Set"
        Me.Button1.UseVisualStyleBackColor = True
        '
        'tb_theme
        '
        Me.tb_theme.Location = New System.Drawing.Point(124, 244)
        Me.tb_theme.Name = "tb_theme"
        Me.tb_theme.Size = New System.Drawing.Size(184, 20)
        Me.tb_theme.TabIndex = 30
        '
        'Label4
        '
        Me.Label4.Location = New System.Drawing.Point(4, 244)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(116, 20)
        Me.Label4.TabIndex = 29
        Me.Label4.Text = "Theme Name:"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Button2
        '
        Me.Button2.Location = New System.Drawing.Point(308, 268)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(64, 20)
        Me.Button2.TabIndex = 34
        Me.Button2.Text = "Set"
        Me.Button2.UseVisualStyleBackColor = True
        '
        'tb_bg
        '
        Me.tb_bg.Location = New System.Drawing.Point(124, 268)
        Me.tb_bg.Name = "tb_bg"
        Me.tb_bg.Size = New System.Drawing.Size(184, 20)
        Me.tb_bg.TabIndex = 33
        '
        'Label2
        '
        Me.Label2.Location = New System.Drawing.Point(4, 268)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(116, 20)
        Me.Label2.TabIndex = 32
        Me.Label2.Text = "Background Image:"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label3
        '
        Me.Label3.Location = New System.Drawing.Point(4, 292)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(116, 20)
        Me.Label3.TabIndex = 35
        Me.Label3.Text = "Background Mode:"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'cbb
        '
        Me.cbb.AutoSize = True
        Me.cbb.Location = New System.Drawing.Point(4, 176)
        Me.cbb.Name = "cbb"
        Me.cbb.Size = New System.Drawing.Size(140, 17)
        Me.cbb.TabIndex = 16
        Me.cbb.Text = "gui_window_color_base"
        Me.cbb.UseVisualStyleBackColor = True
        '
        'cbp
        '
        Me.cbp.AutoSize = True
        Me.cbp.Location = New System.Drawing.Point(4, 200)
        Me.cbp.Name = "cbp"
        Me.cbp.Size = New System.Drawing.Size(147, 17)
        Me.cbp.TabIndex = 21
        Me.cbp.Text = "gui_window_color_popup"
        Me.cbp.UseVisualStyleBackColor = True
        '
        'butb
        '
        Me.butb.Location = New System.Drawing.Point(320, 176)
        Me.butb.Name = "butb"
        Me.butb.Size = New System.Drawing.Size(52, 20)
        Me.butb.TabIndex = 20
        Me.butb.Text = "Set"
        '
        'nudb
        '
        Me.nudb.Location = New System.Drawing.Point(200, 176)
        Me.nudb.Maximum = New Decimal(New Integer() {255, 0, 0, 0})
        Me.nudb.Name = "nudb"
        Me.nudb.Size = New System.Drawing.Size(40, 20)
        Me.nudb.TabIndex = 18
        Me.nudb.Value = New Decimal(New Integer() {128, 0, 0, 0})
        '
        'colb
        '
        Me.colb.BackColor = System.Drawing.Color.Transparent
        Me.colb.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.colb.ForeColor = System.Drawing.Color.Black
        Me.colb.Location = New System.Drawing.Point(244, 176)
        Me.colb.Name = "colb"
        Me.colb.Size = New System.Drawing.Size(74, 20)
        Me.colb.TabIndex = 19
        Me.colb.Text = "80808080"
        Me.colb.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label5
        '
        Me.Label5.Location = New System.Drawing.Point(160, 176)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(40, 16)
        Me.Label5.TabIndex = 17
        Me.Label5.Text = "Alpha:"
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label6
        '
        Me.Label6.Location = New System.Drawing.Point(160, 200)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(40, 16)
        Me.Label6.TabIndex = 22
        Me.Label6.Text = "Alpha:"
        Me.Label6.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'butp
        '
        Me.butp.Location = New System.Drawing.Point(320, 200)
        Me.butp.Name = "butp"
        Me.butp.Size = New System.Drawing.Size(52, 20)
        Me.butp.TabIndex = 25
        Me.butp.Text = "Set"
        '
        'nudp
        '
        Me.nudp.Location = New System.Drawing.Point(200, 200)
        Me.nudp.Maximum = New Decimal(New Integer() {255, 0, 0, 0})
        Me.nudp.Name = "nudp"
        Me.nudp.Size = New System.Drawing.Size(40, 20)
        Me.nudp.TabIndex = 23
        Me.nudp.Value = New Decimal(New Integer() {128, 0, 0, 0})
        '
        'colp
        '
        Me.colp.BackColor = System.Drawing.Color.Transparent
        Me.colp.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.colp.ForeColor = System.Drawing.Color.Black
        Me.colp.Location = New System.Drawing.Point(244, 200)
        Me.colp.Name = "colp"
        Me.colp.Size = New System.Drawing.Size(74, 20)
        Me.colp.TabIndex = 24
        Me.colp.Text = "80808080"
        Me.colp.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label8
        '
        Me.Label8.Location = New System.Drawing.Point(4, 316)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(116, 20)
        Me.Label8.TabIndex = 37
        Me.Label8.Text = "Windows:"
        Me.Label8.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Panel2
        '
        Me.Panel2.Controls.Add(Me.RadioButton2)
        Me.Panel2.Controls.Add(Me.RadioButton1)
        Me.Panel2.Location = New System.Drawing.Point(124, 292)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(244, 20)
        Me.Panel2.TabIndex = 36
        '
        'RadioButton2
        '
        Me.RadioButton2.AutoSize = True
        Me.RadioButton2.Dock = System.Windows.Forms.DockStyle.Left
        Me.RadioButton2.Location = New System.Drawing.Point(40, 0)
        Me.RadioButton2.Name = "RadioButton2"
        Me.RadioButton2.Size = New System.Drawing.Size(47, 20)
        Me.RadioButton2.TabIndex = 110
        Me.RadioButton2.Text = "wide"
        Me.RadioButton2.UseVisualStyleBackColor = True
        '
        'RadioButton1
        '
        Me.RadioButton1.AutoSize = True
        Me.RadioButton1.Checked = True
        Me.RadioButton1.Dock = System.Windows.Forms.DockStyle.Left
        Me.RadioButton1.Location = New System.Drawing.Point(0, 0)
        Me.RadioButton1.Name = "RadioButton1"
        Me.RadioButton1.Size = New System.Drawing.Size(40, 20)
        Me.RadioButton1.TabIndex = 109
        Me.RadioButton1.TabStop = True
        Me.RadioButton1.Text = "4:3"
        Me.RadioButton1.UseVisualStyleBackColor = True
        '
        'Panel3
        '
        Me.Panel3.Controls.Add(Me.radpopup)
        Me.Panel3.Controls.Add(Me.radbase)
        Me.Panel3.Controls.Add(Me.radnone)
        Me.Panel3.Location = New System.Drawing.Point(124, 316)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Size = New System.Drawing.Size(244, 20)
        Me.Panel3.TabIndex = 38
        '
        'radpopup
        '
        Me.radpopup.AutoSize = True
        Me.radpopup.Dock = System.Windows.Forms.DockStyle.Left
        Me.radpopup.Location = New System.Drawing.Point(97, 0)
        Me.radpopup.Name = "radpopup"
        Me.radpopup.Size = New System.Drawing.Size(90, 20)
        Me.radpopup.TabIndex = 111
        Me.radpopup.Text = "base + popup"
        Me.radpopup.UseVisualStyleBackColor = True
        '
        'radbase
        '
        Me.radbase.AutoSize = True
        Me.radbase.Dock = System.Windows.Forms.DockStyle.Left
        Me.radbase.Location = New System.Drawing.Point(49, 0)
        Me.radbase.Name = "radbase"
        Me.radbase.Size = New System.Drawing.Size(48, 20)
        Me.radbase.TabIndex = 110
        Me.radbase.Text = "base"
        Me.radbase.UseVisualStyleBackColor = True
        '
        'radnone
        '
        Me.radnone.AutoSize = True
        Me.radnone.Checked = True
        Me.radnone.Dock = System.Windows.Forms.DockStyle.Left
        Me.radnone.Location = New System.Drawing.Point(0, 0)
        Me.radnone.Name = "radnone"
        Me.radnone.Size = New System.Drawing.Size(49, 20)
        Me.radnone.TabIndex = 109
        Me.radnone.TabStop = True
        Me.radnone.Text = "none"
        Me.radnone.UseVisualStyleBackColor = True
        '
        'ColorDialog1
        '
        Me.ColorDialog1.AnyColor = True
        Me.ColorDialog1.Color = System.Drawing.Color.White
        Me.ColorDialog1.FullOpen = True
        '
        'ToolTips
        '
        Me.ToolTips.AutomaticDelay = 1000
        '
        'OpenFileDialog
        '
        Me.OpenFileDialog.DefaultExt = "png"
        Me.OpenFileDialog.Filter = "PNG files|*.png|Image files|*.bmp;*.gif;*.jpg;*.exif;*.png;*.tiff;*.emf;*.wmf|All " & _
            "files|*.*"
        Me.OpenFileDialog.FilterIndex = 2
        '
        'FolderBrowserDialog
        '
        Me.FolderBrowserDialog.RootFolder = System.Environment.SpecialFolder.MyComputer
        Me.FolderBrowserDialog.ShowNewFolderButton = False
        '
        'Button3
        '
        Me.Button3.Location = New System.Drawing.Point(308, 244)
        Me.Button3.Name = "Button3"
        Me.Button3.Size = New System.Drawing.Size(64, 20)
        Me.Button3.TabIndex = 31
        Me.Button3.Text = "Set"
        Me.Button3.UseVisualStyleBackColor = True
        '
        'SaveFileDialog1
        '
        Me.SaveFileDialog1.Filter = "PNG files|*.png"
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Location = New System.Drawing.Point(152, 344)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(49, 13)
        Me.Label9.TabIndex = 134
        Me.Label9.Text = "Filename"
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Location = New System.Drawing.Point(248, 344)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(48, 13)
        Me.Label10.TabIndex = 135
        Me.Label10.Text = "Location"
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Location = New System.Drawing.Point(328, 344)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(37, 13)
        Me.Label11.TabIndex = 136
        Me.Label11.Text = "States"
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(28, 344)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(65, 13)
        Me.Label7.TabIndex = 150
        Me.Label7.Text = "ImageTypes"
        '
        'if_favorites
        '
        Me.if_favorites.fallback = True
        Me.if_favorites.image = Nothing
        Me.if_favorites.labeltext = "FavoritesButton:"
        Me.if_favorites.Location = New System.Drawing.Point(4, 600)
        Me.if_favorites.Name = "if_favorites"
        Me.if_favorites.Size = New System.Drawing.Size(365, 20)
        Me.if_favorites.TabIndex = 51
        '
        'if_sort
        '
        Me.if_sort.fallback = True
        Me.if_sort.image = Nothing
        Me.if_sort.labeltext = "Sort Button:"
        Me.if_sort.Location = New System.Drawing.Point(4, 580)
        Me.if_sort.Name = "if_sort"
        Me.if_sort.Size = New System.Drawing.Size(365, 20)
        Me.if_sort.TabIndex = 50
        '
        'if_filter
        '
        Me.if_filter.fallback = True
        Me.if_filter.image = Nothing
        Me.if_filter.labeltext = "Filter Button"
        Me.if_filter.Location = New System.Drawing.Point(4, 560)
        Me.if_filter.Name = "if_filter"
        Me.if_filter.Size = New System.Drawing.Size(365, 20)
        Me.if_filter.TabIndex = 49
        '
        'if_view
        '
        Me.if_view.fallback = True
        Me.if_view.image = Nothing
        Me.if_view.labeltext = "View Button:"
        Me.if_view.Location = New System.Drawing.Point(4, 540)
        Me.if_view.Name = "if_view"
        Me.if_view.Size = New System.Drawing.Size(365, 20)
        Me.if_view.TabIndex = 48
        '
        'if_style
        '
        Me.if_style.fallback = True
        Me.if_style.image = Nothing
        Me.if_style.labeltext = "Style Button:"
        Me.if_style.Location = New System.Drawing.Point(4, 520)
        Me.if_style.Name = "if_style"
        Me.if_style.Size = New System.Drawing.Size(365, 20)
        Me.if_style.TabIndex = 47
        '
        'if_quit
        '
        Me.if_quit.fallback = True
        Me.if_quit.image = Nothing
        Me.if_quit.labeltext = "Quit Button:"
        Me.if_quit.Location = New System.Drawing.Point(4, 500)
        Me.if_quit.Name = "if_quit"
        Me.if_quit.Size = New System.Drawing.Size(365, 20)
        Me.if_quit.TabIndex = 46
        '
        'if_settings
        '
        Me.if_settings.fallback = True
        Me.if_settings.image = Nothing
        Me.if_settings.labeltext = "Settings Button:"
        Me.if_settings.Location = New System.Drawing.Point(4, 480)
        Me.if_settings.Name = "if_settings"
        Me.if_settings.Size = New System.Drawing.Size(365, 20)
        Me.if_settings.TabIndex = 45
        '
        'if_main
        '
        Me.if_main.fallback = True
        Me.if_main.image = Nothing
        Me.if_main.labeltext = "Main Button:"
        Me.if_main.Location = New System.Drawing.Point(4, 460)
        Me.if_main.Name = "if_main"
        Me.if_main.Size = New System.Drawing.Size(365, 20)
        Me.if_main.TabIndex = 44
        '
        'if_radio
        '
        Me.if_radio.fallback = True
        Me.if_radio.image = Nothing
        Me.if_radio.labeltext = "radio.png:"
        Me.if_radio.Location = New System.Drawing.Point(4, 440)
        Me.if_radio.Name = "if_radio"
        Me.if_radio.Size = New System.Drawing.Size(365, 20)
        Me.if_radio.TabIndex = 43
        '
        'if_checkbox
        '
        Me.if_checkbox.fallback = True
        Me.if_checkbox.image = Nothing
        Me.if_checkbox.labeltext = "checkbox.png:"
        Me.if_checkbox.Location = New System.Drawing.Point(4, 420)
        Me.if_checkbox.Name = "if_checkbox"
        Me.if_checkbox.Size = New System.Drawing.Size(365, 20)
        Me.if_checkbox.TabIndex = 42
        '
        'if_button
        '
        Me.if_button.fallback = True
        Me.if_button.image = Nothing
        Me.if_button.labeltext = "button.png:"
        Me.if_button.Location = New System.Drawing.Point(4, 400)
        Me.if_button.Name = "if_button"
        Me.if_button.Size = New System.Drawing.Size(365, 20)
        Me.if_button.TabIndex = 41
        '
        'if_page
        '
        Me.if_page.fallback = True
        Me.if_page.image = Nothing
        Me.if_page.labeltext = "page.png:"
        Me.if_page.Location = New System.Drawing.Point(4, 380)
        Me.if_page.Name = "if_page"
        Me.if_page.Size = New System.Drawing.Size(365, 20)
        Me.if_page.TabIndex = 40
        '
        'if_window
        '
        Me.if_window.fallback = True
        Me.if_window.image = Nothing
        Me.if_window.labeltext = "window.png:"
        Me.if_window.Location = New System.Drawing.Point(4, 360)
        Me.if_window.Name = "if_window"
        Me.if_window.Size = New System.Drawing.Size(365, 20)
        Me.if_window.TabIndex = 39
        '
        'TO_gui_button_main
        '
        Me.TO_gui_button_main.bo = Me.Buttonoptions1
        Me.TO_gui_button_main.Location = New System.Drawing.Point(4, 4)
        Me.TO_gui_button_main.Name = "TO_gui_button_main"
        Me.TO_gui_button_main.OptionName = "gui_button_main"
        Me.TO_gui_button_main.Over = Nothing
        Me.TO_gui_button_main.Size = New System.Drawing.Size(124, 24)
        Me.TO_gui_button_main.TabIndex = 0
        Me.TO_gui_button_main.TipCb = Nothing
        Me.TO_gui_button_main.TipRb = Nothing
        '
        'Buttonoptions1
        '
        Me.Buttonoptions1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Buttonoptions1.hasSetButton = False
        Me.Buttonoptions1.Location = New System.Drawing.Point(0, 4)
        Me.Buttonoptions1.Name = "Buttonoptions1"
        Me.Buttonoptions1.Size = New System.Drawing.Size(1018, 96)
        Me.Buttonoptions1.TabIndex = 8
        '
        'TO_gui_button_settings
        '
        Me.TO_gui_button_settings.bo = Me.Buttonoptions1
        Me.TO_gui_button_settings.Location = New System.Drawing.Point(4, 28)
        Me.TO_gui_button_settings.Name = "TO_gui_button_settings"
        Me.TO_gui_button_settings.OptionName = "gui_button_settings"
        Me.TO_gui_button_settings.Over = Nothing
        Me.TO_gui_button_settings.Size = New System.Drawing.Size(124, 24)
        Me.TO_gui_button_settings.TabIndex = 2
        Me.TO_gui_button_settings.TipCb = Nothing
        Me.TO_gui_button_settings.TipRb = Nothing
        '
        'TO_gui_button_quit
        '
        Me.TO_gui_button_quit.bo = Me.Buttonoptions1
        Me.TO_gui_button_quit.Location = New System.Drawing.Point(4, 52)
        Me.TO_gui_button_quit.Name = "TO_gui_button_quit"
        Me.TO_gui_button_quit.OptionName = "gui_button_quit"
        Me.TO_gui_button_quit.Over = Nothing
        Me.TO_gui_button_quit.Size = New System.Drawing.Size(124, 24)
        Me.TO_gui_button_quit.TabIndex = 4
        Me.TO_gui_button_quit.TipCb = Nothing
        Me.TO_gui_button_quit.TipRb = Nothing
        '
        'TO_gui_button_style
        '
        Me.TO_gui_button_style.bo = Me.Buttonoptions1
        Me.TO_gui_button_style.Location = New System.Drawing.Point(4, 76)
        Me.TO_gui_button_style.Name = "TO_gui_button_style"
        Me.TO_gui_button_style.OptionName = "gui_button_style"
        Me.TO_gui_button_style.Over = Nothing
        Me.TO_gui_button_style.Size = New System.Drawing.Size(124, 24)
        Me.TO_gui_button_style.TabIndex = 6
        Me.TO_gui_button_style.TipCb = Nothing
        Me.TO_gui_button_style.TipRb = Nothing
        '
        'TO_gui_button_view
        '
        Me.TO_gui_button_view.bo = Me.Buttonoptions1
        Me.TO_gui_button_view.Location = New System.Drawing.Point(128, 4)
        Me.TO_gui_button_view.Name = "TO_gui_button_view"
        Me.TO_gui_button_view.OptionName = "gui_button_view"
        Me.TO_gui_button_view.Over = Nothing
        Me.TO_gui_button_view.Size = New System.Drawing.Size(116, 24)
        Me.TO_gui_button_view.TabIndex = 1
        Me.TO_gui_button_view.TipCb = Nothing
        Me.TO_gui_button_view.TipRb = Nothing
        '
        'TO_gui_button_sort
        '
        Me.TO_gui_button_sort.bo = Me.Buttonoptions1
        Me.TO_gui_button_sort.Location = New System.Drawing.Point(128, 52)
        Me.TO_gui_button_sort.Name = "TO_gui_button_sort"
        Me.TO_gui_button_sort.OptionName = "gui_button_sort"
        Me.TO_gui_button_sort.Over = Nothing
        Me.TO_gui_button_sort.Size = New System.Drawing.Size(128, 24)
        Me.TO_gui_button_sort.TabIndex = 5
        Me.TO_gui_button_sort.TipCb = Nothing
        Me.TO_gui_button_sort.TipRb = Nothing
        '
        'TO_gui_button_filter
        '
        Me.TO_gui_button_filter.bo = Me.Buttonoptions1
        Me.TO_gui_button_filter.Location = New System.Drawing.Point(128, 28)
        Me.TO_gui_button_filter.Name = "TO_gui_button_filter"
        Me.TO_gui_button_filter.OptionName = "gui_button_filter"
        Me.TO_gui_button_filter.Over = Nothing
        Me.TO_gui_button_filter.Size = New System.Drawing.Size(128, 24)
        Me.TO_gui_button_filter.TabIndex = 3
        Me.TO_gui_button_filter.TipCb = Nothing
        Me.TO_gui_button_filter.TipRb = Nothing
        '
        'TO_gui_button_favorites
        '
        Me.TO_gui_button_favorites.bo = Me.Buttonoptions1
        Me.TO_gui_button_favorites.Location = New System.Drawing.Point(128, 76)
        Me.TO_gui_button_favorites.Name = "TO_gui_button_favorites"
        Me.TO_gui_button_favorites.OptionName = "gui_button_favorites"
        Me.TO_gui_button_favorites.Over = Nothing
        Me.TO_gui_button_favorites.Size = New System.Drawing.Size(128, 24)
        Me.TO_gui_button_favorites.TabIndex = 7
        Me.TO_gui_button_favorites.TipCb = Nothing
        Me.TO_gui_button_favorites.TipRb = Nothing
        '
        'TO_gui_text_color_menu
        '
        Me.TO_gui_text_color_menu.bo = Me.Buttonoptions21
        Me.TO_gui_text_color_menu.DefaultC1 = System.Drawing.Color.White
        Me.TO_gui_text_color_menu.DefaultC2 = System.Drawing.Color.FromArgb(CType(CType(160, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.TO_gui_text_color_menu.DefaultC3 = System.Drawing.Color.FromArgb(CType(CType(68, Byte), Integer), CType(CType(68, Byte), Integer), CType(CType(68, Byte), Integer), CType(CType(68, Byte), Integer))
        Me.TO_gui_text_color_menu.DefaultR1 = CfgLoaderConfigurator.OptionColor.radenum.white
        Me.TO_gui_text_color_menu.DefaultR2 = CfgLoaderConfigurator.OptionColor.radenum.alpha
        Me.TO_gui_text_color_menu.DefaultR3 = CfgLoaderConfigurator.OptionColor.radenum.full
        Me.TO_gui_text_color_menu.Location = New System.Drawing.Point(4, 100)
        Me.TO_gui_text_color_menu.Name = "TO_gui_text_color_menu"
        Me.TO_gui_text_color_menu.OptionName = "gui_text_color_menu"
        Me.TO_gui_text_color_menu.Over = Nothing
        Me.TO_gui_text_color_menu.Size = New System.Drawing.Size(124, 24)
        Me.TO_gui_text_color_menu.TabIndex = 9
        Me.TO_gui_text_color_menu.TipCb = Nothing
        Me.TO_gui_text_color_menu.TipRb = Nothing
        '
        'Buttonoptions21
        '
        Me.Buttonoptions21.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Buttonoptions21.Location = New System.Drawing.Point(0, 100)
        Me.Buttonoptions21.Name = "Buttonoptions21"
        Me.Buttonoptions21.Size = New System.Drawing.Size(1018, 72)
        Me.Buttonoptions21.TabIndex = 15
        '
        'TO_gui_text_color_info
        '
        Me.TO_gui_text_color_info.bo = Me.Buttonoptions21
        Me.TO_gui_text_color_info.DefaultC1 = System.Drawing.Color.White
        Me.TO_gui_text_color_info.DefaultC2 = System.Drawing.Color.FromArgb(CType(CType(160, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.TO_gui_text_color_info.DefaultC3 = System.Drawing.Color.Transparent
        Me.TO_gui_text_color_info.DefaultR1 = CfgLoaderConfigurator.OptionColor.radenum.white
        Me.TO_gui_text_color_info.DefaultR2 = CfgLoaderConfigurator.OptionColor.radenum.alpha
        Me.TO_gui_text_color_info.DefaultR3 = CfgLoaderConfigurator.OptionColor.radenum.off
        Me.TO_gui_text_color_info.Location = New System.Drawing.Point(4, 124)
        Me.TO_gui_text_color_info.Name = "TO_gui_text_color_info"
        Me.TO_gui_text_color_info.OptionName = "gui_text_color_info"
        Me.TO_gui_text_color_info.Over = Nothing
        Me.TO_gui_text_color_info.Size = New System.Drawing.Size(124, 24)
        Me.TO_gui_text_color_info.TabIndex = 11
        Me.TO_gui_text_color_info.TipCb = Nothing
        Me.TO_gui_text_color_info.TipRb = Nothing
        '
        'TO_gui_text_color_title
        '
        Me.TO_gui_text_color_title.bo = Me.Buttonoptions21
        Me.TO_gui_text_color_title.DefaultC1 = System.Drawing.Color.White
        Me.TO_gui_text_color_title.DefaultC2 = System.Drawing.Color.FromArgb(CType(CType(160, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.TO_gui_text_color_title.DefaultC3 = System.Drawing.Color.FromArgb(CType(CType(68, Byte), Integer), CType(CType(68, Byte), Integer), CType(CType(68, Byte), Integer), CType(CType(68, Byte), Integer))
        Me.TO_gui_text_color_title.DefaultR1 = CfgLoaderConfigurator.OptionColor.radenum.white
        Me.TO_gui_text_color_title.DefaultR2 = CfgLoaderConfigurator.OptionColor.radenum.alpha
        Me.TO_gui_text_color_title.DefaultR3 = CfgLoaderConfigurator.OptionColor.radenum.full
        Me.TO_gui_text_color_title.Location = New System.Drawing.Point(4, 148)
        Me.TO_gui_text_color_title.Name = "TO_gui_text_color_title"
        Me.TO_gui_text_color_title.OptionName = "gui_text_color_title"
        Me.TO_gui_text_color_title.Over = Nothing
        Me.TO_gui_text_color_title.Size = New System.Drawing.Size(124, 24)
        Me.TO_gui_text_color_title.TabIndex = 13
        Me.TO_gui_text_color_title.TipCb = Nothing
        Me.TO_gui_text_color_title.TipRb = Nothing
        '
        'TO_gui_text_color_button
        '
        Me.TO_gui_text_color_button.bo = Me.Buttonoptions21
        Me.TO_gui_text_color_button.DefaultC1 = System.Drawing.Color.White
        Me.TO_gui_text_color_button.DefaultC2 = System.Drawing.Color.FromArgb(CType(CType(160, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.TO_gui_text_color_button.DefaultC3 = System.Drawing.Color.FromArgb(CType(CType(68, Byte), Integer), CType(CType(68, Byte), Integer), CType(CType(68, Byte), Integer), CType(CType(68, Byte), Integer))
        Me.TO_gui_text_color_button.DefaultR1 = CfgLoaderConfigurator.OptionColor.radenum.white
        Me.TO_gui_text_color_button.DefaultR2 = CfgLoaderConfigurator.OptionColor.radenum.alpha
        Me.TO_gui_text_color_button.DefaultR3 = CfgLoaderConfigurator.OptionColor.radenum.full
        Me.TO_gui_text_color_button.Location = New System.Drawing.Point(128, 100)
        Me.TO_gui_text_color_button.Name = "TO_gui_text_color_button"
        Me.TO_gui_text_color_button.OptionName = "gui_text_color_button"
        Me.TO_gui_text_color_button.Over = Nothing
        Me.TO_gui_text_color_button.Size = New System.Drawing.Size(128, 24)
        Me.TO_gui_text_color_button.TabIndex = 10
        Me.TO_gui_text_color_button.TipCb = Nothing
        Me.TO_gui_text_color_button.TipRb = Nothing
        '
        'TO_gui_text_color_radio
        '
        Me.TO_gui_text_color_radio.bo = Me.Buttonoptions21
        Me.TO_gui_text_color_radio.DefaultC1 = System.Drawing.Color.White
        Me.TO_gui_text_color_radio.DefaultC2 = System.Drawing.Color.FromArgb(CType(CType(160, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.TO_gui_text_color_radio.DefaultC3 = System.Drawing.Color.FromArgb(CType(CType(68, Byte), Integer), CType(CType(68, Byte), Integer), CType(CType(68, Byte), Integer), CType(CType(68, Byte), Integer))
        Me.TO_gui_text_color_radio.DefaultR1 = CfgLoaderConfigurator.OptionColor.radenum.white
        Me.TO_gui_text_color_radio.DefaultR2 = CfgLoaderConfigurator.OptionColor.radenum.alpha
        Me.TO_gui_text_color_radio.DefaultR3 = CfgLoaderConfigurator.OptionColor.radenum.full
        Me.TO_gui_text_color_radio.Location = New System.Drawing.Point(128, 124)
        Me.TO_gui_text_color_radio.Name = "TO_gui_text_color_radio"
        Me.TO_gui_text_color_radio.OptionName = "gui_text_color_radio"
        Me.TO_gui_text_color_radio.Over = Nothing
        Me.TO_gui_text_color_radio.Size = New System.Drawing.Size(128, 24)
        Me.TO_gui_text_color_radio.TabIndex = 12
        Me.TO_gui_text_color_radio.TipCb = Nothing
        Me.TO_gui_text_color_radio.TipRb = Nothing
        '
        'TO_gui_text_color_checkbox
        '
        Me.TO_gui_text_color_checkbox.bo = Me.Buttonoptions21
        Me.TO_gui_text_color_checkbox.DefaultC1 = System.Drawing.Color.White
        Me.TO_gui_text_color_checkbox.DefaultC2 = System.Drawing.Color.FromArgb(CType(CType(160, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.TO_gui_text_color_checkbox.DefaultC3 = System.Drawing.Color.FromArgb(CType(CType(68, Byte), Integer), CType(CType(68, Byte), Integer), CType(CType(68, Byte), Integer), CType(CType(68, Byte), Integer))
        Me.TO_gui_text_color_checkbox.DefaultR1 = CfgLoaderConfigurator.OptionColor.radenum.white
        Me.TO_gui_text_color_checkbox.DefaultR2 = CfgLoaderConfigurator.OptionColor.radenum.alpha
        Me.TO_gui_text_color_checkbox.DefaultR3 = CfgLoaderConfigurator.OptionColor.radenum.full
        Me.TO_gui_text_color_checkbox.Location = New System.Drawing.Point(128, 148)
        Me.TO_gui_text_color_checkbox.Name = "TO_gui_text_color_checkbox"
        Me.TO_gui_text_color_checkbox.OptionName = "gui_text_color_checkbox"
        Me.TO_gui_text_color_checkbox.Over = Nothing
        Me.TO_gui_text_color_checkbox.Size = New System.Drawing.Size(128, 24)
        Me.TO_gui_text_color_checkbox.TabIndex = 14
        Me.TO_gui_text_color_checkbox.TipCb = Nothing
        Me.TO_gui_text_color_checkbox.TipRb = Nothing
        '
        'Dialog5
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.AutoScroll = True
        Me.CancelButton = Me.Cancel_Button
        Me.ClientSize = New System.Drawing.Size(1018, 658)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.if_favorites)
        Me.Controls.Add(Me.if_sort)
        Me.Controls.Add(Me.if_filter)
        Me.Controls.Add(Me.if_view)
        Me.Controls.Add(Me.if_style)
        Me.Controls.Add(Me.if_quit)
        Me.Controls.Add(Me.if_settings)
        Me.Controls.Add(Me.if_main)
        Me.Controls.Add(Me.if_radio)
        Me.Controls.Add(Me.if_checkbox)
        Me.Controls.Add(Me.if_button)
        Me.Controls.Add(Me.if_page)
        Me.Controls.Add(Me.if_window)
        Me.Controls.Add(Me.Label11)
        Me.Controls.Add(Me.Label10)
        Me.Controls.Add(Me.Label9)
        Me.Controls.Add(Me.Panel3)
        Me.Controls.Add(Me.Panel2)
        Me.Controls.Add(Me.Label8)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.butp)
        Me.Controls.Add(Me.nudp)
        Me.Controls.Add(Me.colp)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.butb)
        Me.Controls.Add(Me.nudb)
        Me.Controls.Add(Me.colb)
        Me.Controls.Add(Me.cbp)
        Me.Controls.Add(Me.cbb)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Button2)
        Me.Controls.Add(Me.tb_bg)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Button3)
        Me.Controls.Add(Me.tb_theme)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.Button1)
        Me.Controls.Add(Me.tb_base)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.TO_gui_button_main)
        Me.Controls.Add(Me.TO_gui_button_settings)
        Me.Controls.Add(Me.TO_gui_button_quit)
        Me.Controls.Add(Me.TO_gui_button_style)
        Me.Controls.Add(Me.TO_gui_button_view)
        Me.Controls.Add(Me.TO_gui_button_sort)
        Me.Controls.Add(Me.TO_gui_button_filter)
        Me.Controls.Add(Me.TO_gui_button_favorites)
        Me.Controls.Add(Me.Buttonoptions1)
        Me.Controls.Add(Me.TO_gui_text_color_menu)
        Me.Controls.Add(Me.TO_gui_text_color_info)
        Me.Controls.Add(Me.TO_gui_text_color_title)
        Me.Controls.Add(Me.TO_gui_text_color_button)
        Me.Controls.Add(Me.TO_gui_text_color_radio)
        Me.Controls.Add(Me.TO_gui_text_color_checkbox)
        Me.Controls.Add(Me.Buttonoptions21)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.TableLayoutPanel1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "Dialog5"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "GUI Menu Wizard"
        Me.TableLayoutPanel1.ResumeLayout(False)
        Me.Panel1.ResumeLayout(False)
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nudb, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nudp, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel2.ResumeLayout(False)
        Me.Panel2.PerformLayout()
        Me.Panel3.ResumeLayout(False)
        Me.Panel3.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents TableLayoutPanel1 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents OK_Button As System.Windows.Forms.Button
    Friend WithEvents Cancel_Button As System.Windows.Forms.Button
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents TO_gui_button_main As CfgLoaderConfigurator.OptionButton
    Friend WithEvents Buttonoptions1 As CfgLoaderConfigurator.buttonoptions
    Friend WithEvents TO_gui_button_settings As CfgLoaderConfigurator.OptionButton
    Friend WithEvents TO_gui_button_quit As CfgLoaderConfigurator.OptionButton
    Friend WithEvents TO_gui_button_style As CfgLoaderConfigurator.OptionButton
    Friend WithEvents TO_gui_button_view As CfgLoaderConfigurator.OptionButton
    Friend WithEvents TO_gui_button_sort As CfgLoaderConfigurator.OptionButton
    Friend WithEvents TO_gui_button_filter As CfgLoaderConfigurator.OptionButton
    Friend WithEvents TO_gui_button_favorites As CfgLoaderConfigurator.OptionButton
    Friend WithEvents TO_gui_text_color_menu As CfgLoaderConfigurator.OptionButton2
    Friend WithEvents Buttonoptions21 As CfgLoaderConfigurator.buttonoptions2
    Friend WithEvents TO_gui_text_color_info As CfgLoaderConfigurator.OptionButton2
    Friend WithEvents TO_gui_text_color_title As CfgLoaderConfigurator.OptionButton2
    Friend WithEvents TO_gui_text_color_button As CfgLoaderConfigurator.OptionButton2
    Friend WithEvents TO_gui_text_color_radio As CfgLoaderConfigurator.OptionButton2
    Friend WithEvents TO_gui_text_color_checkbox As CfgLoaderConfigurator.OptionButton2
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents tb_base As System.Windows.Forms.TextBox
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents tb_theme As System.Windows.Forms.TextBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Button2 As System.Windows.Forms.Button
    Friend WithEvents tb_bg As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents cbb As System.Windows.Forms.CheckBox
    Friend WithEvents cbp As System.Windows.Forms.CheckBox
    Friend WithEvents butb As System.Windows.Forms.Button
    Friend WithEvents nudb As System.Windows.Forms.NumericUpDown
    Friend WithEvents colb As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents butp As System.Windows.Forms.Button
    Friend WithEvents nudp As System.Windows.Forms.NumericUpDown
    Friend WithEvents colp As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents RadioButton2 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton1 As System.Windows.Forms.RadioButton
    Friend WithEvents Panel3 As System.Windows.Forms.Panel
    Friend WithEvents radpopup As System.Windows.Forms.RadioButton
    Friend WithEvents radbase As System.Windows.Forms.RadioButton
    Friend WithEvents radnone As System.Windows.Forms.RadioButton
    Friend WithEvents ColorDialog1 As System.Windows.Forms.ColorDialog
    Friend WithEvents ToolTips As System.Windows.Forms.ToolTip
    Friend WithEvents OpenFileDialog As System.Windows.Forms.OpenFileDialog
    Friend WithEvents FolderBrowserDialog As System.Windows.Forms.FolderBrowserDialog
    Friend WithEvents Button3 As System.Windows.Forms.Button
    Friend WithEvents SaveFileDialog1 As System.Windows.Forms.SaveFileDialog
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents if_window As CfgLoaderConfigurator.ImageFile
    Friend WithEvents if_page As CfgLoaderConfigurator.ImageFile
    Friend WithEvents if_checkbox As CfgLoaderConfigurator.ImageFile
    Friend WithEvents if_button As CfgLoaderConfigurator.ImageFile
    Friend WithEvents if_radio As CfgLoaderConfigurator.ImageFile
    Friend WithEvents if_view As CfgLoaderConfigurator.ImageFile
    Friend WithEvents if_style As CfgLoaderConfigurator.ImageFile
    Friend WithEvents if_quit As CfgLoaderConfigurator.ImageFile
    Friend WithEvents if_settings As CfgLoaderConfigurator.ImageFile
    Friend WithEvents if_main As CfgLoaderConfigurator.ImageFile
    Friend WithEvents if_favorites As CfgLoaderConfigurator.ImageFile
    Friend WithEvents if_sort As CfgLoaderConfigurator.ImageFile
    Friend WithEvents if_filter As CfgLoaderConfigurator.ImageFile
    Friend WithEvents Label7 As System.Windows.Forms.Label

End Class
