<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class OptionSort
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
        Me.panel = New System.Windows.Forms.Panel
        Me.radd = New System.Windows.Forms.RadioButton
        Me.rada = New System.Windows.Forms.RadioButton
        Me.combo = New System.Windows.Forms.ComboBox
        Me.panel.SuspendLayout()
        Me.SuspendLayout()
        '
        'panel
        '
        Me.panel.Controls.Add(Me.radd)
        Me.panel.Controls.Add(Me.rada)
        Me.panel.Location = New System.Drawing.Point(256, 0)
        Me.panel.Name = "panel"
        Me.panel.Size = New System.Drawing.Size(128, 24)
        Me.panel.TabIndex = 13
        '
        'radd
        '
        Me.radd.AutoSize = True
        Me.radd.Dock = System.Windows.Forms.DockStyle.Left
        Me.radd.Location = New System.Drawing.Point(42, 0)
        Me.radd.Name = "radd"
        Me.radd.Size = New System.Drawing.Size(48, 24)
        Me.radd.TabIndex = 6
        Me.radd.Tag = "desc"
        Me.radd.Text = "desc"
        '
        'rada
        '
        Me.rada.AutoSize = True
        Me.rada.Checked = True
        Me.rada.Dock = System.Windows.Forms.DockStyle.Left
        Me.rada.Location = New System.Drawing.Point(0, 0)
        Me.rada.Name = "rada"
        Me.rada.Size = New System.Drawing.Size(42, 24)
        Me.rada.TabIndex = 0
        Me.rada.TabStop = True
        Me.rada.Tag = "asc"
        Me.rada.Text = "asc"
        '
        'combo
        '
        Me.combo.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.combo.Location = New System.Drawing.Point(132, 0)
        Me.combo.Name = "combo"
        Me.combo.Size = New System.Drawing.Size(120, 21)
        Me.combo.TabIndex = 12
        '
        'OptionSort
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.Controls.Add(Me.panel)
        Me.Controls.Add(Me.combo)
        Me.Name = "OptionSort"
        Me.Controls.SetChildIndex(Me.combo, 0)
        Me.Controls.SetChildIndex(Me.panel, 0)
        Me.panel.ResumeLayout(False)
        Me.panel.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents panel As System.Windows.Forms.Panel
    Friend WithEvents radd As System.Windows.Forms.RadioButton
    Friend WithEvents rada As System.Windows.Forms.RadioButton
    Friend WithEvents combo As System.Windows.Forms.ComboBox
End Class
