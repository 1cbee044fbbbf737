<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class OptionPartition
    Inherits CfgLoaderConfigurator.OptionBase

    'Das Formular überschreibt den Löschvorgang, um die Komponentenliste zu bereinigen.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Wird vom Windows Form-Designer benötigt.
    Private components As System.ComponentModel.IContainer

    'Hinweis: Die folgende Prozedur ist für den Windows Form-Designer erforderlich.
    'Das Bearbeiten ist mit dem Windows Form-Designer möglich.  
    'Das Bearbeiten mit dem Code-Editor ist nicht möglich.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.GO_partition_panel = New System.Windows.Forms.Panel
        Me.nud = New System.Windows.Forms.NumericUpDown
        Me.combo = New System.Windows.Forms.ComboBox
        Me.GO_partition_panel.SuspendLayout()
        CType(Me.nud, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'GO_partition_panel
        '
        Me.GO_partition_panel.Controls.Add(Me.nud)
        Me.GO_partition_panel.Controls.Add(Me.combo)
        Me.GO_partition_panel.Location = New System.Drawing.Point(132, 0)
        Me.GO_partition_panel.Name = "GO_partition_panel"
        Me.GO_partition_panel.Size = New System.Drawing.Size(252, 24)
        Me.GO_partition_panel.TabIndex = 8
        '
        'nud
        '
        Me.nud.Dock = System.Windows.Forms.DockStyle.Left
        Me.nud.Enabled = False
        Me.nud.Location = New System.Drawing.Point(120, 0)
        Me.nud.Maximum = New Decimal(New Integer() {9, 0, 0, 0})
        Me.nud.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.nud.Name = "nud"
        Me.nud.Size = New System.Drawing.Size(32, 20)
        Me.nud.TabIndex = 4
        Me.nud.Value = New Decimal(New Integer() {1, 0, 0, 0})
        '
        'combo
        '
        Me.combo.Dock = System.Windows.Forms.DockStyle.Left
        Me.combo.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.combo.Location = New System.Drawing.Point(0, 0)
        Me.combo.Name = "combo"
        Me.combo.Size = New System.Drawing.Size(120, 21)
        Me.combo.TabIndex = 15
        '
        'OptionPartition
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.Controls.Add(Me.GO_partition_panel)
        Me.Name = "OptionPartition"
        Me.Controls.SetChildIndex(Me.GO_partition_panel, 0)
        Me.GO_partition_panel.ResumeLayout(False)
        CType(Me.nud, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents GO_partition_panel As System.Windows.Forms.Panel
    Friend WithEvents nud As System.Windows.Forms.NumericUpDown
    Friend WithEvents combo As System.Windows.Forms.ComboBox

End Class
