<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class OptionButton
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
        Me.rb = New System.Windows.Forms.RadioButton
        Me.SuspendLayout()
        '
        'rb
        '
        Me.rb.Appearance = System.Windows.Forms.Appearance.Button
        Me.rb.AutoCheck = False
        Me.rb.Location = New System.Drawing.Point(16, 0)
        Me.rb.Name = "rb"
        Me.rb.Size = New System.Drawing.Size(112, 24)
        Me.rb.TabIndex = 4
        Me.rb.TabStop = True
        Me.rb.Text = "RadioButton1"
        Me.rb.UseVisualStyleBackColor = True
        '
        'OptionButton
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.Controls.Add(Me.rb)
        Me.Name = "OptionButton"
        Me.Size = New System.Drawing.Size(128, 24)
        Me.Controls.SetChildIndex(Me.rb, 0)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents rb As System.Windows.Forms.RadioButton

End Class
