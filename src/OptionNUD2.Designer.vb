<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class OptionNUD2
    Inherits CfgLoaderConfigurator.OptionBase

    'Component overrides dispose to clean up the component list.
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
        Me.nud2 = New System.Windows.Forms.NumericUpDown
        Me.nud1 = New System.Windows.Forms.NumericUpDown
        CType(Me.nud2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nud1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'nud2
        '
        Me.nud2.Location = New System.Drawing.Point(224, 2)
        Me.nud2.Maximum = New Decimal(New Integer() {479, 0, 0, 0})
        Me.nud2.Name = "nud2"
        Me.nud2.Size = New System.Drawing.Size(48, 20)
        Me.nud2.TabIndex = 63
        '
        'nud1
        '
        Me.nud1.Location = New System.Drawing.Point(132, 2)
        Me.nud1.Maximum = New Decimal(New Integer() {639, 0, 0, 0})
        Me.nud1.Name = "nud1"
        Me.nud1.Size = New System.Drawing.Size(48, 20)
        Me.nud1.TabIndex = 62
        '
        'OptionNUD2
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.Controls.Add(Me.nud2)
        Me.Controls.Add(Me.nud1)
        Me.Name = "OptionNUD2"
        Me.Size = New System.Drawing.Size(272, 24)
        Me.Controls.SetChildIndex(Me.nud1, 0)
        Me.Controls.SetChildIndex(Me.nud2, 0)
        CType(Me.nud2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nud1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents nud2 As System.Windows.Forms.NumericUpDown
    Friend WithEvents nud1 As System.Windows.Forms.NumericUpDown

End Class
