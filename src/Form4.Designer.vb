<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Form4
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
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.Alp_int_con = New System.Windows.Forms.NumericUpDown()
        Me.Alp_int_but = New System.Windows.Forms.NumericUpDown()
        Me.Alp_int_cov = New System.Windows.Forms.NumericUpDown()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Col_int_con = New System.Windows.Forms.Button()
        Me.Col_int_but = New System.Windows.Forms.Button()
        Me.Col_int_cov = New System.Windows.Forms.Button()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Col_bor_cov = New System.Windows.Forms.Button()
        Me.Col_bor_but = New System.Windows.Forms.Button()
        Me.Col_bor_con = New System.Windows.Forms.Button()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.Alp_bor_cov = New System.Windows.Forms.NumericUpDown()
        Me.Alp_bor_but = New System.Windows.Forms.NumericUpDown()
        Me.Alp_bor_con = New System.Windows.Forms.NumericUpDown()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.But_box_con = New System.Windows.Forms.CheckBox()
        Me.But_box_but = New System.Windows.Forms.CheckBox()
        Me.But_box_cov = New System.Windows.Forms.CheckBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Txt_bg = New System.Windows.Forms.TextBox()
        Me.But_Load_bg = New System.Windows.Forms.Button()
        Me.Txt_but = New System.Windows.Forms.TextBox()
        Me.But_Load_but = New System.Windows.Forms.Button()
        Me.Wid_640 = New System.Windows.Forms.RadioButton()
        Me.Wid_800 = New System.Windows.Forms.RadioButton()
        Me.Wid_nat = New System.Windows.Forms.RadioButton()
        Me.Wid_854 = New System.Windows.Forms.RadioButton()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Txt_ol = New System.Windows.Forms.TextBox()
        Me.But_Save_ol = New System.Windows.Forms.Button()
        Me.But_draw_clip = New System.Windows.Forms.CheckBox()
        Me.But_draw_but = New System.Windows.Forms.CheckBox()
        Me.But_default = New System.Windows.Forms.Button()
        Me.But_Exit = New System.Windows.Forms.Button()
        Me.But_inst = New System.Windows.Forms.Button()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Wid_bor_cov = New System.Windows.Forms.NumericUpDown()
        Me.Wid_bor_but = New System.Windows.Forms.NumericUpDown()
        Me.Wid_bor_con = New System.Windows.Forms.NumericUpDown()
        Me.OpenFileDialog1 = New System.Windows.Forms.OpenFileDialog()
        Me.SaveFileDialog1 = New System.Windows.Forms.SaveFileDialog()
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.ColorDialog1 = New System.Windows.Forms.ColorDialog()
        Me.Rnd_bor_cov = New System.Windows.Forms.NumericUpDown()
        Me.Rnd_bor_but = New System.Windows.Forms.NumericUpDown()
        Me.Rnd_bor_con = New System.Windows.Forms.NumericUpDown()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.ToolTips = New System.Windows.Forms.ToolTip(Me.components)
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel1.SuspendLayout()
        CType(Me.Alp_int_con, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Alp_int_but, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Alp_int_cov, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Alp_bor_cov, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Alp_bor_but, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Alp_bor_con, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Wid_bor_cov, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Wid_bor_but, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Wid_bor_con, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Rnd_bor_cov, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Rnd_bor_but, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Rnd_bor_con, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'PictureBox1
        '
        Me.PictureBox1.Location = New System.Drawing.Point(0, 0)
        Me.PictureBox1.MaximumSize = New System.Drawing.Size(1500, 480)
        Me.PictureBox1.MinimumSize = New System.Drawing.Size(640, 480)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(640, 480)
        Me.PictureBox1.TabIndex = 0
        Me.PictureBox1.TabStop = False
        '
        'Panel1
        '
        Me.Panel1.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Panel1.Controls.Add(Me.PictureBox1)
        Me.Panel1.Location = New System.Drawing.Point(6, 88)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(644, 484)
        Me.Panel1.TabIndex = 1
        '
        'Alp_int_con
        '
        Me.Alp_int_con.Location = New System.Drawing.Point(608, 16)
        Me.Alp_int_con.Maximum = New Decimal(New Integer() {255, 0, 0, 0})
        Me.Alp_int_con.Name = "Alp_int_con"
        Me.Alp_int_con.Size = New System.Drawing.Size(44, 20)
        Me.Alp_int_con.TabIndex = 21
        Me.ToolTips.SetToolTip(Me.Alp_int_con, "Choose Alpha (opacity) of the console box interior.")
        Me.Alp_int_con.Value = New Decimal(New Integer() {192, 0, 0, 0})
        '
        'Alp_int_but
        '
        Me.Alp_int_but.Location = New System.Drawing.Point(608, 40)
        Me.Alp_int_but.Maximum = New Decimal(New Integer() {255, 0, 0, 0})
        Me.Alp_int_but.Name = "Alp_int_but"
        Me.Alp_int_but.Size = New System.Drawing.Size(44, 20)
        Me.Alp_int_but.TabIndex = 28
        Me.ToolTips.SetToolTip(Me.Alp_int_but, "Choose Alpha (opacity) of the buttons box interior.")
        Me.Alp_int_but.Value = New Decimal(New Integer() {192, 0, 0, 0})
        '
        'Alp_int_cov
        '
        Me.Alp_int_cov.Location = New System.Drawing.Point(608, 64)
        Me.Alp_int_cov.Maximum = New Decimal(New Integer() {255, 0, 0, 0})
        Me.Alp_int_cov.Name = "Alp_int_cov"
        Me.Alp_int_cov.Size = New System.Drawing.Size(44, 20)
        Me.Alp_int_cov.TabIndex = 35
        Me.ToolTips.SetToolTip(Me.Alp_int_cov, "Choose Alpha (opacity) of the cover box interior.")
        Me.Alp_int_cov.Value = New Decimal(New Integer() {192, 0, 0, 0})
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(612, 0)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(34, 13)
        Me.Label1.TabIndex = 5
        Me.Label1.Text = "Alpha"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Col_int_con
        '
        Me.Col_int_con.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Col_int_con.ForeColor = System.Drawing.Color.White
        Me.Col_int_con.Location = New System.Drawing.Point(576, 16)
        Me.Col_int_con.Name = "Col_int_con"
        Me.Col_int_con.Size = New System.Drawing.Size(32, 23)
        Me.Col_int_con.TabIndex = 20
        Me.Col_int_con.Text = "Col"
        Me.ToolTips.SetToolTip(Me.Col_int_con, "Choose Color of console box interior.")
        Me.Col_int_con.UseVisualStyleBackColor = False
        '
        'Col_int_but
        '
        Me.Col_int_but.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Col_int_but.ForeColor = System.Drawing.Color.White
        Me.Col_int_but.Location = New System.Drawing.Point(576, 40)
        Me.Col_int_but.Name = "Col_int_but"
        Me.Col_int_but.Size = New System.Drawing.Size(32, 23)
        Me.Col_int_but.TabIndex = 27
        Me.Col_int_but.Text = "Col"
        Me.ToolTips.SetToolTip(Me.Col_int_but, "Choose Color of buttons box interior.")
        Me.Col_int_but.UseVisualStyleBackColor = False
        '
        'Col_int_cov
        '
        Me.Col_int_cov.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Col_int_cov.ForeColor = System.Drawing.Color.White
        Me.Col_int_cov.Location = New System.Drawing.Point(576, 64)
        Me.Col_int_cov.Name = "Col_int_cov"
        Me.Col_int_cov.Size = New System.Drawing.Size(32, 23)
        Me.Col_int_cov.TabIndex = 34
        Me.Col_int_cov.Text = "Col"
        Me.ToolTips.SetToolTip(Me.Col_int_cov, "Choose Color of cover box interior.")
        Me.Col_int_cov.UseVisualStyleBackColor = False
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(572, 0)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(39, 13)
        Me.Label4.TabIndex = 11
        Me.Label4.Text = "Interior"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Col_bor_cov
        '
        Me.Col_bor_cov.BackColor = System.Drawing.Color.White
        Me.Col_bor_cov.Location = New System.Drawing.Point(424, 64)
        Me.Col_bor_cov.Name = "Col_bor_cov"
        Me.Col_bor_cov.Size = New System.Drawing.Size(32, 23)
        Me.Col_bor_cov.TabIndex = 30
        Me.Col_bor_cov.Text = "Col"
        Me.ToolTips.SetToolTip(Me.Col_bor_cov, "Choose Color of cover box border.")
        Me.Col_bor_cov.UseVisualStyleBackColor = False
        '
        'Col_bor_but
        '
        Me.Col_bor_but.BackColor = System.Drawing.Color.White
        Me.Col_bor_but.Location = New System.Drawing.Point(424, 40)
        Me.Col_bor_but.Name = "Col_bor_but"
        Me.Col_bor_but.Size = New System.Drawing.Size(32, 23)
        Me.Col_bor_but.TabIndex = 23
        Me.Col_bor_but.Text = "Col"
        Me.ToolTips.SetToolTip(Me.Col_bor_but, "Choose Color of buttons box border.")
        Me.Col_bor_but.UseVisualStyleBackColor = False
        '
        'Col_bor_con
        '
        Me.Col_bor_con.BackColor = System.Drawing.Color.White
        Me.Col_bor_con.Location = New System.Drawing.Point(424, 16)
        Me.Col_bor_con.Name = "Col_bor_con"
        Me.Col_bor_con.Size = New System.Drawing.Size(32, 23)
        Me.Col_bor_con.TabIndex = 16
        Me.Col_bor_con.Text = "Col"
        Me.ToolTips.SetToolTip(Me.Col_bor_con, "Choose Color of console box border.")
        Me.Col_bor_con.UseVisualStyleBackColor = False
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Location = New System.Drawing.Point(456, 0)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(34, 13)
        Me.Label9.TabIndex = 17
        Me.Label9.Text = "Alpha"
        Me.Label9.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Alp_bor_cov
        '
        Me.Alp_bor_cov.Location = New System.Drawing.Point(456, 64)
        Me.Alp_bor_cov.Maximum = New Decimal(New Integer() {255, 0, 0, 0})
        Me.Alp_bor_cov.Name = "Alp_bor_cov"
        Me.Alp_bor_cov.Size = New System.Drawing.Size(44, 20)
        Me.Alp_bor_cov.TabIndex = 31
        Me.ToolTips.SetToolTip(Me.Alp_bor_cov, "Choose Alpha (opacity) of the cover box border.")
        Me.Alp_bor_cov.Value = New Decimal(New Integer() {255, 0, 0, 0})
        '
        'Alp_bor_but
        '
        Me.Alp_bor_but.Location = New System.Drawing.Point(456, 40)
        Me.Alp_bor_but.Maximum = New Decimal(New Integer() {255, 0, 0, 0})
        Me.Alp_bor_but.Name = "Alp_bor_but"
        Me.Alp_bor_but.Size = New System.Drawing.Size(44, 20)
        Me.Alp_bor_but.TabIndex = 24
        Me.ToolTips.SetToolTip(Me.Alp_bor_but, "Choose Alpha (opacity) of the buttons box border.")
        Me.Alp_bor_but.Value = New Decimal(New Integer() {255, 0, 0, 0})
        '
        'Alp_bor_con
        '
        Me.Alp_bor_con.Location = New System.Drawing.Point(456, 16)
        Me.Alp_bor_con.Maximum = New Decimal(New Integer() {255, 0, 0, 0})
        Me.Alp_bor_con.Name = "Alp_bor_con"
        Me.Alp_bor_con.Size = New System.Drawing.Size(44, 20)
        Me.Alp_bor_con.TabIndex = 17
        Me.ToolTips.SetToolTip(Me.Alp_bor_con, "Choose Alpha (opacity) of the console box border.")
        Me.Alp_bor_con.Value = New Decimal(New Integer() {255, 0, 0, 0})
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Location = New System.Drawing.Point(420, 0)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(38, 13)
        Me.Label10.TabIndex = 23
        Me.Label10.Text = "Border"
        Me.Label10.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'But_box_con
        '
        Me.But_box_con.Appearance = System.Windows.Forms.Appearance.Button
        Me.But_box_con.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.But_box_con.Location = New System.Drawing.Point(376, 16)
        Me.But_box_con.Name = "But_box_con"
        Me.But_box_con.Size = New System.Drawing.Size(48, 24)
        Me.But_box_con.TabIndex = 15
        Me.But_box_con.Text = "Console"
        Me.But_box_con.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.ToolTips.SetToolTip(Me.But_box_con, "A box for the console will display while this is depressed.")
        Me.But_box_con.UseVisualStyleBackColor = True
        '
        'But_box_but
        '
        Me.But_box_but.Appearance = System.Windows.Forms.Appearance.Button
        Me.But_box_but.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.But_box_but.Location = New System.Drawing.Point(376, 40)
        Me.But_box_but.Name = "But_box_but"
        Me.But_box_but.Size = New System.Drawing.Size(48, 24)
        Me.But_box_but.TabIndex = 22
        Me.But_box_but.Text = "Buttons"
        Me.But_box_but.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.ToolTips.SetToolTip(Me.But_box_but, "A box to go behind the button image will display while this is depressed.")
        Me.But_box_but.UseVisualStyleBackColor = True
        '
        'But_box_cov
        '
        Me.But_box_cov.Appearance = System.Windows.Forms.Appearance.Button
        Me.But_box_cov.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.But_box_cov.Location = New System.Drawing.Point(376, 64)
        Me.But_box_cov.Name = "But_box_cov"
        Me.But_box_cov.Size = New System.Drawing.Size(48, 24)
        Me.But_box_cov.TabIndex = 29
        Me.But_box_cov.Text = "Cover"
        Me.But_box_cov.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.ToolTips.SetToolTip(Me.But_box_cov, "A box to go behind the cover will display while this is depressed.")
        Me.But_box_cov.UseVisualStyleBackColor = True
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(384, 0)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(32, 13)
        Me.Label2.TabIndex = 29
        Me.Label2.Text = "Draw"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Txt_bg
        '
        Me.Txt_bg.Location = New System.Drawing.Point(8, 24)
        Me.Txt_bg.Name = "Txt_bg"
        Me.Txt_bg.Size = New System.Drawing.Size(120, 20)
        Me.Txt_bg.TabIndex = 1
        '
        'But_Load_bg
        '
        Me.But_Load_bg.Location = New System.Drawing.Point(8, 0)
        Me.But_Load_bg.Name = "But_Load_bg"
        Me.But_Load_bg.Size = New System.Drawing.Size(120, 24)
        Me.But_Load_bg.TabIndex = 0
        Me.But_Load_bg.Text = "Load Background"
        Me.ToolTips.SetToolTip(Me.But_Load_bg, "Load any-sized background image.")
        '
        'Txt_but
        '
        Me.Txt_but.Location = New System.Drawing.Point(128, 24)
        Me.Txt_but.Name = "Txt_but"
        Me.Txt_but.Size = New System.Drawing.Size(120, 20)
        Me.Txt_but.TabIndex = 3
        '
        'But_Load_but
        '
        Me.But_Load_but.Location = New System.Drawing.Point(128, 0)
        Me.But_Load_but.Name = "But_Load_but"
        Me.But_Load_but.Size = New System.Drawing.Size(120, 24)
        Me.But_Load_but.TabIndex = 2
        Me.But_Load_but.Text = "Load Buttons Image"
        Me.ToolTips.SetToolTip(Me.But_Load_but, "Load image for buttons.")
        '
        'Wid_640
        '
        Me.Wid_640.AutoSize = True
        Me.Wid_640.Checked = True
        Me.Wid_640.Location = New System.Drawing.Point(40, 68)
        Me.Wid_640.Name = "Wid_640"
        Me.Wid_640.Size = New System.Drawing.Size(43, 17)
        Me.Wid_640.TabIndex = 9
        Me.Wid_640.TabStop = True
        Me.Wid_640.Text = "640"
        Me.ToolTips.SetToolTip(Me.Wid_640, "4:3 mode.  Images are cropped to size.")
        Me.Wid_640.UseVisualStyleBackColor = True
        '
        'Wid_800
        '
        Me.Wid_800.AutoSize = True
        Me.Wid_800.Location = New System.Drawing.Point(84, 68)
        Me.Wid_800.Name = "Wid_800"
        Me.Wid_800.Size = New System.Drawing.Size(43, 17)
        Me.Wid_800.TabIndex = 10
        Me.Wid_800.Text = "800"
        Me.ToolTips.SetToolTip(Me.Wid_800, "800*480 often preferred widescreen viewing mode.  Images are stretched to fit.")
        Me.Wid_800.UseVisualStyleBackColor = True
        '
        'Wid_nat
        '
        Me.Wid_nat.AutoSize = True
        Me.Wid_nat.Enabled = False
        Me.Wid_nat.Location = New System.Drawing.Point(172, 68)
        Me.Wid_nat.Name = "Wid_nat"
        Me.Wid_nat.Size = New System.Drawing.Size(56, 17)
        Me.Wid_nat.TabIndex = 12
        Me.Wid_nat.Text = "Native"
        Me.ToolTips.SetToolTip(Me.Wid_nat, "Viewed at the native resolution of the background image.")
        Me.Wid_nat.UseVisualStyleBackColor = True
        '
        'Wid_854
        '
        Me.Wid_854.AutoSize = True
        Me.Wid_854.Location = New System.Drawing.Point(128, 68)
        Me.Wid_854.Name = "Wid_854"
        Me.Wid_854.Size = New System.Drawing.Size(43, 17)
        Me.Wid_854.TabIndex = 11
        Me.Wid_854.Text = "854"
        Me.ToolTips.SetToolTip(Me.Wid_854, "854*480 true 16:9 viewing mode.  Images are stretched to fit.")
        Me.Wid_854.UseVisualStyleBackColor = True
        '
        'Label3
        '
        Me.Label3.Location = New System.Drawing.Point(-4, 72)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(44, 12)
        Me.Label3.TabIndex = 38
        Me.Label3.Text = "Width:"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.TopRight
        Me.ToolTips.SetToolTip(Me.Label3, "Choose current picture width.")
        '
        'Txt_ol
        '
        Me.Txt_ol.Location = New System.Drawing.Point(248, 24)
        Me.Txt_ol.Name = "Txt_ol"
        Me.Txt_ol.Size = New System.Drawing.Size(120, 20)
        Me.Txt_ol.TabIndex = 5
        Me.Txt_ol.Text = "bg_overlay.png"
        '
        'But_Save_ol
        '
        Me.But_Save_ol.Location = New System.Drawing.Point(248, 0)
        Me.But_Save_ol.Name = "But_Save_ol"
        Me.But_Save_ol.Size = New System.Drawing.Size(120, 24)
        Me.But_Save_ol.TabIndex = 4
        Me.But_Save_ol.Text = "Save Overlay Image"
        Me.ToolTips.SetToolTip(Me.But_Save_ol, "Save Overlay image to a file.")
        '
        'But_draw_clip
        '
        Me.But_draw_clip.Appearance = System.Windows.Forms.Appearance.Button
        Me.But_draw_clip.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.But_draw_clip.Location = New System.Drawing.Point(248, 44)
        Me.But_draw_clip.Name = "But_draw_clip"
        Me.But_draw_clip.Size = New System.Drawing.Size(120, 24)
        Me.But_draw_clip.TabIndex = 8
        Me.But_draw_clip.Text = "Draw Clipping Marks"
        Me.But_draw_clip.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.ToolTips.SetToolTip(Me.But_draw_clip, "The clipping marks will display while this is depressed as a guide for how the sp" & _
                "ecified image would look in 4:3.  These are not saved in the output image.")
        Me.But_draw_clip.UseVisualStyleBackColor = True
        '
        'But_draw_but
        '
        Me.But_draw_but.Appearance = System.Windows.Forms.Appearance.Button
        Me.But_draw_but.Enabled = False
        Me.But_draw_but.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.But_draw_but.Location = New System.Drawing.Point(128, 44)
        Me.But_draw_but.Name = "But_draw_but"
        Me.But_draw_but.Size = New System.Drawing.Size(120, 24)
        Me.But_draw_but.TabIndex = 7
        Me.But_draw_but.Text = "Draw Buttons Image"
        Me.But_draw_but.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.ToolTips.SetToolTip(Me.But_draw_but, "The loaded button image will display while this is depressed.")
        Me.But_draw_but.UseVisualStyleBackColor = True
        '
        'But_default
        '
        Me.But_default.Location = New System.Drawing.Point(8, 44)
        Me.But_default.Name = "But_default"
        Me.But_default.Size = New System.Drawing.Size(120, 24)
        Me.But_default.TabIndex = 6
        Me.But_default.Text = "Reset to Default Pos."
        Me.ToolTips.SetToolTip(Me.But_default, "Reset all visible elements to their default poitions.")
        '
        'But_Exit
        '
        Me.But_Exit.Location = New System.Drawing.Point(320, 68)
        Me.But_Exit.Name = "But_Exit"
        Me.But_Exit.Size = New System.Drawing.Size(48, 20)
        Me.But_Exit.TabIndex = 14
        Me.But_Exit.Text = "Close"
        Me.ToolTips.SetToolTip(Me.But_Exit, "Exit Wizard")
        '
        'But_inst
        '
        Me.But_inst.Location = New System.Drawing.Point(248, 68)
        Me.But_inst.Name = "But_inst"
        Me.But_inst.Size = New System.Drawing.Size(72, 20)
        Me.But_inst.TabIndex = 13
        Me.But_inst.Text = "Instructions"
        Me.ToolTips.SetToolTip(Me.But_inst, "View Instructions Window.")
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(500, 0)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(35, 13)
        Me.Label5.TabIndex = 49
        Me.Label5.Text = "Width"
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Wid_bor_cov
        '
        Me.Wid_bor_cov.Location = New System.Drawing.Point(500, 64)
        Me.Wid_bor_cov.Maximum = New Decimal(New Integer() {20, 0, 0, 0})
        Me.Wid_bor_cov.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.Wid_bor_cov.Name = "Wid_bor_cov"
        Me.Wid_bor_cov.Size = New System.Drawing.Size(36, 20)
        Me.Wid_bor_cov.TabIndex = 32
        Me.ToolTips.SetToolTip(Me.Wid_bor_cov, "Choose width of the cover box border.")
        Me.Wid_bor_cov.Value = New Decimal(New Integer() {5, 0, 0, 0})
        '
        'Wid_bor_but
        '
        Me.Wid_bor_but.Location = New System.Drawing.Point(500, 40)
        Me.Wid_bor_but.Maximum = New Decimal(New Integer() {20, 0, 0, 0})
        Me.Wid_bor_but.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.Wid_bor_but.Name = "Wid_bor_but"
        Me.Wid_bor_but.Size = New System.Drawing.Size(36, 20)
        Me.Wid_bor_but.TabIndex = 25
        Me.ToolTips.SetToolTip(Me.Wid_bor_but, "Choose width of the buttons box border.")
        Me.Wid_bor_but.Value = New Decimal(New Integer() {5, 0, 0, 0})
        '
        'Wid_bor_con
        '
        Me.Wid_bor_con.Location = New System.Drawing.Point(500, 16)
        Me.Wid_bor_con.Maximum = New Decimal(New Integer() {20, 0, 0, 0})
        Me.Wid_bor_con.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.Wid_bor_con.Name = "Wid_bor_con"
        Me.Wid_bor_con.Size = New System.Drawing.Size(36, 20)
        Me.Wid_bor_con.TabIndex = 18
        Me.ToolTips.SetToolTip(Me.Wid_bor_con, "Choose width of the console box border.")
        Me.Wid_bor_con.Value = New Decimal(New Integer() {5, 0, 0, 0})
        '
        'OpenFileDialog1
        '
        Me.OpenFileDialog1.FileName = "OpenFileDialog1"
        Me.OpenFileDialog1.Filter = "PNG files|*.png|Image files|*.bmp;*.gif;*.jpg;*.exif;*.png;*.tiff;*.emf;*.wmf|All" & _
            " files|*.*"
        Me.OpenFileDialog1.FilterIndex = 2
        '
        'SaveFileDialog1
        '
        Me.SaveFileDialog1.Filter = "PNG files|*.png"
        '
        'Timer1
        '
        Me.Timer1.Enabled = True
        '
        'ColorDialog1
        '
        Me.ColorDialog1.AnyColor = True
        Me.ColorDialog1.Color = System.Drawing.Color.White
        Me.ColorDialog1.FullOpen = True
        '
        'Rnd_bor_cov
        '
        Me.Rnd_bor_cov.Location = New System.Drawing.Point(536, 64)
        Me.Rnd_bor_cov.Maximum = New Decimal(New Integer() {99, 0, 0, 0})
        Me.Rnd_bor_cov.Name = "Rnd_bor_cov"
        Me.Rnd_bor_cov.Size = New System.Drawing.Size(36, 20)
        Me.Rnd_bor_cov.TabIndex = 33
        Me.ToolTips.SetToolTip(Me.Rnd_bor_cov, "Choose corner rounding of the cover box border.")
        Me.Rnd_bor_cov.Value = New Decimal(New Integer() {20, 0, 0, 0})
        '
        'Rnd_bor_but
        '
        Me.Rnd_bor_but.Location = New System.Drawing.Point(536, 40)
        Me.Rnd_bor_but.Maximum = New Decimal(New Integer() {99, 0, 0, 0})
        Me.Rnd_bor_but.Name = "Rnd_bor_but"
        Me.Rnd_bor_but.Size = New System.Drawing.Size(36, 20)
        Me.Rnd_bor_but.TabIndex = 26
        Me.ToolTips.SetToolTip(Me.Rnd_bor_but, "Choose corner rounding of the buttons box border.")
        Me.Rnd_bor_but.Value = New Decimal(New Integer() {20, 0, 0, 0})
        '
        'Rnd_bor_con
        '
        Me.Rnd_bor_con.Location = New System.Drawing.Point(536, 16)
        Me.Rnd_bor_con.Maximum = New Decimal(New Integer() {99, 0, 0, 0})
        Me.Rnd_bor_con.Name = "Rnd_bor_con"
        Me.Rnd_bor_con.Size = New System.Drawing.Size(36, 20)
        Me.Rnd_bor_con.TabIndex = 19
        Me.ToolTips.SetToolTip(Me.Rnd_bor_con, "Choose corner rounding of the console box border.")
        Me.Rnd_bor_con.Value = New Decimal(New Integer() {20, 0, 0, 0})
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(536, 0)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(39, 13)
        Me.Label6.TabIndex = 53
        Me.Label6.Text = "Round"
        Me.Label6.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'ToolTips
        '
        Me.ToolTips.AutomaticDelay = 1000
        '
        'Form4
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.AutoScroll = True
        Me.ClientSize = New System.Drawing.Size(654, 576)
        Me.Controls.Add(Me.Rnd_bor_cov)
        Me.Controls.Add(Me.Rnd_bor_but)
        Me.Controls.Add(Me.Rnd_bor_con)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.Wid_bor_cov)
        Me.Controls.Add(Me.Wid_bor_but)
        Me.Controls.Add(Me.Wid_bor_con)
        Me.Controls.Add(Me.But_default)
        Me.Controls.Add(Me.But_draw_but)
        Me.Controls.Add(Me.But_Save_ol)
        Me.Controls.Add(Me.But_Load_but)
        Me.Controls.Add(Me.But_Load_bg)
        Me.Controls.Add(Me.But_inst)
        Me.Controls.Add(Me.But_Exit)
        Me.Controls.Add(Me.But_draw_clip)
        Me.Controls.Add(Me.Txt_ol)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Wid_nat)
        Me.Controls.Add(Me.Wid_854)
        Me.Controls.Add(Me.Wid_800)
        Me.Controls.Add(Me.Wid_640)
        Me.Controls.Add(Me.Txt_but)
        Me.Controls.Add(Me.Txt_bg)
        Me.Controls.Add(Me.But_box_cov)
        Me.Controls.Add(Me.But_box_but)
        Me.Controls.Add(Me.But_box_con)
        Me.Controls.Add(Me.Col_bor_cov)
        Me.Controls.Add(Me.Col_bor_but)
        Me.Controls.Add(Me.Col_bor_con)
        Me.Controls.Add(Me.Alp_bor_cov)
        Me.Controls.Add(Me.Alp_bor_but)
        Me.Controls.Add(Me.Alp_bor_con)
        Me.Controls.Add(Me.Col_int_cov)
        Me.Controls.Add(Me.Col_int_but)
        Me.Controls.Add(Me.Col_int_con)
        Me.Controls.Add(Me.Alp_int_cov)
        Me.Controls.Add(Me.Alp_int_but)
        Me.Controls.Add(Me.Alp_int_con)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label9)
        Me.Controls.Add(Me.Label10)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.Label4)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.KeyPreview = True
        Me.Name = "Form4"
        Me.Text = "Configurable USB Loader Overlay Wizard"
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel1.ResumeLayout(False)
        CType(Me.Alp_int_con, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Alp_int_but, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Alp_int_cov, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Alp_bor_cov, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Alp_bor_but, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Alp_bor_con, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Wid_bor_cov, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Wid_bor_but, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Wid_bor_con, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Rnd_bor_cov, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Rnd_bor_but, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Rnd_bor_con, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents Alp_int_con As System.Windows.Forms.NumericUpDown
    Friend WithEvents Alp_int_but As System.Windows.Forms.NumericUpDown
    Friend WithEvents Alp_int_cov As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Col_int_con As System.Windows.Forms.Button
    Friend WithEvents Col_int_but As System.Windows.Forms.Button
    Friend WithEvents Col_int_cov As System.Windows.Forms.Button
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Col_bor_cov As System.Windows.Forms.Button
    Friend WithEvents Col_bor_but As System.Windows.Forms.Button
    Friend WithEvents Col_bor_con As System.Windows.Forms.Button
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Alp_bor_cov As System.Windows.Forms.NumericUpDown
    Friend WithEvents Alp_bor_but As System.Windows.Forms.NumericUpDown
    Friend WithEvents Alp_bor_con As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents But_box_con As System.Windows.Forms.CheckBox
    Friend WithEvents But_box_but As System.Windows.Forms.CheckBox
    Friend WithEvents But_box_cov As System.Windows.Forms.CheckBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Txt_bg As System.Windows.Forms.TextBox
    Friend WithEvents But_Load_bg As System.Windows.Forms.Button
    Friend WithEvents Txt_but As System.Windows.Forms.TextBox
    Friend WithEvents But_Load_but As System.Windows.Forms.Button
    Friend WithEvents Wid_640 As System.Windows.Forms.RadioButton
    Friend WithEvents Wid_800 As System.Windows.Forms.RadioButton
    Friend WithEvents Wid_nat As System.Windows.Forms.RadioButton
    Friend WithEvents Wid_854 As System.Windows.Forms.RadioButton
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Txt_ol As System.Windows.Forms.TextBox
    Friend WithEvents But_Save_ol As System.Windows.Forms.Button
    Friend WithEvents But_draw_clip As System.Windows.Forms.CheckBox
    Friend WithEvents But_draw_but As System.Windows.Forms.CheckBox
    Friend WithEvents But_default As System.Windows.Forms.Button
    Friend WithEvents But_Exit As System.Windows.Forms.Button
    Friend WithEvents But_inst As System.Windows.Forms.Button
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Wid_bor_cov As System.Windows.Forms.NumericUpDown
    Friend WithEvents Wid_bor_but As System.Windows.Forms.NumericUpDown
    Friend WithEvents Wid_bor_con As System.Windows.Forms.NumericUpDown
    Friend WithEvents OpenFileDialog1 As System.Windows.Forms.OpenFileDialog
    Friend WithEvents SaveFileDialog1 As System.Windows.Forms.SaveFileDialog
    Friend WithEvents Timer1 As System.Windows.Forms.Timer
    Friend WithEvents ColorDialog1 As System.Windows.Forms.ColorDialog
    Friend WithEvents Rnd_bor_cov As System.Windows.Forms.NumericUpDown
    Friend WithEvents Rnd_bor_but As System.Windows.Forms.NumericUpDown
    Friend WithEvents Rnd_bor_con As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents ToolTips As System.Windows.Forms.ToolTip
End Class
