<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Form2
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
        Me.components = New System.ComponentModel.Container()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.modeN = New System.Windows.Forms.RadioButton()
        Me.modeW = New System.Windows.Forms.RadioButton()
        Me.TextBox2 = New System.Windows.Forms.TextBox()
        Me.Button5 = New System.Windows.Forms.Button()
        Me.TextBox3 = New System.Windows.Forms.TextBox()
        Me.Button8 = New System.Windows.Forms.Button()
        Me.draw_cn = New System.Windows.Forms.CheckBox()
        Me.draw_cnb = New System.Windows.Forms.CheckBox()
        Me.draw_text = New System.Windows.Forms.CheckBox()
        Me.draw_cv = New System.Windows.Forms.CheckBox()
        Me.draw_cvb = New System.Windows.Forms.CheckBox()
        Me.draw_ol = New System.Windows.Forms.CheckBox()
        Me.cbcnc = New System.Windows.Forms.CheckBox()
        Me.tlcn_but = New System.Windows.Forms.CheckBox()
        Me.cbcns = New System.Windows.Forms.CheckBox()
        Me.brcn_but = New System.Windows.Forms.CheckBox()
        Me.cbcvc = New System.Windows.Forms.CheckBox()
        Me.tlcv_but = New System.Windows.Forms.CheckBox()
        Me.tlcv_x = New System.Windows.Forms.NumericUpDown()
        Me.cbcvs = New System.Windows.Forms.CheckBox()
        Me.brcv_but = New System.Windows.Forms.CheckBox()
        Me.brcv_x = New System.Windows.Forms.NumericUpDown()
        Me.brcv_y = New System.Windows.Forms.NumericUpDown()
        Me.pos_x = New System.Windows.Forms.Label()
        Me.pos_y = New System.Windows.Forms.Label()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.col_fg = New System.Windows.Forms.CheckBox()
        Me.col_fg_nud = New System.Windows.Forms.NumericUpDown()
        Me.col_fg_col = New System.Windows.Forms.Label()
        Me.col_bg = New System.Windows.Forms.CheckBox()
        Me.col_bg_nud = New System.Windows.Forms.NumericUpDown()
        Me.col_bg_col = New System.Windows.Forms.Label()
        Me.col_sfg = New System.Windows.Forms.CheckBox()
        Me.col_sfg_nud = New System.Windows.Forms.NumericUpDown()
        Me.col_sfg_col = New System.Windows.Forms.Label()
        Me.col_sbg = New System.Windows.Forms.CheckBox()
        Me.col_sbg_nud = New System.Windows.Forms.NumericUpDown()
        Me.col_sbg_col = New System.Windows.Forms.Label()
        Me.col_h = New System.Windows.Forms.CheckBox()
        Me.col_h_nud = New System.Windows.Forms.NumericUpDown()
        Me.col_h_col = New System.Windows.Forms.Label()
        Me.col_f = New System.Windows.Forms.CheckBox()
        Me.col_f_nud = New System.Windows.Forms.NumericUpDown()
        Me.col_f_col = New System.Windows.Forms.Label()
        Me.col_i = New System.Windows.Forms.CheckBox()
        Me.col_i_nud = New System.Windows.Forms.NumericUpDown()
        Me.col_i_col = New System.Windows.Forms.Label()
        Me.col_q = New System.Windows.Forms.CheckBox()
        Me.col_q_nud = New System.Windows.Forms.NumericUpDown()
        Me.col_q_col = New System.Windows.Forms.Label()
        Me.col_tp = New System.Windows.Forms.CheckBox()
        Me.col_tp_on = New System.Windows.Forms.CheckBox()
        Me.Button6 = New System.Windows.Forms.Button()
        Me.Button7 = New System.Windows.Forms.Button()
        Me.ToolTips = New System.Windows.Forms.ToolTip(Me.components)
        CType(Me.tlcv_x, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.brcv_x, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.brcv_y, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.col_fg_nud, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.col_bg_nud, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.col_sfg_nud, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.col_sbg_nud, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.col_h_nud, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.col_f_nud, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.col_i_nud, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.col_q_nud, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Panel1
        '
        Me.Panel1.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.Panel1.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Panel1.Location = New System.Drawing.Point(4, 4)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(644, 484)
        Me.Panel1.TabIndex = 0
        '
        'Label4
        '
        Me.Label4.Location = New System.Drawing.Point(656, 6)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(44, 16)
        Me.Label4.TabIndex = 1
        Me.Label4.Text = "Mode:"
        '
        'modeN
        '
        Me.modeN.Checked = True
        Me.modeN.Location = New System.Drawing.Point(700, 4)
        Me.modeN.Name = "modeN"
        Me.modeN.Size = New System.Drawing.Size(52, 20)
        Me.modeN.TabIndex = 2
        Me.modeN.Text = "4:3"
        Me.ToolTips.SetToolTip(Me.modeN, "4:3: the background and overlay are shown unscaled and centred.")
        Me.modeN.TabStop = True
        Me.modeN.UseVisualStyleBackColor = True
        '
        'modeW
        '
        Me.modeW.Location = New System.Drawing.Point(752, 4)
        Me.modeW.Name = "modeW"
        Me.modeW.Size = New System.Drawing.Size(60, 20)
        Me.modeW.TabIndex = 3
        Me.modeW.Text = "wide"
        Me.ToolTips.SetToolTip(Me.modeW, "Wide: the background and overlay are stretched to 640x480.")
        Me.modeW.UseVisualStyleBackColor = True
        '
        'TextBox2
        '
        Me.TextBox2.Location = New System.Drawing.Point(656, 29)
        Me.TextBox2.Name = "TextBox2"
        Me.TextBox2.Size = New System.Drawing.Size(224, 20)
        Me.TextBox2.TabIndex = 4
        '
        'Button5
        '
        Me.Button5.Location = New System.Drawing.Point(884, 28)
        Me.Button5.Name = "Button5"
        Me.Button5.Size = New System.Drawing.Size(80, 23)
        Me.Button5.TabIndex = 5
        Me.Button5.Text = "Background"
        Me.ToolTips.SetToolTip(Me.Button5, "Load a background image for the preview.")
        Me.Button5.UseVisualStyleBackColor = True
        '
        'TextBox3
        '
        Me.TextBox3.Location = New System.Drawing.Point(656, 55)
        Me.TextBox3.Name = "TextBox3"
        Me.TextBox3.Size = New System.Drawing.Size(224, 20)
        Me.TextBox3.TabIndex = 6
        '
        'Button8
        '
        Me.Button8.Location = New System.Drawing.Point(884, 54)
        Me.Button8.Name = "Button8"
        Me.Button8.Size = New System.Drawing.Size(80, 23)
        Me.Button8.TabIndex = 7
        Me.Button8.Text = "Overlay"
        Me.ToolTips.SetToolTip(Me.Button8, "Load an overlay image to show over the background.")
        Me.Button8.UseVisualStyleBackColor = True
        '
        'draw_cn
        '
        Me.draw_cn.Checked = True
        Me.draw_cn.CheckState = System.Windows.Forms.CheckState.Checked
        Me.draw_cn.Location = New System.Drawing.Point(656, 84)
        Me.draw_cn.Name = "draw_cn"
        Me.draw_cn.Size = New System.Drawing.Size(100, 20)
        Me.draw_cn.TabIndex = 8
        Me.draw_cn.Text = "console"
        Me.ToolTips.SetToolTip(Me.draw_cn, "Draw the console area in its background colour.")
        Me.draw_cn.UseVisualStyleBackColor = True
        '
        'draw_cnb
        '
        Me.draw_cnb.Checked = True
        Me.draw_cnb.CheckState = System.Windows.Forms.CheckState.Checked
        Me.draw_cnb.Location = New System.Drawing.Point(756, 84)
        Me.draw_cnb.Name = "draw_cnb"
        Me.draw_cnb.Size = New System.Drawing.Size(100, 20)
        Me.draw_cnb.TabIndex = 9
        Me.draw_cnb.Text = "its border"
        Me.ToolTips.SetToolTip(Me.draw_cnb, "Draw the border of the console area.")
        Me.draw_cnb.UseVisualStyleBackColor = True
        '
        'draw_text
        '
        Me.draw_text.Checked = True
        Me.draw_text.CheckState = System.Windows.Forms.CheckState.Checked
        Me.draw_text.Location = New System.Drawing.Point(856, 84)
        Me.draw_text.Name = "draw_text"
        Me.draw_text.Size = New System.Drawing.Size(100, 20)
        Me.draw_text.TabIndex = 10
        Me.draw_text.Text = "text"
        Me.ToolTips.SetToolTip(Me.draw_text, "Draw sample console text in the chosen colours.")
        Me.draw_text.UseVisualStyleBackColor = True
        '
        'draw_cv
        '
        Me.draw_cv.Checked = True
        Me.draw_cv.CheckState = System.Windows.Forms.CheckState.Checked
        Me.draw_cv.Location = New System.Drawing.Point(656, 104)
        Me.draw_cv.Name = "draw_cv"
        Me.draw_cv.Size = New System.Drawing.Size(100, 20)
        Me.draw_cv.TabIndex = 11
        Me.draw_cv.Text = "cover"
        Me.ToolTips.SetToolTip(Me.draw_cv, "Draw the cover.")
        Me.draw_cv.UseVisualStyleBackColor = True
        '
        'draw_cvb
        '
        Me.draw_cvb.Checked = True
        Me.draw_cvb.CheckState = System.Windows.Forms.CheckState.Checked
        Me.draw_cvb.Location = New System.Drawing.Point(756, 104)
        Me.draw_cvb.Name = "draw_cvb"
        Me.draw_cvb.Size = New System.Drawing.Size(100, 20)
        Me.draw_cvb.TabIndex = 12
        Me.draw_cvb.Text = "its border"
        Me.ToolTips.SetToolTip(Me.draw_cvb, "Draw the border of the cover.")
        Me.draw_cvb.UseVisualStyleBackColor = True
        '
        'draw_ol
        '
        Me.draw_ol.Location = New System.Drawing.Point(856, 104)
        Me.draw_ol.Name = "draw_ol"
        Me.draw_ol.Size = New System.Drawing.Size(100, 20)
        Me.draw_ol.TabIndex = 13
        Me.draw_ol.Text = "overlay"
        Me.ToolTips.SetToolTip(Me.draw_ol, "Draw the overlay image.")
        Me.draw_ol.UseVisualStyleBackColor = True
        '
        'cbcnc
        '
        Me.cbcnc.Location = New System.Drawing.Point(656, 134)
        Me.cbcnc.Name = "cbcnc"
        Me.cbcnc.Size = New System.Drawing.Size(120, 20)
        Me.cbcnc.TabIndex = 14
        Me.cbcnc.Text = "console x,y"
        Me.ToolTips.SetToolTip(Me.cbcnc, "Tick to write console_coords (its top-left corner).")
        Me.cbcnc.UseVisualStyleBackColor = True
        '
        'tlcn_but
        '
        Me.tlcn_but.Appearance = System.Windows.Forms.Appearance.Button
        Me.tlcn_but.Location = New System.Drawing.Point(780, 132)
        Me.tlcn_but.Name = "tlcn_but"
        Me.tlcn_but.Size = New System.Drawing.Size(84, 24)
        Me.tlcn_but.TabIndex = 15
        Me.tlcn_but.Text = "top-left"
        Me.ToolTips.SetToolTip(Me.tlcn_but, "While pressed, a click in the preview sets the console's top-left corner.")
        Me.tlcn_but.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.tlcn_but.UseVisualStyleBackColor = True
        '
        'cbcns
        '
        Me.cbcns.Location = New System.Drawing.Point(656, 160)
        Me.cbcns.Name = "cbcns"
        Me.cbcns.Size = New System.Drawing.Size(120, 20)
        Me.cbcns.TabIndex = 16
        Me.cbcns.Text = "console w,h"
        Me.ToolTips.SetToolTip(Me.cbcns, "Tick to write console_coords (its bottom-right corner).")
        Me.cbcns.UseVisualStyleBackColor = True
        '
        'brcn_but
        '
        Me.brcn_but.Appearance = System.Windows.Forms.Appearance.Button
        Me.brcn_but.Location = New System.Drawing.Point(780, 158)
        Me.brcn_but.Name = "brcn_but"
        Me.brcn_but.Size = New System.Drawing.Size(84, 24)
        Me.brcn_but.TabIndex = 17
        Me.brcn_but.Text = "bottom-right"
        Me.ToolTips.SetToolTip(Me.brcn_but, "While pressed, a click in the preview sets the console's bottom-right corner.")
        Me.brcn_but.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.brcn_but.UseVisualStyleBackColor = True
        '
        'cbcvc
        '
        Me.cbcvc.Location = New System.Drawing.Point(656, 190)
        Me.cbcvc.Name = "cbcvc"
        Me.cbcvc.Size = New System.Drawing.Size(120, 20)
        Me.cbcvc.TabIndex = 18
        Me.cbcvc.Text = "cover x,y"
        Me.ToolTips.SetToolTip(Me.cbcvc, "Tick to write covers_coords.")
        Me.cbcvc.UseVisualStyleBackColor = True
        '
        'tlcv_but
        '
        Me.tlcv_but.Appearance = System.Windows.Forms.Appearance.Button
        Me.tlcv_but.Location = New System.Drawing.Point(780, 188)
        Me.tlcv_but.Name = "tlcv_but"
        Me.tlcv_but.Size = New System.Drawing.Size(84, 24)
        Me.tlcv_but.TabIndex = 19
        Me.tlcv_but.Text = "top-left"
        Me.ToolTips.SetToolTip(Me.tlcv_but, "While pressed, a click in the preview sets the cover's top-left corner.")
        Me.tlcv_but.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.tlcv_but.UseVisualStyleBackColor = True
        '
        'tlcv_x
        '
        Me.tlcv_x.Maximum = New Decimal(New Integer() {639, 0, 0, 0})
        Me.tlcv_x.Location = New System.Drawing.Point(866, 190)
        Me.tlcv_x.Name = "tlcv_x"
        Me.tlcv_x.Size = New System.Drawing.Size(48, 20)
        Me.tlcv_x.TabIndex = 20
        Me.ToolTips.SetToolTip(Me.tlcv_x, "left edge of the cover")
        '
        'cbcvs
        '
        Me.cbcvs.Location = New System.Drawing.Point(656, 216)
        Me.cbcvs.Name = "cbcvs"
        Me.cbcvs.Size = New System.Drawing.Size(120, 20)
        Me.cbcvs.TabIndex = 21
        Me.cbcvs.Text = "cover w,h"
        Me.ToolTips.SetToolTip(Me.cbcvs, "Tick to write covers_size.")
        Me.cbcvs.UseVisualStyleBackColor = True
        '
        'brcv_but
        '
        Me.brcv_but.Appearance = System.Windows.Forms.Appearance.Button
        Me.brcv_but.Location = New System.Drawing.Point(780, 214)
        Me.brcv_but.Name = "brcv_but"
        Me.brcv_but.Size = New System.Drawing.Size(84, 24)
        Me.brcv_but.TabIndex = 22
        Me.brcv_but.Text = "bottom-right"
        Me.ToolTips.SetToolTip(Me.brcv_but, "While pressed, a click in the preview sets the cover's bottom-right corner.")
        Me.brcv_but.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.brcv_but.UseVisualStyleBackColor = True
        '
        'brcv_x
        '
        Me.brcv_x.Maximum = New Decimal(New Integer() {640, 0, 0, 0})
        Me.brcv_x.Location = New System.Drawing.Point(866, 216)
        Me.brcv_x.Name = "brcv_x"
        Me.brcv_x.Size = New System.Drawing.Size(48, 20)
        Me.brcv_x.TabIndex = 23
        Me.ToolTips.SetToolTip(Me.brcv_x, "right edge of the cover")
        '
        'brcv_y
        '
        Me.brcv_y.Maximum = New Decimal(New Integer() {480, 0, 0, 0})
        Me.brcv_y.Location = New System.Drawing.Point(916, 216)
        Me.brcv_y.Name = "brcv_y"
        Me.brcv_y.Size = New System.Drawing.Size(48, 20)
        Me.brcv_y.TabIndex = 24
        Me.ToolTips.SetToolTip(Me.brcv_y, "bottom edge of the cover")
        '
        'pos_x
        '
        Me.pos_x.Location = New System.Drawing.Point(656, 244)
        Me.pos_x.Name = "pos_x"
        Me.pos_x.Size = New System.Drawing.Size(48, 16)
        Me.pos_x.TabIndex = 25
        Me.pos_x.Text = "0"
        Me.ToolTips.SetToolTip(Me.pos_x, "Pointer position in the preview.")
        '
        'pos_y
        '
        Me.pos_y.Location = New System.Drawing.Point(708, 244)
        Me.pos_y.Name = "pos_y"
        Me.pos_y.Size = New System.Drawing.Size(48, 16)
        Me.pos_y.TabIndex = 26
        Me.pos_y.Text = "0"
        Me.ToolTips.SetToolTip(Me.pos_y, "Pointer position in the preview.")
        '
        'Label12
        '
        Me.Label12.Location = New System.Drawing.Point(656, 268)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(300, 16)
        Me.Label12.TabIndex = 27
        Me.Label12.Text = "Console colours (0-15):"
        '
        'col_fg
        '
        Me.col_fg.Location = New System.Drawing.Point(656, 288)
        Me.col_fg.Name = "col_fg"
        Me.col_fg.Size = New System.Drawing.Size(88, 20)
        Me.col_fg.TabIndex = 28
        Me.col_fg.Text = "fg"
        Me.ToolTips.SetToolTip(Me.col_fg, "Tick to write console_color (foreground).")
        Me.col_fg.UseVisualStyleBackColor = True
        '
        'col_fg_nud
        '
        Me.col_fg_nud.Maximum = New Decimal(New Integer() {15, 0, 0, 0})
        Me.col_fg_nud.Location = New System.Drawing.Point(746, 288)
        Me.col_fg_nud.Name = "col_fg_nud"
        Me.col_fg_nud.Size = New System.Drawing.Size(40, 20)
        Me.col_fg_nud.TabIndex = 29
        Me.ToolTips.SetToolTip(Me.col_fg_nud, "colour index of console_color (foreground)")
        '
        'col_fg_col
        '
        Me.col_fg_col.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.col_fg_col.Location = New System.Drawing.Point(790, 288)
        Me.col_fg_col.Name = "col_fg_col"
        Me.col_fg_col.Size = New System.Drawing.Size(20, 20)
        Me.col_fg_col.TabIndex = 30
        '
        'col_bg
        '
        Me.col_bg.Location = New System.Drawing.Point(656, 312)
        Me.col_bg.Name = "col_bg"
        Me.col_bg.Size = New System.Drawing.Size(88, 20)
        Me.col_bg.TabIndex = 31
        Me.col_bg.Text = "bg"
        Me.ToolTips.SetToolTip(Me.col_bg, "Tick to write console_color (background).")
        Me.col_bg.UseVisualStyleBackColor = True
        '
        'col_bg_nud
        '
        Me.col_bg_nud.Maximum = New Decimal(New Integer() {15, 0, 0, 0})
        Me.col_bg_nud.Location = New System.Drawing.Point(746, 312)
        Me.col_bg_nud.Name = "col_bg_nud"
        Me.col_bg_nud.Size = New System.Drawing.Size(40, 20)
        Me.col_bg_nud.TabIndex = 32
        Me.ToolTips.SetToolTip(Me.col_bg_nud, "colour index of console_color (background)")
        '
        'col_bg_col
        '
        Me.col_bg_col.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.col_bg_col.Location = New System.Drawing.Point(790, 312)
        Me.col_bg_col.Name = "col_bg_col"
        Me.col_bg_col.Size = New System.Drawing.Size(20, 20)
        Me.col_bg_col.TabIndex = 33
        '
        'col_sfg
        '
        Me.col_sfg.Location = New System.Drawing.Point(656, 336)
        Me.col_sfg.Name = "col_sfg"
        Me.col_sfg.Size = New System.Drawing.Size(88, 20)
        Me.col_sfg.TabIndex = 34
        Me.col_sfg.Text = "sel. fg"
        Me.ToolTips.SetToolTip(Me.col_sfg, "Tick to write console_color_selected (foreground).")
        Me.col_sfg.UseVisualStyleBackColor = True
        '
        'col_sfg_nud
        '
        Me.col_sfg_nud.Maximum = New Decimal(New Integer() {15, 0, 0, 0})
        Me.col_sfg_nud.Location = New System.Drawing.Point(746, 336)
        Me.col_sfg_nud.Name = "col_sfg_nud"
        Me.col_sfg_nud.Size = New System.Drawing.Size(40, 20)
        Me.col_sfg_nud.TabIndex = 35
        Me.ToolTips.SetToolTip(Me.col_sfg_nud, "colour index of console_color_selected (foreground)")
        '
        'col_sfg_col
        '
        Me.col_sfg_col.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.col_sfg_col.Location = New System.Drawing.Point(790, 336)
        Me.col_sfg_col.Name = "col_sfg_col"
        Me.col_sfg_col.Size = New System.Drawing.Size(20, 20)
        Me.col_sfg_col.TabIndex = 36
        '
        'col_sbg
        '
        Me.col_sbg.Location = New System.Drawing.Point(656, 360)
        Me.col_sbg.Name = "col_sbg"
        Me.col_sbg.Size = New System.Drawing.Size(88, 20)
        Me.col_sbg.TabIndex = 37
        Me.col_sbg.Text = "sel. bg"
        Me.ToolTips.SetToolTip(Me.col_sbg, "Tick to write console_color_selected (background).")
        Me.col_sbg.UseVisualStyleBackColor = True
        '
        'col_sbg_nud
        '
        Me.col_sbg_nud.Maximum = New Decimal(New Integer() {15, 0, 0, 0})
        Me.col_sbg_nud.Location = New System.Drawing.Point(746, 360)
        Me.col_sbg_nud.Name = "col_sbg_nud"
        Me.col_sbg_nud.Size = New System.Drawing.Size(40, 20)
        Me.col_sbg_nud.TabIndex = 38
        Me.ToolTips.SetToolTip(Me.col_sbg_nud, "colour index of console_color_selected (background)")
        '
        'col_sbg_col
        '
        Me.col_sbg_col.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.col_sbg_col.Location = New System.Drawing.Point(790, 360)
        Me.col_sbg_col.Name = "col_sbg_col"
        Me.col_sbg_col.Size = New System.Drawing.Size(20, 20)
        Me.col_sbg_col.TabIndex = 39
        '
        'col_h
        '
        Me.col_h.Location = New System.Drawing.Point(812, 288)
        Me.col_h.Name = "col_h"
        Me.col_h.Size = New System.Drawing.Size(88, 20)
        Me.col_h.TabIndex = 40
        Me.col_h.Text = "header"
        Me.ToolTips.SetToolTip(Me.col_h, "Tick to write console_color_header.")
        Me.col_h.UseVisualStyleBackColor = True
        '
        'col_h_nud
        '
        Me.col_h_nud.Maximum = New Decimal(New Integer() {15, 0, 0, 0})
        Me.col_h_nud.Location = New System.Drawing.Point(902, 288)
        Me.col_h_nud.Name = "col_h_nud"
        Me.col_h_nud.Size = New System.Drawing.Size(40, 20)
        Me.col_h_nud.TabIndex = 41
        Me.ToolTips.SetToolTip(Me.col_h_nud, "colour index of console_color_header")
        '
        'col_h_col
        '
        Me.col_h_col.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.col_h_col.Location = New System.Drawing.Point(946, 288)
        Me.col_h_col.Name = "col_h_col"
        Me.col_h_col.Size = New System.Drawing.Size(20, 20)
        Me.col_h_col.TabIndex = 42
        '
        'col_f
        '
        Me.col_f.Location = New System.Drawing.Point(812, 312)
        Me.col_f.Name = "col_f"
        Me.col_f.Size = New System.Drawing.Size(88, 20)
        Me.col_f.TabIndex = 43
        Me.col_f.Text = "footer"
        Me.ToolTips.SetToolTip(Me.col_f, "Tick to write console_color_footer.")
        Me.col_f.UseVisualStyleBackColor = True
        '
        'col_f_nud
        '
        Me.col_f_nud.Maximum = New Decimal(New Integer() {15, 0, 0, 0})
        Me.col_f_nud.Location = New System.Drawing.Point(902, 312)
        Me.col_f_nud.Name = "col_f_nud"
        Me.col_f_nud.Size = New System.Drawing.Size(40, 20)
        Me.col_f_nud.TabIndex = 44
        Me.ToolTips.SetToolTip(Me.col_f_nud, "colour index of console_color_footer")
        '
        'col_f_col
        '
        Me.col_f_col.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.col_f_col.Location = New System.Drawing.Point(946, 312)
        Me.col_f_col.Name = "col_f_col"
        Me.col_f_col.Size = New System.Drawing.Size(20, 20)
        Me.col_f_col.TabIndex = 45
        '
        'col_i
        '
        Me.col_i.Location = New System.Drawing.Point(812, 336)
        Me.col_i.Name = "col_i"
        Me.col_i.Size = New System.Drawing.Size(88, 20)
        Me.col_i.TabIndex = 46
        Me.col_i.Text = "inactive"
        Me.ToolTips.SetToolTip(Me.col_i, "Tick to write console_color_inactive.")
        Me.col_i.UseVisualStyleBackColor = True
        '
        'col_i_nud
        '
        Me.col_i_nud.Maximum = New Decimal(New Integer() {15, 0, 0, 0})
        Me.col_i_nud.Location = New System.Drawing.Point(902, 336)
        Me.col_i_nud.Name = "col_i_nud"
        Me.col_i_nud.Size = New System.Drawing.Size(40, 20)
        Me.col_i_nud.TabIndex = 47
        Me.ToolTips.SetToolTip(Me.col_i_nud, "colour index of console_color_inactive")
        '
        'col_i_col
        '
        Me.col_i_col.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.col_i_col.Location = New System.Drawing.Point(946, 336)
        Me.col_i_col.Name = "col_i_col"
        Me.col_i_col.Size = New System.Drawing.Size(20, 20)
        Me.col_i_col.TabIndex = 48
        '
        'col_q
        '
        Me.col_q.Location = New System.Drawing.Point(812, 360)
        Me.col_q.Name = "col_q"
        Me.col_q.Size = New System.Drawing.Size(88, 20)
        Me.col_q.TabIndex = 49
        Me.col_q.Text = "q"
        Me.ToolTips.SetToolTip(Me.col_q, "Tick to write console_color_q.")
        Me.col_q.UseVisualStyleBackColor = True
        '
        'col_q_nud
        '
        Me.col_q_nud.Maximum = New Decimal(New Integer() {15, 0, 0, 0})
        Me.col_q_nud.Location = New System.Drawing.Point(902, 360)
        Me.col_q_nud.Name = "col_q_nud"
        Me.col_q_nud.Size = New System.Drawing.Size(40, 20)
        Me.col_q_nud.TabIndex = 50
        Me.ToolTips.SetToolTip(Me.col_q_nud, "colour index of console_color_q")
        '
        'col_q_col
        '
        Me.col_q_col.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.col_q_col.Location = New System.Drawing.Point(946, 360)
        Me.col_q_col.Name = "col_q_col"
        Me.col_q_col.Size = New System.Drawing.Size(20, 20)
        Me.col_q_col.TabIndex = 51
        '
        'col_tp
        '
        Me.col_tp.Location = New System.Drawing.Point(656, 388)
        Me.col_tp.Name = "col_tp"
        Me.col_tp.Size = New System.Drawing.Size(100, 20)
        Me.col_tp.TabIndex = 52
        Me.col_tp.Text = "transparent"
        Me.ToolTips.SetToolTip(Me.col_tp, "Tick to write console_transparent.")
        Me.col_tp.UseVisualStyleBackColor = True
        '
        'col_tp_on
        '
        Me.col_tp_on.Location = New System.Drawing.Point(760, 388)
        Me.col_tp_on.Name = "col_tp_on"
        Me.col_tp_on.Size = New System.Drawing.Size(60, 20)
        Me.col_tp_on.TabIndex = 53
        Me.col_tp_on.Text = "on"
        Me.ToolTips.SetToolTip(Me.col_tp_on, "The console has no background of its own.")
        Me.col_tp_on.UseVisualStyleBackColor = True
        '
        'Button6
        '
        Me.Button6.Location = New System.Drawing.Point(808, 462)
        Me.Button6.Name = "Button6"
        Me.Button6.Size = New System.Drawing.Size(75, 23)
        Me.Button6.TabIndex = 54
        Me.Button6.Text = "OK"
        Me.ToolTips.SetToolTip(Me.Button6, "Write these values to the main window.")
        Me.Button6.UseVisualStyleBackColor = True
        '
        'Button7
        '
        Me.Button7.Location = New System.Drawing.Point(889, 462)
        Me.Button7.Name = "Button7"
        Me.Button7.Size = New System.Drawing.Size(75, 23)
        Me.Button7.TabIndex = 55
        Me.Button7.Text = "Cancel"
        Me.ToolTips.SetToolTip(Me.Button7, "Close without changing anything.")
        Me.Button7.UseVisualStyleBackColor = True
        '
        'ToolTips
        '
        Me.ToolTips.AutomaticDelay = 1000
        '
        'Form2
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.CancelButton = Me.Button7
        Me.ClientSize = New System.Drawing.Size(968, 492)
        Me.Controls.Add(Me.Button7)
        Me.Controls.Add(Me.Button6)
        Me.Controls.Add(Me.col_tp_on)
        Me.Controls.Add(Me.col_tp)
        Me.Controls.Add(Me.col_q_col)
        Me.Controls.Add(Me.col_q_nud)
        Me.Controls.Add(Me.col_q)
        Me.Controls.Add(Me.col_i_col)
        Me.Controls.Add(Me.col_i_nud)
        Me.Controls.Add(Me.col_i)
        Me.Controls.Add(Me.col_f_col)
        Me.Controls.Add(Me.col_f_nud)
        Me.Controls.Add(Me.col_f)
        Me.Controls.Add(Me.col_h_col)
        Me.Controls.Add(Me.col_h_nud)
        Me.Controls.Add(Me.col_h)
        Me.Controls.Add(Me.col_sbg_col)
        Me.Controls.Add(Me.col_sbg_nud)
        Me.Controls.Add(Me.col_sbg)
        Me.Controls.Add(Me.col_sfg_col)
        Me.Controls.Add(Me.col_sfg_nud)
        Me.Controls.Add(Me.col_sfg)
        Me.Controls.Add(Me.col_bg_col)
        Me.Controls.Add(Me.col_bg_nud)
        Me.Controls.Add(Me.col_bg)
        Me.Controls.Add(Me.col_fg_col)
        Me.Controls.Add(Me.col_fg_nud)
        Me.Controls.Add(Me.col_fg)
        Me.Controls.Add(Me.Label12)
        Me.Controls.Add(Me.pos_y)
        Me.Controls.Add(Me.pos_x)
        Me.Controls.Add(Me.brcv_y)
        Me.Controls.Add(Me.brcv_x)
        Me.Controls.Add(Me.brcv_but)
        Me.Controls.Add(Me.cbcvs)
        Me.Controls.Add(Me.tlcv_x)
        Me.Controls.Add(Me.tlcv_but)
        Me.Controls.Add(Me.cbcvc)
        Me.Controls.Add(Me.brcn_but)
        Me.Controls.Add(Me.cbcns)
        Me.Controls.Add(Me.tlcn_but)
        Me.Controls.Add(Me.cbcnc)
        Me.Controls.Add(Me.draw_ol)
        Me.Controls.Add(Me.draw_cvb)
        Me.Controls.Add(Me.draw_cv)
        Me.Controls.Add(Me.draw_text)
        Me.Controls.Add(Me.draw_cnb)
        Me.Controls.Add(Me.draw_cn)
        Me.Controls.Add(Me.Button8)
        Me.Controls.Add(Me.TextBox3)
        Me.Controls.Add(Me.Button5)
        Me.Controls.Add(Me.TextBox2)
        Me.Controls.Add(Me.modeW)
        Me.Controls.Add(Me.modeN)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.Panel1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "Form2"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Layout Wizard"
        CType(Me.tlcv_x, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.brcv_x, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.brcv_y, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.col_fg_nud, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.col_bg_nud, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.col_sfg_nud, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.col_sbg_nud, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.col_h_nud, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.col_f_nud, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.col_i_nud, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.col_q_nud, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents tlcv_x As System.Windows.Forms.NumericUpDown
    Friend WithEvents tlcn_but As System.Windows.Forms.CheckBox
    Friend WithEvents tlcv_but As System.Windows.Forms.CheckBox
    Friend WithEvents brcn_but As System.Windows.Forms.CheckBox
    Friend WithEvents brcv_but As System.Windows.Forms.CheckBox
    Friend WithEvents brcv_y As System.Windows.Forms.NumericUpDown
    Friend WithEvents brcv_x As System.Windows.Forms.NumericUpDown
    Friend WithEvents pos_x As System.Windows.Forms.Label
    Friend WithEvents pos_y As System.Windows.Forms.Label
    Friend WithEvents cbcnc As System.Windows.Forms.CheckBox
    Friend WithEvents cbcns As System.Windows.Forms.CheckBox
    Friend WithEvents cbcvc As System.Windows.Forms.CheckBox
    Friend WithEvents cbcvs As System.Windows.Forms.CheckBox
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents TextBox2 As System.Windows.Forms.TextBox
    Friend WithEvents Button5 As System.Windows.Forms.Button
    Friend WithEvents Button6 As System.Windows.Forms.Button
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents col_fg As System.Windows.Forms.CheckBox
    Friend WithEvents col_fg_col As System.Windows.Forms.Label
    Friend WithEvents col_fg_nud As System.Windows.Forms.NumericUpDown
    Friend WithEvents col_bg_col As System.Windows.Forms.Label
    Friend WithEvents col_bg_nud As System.Windows.Forms.NumericUpDown
    Friend WithEvents col_bg As System.Windows.Forms.CheckBox
    Friend WithEvents col_sfg_col As System.Windows.Forms.Label
    Friend WithEvents col_sfg_nud As System.Windows.Forms.NumericUpDown
    Friend WithEvents col_sfg As System.Windows.Forms.CheckBox
    Friend WithEvents col_sbg_col As System.Windows.Forms.Label
    Friend WithEvents col_sbg_nud As System.Windows.Forms.NumericUpDown
    Friend WithEvents col_sbg As System.Windows.Forms.CheckBox
    Friend WithEvents col_h_col As System.Windows.Forms.Label
    Friend WithEvents col_h_nud As System.Windows.Forms.NumericUpDown
    Friend WithEvents col_h As System.Windows.Forms.CheckBox
    Friend WithEvents col_f_col As System.Windows.Forms.Label
    Friend WithEvents col_f_nud As System.Windows.Forms.NumericUpDown
    Friend WithEvents col_f As System.Windows.Forms.CheckBox
    Friend WithEvents col_i_col As System.Windows.Forms.Label
    Friend WithEvents col_i_nud As System.Windows.Forms.NumericUpDown
    Friend WithEvents col_i As System.Windows.Forms.CheckBox
    Friend WithEvents col_q_col As System.Windows.Forms.Label
    Friend WithEvents col_q_nud As System.Windows.Forms.NumericUpDown
    Friend WithEvents col_q As System.Windows.Forms.CheckBox
    Friend WithEvents Button7 As System.Windows.Forms.Button
    Friend WithEvents draw_cn As System.Windows.Forms.CheckBox
    Friend WithEvents draw_cnb As System.Windows.Forms.CheckBox
    Friend WithEvents draw_cvb As System.Windows.Forms.CheckBox
    Friend WithEvents draw_text As System.Windows.Forms.CheckBox
    Friend WithEvents draw_cv As System.Windows.Forms.CheckBox
    Friend WithEvents ToolTips As System.Windows.Forms.ToolTip
    Friend WithEvents Button8 As System.Windows.Forms.Button
    Friend WithEvents TextBox3 As System.Windows.Forms.TextBox
    Friend WithEvents modeN As System.Windows.Forms.RadioButton
    Friend WithEvents modeW As System.Windows.Forms.RadioButton
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents draw_ol As System.Windows.Forms.CheckBox
    Friend WithEvents col_tp As System.Windows.Forms.CheckBox
    Friend WithEvents col_tp_on As System.Windows.Forms.CheckBox
End Class
