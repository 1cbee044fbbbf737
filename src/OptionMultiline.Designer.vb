<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class OptionMultiline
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
        Me.text_ = New System.Windows.Forms.TextBox
        Me.SuspendLayout()
        '
        'text_
        '
        Me.text_.AcceptsReturn = True
        Me.text_.Dock = System.Windows.Forms.DockStyle.Right
        Me.text_.Location = New System.Drawing.Point(132, 0)
        Me.text_.Multiline = True
        Me.text_.Name = "text_"
        Me.text_.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.text_.Size = New System.Drawing.Size(336, 48)
        Me.text_.TabIndex = 32
        Me.text_.WordWrap = False
        '
        'OptionMultiline
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.Controls.Add(Me.text_)
        Me.Name = "OptionMultiline"
        Me.Size = New System.Drawing.Size(468, 48)
        Me.Controls.SetChildIndex(Me.text_, 0)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents text_ As System.Windows.Forms.TextBox


End Class
