<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class OptionReflect
    Inherits CfgLoaderConfigurator.OptionBase

    'UserControl overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.butt = New System.Windows.Forms.Button()
        Me.nudbt = New System.Windows.Forms.NumericUpDown()
        Me.nudgt = New System.Windows.Forms.NumericUpDown()
        Me.nudrt = New System.Windows.Forms.NumericUpDown()
        Me.nudat = New System.Windows.Forms.NumericUpDown()
        Me.colt = New System.Windows.Forms.Label()
        Me.labet = New System.Windows.Forms.Label()
        Me.labbt = New System.Windows.Forms.Label()
        Me.labrt = New System.Windows.Forms.Label()
        Me.labgt = New System.Windows.Forms.Label()
        Me.labat = New System.Windows.Forms.Label()
        Me.labeb = New System.Windows.Forms.Label()
        Me.butb = New System.Windows.Forms.Button()
        Me.labrb = New System.Windows.Forms.Label()
        Me.labbb = New System.Windows.Forms.Label()
        Me.nudbb = New System.Windows.Forms.NumericUpDown()
        Me.labgb = New System.Windows.Forms.Label()
        Me.nudgb = New System.Windows.Forms.NumericUpDown()
        Me.labab = New System.Windows.Forms.Label()
        Me.nudrb = New System.Windows.Forms.NumericUpDown()
        Me.nudab = New System.Windows.Forms.NumericUpDown()
        Me.colb = New System.Windows.Forms.Label()
        Me.panel = New System.Windows.Forms.Panel()
        Me.radf = New System.Windows.Forms.RadioButton()
        Me.rad0 = New System.Windows.Forms.RadioButton()
        Me.labb = New System.Windows.Forms.Label()
        Me.labt = New System.Windows.Forms.Label()
        CType(Me.nudbt, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nudgt, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nudrt, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nudat, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nudbb, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nudgb, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nudrb, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nudab, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.panel.SuspendLayout()
        Me.SuspendLayout()
        '
        'butt
        '
        Me.butt.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.butt.Location = New System.Drawing.Point(720, 0)
        Me.butt.Name = "butt"
        Me.butt.Size = New System.Drawing.Size(52, 24)
        Me.butt.TabIndex = 4
        Me.butt.Text = "Wizard"
        '
        'nudbt
        '
        Me.nudbt.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.nudbt.Location = New System.Drawing.Point(520, 2)
        Me.nudbt.Maximum = New Decimal(New Integer() {255, 0, 0, 0})
        Me.nudbt.Name = "nudbt"
        Me.nudbt.Size = New System.Drawing.Size(40, 20)
        Me.nudbt.TabIndex = 2
        Me.nudbt.Value = New Decimal(New Integer() {128, 0, 0, 0})
        '
        'nudgt
        '
        Me.nudgt.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.nudgt.Location = New System.Drawing.Point(452, 2)
        Me.nudgt.Maximum = New Decimal(New Integer() {255, 0, 0, 0})
        Me.nudgt.Name = "nudgt"
        Me.nudgt.Size = New System.Drawing.Size(40, 20)
        Me.nudgt.TabIndex = 1
        Me.nudgt.Value = New Decimal(New Integer() {128, 0, 0, 0})
        '
        'nudrt
        '
        Me.nudrt.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.nudrt.Location = New System.Drawing.Point(384, 2)
        Me.nudrt.Maximum = New Decimal(New Integer() {255, 0, 0, 0})
        Me.nudrt.Name = "nudrt"
        Me.nudrt.Size = New System.Drawing.Size(40, 20)
        Me.nudrt.TabIndex = 0
        Me.nudrt.Value = New Decimal(New Integer() {128, 0, 0, 0})
        '
        'nudat
        '
        Me.nudat.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.nudat.Location = New System.Drawing.Point(588, 2)
        Me.nudat.Maximum = New Decimal(New Integer() {255, 0, 0, 0})
        Me.nudat.Name = "nudat"
        Me.nudat.Size = New System.Drawing.Size(40, 20)
        Me.nudat.TabIndex = 3
        Me.nudat.Value = New Decimal(New Integer() {128, 0, 0, 0})
        '
        'colt
        '
        Me.colt.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.colt.BackColor = System.Drawing.Color.Transparent
        Me.colt.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.colt.ForeColor = System.Drawing.Color.Black
        Me.colt.Location = New System.Drawing.Point(644, 0)
        Me.colt.Name = "colt"
        Me.colt.Size = New System.Drawing.Size(74, 23)
        Me.colt.TabIndex = 12
        Me.colt.Text = "80808080"
        Me.colt.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'labet
        '
        Me.labet.AutoSize = True
        Me.labet.Location = New System.Drawing.Point(629, 4)
        Me.labet.Name = "labet"
        Me.labet.Size = New System.Drawing.Size(13, 13)
        Me.labet.TabIndex = 25
        Me.labet.Text = "="
        '
        'labbt
        '
        Me.labbt.Location = New System.Drawing.Point(492, 0)
        Me.labbt.Name = "labbt"
        Me.labbt.Size = New System.Drawing.Size(25, 23)
        Me.labbt.TabIndex = 23
        Me.labbt.Text = "B:"
        Me.labbt.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'labrt
        '
        Me.labrt.Location = New System.Drawing.Point(356, 0)
        Me.labrt.Name = "labrt"
        Me.labrt.Size = New System.Drawing.Size(25, 23)
        Me.labrt.TabIndex = 21
        Me.labrt.Text = "R:"
        Me.labrt.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'labgt
        '
        Me.labgt.Location = New System.Drawing.Point(424, 0)
        Me.labgt.Name = "labgt"
        Me.labgt.Size = New System.Drawing.Size(25, 23)
        Me.labgt.TabIndex = 22
        Me.labgt.Text = "G:"
        Me.labgt.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'labat
        '
        Me.labat.Location = New System.Drawing.Point(560, 0)
        Me.labat.Name = "labat"
        Me.labat.Size = New System.Drawing.Size(25, 23)
        Me.labat.TabIndex = 24
        Me.labat.Text = "A:"
        Me.labat.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'labeb
        '
        Me.labeb.AutoSize = True
        Me.labeb.Location = New System.Drawing.Point(629, 28)
        Me.labeb.Name = "labeb"
        Me.labeb.Size = New System.Drawing.Size(13, 13)
        Me.labeb.TabIndex = 25
        Me.labeb.Text = "="
        '
        'butb
        '
        Me.butb.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.butb.Location = New System.Drawing.Point(720, 24)
        Me.butb.Name = "butb"
        Me.butb.Size = New System.Drawing.Size(52, 24)
        Me.butb.TabIndex = 9
        Me.butb.Text = "Wizard"
        '
        'labrb
        '
        Me.labrb.Location = New System.Drawing.Point(356, 24)
        Me.labrb.Name = "labrb"
        Me.labrb.Size = New System.Drawing.Size(25, 23)
        Me.labrb.TabIndex = 21
        Me.labrb.Text = "R:"
        Me.labrb.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'labbb
        '
        Me.labbb.Location = New System.Drawing.Point(492, 24)
        Me.labbb.Name = "labbb"
        Me.labbb.Size = New System.Drawing.Size(25, 23)
        Me.labbb.TabIndex = 23
        Me.labbb.Text = "B:"
        Me.labbb.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'nudbb
        '
        Me.nudbb.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.nudbb.Location = New System.Drawing.Point(520, 26)
        Me.nudbb.Maximum = New Decimal(New Integer() {255, 0, 0, 0})
        Me.nudbb.Name = "nudbb"
        Me.nudbb.Size = New System.Drawing.Size(40, 20)
        Me.nudbb.TabIndex = 7
        Me.nudbb.Value = New Decimal(New Integer() {128, 0, 0, 0})
        '
        'labgb
        '
        Me.labgb.Location = New System.Drawing.Point(424, 24)
        Me.labgb.Name = "labgb"
        Me.labgb.Size = New System.Drawing.Size(25, 23)
        Me.labgb.TabIndex = 22
        Me.labgb.Text = "G:"
        Me.labgb.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'nudgb
        '
        Me.nudgb.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.nudgb.Location = New System.Drawing.Point(452, 26)
        Me.nudgb.Maximum = New Decimal(New Integer() {255, 0, 0, 0})
        Me.nudgb.Name = "nudgb"
        Me.nudgb.Size = New System.Drawing.Size(40, 20)
        Me.nudgb.TabIndex = 6
        Me.nudgb.Value = New Decimal(New Integer() {128, 0, 0, 0})
        '
        'labab
        '
        Me.labab.Location = New System.Drawing.Point(560, 24)
        Me.labab.Name = "labab"
        Me.labab.Size = New System.Drawing.Size(25, 23)
        Me.labab.TabIndex = 24
        Me.labab.Text = "A:"
        Me.labab.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'nudrb
        '
        Me.nudrb.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.nudrb.Location = New System.Drawing.Point(384, 26)
        Me.nudrb.Maximum = New Decimal(New Integer() {255, 0, 0, 0})
        Me.nudrb.Name = "nudrb"
        Me.nudrb.Size = New System.Drawing.Size(40, 20)
        Me.nudrb.TabIndex = 5
        Me.nudrb.Value = New Decimal(New Integer() {128, 0, 0, 0})
        '
        'nudab
        '
        Me.nudab.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.nudab.Location = New System.Drawing.Point(588, 26)
        Me.nudab.Maximum = New Decimal(New Integer() {255, 0, 0, 0})
        Me.nudab.Name = "nudab"
        Me.nudab.Size = New System.Drawing.Size(40, 20)
        Me.nudab.TabIndex = 8
        Me.nudab.Value = New Decimal(New Integer() {128, 0, 0, 0})
        '
        'colb
        '
        Me.colb.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.colb.BackColor = System.Drawing.Color.Transparent
        Me.colb.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.colb.ForeColor = System.Drawing.Color.Black
        Me.colb.Location = New System.Drawing.Point(644, 24)
        Me.colb.Name = "colb"
        Me.colb.Size = New System.Drawing.Size(74, 23)
        Me.colb.TabIndex = 12
        Me.colb.Text = "80808080"
        Me.colb.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'panel
        '
        Me.panel.Controls.Add(Me.radf)
        Me.panel.Controls.Add(Me.rad0)
        Me.panel.Location = New System.Drawing.Point(132, 12)
        Me.panel.Name = "panel"
        Me.panel.Size = New System.Drawing.Size(220, 24)
        Me.panel.TabIndex = 26
        '
        'radf
        '
        Me.radf.AutoSize = True
        Me.radf.Checked = True
        Me.radf.Dock = System.Windows.Forms.DockStyle.Left
        Me.radf.Location = New System.Drawing.Point(40, 0)
        Me.radf.Name = "radf"
        Me.radf.Size = New System.Drawing.Size(38, 24)
        Me.radf.TabIndex = 1
        Me.radf.TabStop = True
        Me.radf.Tag = ""
        Me.radf.Text = "full"
        '
        'rad0
        '
        Me.rad0.AutoSize = True
        Me.rad0.Dock = System.Windows.Forms.DockStyle.Left
        Me.rad0.Location = New System.Drawing.Point(0, 0)
        Me.rad0.Name = "rad0"
        Me.rad0.Size = New System.Drawing.Size(40, 24)
        Me.rad0.TabIndex = 0
        Me.rad0.Tag = ""
        Me.rad0.Text = "0,0"
        '
        'labb
        '
        Me.labb.BackColor = System.Drawing.Color.Transparent
        Me.labb.Location = New System.Drawing.Point(272, 24)
        Me.labb.Name = "labb"
        Me.labb.Size = New System.Drawing.Size(80, 23)
        Me.labb.TabIndex = 28
        Me.labb.Text = "bottom:"
        Me.labb.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'labt
        '
        Me.labt.BackColor = System.Drawing.Color.Transparent
        Me.labt.Location = New System.Drawing.Point(272, 0)
        Me.labt.Name = "labt"
        Me.labt.Size = New System.Drawing.Size(80, 23)
        Me.labt.TabIndex = 27
        Me.labt.Text = "top:"
        Me.labt.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'OptionReflect
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.Controls.Add(Me.labb)
        Me.Controls.Add(Me.labt)
        Me.Controls.Add(Me.panel)
        Me.Controls.Add(Me.labeb)
        Me.Controls.Add(Me.labet)
        Me.Controls.Add(Me.butb)
        Me.Controls.Add(Me.labrb)
        Me.Controls.Add(Me.labbb)
        Me.Controls.Add(Me.butt)
        Me.Controls.Add(Me.nudbb)
        Me.Controls.Add(Me.labrt)
        Me.Controls.Add(Me.labgb)
        Me.Controls.Add(Me.labbt)
        Me.Controls.Add(Me.nudgb)
        Me.Controls.Add(Me.labab)
        Me.Controls.Add(Me.nudbt)
        Me.Controls.Add(Me.nudrb)
        Me.Controls.Add(Me.colt)
        Me.Controls.Add(Me.nudab)
        Me.Controls.Add(Me.labgt)
        Me.Controls.Add(Me.colb)
        Me.Controls.Add(Me.nudat)
        Me.Controls.Add(Me.nudgt)
        Me.Controls.Add(Me.nudrt)
        Me.Controls.Add(Me.labat)
        Me.Name = "OptionReflect"
        Me.Size = New System.Drawing.Size(772, 48)
        Me.Controls.SetChildIndex(Me.labat, 0)
        Me.Controls.SetChildIndex(Me.nudrt, 0)
        Me.Controls.SetChildIndex(Me.nudgt, 0)
        Me.Controls.SetChildIndex(Me.nudat, 0)
        Me.Controls.SetChildIndex(Me.colb, 0)
        Me.Controls.SetChildIndex(Me.labgt, 0)
        Me.Controls.SetChildIndex(Me.nudab, 0)
        Me.Controls.SetChildIndex(Me.colt, 0)
        Me.Controls.SetChildIndex(Me.nudrb, 0)
        Me.Controls.SetChildIndex(Me.nudbt, 0)
        Me.Controls.SetChildIndex(Me.labab, 0)
        Me.Controls.SetChildIndex(Me.nudgb, 0)
        Me.Controls.SetChildIndex(Me.labbt, 0)
        Me.Controls.SetChildIndex(Me.labgb, 0)
        Me.Controls.SetChildIndex(Me.labrt, 0)
        Me.Controls.SetChildIndex(Me.nudbb, 0)
        Me.Controls.SetChildIndex(Me.butt, 0)
        Me.Controls.SetChildIndex(Me.labbb, 0)
        Me.Controls.SetChildIndex(Me.labrb, 0)
        Me.Controls.SetChildIndex(Me.butb, 0)
        Me.Controls.SetChildIndex(Me.labet, 0)
        Me.Controls.SetChildIndex(Me.labeb, 0)
        Me.Controls.SetChildIndex(Me.panel, 0)
        Me.Controls.SetChildIndex(Me.labt, 0)
        Me.Controls.SetChildIndex(Me.labb, 0)
        CType(Me.nudbt, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nudgt, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nudrt, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nudat, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nudbb, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nudgb, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nudrb, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nudab, System.ComponentModel.ISupportInitialize).EndInit()
        Me.panel.ResumeLayout(False)
        Me.panel.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents butt As System.Windows.Forms.Button
    Friend WithEvents nudbt As System.Windows.Forms.NumericUpDown
    Friend WithEvents nudgt As System.Windows.Forms.NumericUpDown
    Friend WithEvents nudrt As System.Windows.Forms.NumericUpDown
    Friend WithEvents nudat As System.Windows.Forms.NumericUpDown
    Friend WithEvents colt As System.Windows.Forms.Label
    Friend WithEvents labet As System.Windows.Forms.Label
    Friend WithEvents labbt As System.Windows.Forms.Label
    Friend WithEvents labrt As System.Windows.Forms.Label
    Friend WithEvents labgt As System.Windows.Forms.Label
    Friend WithEvents labat As System.Windows.Forms.Label
    Friend WithEvents labeb As System.Windows.Forms.Label
    Friend WithEvents butb As System.Windows.Forms.Button
    Friend WithEvents labrb As System.Windows.Forms.Label
    Friend WithEvents labbb As System.Windows.Forms.Label
    Friend WithEvents nudbb As System.Windows.Forms.NumericUpDown
    Friend WithEvents labgb As System.Windows.Forms.Label
    Friend WithEvents nudgb As System.Windows.Forms.NumericUpDown
    Friend WithEvents labab As System.Windows.Forms.Label
    Friend WithEvents nudrb As System.Windows.Forms.NumericUpDown
    Friend WithEvents nudab As System.Windows.Forms.NumericUpDown
    Friend WithEvents colb As System.Windows.Forms.Label
    Friend WithEvents panel As System.Windows.Forms.Panel
    Friend WithEvents radf As System.Windows.Forms.RadioButton
    Friend WithEvents rad0 As System.Windows.Forms.RadioButton
    Friend WithEvents labb As System.Windows.Forms.Label
    Friend WithEvents labt As System.Windows.Forms.Label

End Class
