<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class OptionCombo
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
        Me.combo = New System.Windows.Forms.ComboBox
        Me.SuspendLayout()
        '
        'combo
        '
        Me.combo.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.combo.Location = New System.Drawing.Point(132, 0)
        Me.combo.Name = "combo"
        Me.combo.Size = New System.Drawing.Size(120, 21)
        Me.combo.TabIndex = 14
        '
        'OptionCombo
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.Controls.Add(Me.combo)
        Me.Name = "OptionCombo"
        Me.Size = New System.Drawing.Size(252, 24)
        Me.Controls.SetChildIndex(Me.combo, 0)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents combo As System.Windows.Forms.ComboBox

End Class
