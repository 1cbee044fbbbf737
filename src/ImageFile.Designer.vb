<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ImageFile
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
        Me.tb_states = New System.Windows.Forms.TextBox
        Me.tb_loc = New System.Windows.Forms.TextBox
        Me.tb_file = New System.Windows.Forms.TextBox
        Me.label = New System.Windows.Forms.Label
        Me.SuspendLayout()
        '
        'tb_states
        '
        Me.tb_states.Location = New System.Drawing.Point(320, 0)
        Me.tb_states.Name = "tb_states"
        Me.tb_states.ReadOnly = True
        Me.tb_states.Size = New System.Drawing.Size(44, 20)
        Me.tb_states.TabIndex = 137
        '
        'tb_loc
        '
        Me.tb_loc.Location = New System.Drawing.Point(220, 0)
        Me.tb_loc.Name = "tb_loc"
        Me.tb_loc.ReadOnly = True
        Me.tb_loc.Size = New System.Drawing.Size(96, 20)
        Me.tb_loc.TabIndex = 136
        '
        'tb_file
        '
        Me.tb_file.Location = New System.Drawing.Point(120, 0)
        Me.tb_file.Name = "tb_file"
        Me.tb_file.ReadOnly = True
        Me.tb_file.Size = New System.Drawing.Size(96, 20)
        Me.tb_file.TabIndex = 135
        '
        'label
        '
        Me.label.Location = New System.Drawing.Point(0, 0)
        Me.label.Name = "label"
        Me.label.Size = New System.Drawing.Size(116, 20)
        Me.label.TabIndex = 134
        Me.label.Text = "window.png:"
        Me.label.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'ImageFile
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.tb_states)
        Me.Controls.Add(Me.tb_loc)
        Me.Controls.Add(Me.tb_file)
        Me.Controls.Add(Me.label)
        Me.Name = "ImageFile"
        Me.Size = New System.Drawing.Size(365, 20)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents tb_states As System.Windows.Forms.TextBox
    Friend WithEvents tb_loc As System.Windows.Forms.TextBox
    Friend WithEvents tb_file As System.Windows.Forms.TextBox
    Friend WithEvents label As System.Windows.Forms.Label

End Class
