<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class OptionBase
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
        Me.cb = New System.Windows.Forms.CheckBox
        Me.SuspendLayout()
        '
        'cb
        '
        Me.cb.AutoSize = True
        Me.cb.BackColor = System.Drawing.Color.Transparent
        Me.cb.Dock = System.Windows.Forms.DockStyle.Left
        Me.cb.Location = New System.Drawing.Point(0, 0)
        Me.cb.Name = "cb"
        Me.cb.Size = New System.Drawing.Size(15, 24)
        Me.cb.TabIndex = 3
        Me.cb.UseVisualStyleBackColor = False
        '
        'OptionBase
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.cb)
        Me.Name = "OptionBase"
        Me.Size = New System.Drawing.Size(384, 24)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents cb As System.Windows.Forms.CheckBox

End Class
