<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class buttonoptions
    Inherits System.Windows.Forms.UserControl

    'UserControl overrides dispose to clean up the component list.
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
        Me.labsc = New System.Windows.Forms.Label
        Me.laboc = New System.Windows.Forms.Label
        Me.labtc = New System.Windows.Forms.Label
        Me.pano = New System.Windows.Forms.Panel
        Me.nudz = New System.Windows.Forms.NumericUpDown
        Me.labz = New System.Windows.Forms.Label
        Me.labs3 = New System.Windows.Forms.Label
        Me.radi = New System.Windows.Forms.RadioButton
        Me.radb = New System.Windows.Forms.RadioButton
        Me.labt = New System.Windows.Forms.Label
        Me.labs2 = New System.Windows.Forms.Label
        Me.butf = New System.Windows.Forms.Button
        Me.txtf = New System.Windows.Forms.TextBox
        Me.labf = New System.Windows.Forms.Label
        Me.labs1 = New System.Windows.Forms.Label
        Me.nudh = New System.Windows.Forms.NumericUpDown
        Me.labh = New System.Windows.Forms.Label
        Me.nudw = New System.Windows.Forms.NumericUpDown
        Me.labw = New System.Windows.Forms.Label
        Me.nudy = New System.Windows.Forms.NumericUpDown
        Me.laby = New System.Windows.Forms.Label
        Me.nudx = New System.Windows.Forms.NumericUpDown
        Me.labx = New System.Windows.Forms.Label
        Me.pan1 = New System.Windows.Forms.Panel
        Me.labe1 = New System.Windows.Forms.Label
        Me.but1 = New System.Windows.Forms.Button
        Me.labb1 = New System.Windows.Forms.Label
        Me.nudb1 = New System.Windows.Forms.NumericUpDown
        Me.labr1 = New System.Windows.Forms.Label
        Me.labg1 = New System.Windows.Forms.Label
        Me.nudg1 = New System.Windows.Forms.NumericUpDown
        Me.laba1 = New System.Windows.Forms.Label
        Me.nudr1 = New System.Windows.Forms.NumericUpDown
        Me.nuda1 = New System.Windows.Forms.NumericUpDown
        Me.radf1 = New System.Windows.Forms.RadioButton
        Me.radw1 = New System.Windows.Forms.RadioButton
        Me.col1 = New System.Windows.Forms.Label
        Me.radb1 = New System.Windows.Forms.RadioButton
        Me.pan2 = New System.Windows.Forms.Panel
        Me.rado2 = New System.Windows.Forms.RadioButton
        Me.rada2 = New System.Windows.Forms.RadioButton
        Me.labe2 = New System.Windows.Forms.Label
        Me.labb2 = New System.Windows.Forms.Label
        Me.but2 = New System.Windows.Forms.Button
        Me.labr2 = New System.Windows.Forms.Label
        Me.labg2 = New System.Windows.Forms.Label
        Me.nudb2 = New System.Windows.Forms.NumericUpDown
        Me.laba2 = New System.Windows.Forms.Label
        Me.nudg2 = New System.Windows.Forms.NumericUpDown
        Me.nudr2 = New System.Windows.Forms.NumericUpDown
        Me.nuda2 = New System.Windows.Forms.NumericUpDown
        Me.radf2 = New System.Windows.Forms.RadioButton
        Me.radw2 = New System.Windows.Forms.RadioButton
        Me.col2 = New System.Windows.Forms.Label
        Me.radb2 = New System.Windows.Forms.RadioButton
        Me.pan3 = New System.Windows.Forms.Panel
        Me.rado3 = New System.Windows.Forms.RadioButton
        Me.rada3 = New System.Windows.Forms.RadioButton
        Me.labe3 = New System.Windows.Forms.Label
        Me.labb3 = New System.Windows.Forms.Label
        Me.but3 = New System.Windows.Forms.Button
        Me.labr3 = New System.Windows.Forms.Label
        Me.labg3 = New System.Windows.Forms.Label
        Me.nudb3 = New System.Windows.Forms.NumericUpDown
        Me.laba3 = New System.Windows.Forms.Label
        Me.nudg3 = New System.Windows.Forms.NumericUpDown
        Me.nudr3 = New System.Windows.Forms.NumericUpDown
        Me.nuda3 = New System.Windows.Forms.NumericUpDown
        Me.radf3 = New System.Windows.Forms.RadioButton
        Me.radw3 = New System.Windows.Forms.RadioButton
        Me.col3 = New System.Windows.Forms.Label
        Me.radb3 = New System.Windows.Forms.RadioButton
        Me.pano.SuspendLayout()
        CType(Me.nudz, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nudh, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nudw, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nudy, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nudx, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pan1.SuspendLayout()
        CType(Me.nudb1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nudg1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nudr1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nuda1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pan2.SuspendLayout()
        CType(Me.nudb2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nudg2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nudr2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nuda2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pan3.SuspendLayout()
        CType(Me.nudb3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nudg3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nudr3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nuda3, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'labsc
        '
        Me.labsc.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.labsc.Location = New System.Drawing.Point(4, 120)
        Me.labsc.Name = "labsc"
        Me.labsc.Size = New System.Drawing.Size(88, 24)
        Me.labsc.TabIndex = 47
        Me.labsc.Text = "Shadow Color:"
        Me.labsc.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'laboc
        '
        Me.laboc.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.laboc.Location = New System.Drawing.Point(4, 96)
        Me.laboc.Name = "laboc"
        Me.laboc.Size = New System.Drawing.Size(88, 24)
        Me.laboc.TabIndex = 46
        Me.laboc.Text = "Outline Color:"
        Me.laboc.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'labtc
        '
        Me.labtc.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.labtc.Location = New System.Drawing.Point(4, 72)
        Me.labtc.Name = "labtc"
        Me.labtc.Size = New System.Drawing.Size(88, 24)
        Me.labtc.TabIndex = 45
        Me.labtc.Text = "Text Color:"
        Me.labtc.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'pano
        '
        Me.pano.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.pano.Controls.Add(Me.nudz)
        Me.pano.Controls.Add(Me.labz)
        Me.pano.Controls.Add(Me.labs3)
        Me.pano.Controls.Add(Me.radi)
        Me.pano.Controls.Add(Me.radb)
        Me.pano.Controls.Add(Me.labt)
        Me.pano.Controls.Add(Me.labs2)
        Me.pano.Controls.Add(Me.butf)
        Me.pano.Controls.Add(Me.txtf)
        Me.pano.Controls.Add(Me.labf)
        Me.pano.Controls.Add(Me.labs1)
        Me.pano.Controls.Add(Me.nudh)
        Me.pano.Controls.Add(Me.labh)
        Me.pano.Controls.Add(Me.nudw)
        Me.pano.Controls.Add(Me.labw)
        Me.pano.Controls.Add(Me.nudy)
        Me.pano.Controls.Add(Me.laby)
        Me.pano.Controls.Add(Me.nudx)
        Me.pano.Controls.Add(Me.labx)
        Me.pano.Location = New System.Drawing.Point(4, 48)
        Me.pano.Name = "pano"
        Me.pano.Size = New System.Drawing.Size(768, 24)
        Me.pano.TabIndex = 44
        '
        'nudz
        '
        Me.nudz.Dock = System.Windows.Forms.DockStyle.Left
        Me.nudz.Location = New System.Drawing.Point(675, 0)
        Me.nudz.Maximum = New Decimal(New Integer() {50, 0, 0, 0})
        Me.nudz.Name = "nudz"
        Me.nudz.Size = New System.Drawing.Size(42, 20)
        Me.nudz.TabIndex = 45
        Me.nudz.Value = New Decimal(New Integer() {10, 0, 0, 0})
        '
        'labz
        '
        Me.labz.AutoSize = True
        Me.labz.Dock = System.Windows.Forms.DockStyle.Left
        Me.labz.Location = New System.Drawing.Point(640, 0)
        Me.labz.MinimumSize = New System.Drawing.Size(0, 20)
        Me.labz.Name = "labz"
        Me.labz.Size = New System.Drawing.Size(35, 20)
        Me.labz.TabIndex = 46
        Me.labz.Text = "zoom:"
        Me.labz.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'labs3
        '
        Me.labs3.Dock = System.Windows.Forms.DockStyle.Left
        Me.labs3.Location = New System.Drawing.Point(616, 0)
        Me.labs3.MinimumSize = New System.Drawing.Size(4, 24)
        Me.labs3.Name = "labs3"
        Me.labs3.Size = New System.Drawing.Size(24, 24)
        Me.labs3.TabIndex = 49
        '
        'radi
        '
        Me.radi.AutoSize = True
        Me.radi.Dock = System.Windows.Forms.DockStyle.Left
        Me.radi.Location = New System.Drawing.Point(571, 0)
        Me.radi.Name = "radi"
        Me.radi.Size = New System.Drawing.Size(45, 24)
        Me.radi.TabIndex = 1
        Me.radi.Tag = ""
        Me.radi.Text = "icon"
        '
        'radb
        '
        Me.radb.AutoSize = True
        Me.radb.Checked = True
        Me.radb.Dock = System.Windows.Forms.DockStyle.Left
        Me.radb.Location = New System.Drawing.Point(516, 0)
        Me.radb.Name = "radb"
        Me.radb.Size = New System.Drawing.Size(55, 24)
        Me.radb.TabIndex = 0
        Me.radb.TabStop = True
        Me.radb.Tag = ""
        Me.radb.Text = "button"
        '
        'labt
        '
        Me.labt.AutoSize = True
        Me.labt.Dock = System.Windows.Forms.DockStyle.Left
        Me.labt.Location = New System.Drawing.Point(486, 0)
        Me.labt.MinimumSize = New System.Drawing.Size(0, 20)
        Me.labt.Name = "labt"
        Me.labt.Size = New System.Drawing.Size(30, 20)
        Me.labt.TabIndex = 47
        Me.labt.Text = "type:"
        Me.labt.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'labs2
        '
        Me.labs2.Dock = System.Windows.Forms.DockStyle.Left
        Me.labs2.Location = New System.Drawing.Point(462, 0)
        Me.labs2.MinimumSize = New System.Drawing.Size(4, 24)
        Me.labs2.Name = "labs2"
        Me.labs2.Size = New System.Drawing.Size(24, 24)
        Me.labs2.TabIndex = 50
        '
        'butf
        '
        Me.butf.AutoSize = True
        Me.butf.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.butf.Dock = System.Windows.Forms.DockStyle.Left
        Me.butf.Location = New System.Drawing.Point(429, 0)
        Me.butf.Name = "butf"
        Me.butf.Size = New System.Drawing.Size(33, 24)
        Me.butf.TabIndex = 51
        Me.butf.Text = "Set"
        Me.butf.UseVisualStyleBackColor = True
        Me.butf.Visible = False
        '
        'txtf
        '
        Me.txtf.Dock = System.Windows.Forms.DockStyle.Left
        Me.txtf.Location = New System.Drawing.Point(329, 0)
        Me.txtf.Name = "txtf"
        Me.txtf.Size = New System.Drawing.Size(100, 20)
        Me.txtf.TabIndex = 43
        '
        'labf
        '
        Me.labf.AutoSize = True
        Me.labf.Dock = System.Windows.Forms.DockStyle.Left
        Me.labf.Location = New System.Drawing.Point(280, 0)
        Me.labf.MinimumSize = New System.Drawing.Size(0, 20)
        Me.labf.Name = "labf"
        Me.labf.Size = New System.Drawing.Size(49, 20)
        Me.labf.TabIndex = 44
        Me.labf.Text = "filename:"
        Me.labf.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'labs1
        '
        Me.labs1.Dock = System.Windows.Forms.DockStyle.Left
        Me.labs1.Location = New System.Drawing.Point(256, 0)
        Me.labs1.MinimumSize = New System.Drawing.Size(4, 24)
        Me.labs1.Name = "labs1"
        Me.labs1.Size = New System.Drawing.Size(24, 24)
        Me.labs1.TabIndex = 48
        '
        'nudh
        '
        Me.nudh.Dock = System.Windows.Forms.DockStyle.Left
        Me.nudh.Location = New System.Drawing.Point(208, 0)
        Me.nudh.Maximum = New Decimal(New Integer() {480, 0, 0, 0})
        Me.nudh.Name = "nudh"
        Me.nudh.Size = New System.Drawing.Size(48, 20)
        Me.nudh.TabIndex = 38
        '
        'labh
        '
        Me.labh.AutoSize = True
        Me.labh.Dock = System.Windows.Forms.DockStyle.Left
        Me.labh.Location = New System.Drawing.Point(192, 0)
        Me.labh.MinimumSize = New System.Drawing.Size(0, 20)
        Me.labh.Name = "labh"
        Me.labh.Size = New System.Drawing.Size(16, 20)
        Me.labh.TabIndex = 42
        Me.labh.Text = "h:"
        Me.labh.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'nudw
        '
        Me.nudw.Dock = System.Windows.Forms.DockStyle.Left
        Me.nudw.Location = New System.Drawing.Point(144, 0)
        Me.nudw.Maximum = New Decimal(New Integer() {640, 0, 0, 0})
        Me.nudw.Name = "nudw"
        Me.nudw.Size = New System.Drawing.Size(48, 20)
        Me.nudw.TabIndex = 37
        '
        'labw
        '
        Me.labw.AutoSize = True
        Me.labw.Dock = System.Windows.Forms.DockStyle.Left
        Me.labw.Location = New System.Drawing.Point(126, 0)
        Me.labw.MinimumSize = New System.Drawing.Size(0, 20)
        Me.labw.Name = "labw"
        Me.labw.Size = New System.Drawing.Size(18, 20)
        Me.labw.TabIndex = 41
        Me.labw.Text = "w:"
        Me.labw.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'nudy
        '
        Me.nudy.Dock = System.Windows.Forms.DockStyle.Left
        Me.nudy.Location = New System.Drawing.Point(78, 0)
        Me.nudy.Maximum = New Decimal(New Integer() {479, 0, 0, 0})
        Me.nudy.Name = "nudy"
        Me.nudy.Size = New System.Drawing.Size(48, 20)
        Me.nudy.TabIndex = 36
        '
        'laby
        '
        Me.laby.AutoSize = True
        Me.laby.Dock = System.Windows.Forms.DockStyle.Left
        Me.laby.Location = New System.Drawing.Point(63, 0)
        Me.laby.MinimumSize = New System.Drawing.Size(0, 20)
        Me.laby.Name = "laby"
        Me.laby.Size = New System.Drawing.Size(15, 20)
        Me.laby.TabIndex = 40
        Me.laby.Text = "y:"
        Me.laby.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'nudx
        '
        Me.nudx.Dock = System.Windows.Forms.DockStyle.Left
        Me.nudx.Location = New System.Drawing.Point(15, 0)
        Me.nudx.Maximum = New Decimal(New Integer() {639, 0, 0, 0})
        Me.nudx.Name = "nudx"
        Me.nudx.Size = New System.Drawing.Size(48, 20)
        Me.nudx.TabIndex = 35
        '
        'labx
        '
        Me.labx.AutoSize = True
        Me.labx.Dock = System.Windows.Forms.DockStyle.Left
        Me.labx.Location = New System.Drawing.Point(0, 0)
        Me.labx.MinimumSize = New System.Drawing.Size(0, 20)
        Me.labx.Name = "labx"
        Me.labx.Size = New System.Drawing.Size(15, 20)
        Me.labx.TabIndex = 39
        Me.labx.Text = "x:"
        Me.labx.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'pan1
        '
        Me.pan1.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.pan1.Controls.Add(Me.labe1)
        Me.pan1.Controls.Add(Me.but1)
        Me.pan1.Controls.Add(Me.labb1)
        Me.pan1.Controls.Add(Me.nudb1)
        Me.pan1.Controls.Add(Me.labr1)
        Me.pan1.Controls.Add(Me.labg1)
        Me.pan1.Controls.Add(Me.nudg1)
        Me.pan1.Controls.Add(Me.laba1)
        Me.pan1.Controls.Add(Me.nudr1)
        Me.pan1.Controls.Add(Me.nuda1)
        Me.pan1.Controls.Add(Me.radf1)
        Me.pan1.Controls.Add(Me.radw1)
        Me.pan1.Controls.Add(Me.col1)
        Me.pan1.Controls.Add(Me.radb1)
        Me.pan1.Location = New System.Drawing.Point(92, 72)
        Me.pan1.Name = "pan1"
        Me.pan1.Size = New System.Drawing.Size(680, 24)
        Me.pan1.TabIndex = 23
        '
        'labe1
        '
        Me.labe1.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.labe1.AutoSize = True
        Me.labe1.Location = New System.Drawing.Point(537, 4)
        Me.labe1.Name = "labe1"
        Me.labe1.Size = New System.Drawing.Size(13, 13)
        Me.labe1.TabIndex = 28
        Me.labe1.Text = "="
        '
        'but1
        '
        Me.but1.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.but1.Location = New System.Drawing.Point(628, 0)
        Me.but1.Name = "but1"
        Me.but1.Size = New System.Drawing.Size(52, 24)
        Me.but1.TabIndex = 13
        Me.but1.Text = "Wizard"
        '
        'labb1
        '
        Me.labb1.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.labb1.Location = New System.Drawing.Point(400, 0)
        Me.labb1.Name = "labb1"
        Me.labb1.Size = New System.Drawing.Size(25, 23)
        Me.labb1.TabIndex = 26
        Me.labb1.Text = "B:"
        Me.labb1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'nudb1
        '
        Me.nudb1.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.nudb1.Location = New System.Drawing.Point(428, 2)
        Me.nudb1.Maximum = New Decimal(New Integer() {255, 0, 0, 0})
        Me.nudb1.Name = "nudb1"
        Me.nudb1.Size = New System.Drawing.Size(40, 20)
        Me.nudb1.TabIndex = 9
        Me.nudb1.Value = New Decimal(New Integer() {128, 0, 0, 0})
        '
        'labr1
        '
        Me.labr1.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.labr1.Location = New System.Drawing.Point(264, 0)
        Me.labr1.Name = "labr1"
        Me.labr1.Size = New System.Drawing.Size(25, 23)
        Me.labr1.TabIndex = 24
        Me.labr1.Text = "R:"
        Me.labr1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'labg1
        '
        Me.labg1.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.labg1.Location = New System.Drawing.Point(332, 0)
        Me.labg1.Name = "labg1"
        Me.labg1.Size = New System.Drawing.Size(25, 23)
        Me.labg1.TabIndex = 25
        Me.labg1.Text = "G:"
        Me.labg1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'nudg1
        '
        Me.nudg1.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.nudg1.Location = New System.Drawing.Point(360, 2)
        Me.nudg1.Maximum = New Decimal(New Integer() {255, 0, 0, 0})
        Me.nudg1.Name = "nudg1"
        Me.nudg1.Size = New System.Drawing.Size(40, 20)
        Me.nudg1.TabIndex = 7
        Me.nudg1.Value = New Decimal(New Integer() {128, 0, 0, 0})
        '
        'laba1
        '
        Me.laba1.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.laba1.Location = New System.Drawing.Point(468, 0)
        Me.laba1.Name = "laba1"
        Me.laba1.Size = New System.Drawing.Size(25, 23)
        Me.laba1.TabIndex = 27
        Me.laba1.Text = "A:"
        Me.laba1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'nudr1
        '
        Me.nudr1.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.nudr1.Location = New System.Drawing.Point(292, 2)
        Me.nudr1.Maximum = New Decimal(New Integer() {255, 0, 0, 0})
        Me.nudr1.Name = "nudr1"
        Me.nudr1.Size = New System.Drawing.Size(40, 20)
        Me.nudr1.TabIndex = 5
        Me.nudr1.Value = New Decimal(New Integer() {128, 0, 0, 0})
        '
        'nuda1
        '
        Me.nuda1.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.nuda1.Location = New System.Drawing.Point(496, 2)
        Me.nuda1.Maximum = New Decimal(New Integer() {255, 0, 0, 0})
        Me.nuda1.Name = "nuda1"
        Me.nuda1.Size = New System.Drawing.Size(40, 20)
        Me.nuda1.TabIndex = 11
        Me.nuda1.Value = New Decimal(New Integer() {128, 0, 0, 0})
        '
        'radf1
        '
        Me.radf1.AutoSize = True
        Me.radf1.Dock = System.Windows.Forms.DockStyle.Left
        Me.radf1.Location = New System.Drawing.Point(101, 0)
        Me.radf1.Name = "radf1"
        Me.radf1.Size = New System.Drawing.Size(38, 24)
        Me.radf1.TabIndex = 2
        Me.radf1.Text = "full"
        '
        'radw1
        '
        Me.radw1.AutoSize = True
        Me.radw1.Dock = System.Windows.Forms.DockStyle.Left
        Me.radw1.Location = New System.Drawing.Point(51, 0)
        Me.radw1.Name = "radw1"
        Me.radw1.Size = New System.Drawing.Size(50, 24)
        Me.radw1.TabIndex = 1
        Me.radw1.Tag = ""
        Me.radw1.Text = "white"
        '
        'col1
        '
        Me.col1.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.col1.BackColor = System.Drawing.Color.Transparent
        Me.col1.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.col1.ForeColor = System.Drawing.Color.Black
        Me.col1.Location = New System.Drawing.Point(552, 0)
        Me.col1.Name = "col1"
        Me.col1.Size = New System.Drawing.Size(74, 23)
        Me.col1.TabIndex = 12
        Me.col1.Text = "80808080"
        Me.col1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'radb1
        '
        Me.radb1.AutoSize = True
        Me.radb1.Dock = System.Windows.Forms.DockStyle.Left
        Me.radb1.Location = New System.Drawing.Point(0, 0)
        Me.radb1.Name = "radb1"
        Me.radb1.Size = New System.Drawing.Size(51, 24)
        Me.radb1.TabIndex = 0
        Me.radb1.Tag = ""
        Me.radb1.Text = "black"
        '
        'pan2
        '
        Me.pan2.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.pan2.Controls.Add(Me.rado2)
        Me.pan2.Controls.Add(Me.rada2)
        Me.pan2.Controls.Add(Me.labe2)
        Me.pan2.Controls.Add(Me.labb2)
        Me.pan2.Controls.Add(Me.but2)
        Me.pan2.Controls.Add(Me.labr2)
        Me.pan2.Controls.Add(Me.labg2)
        Me.pan2.Controls.Add(Me.nudb2)
        Me.pan2.Controls.Add(Me.laba2)
        Me.pan2.Controls.Add(Me.nudg2)
        Me.pan2.Controls.Add(Me.nudr2)
        Me.pan2.Controls.Add(Me.nuda2)
        Me.pan2.Controls.Add(Me.radf2)
        Me.pan2.Controls.Add(Me.radw2)
        Me.pan2.Controls.Add(Me.col2)
        Me.pan2.Controls.Add(Me.radb2)
        Me.pan2.Location = New System.Drawing.Point(92, 96)
        Me.pan2.Name = "pan2"
        Me.pan2.Size = New System.Drawing.Size(680, 24)
        Me.pan2.TabIndex = 22
        '
        'rado2
        '
        Me.rado2.AutoSize = True
        Me.rado2.Dock = System.Windows.Forms.DockStyle.Left
        Me.rado2.Location = New System.Drawing.Point(212, 0)
        Me.rado2.Name = "rado2"
        Me.rado2.Size = New System.Drawing.Size(37, 24)
        Me.rado2.TabIndex = 34
        Me.rado2.Text = "off"
        '
        'rada2
        '
        Me.rada2.AutoSize = True
        Me.rada2.Checked = True
        Me.rada2.Dock = System.Windows.Forms.DockStyle.Left
        Me.rada2.Location = New System.Drawing.Point(139, 0)
        Me.rada2.Name = "rada2"
        Me.rada2.Size = New System.Drawing.Size(73, 24)
        Me.rada2.TabIndex = 3
        Me.rada2.TabStop = True
        Me.rada2.Text = "alpha-only"
        '
        'labe2
        '
        Me.labe2.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.labe2.AutoSize = True
        Me.labe2.Location = New System.Drawing.Point(537, 4)
        Me.labe2.Name = "labe2"
        Me.labe2.Size = New System.Drawing.Size(13, 13)
        Me.labe2.TabIndex = 33
        Me.labe2.Text = "="
        '
        'labb2
        '
        Me.labb2.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.labb2.Location = New System.Drawing.Point(400, 0)
        Me.labb2.Name = "labb2"
        Me.labb2.Size = New System.Drawing.Size(25, 23)
        Me.labb2.TabIndex = 31
        Me.labb2.Text = "B:"
        Me.labb2.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'but2
        '
        Me.but2.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.but2.Location = New System.Drawing.Point(628, 0)
        Me.but2.Name = "but2"
        Me.but2.Size = New System.Drawing.Size(52, 24)
        Me.but2.TabIndex = 13
        Me.but2.Text = "Wizard"
        '
        'labr2
        '
        Me.labr2.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.labr2.Location = New System.Drawing.Point(264, 0)
        Me.labr2.Name = "labr2"
        Me.labr2.Size = New System.Drawing.Size(25, 23)
        Me.labr2.TabIndex = 29
        Me.labr2.Text = "R:"
        Me.labr2.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'labg2
        '
        Me.labg2.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.labg2.Location = New System.Drawing.Point(332, 0)
        Me.labg2.Name = "labg2"
        Me.labg2.Size = New System.Drawing.Size(25, 23)
        Me.labg2.TabIndex = 30
        Me.labg2.Text = "G:"
        Me.labg2.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'nudb2
        '
        Me.nudb2.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.nudb2.Location = New System.Drawing.Point(428, 2)
        Me.nudb2.Maximum = New Decimal(New Integer() {255, 0, 0, 0})
        Me.nudb2.Name = "nudb2"
        Me.nudb2.Size = New System.Drawing.Size(40, 20)
        Me.nudb2.TabIndex = 9
        Me.nudb2.Value = New Decimal(New Integer() {128, 0, 0, 0})
        '
        'laba2
        '
        Me.laba2.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.laba2.Location = New System.Drawing.Point(468, 0)
        Me.laba2.Name = "laba2"
        Me.laba2.Size = New System.Drawing.Size(25, 23)
        Me.laba2.TabIndex = 32
        Me.laba2.Text = "A:"
        Me.laba2.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'nudg2
        '
        Me.nudg2.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.nudg2.Location = New System.Drawing.Point(360, 2)
        Me.nudg2.Maximum = New Decimal(New Integer() {255, 0, 0, 0})
        Me.nudg2.Name = "nudg2"
        Me.nudg2.Size = New System.Drawing.Size(40, 20)
        Me.nudg2.TabIndex = 7
        Me.nudg2.Value = New Decimal(New Integer() {128, 0, 0, 0})
        '
        'nudr2
        '
        Me.nudr2.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.nudr2.Location = New System.Drawing.Point(292, 2)
        Me.nudr2.Maximum = New Decimal(New Integer() {255, 0, 0, 0})
        Me.nudr2.Name = "nudr2"
        Me.nudr2.Size = New System.Drawing.Size(40, 20)
        Me.nudr2.TabIndex = 5
        Me.nudr2.Value = New Decimal(New Integer() {128, 0, 0, 0})
        '
        'nuda2
        '
        Me.nuda2.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.nuda2.Location = New System.Drawing.Point(496, 2)
        Me.nuda2.Maximum = New Decimal(New Integer() {255, 0, 0, 0})
        Me.nuda2.Name = "nuda2"
        Me.nuda2.Size = New System.Drawing.Size(40, 20)
        Me.nuda2.TabIndex = 11
        Me.nuda2.Value = New Decimal(New Integer() {128, 0, 0, 0})
        '
        'radf2
        '
        Me.radf2.AutoSize = True
        Me.radf2.Dock = System.Windows.Forms.DockStyle.Left
        Me.radf2.Location = New System.Drawing.Point(101, 0)
        Me.radf2.Name = "radf2"
        Me.radf2.Size = New System.Drawing.Size(38, 24)
        Me.radf2.TabIndex = 2
        Me.radf2.Text = "full"
        '
        'radw2
        '
        Me.radw2.AutoSize = True
        Me.radw2.Dock = System.Windows.Forms.DockStyle.Left
        Me.radw2.Location = New System.Drawing.Point(51, 0)
        Me.radw2.Name = "radw2"
        Me.radw2.Size = New System.Drawing.Size(50, 24)
        Me.radw2.TabIndex = 1
        Me.radw2.Tag = ""
        Me.radw2.Text = "white"
        '
        'col2
        '
        Me.col2.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.col2.BackColor = System.Drawing.Color.Transparent
        Me.col2.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.col2.ForeColor = System.Drawing.Color.Black
        Me.col2.Location = New System.Drawing.Point(552, 0)
        Me.col2.Name = "col2"
        Me.col2.Size = New System.Drawing.Size(74, 23)
        Me.col2.TabIndex = 12
        Me.col2.Text = "80808080"
        Me.col2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'radb2
        '
        Me.radb2.AutoSize = True
        Me.radb2.Dock = System.Windows.Forms.DockStyle.Left
        Me.radb2.Location = New System.Drawing.Point(0, 0)
        Me.radb2.Name = "radb2"
        Me.radb2.Size = New System.Drawing.Size(51, 24)
        Me.radb2.TabIndex = 0
        Me.radb2.Tag = ""
        Me.radb2.Text = "black"
        '
        'pan3
        '
        Me.pan3.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.pan3.Controls.Add(Me.rado3)
        Me.pan3.Controls.Add(Me.rada3)
        Me.pan3.Controls.Add(Me.labe3)
        Me.pan3.Controls.Add(Me.labb3)
        Me.pan3.Controls.Add(Me.but3)
        Me.pan3.Controls.Add(Me.labr3)
        Me.pan3.Controls.Add(Me.labg3)
        Me.pan3.Controls.Add(Me.nudb3)
        Me.pan3.Controls.Add(Me.laba3)
        Me.pan3.Controls.Add(Me.nudg3)
        Me.pan3.Controls.Add(Me.nudr3)
        Me.pan3.Controls.Add(Me.nuda3)
        Me.pan3.Controls.Add(Me.radf3)
        Me.pan3.Controls.Add(Me.radw3)
        Me.pan3.Controls.Add(Me.col3)
        Me.pan3.Controls.Add(Me.radb3)
        Me.pan3.Location = New System.Drawing.Point(92, 120)
        Me.pan3.Name = "pan3"
        Me.pan3.Size = New System.Drawing.Size(680, 24)
        Me.pan3.TabIndex = 21
        '
        'rado3
        '
        Me.rado3.AutoSize = True
        Me.rado3.Dock = System.Windows.Forms.DockStyle.Left
        Me.rado3.Location = New System.Drawing.Point(212, 0)
        Me.rado3.Name = "rado3"
        Me.rado3.Size = New System.Drawing.Size(37, 24)
        Me.rado3.TabIndex = 39
        Me.rado3.Text = "off"
        '
        'rada3
        '
        Me.rada3.AutoSize = True
        Me.rada3.Checked = True
        Me.rada3.Dock = System.Windows.Forms.DockStyle.Left
        Me.rada3.Location = New System.Drawing.Point(139, 0)
        Me.rada3.Name = "rada3"
        Me.rada3.Size = New System.Drawing.Size(73, 24)
        Me.rada3.TabIndex = 3
        Me.rada3.TabStop = True
        Me.rada3.Text = "alpha-only"
        '
        'labe3
        '
        Me.labe3.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.labe3.AutoSize = True
        Me.labe3.Location = New System.Drawing.Point(537, 4)
        Me.labe3.Name = "labe3"
        Me.labe3.Size = New System.Drawing.Size(13, 13)
        Me.labe3.TabIndex = 38
        Me.labe3.Text = "="
        '
        'labb3
        '
        Me.labb3.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.labb3.Location = New System.Drawing.Point(400, 0)
        Me.labb3.Name = "labb3"
        Me.labb3.Size = New System.Drawing.Size(25, 23)
        Me.labb3.TabIndex = 36
        Me.labb3.Text = "B:"
        Me.labb3.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'but3
        '
        Me.but3.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.but3.Location = New System.Drawing.Point(628, 0)
        Me.but3.Name = "but3"
        Me.but3.Size = New System.Drawing.Size(52, 24)
        Me.but3.TabIndex = 13
        Me.but3.Text = "Wizard"
        '
        'labr3
        '
        Me.labr3.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.labr3.Location = New System.Drawing.Point(264, 0)
        Me.labr3.Name = "labr3"
        Me.labr3.Size = New System.Drawing.Size(25, 23)
        Me.labr3.TabIndex = 34
        Me.labr3.Text = "R:"
        Me.labr3.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'labg3
        '
        Me.labg3.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.labg3.Location = New System.Drawing.Point(332, 0)
        Me.labg3.Name = "labg3"
        Me.labg3.Size = New System.Drawing.Size(25, 23)
        Me.labg3.TabIndex = 35
        Me.labg3.Text = "G:"
        Me.labg3.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'nudb3
        '
        Me.nudb3.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.nudb3.Location = New System.Drawing.Point(428, 2)
        Me.nudb3.Maximum = New Decimal(New Integer() {255, 0, 0, 0})
        Me.nudb3.Name = "nudb3"
        Me.nudb3.Size = New System.Drawing.Size(40, 20)
        Me.nudb3.TabIndex = 9
        Me.nudb3.Value = New Decimal(New Integer() {128, 0, 0, 0})
        '
        'laba3
        '
        Me.laba3.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.laba3.Location = New System.Drawing.Point(468, 0)
        Me.laba3.Name = "laba3"
        Me.laba3.Size = New System.Drawing.Size(25, 23)
        Me.laba3.TabIndex = 37
        Me.laba3.Text = "A:"
        Me.laba3.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'nudg3
        '
        Me.nudg3.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.nudg3.Location = New System.Drawing.Point(360, 2)
        Me.nudg3.Maximum = New Decimal(New Integer() {255, 0, 0, 0})
        Me.nudg3.Name = "nudg3"
        Me.nudg3.Size = New System.Drawing.Size(40, 20)
        Me.nudg3.TabIndex = 7
        Me.nudg3.Value = New Decimal(New Integer() {128, 0, 0, 0})
        '
        'nudr3
        '
        Me.nudr3.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.nudr3.Location = New System.Drawing.Point(292, 2)
        Me.nudr3.Maximum = New Decimal(New Integer() {255, 0, 0, 0})
        Me.nudr3.Name = "nudr3"
        Me.nudr3.Size = New System.Drawing.Size(40, 20)
        Me.nudr3.TabIndex = 5
        Me.nudr3.Value = New Decimal(New Integer() {128, 0, 0, 0})
        '
        'nuda3
        '
        Me.nuda3.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.nuda3.Location = New System.Drawing.Point(496, 2)
        Me.nuda3.Maximum = New Decimal(New Integer() {255, 0, 0, 0})
        Me.nuda3.Name = "nuda3"
        Me.nuda3.Size = New System.Drawing.Size(40, 20)
        Me.nuda3.TabIndex = 11
        Me.nuda3.Value = New Decimal(New Integer() {128, 0, 0, 0})
        '
        'radf3
        '
        Me.radf3.AutoSize = True
        Me.radf3.Dock = System.Windows.Forms.DockStyle.Left
        Me.radf3.Location = New System.Drawing.Point(101, 0)
        Me.radf3.Name = "radf3"
        Me.radf3.Size = New System.Drawing.Size(38, 24)
        Me.radf3.TabIndex = 2
        Me.radf3.Text = "full"
        '
        'radw3
        '
        Me.radw3.AutoSize = True
        Me.radw3.Dock = System.Windows.Forms.DockStyle.Left
        Me.radw3.Location = New System.Drawing.Point(51, 0)
        Me.radw3.Name = "radw3"
        Me.radw3.Size = New System.Drawing.Size(50, 24)
        Me.radw3.TabIndex = 1
        Me.radw3.Tag = ""
        Me.radw3.Text = "white"
        '
        'col3
        '
        Me.col3.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.col3.BackColor = System.Drawing.Color.Transparent
        Me.col3.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.col3.ForeColor = System.Drawing.Color.Black
        Me.col3.Location = New System.Drawing.Point(552, 0)
        Me.col3.Name = "col3"
        Me.col3.Size = New System.Drawing.Size(74, 23)
        Me.col3.TabIndex = 12
        Me.col3.Text = "80808080"
        Me.col3.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'radb3
        '
        Me.radb3.AutoSize = True
        Me.radb3.Dock = System.Windows.Forms.DockStyle.Left
        Me.radb3.Location = New System.Drawing.Point(0, 0)
        Me.radb3.Name = "radb3"
        Me.radb3.Size = New System.Drawing.Size(51, 24)
        Me.radb3.TabIndex = 0
        Me.radb3.Tag = ""
        Me.radb3.Text = "black"
        '
        'buttonoptions
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Controls.Add(Me.pan3)
        Me.Controls.Add(Me.pan2)
        Me.Controls.Add(Me.pan1)
        Me.Controls.Add(Me.pano)
        Me.Controls.Add(Me.labtc)
        Me.Controls.Add(Me.laboc)
        Me.Controls.Add(Me.labsc)
        Me.Name = "buttonoptions"
        Me.Size = New System.Drawing.Size(772, 142)
        Me.pano.ResumeLayout(False)
        Me.pano.PerformLayout()
        CType(Me.nudz, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nudh, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nudw, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nudy, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nudx, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pan1.ResumeLayout(False)
        Me.pan1.PerformLayout()
        CType(Me.nudb1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nudg1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nudr1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nuda1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pan2.ResumeLayout(False)
        Me.pan2.PerformLayout()
        CType(Me.nudb2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nudg2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nudr2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nuda2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pan3.ResumeLayout(False)
        Me.pan3.PerformLayout()
        CType(Me.nudb3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nudg3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nudr3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nuda3, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents pan3 As System.Windows.Forms.Panel
    Friend WithEvents rada3 As System.Windows.Forms.RadioButton
    Friend WithEvents but3 As System.Windows.Forms.Button
    Friend WithEvents nudb3 As System.Windows.Forms.NumericUpDown
    Friend WithEvents nudg3 As System.Windows.Forms.NumericUpDown
    Friend WithEvents nudr3 As System.Windows.Forms.NumericUpDown
    Friend WithEvents nuda3 As System.Windows.Forms.NumericUpDown
    Friend WithEvents radf3 As System.Windows.Forms.RadioButton
    Friend WithEvents radw3 As System.Windows.Forms.RadioButton
    Friend WithEvents col3 As System.Windows.Forms.Label
    Friend WithEvents radb3 As System.Windows.Forms.RadioButton
    Friend WithEvents pan1 As System.Windows.Forms.Panel
    Friend WithEvents but1 As System.Windows.Forms.Button
    Friend WithEvents nudb1 As System.Windows.Forms.NumericUpDown
    Friend WithEvents nudg1 As System.Windows.Forms.NumericUpDown
    Friend WithEvents nudr1 As System.Windows.Forms.NumericUpDown
    Friend WithEvents nuda1 As System.Windows.Forms.NumericUpDown
    Friend WithEvents radf1 As System.Windows.Forms.RadioButton
    Friend WithEvents radw1 As System.Windows.Forms.RadioButton
    Friend WithEvents col1 As System.Windows.Forms.Label
    Friend WithEvents radb1 As System.Windows.Forms.RadioButton
    Friend WithEvents pan2 As System.Windows.Forms.Panel
    Friend WithEvents rada2 As System.Windows.Forms.RadioButton
    Friend WithEvents but2 As System.Windows.Forms.Button
    Friend WithEvents nudb2 As System.Windows.Forms.NumericUpDown
    Friend WithEvents nudg2 As System.Windows.Forms.NumericUpDown
    Friend WithEvents nudr2 As System.Windows.Forms.NumericUpDown
    Friend WithEvents nuda2 As System.Windows.Forms.NumericUpDown
    Friend WithEvents radf2 As System.Windows.Forms.RadioButton
    Friend WithEvents radw2 As System.Windows.Forms.RadioButton
    Friend WithEvents col2 As System.Windows.Forms.Label
    Friend WithEvents radb2 As System.Windows.Forms.RadioButton
    Friend WithEvents labe1 As System.Windows.Forms.Label
    Friend WithEvents labb1 As System.Windows.Forms.Label
    Friend WithEvents labr1 As System.Windows.Forms.Label
    Friend WithEvents labg1 As System.Windows.Forms.Label
    Friend WithEvents laba1 As System.Windows.Forms.Label
    Friend WithEvents labe2 As System.Windows.Forms.Label
    Friend WithEvents labb2 As System.Windows.Forms.Label
    Friend WithEvents labr2 As System.Windows.Forms.Label
    Friend WithEvents labg2 As System.Windows.Forms.Label
    Friend WithEvents laba2 As System.Windows.Forms.Label
    Friend WithEvents labe3 As System.Windows.Forms.Label
    Friend WithEvents labb3 As System.Windows.Forms.Label
    Friend WithEvents labr3 As System.Windows.Forms.Label
    Friend WithEvents labg3 As System.Windows.Forms.Label
    Friend WithEvents laba3 As System.Windows.Forms.Label
    Friend WithEvents nudw As System.Windows.Forms.NumericUpDown
    Friend WithEvents nudh As System.Windows.Forms.NumericUpDown
    Friend WithEvents nudx As System.Windows.Forms.NumericUpDown
    Friend WithEvents nudy As System.Windows.Forms.NumericUpDown
    Friend WithEvents labh As System.Windows.Forms.Label
    Friend WithEvents laby As System.Windows.Forms.Label
    Friend WithEvents labx As System.Windows.Forms.Label
    Friend WithEvents labw As System.Windows.Forms.Label
    Friend WithEvents pano As System.Windows.Forms.Panel
    Friend WithEvents radi As System.Windows.Forms.RadioButton
    Friend WithEvents txtf As System.Windows.Forms.TextBox
    Friend WithEvents radb As System.Windows.Forms.RadioButton
    Friend WithEvents nudz As System.Windows.Forms.NumericUpDown
    Friend WithEvents labz As System.Windows.Forms.Label
    Friend WithEvents labf As System.Windows.Forms.Label
    Friend WithEvents labt As System.Windows.Forms.Label
    Friend WithEvents labs2 As System.Windows.Forms.Label
    Friend WithEvents labs3 As System.Windows.Forms.Label
    Friend WithEvents labs1 As System.Windows.Forms.Label
    Friend WithEvents laboc As System.Windows.Forms.Label
    Friend WithEvents labtc As System.Windows.Forms.Label
    Friend WithEvents labsc As System.Windows.Forms.Label
    Friend WithEvents rado2 As System.Windows.Forms.RadioButton
    Friend WithEvents rado3 As System.Windows.Forms.RadioButton
    Friend WithEvents butf As System.Windows.Forms.Button

End Class
