<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class OptionColor
    Inherits CfgLoaderConfigurator.OptionBase

    'Form overrides dispose to clean up the component list.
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
        Me.TO_gui_text_outline_panel = New System.Windows.Forms.Panel()
        Me.rada = New System.Windows.Forms.RadioButton()
        Me.but = New System.Windows.Forms.Button()
        Me.nudb = New System.Windows.Forms.NumericUpDown()
        Me.nudg = New System.Windows.Forms.NumericUpDown()
        Me.nudr = New System.Windows.Forms.NumericUpDown()
        Me.nuda = New System.Windows.Forms.NumericUpDown()
        Me.radf = New System.Windows.Forms.RadioButton()
        Me.radw = New System.Windows.Forms.RadioButton()
        Me.col = New System.Windows.Forms.Label()
        Me.radb = New System.Windows.Forms.RadioButton()
        Me.TO_gui_text_outline_panel.SuspendLayout()
        CType(Me.nudb, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nudg, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nudr, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nuda, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'TO_gui_text_outline_panel
        '
        Me.TO_gui_text_outline_panel.Controls.Add(Me.rada)
        Me.TO_gui_text_outline_panel.Controls.Add(Me.but)
        Me.TO_gui_text_outline_panel.Controls.Add(Me.nudb)
        Me.TO_gui_text_outline_panel.Controls.Add(Me.nudg)
        Me.TO_gui_text_outline_panel.Controls.Add(Me.nudr)
        Me.TO_gui_text_outline_panel.Controls.Add(Me.nuda)
        Me.TO_gui_text_outline_panel.Controls.Add(Me.radf)
        Me.TO_gui_text_outline_panel.Controls.Add(Me.radw)
        Me.TO_gui_text_outline_panel.Controls.Add(Me.col)
        Me.TO_gui_text_outline_panel.Controls.Add(Me.radb)
        Me.TO_gui_text_outline_panel.Location = New System.Drawing.Point(132, 0)
        Me.TO_gui_text_outline_panel.Name = "TO_gui_text_outline_panel"
        Me.TO_gui_text_outline_panel.Size = New System.Drawing.Size(640, 24)
        Me.TO_gui_text_outline_panel.TabIndex = 20
        '
        'rada
        '
        Me.rada.AutoSize = True
        Me.rada.Checked = True
        Me.rada.Dock = System.Windows.Forms.DockStyle.Left
        Me.rada.Location = New System.Drawing.Point(139, 0)
        Me.rada.Name = "rada"
        Me.rada.Size = New System.Drawing.Size(73, 24)
        Me.rada.TabIndex = 3
        Me.rada.TabStop = True
        Me.rada.Text = "alpha only"
        Me.rada.Visible = False
        '
        'but
        '
        Me.but.Location = New System.Drawing.Point(588, 0)
        Me.but.Name = "but"
        Me.but.Size = New System.Drawing.Size(52, 24)
        Me.but.TabIndex = 13
        Me.but.Text = "Wizard"
        '
        'nudb
        '
        Me.nudb.Location = New System.Drawing.Point(388, 2)
        Me.nudb.Maximum = New Decimal(New Integer() {255, 0, 0, 0})
        Me.nudb.Name = "nudb"
        Me.nudb.Size = New System.Drawing.Size(40, 20)
        Me.nudb.TabIndex = 9
        Me.nudb.Value = New Decimal(New Integer() {128, 0, 0, 0})
        '
        'nudg
        '
        Me.nudg.Location = New System.Drawing.Point(320, 2)
        Me.nudg.Maximum = New Decimal(New Integer() {255, 0, 0, 0})
        Me.nudg.Name = "nudg"
        Me.nudg.Size = New System.Drawing.Size(40, 20)
        Me.nudg.TabIndex = 7
        Me.nudg.Value = New Decimal(New Integer() {128, 0, 0, 0})
        '
        'nudr
        '
        Me.nudr.Location = New System.Drawing.Point(252, 2)
        Me.nudr.Maximum = New Decimal(New Integer() {255, 0, 0, 0})
        Me.nudr.Name = "nudr"
        Me.nudr.Size = New System.Drawing.Size(40, 20)
        Me.nudr.TabIndex = 5
        Me.nudr.Value = New Decimal(New Integer() {128, 0, 0, 0})
        '
        'nuda
        '
        Me.nuda.Location = New System.Drawing.Point(456, 2)
        Me.nuda.Maximum = New Decimal(New Integer() {255, 0, 0, 0})
        Me.nuda.Name = "nuda"
        Me.nuda.Size = New System.Drawing.Size(40, 20)
        Me.nuda.TabIndex = 11
        Me.nuda.Value = New Decimal(New Integer() {128, 0, 0, 0})
        '
        'radf
        '
        Me.radf.AutoSize = True
        Me.radf.Dock = System.Windows.Forms.DockStyle.Left
        Me.radf.Location = New System.Drawing.Point(101, 0)
        Me.radf.Name = "radf"
        Me.radf.Size = New System.Drawing.Size(38, 24)
        Me.radf.TabIndex = 2
        Me.radf.Text = "full"
        '
        'radw
        '
        Me.radw.AutoSize = True
        Me.radw.Dock = System.Windows.Forms.DockStyle.Left
        Me.radw.Location = New System.Drawing.Point(51, 0)
        Me.radw.Name = "radw"
        Me.radw.Size = New System.Drawing.Size(50, 24)
        Me.radw.TabIndex = 1
        Me.radw.Tag = ""
        Me.radw.Text = "white"
        '
        'col
        '
        Me.col.BackColor = System.Drawing.Color.Transparent
        Me.col.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.col.ForeColor = System.Drawing.Color.Black
        Me.col.Location = New System.Drawing.Point(512, 0)
        Me.col.Name = "col"
        Me.col.Size = New System.Drawing.Size(74, 23)
        Me.col.TabIndex = 12
        Me.col.Text = "80808080"
        Me.col.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'radb
        '
        Me.radb.AutoSize = True
        Me.radb.Dock = System.Windows.Forms.DockStyle.Left
        Me.radb.Location = New System.Drawing.Point(0, 0)
        Me.radb.Name = "radb"
        Me.radb.Size = New System.Drawing.Size(51, 24)
        Me.radb.TabIndex = 0
        Me.radb.Tag = ""
        Me.radb.Text = "black"
        '
        'OptionColor
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.Controls.Add(Me.TO_gui_text_outline_panel)
        Me.Name = "OptionColor"
        Me.Size = New System.Drawing.Size(772, 24)
        Me.Controls.SetChildIndex(Me.TO_gui_text_outline_panel, 0)
        Me.TO_gui_text_outline_panel.ResumeLayout(False)
        Me.TO_gui_text_outline_panel.PerformLayout()
        CType(Me.nudb, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nudg, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nudr, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nuda, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents TO_gui_text_outline_panel As System.Windows.Forms.Panel
    Friend WithEvents rada As System.Windows.Forms.RadioButton
    Friend WithEvents but As System.Windows.Forms.Button
    Friend WithEvents nudb As System.Windows.Forms.NumericUpDown
    Friend WithEvents nudg As System.Windows.Forms.NumericUpDown
    Friend WithEvents nudr As System.Windows.Forms.NumericUpDown
    Friend WithEvents nuda As System.Windows.Forms.NumericUpDown
    Friend WithEvents radf As System.Windows.Forms.RadioButton
    Friend WithEvents radw As System.Windows.Forms.RadioButton
    Friend WithEvents col As System.Windows.Forms.Label
    Friend WithEvents radb As System.Windows.Forms.RadioButton

End Class
