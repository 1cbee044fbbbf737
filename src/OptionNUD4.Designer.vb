<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class OptionNUD4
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
        Me.nudw = New System.Windows.Forms.NumericUpDown
        Me.nudh = New System.Windows.Forms.NumericUpDown
        Me.nudx = New System.Windows.Forms.NumericUpDown
        Me.nudy = New System.Windows.Forms.NumericUpDown
        CType(Me.nudw, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nudh, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nudx, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nudy, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'nudw
        '
        Me.nudw.Location = New System.Drawing.Point(268, 2)
        Me.nudw.Maximum = New Decimal(New Integer() {640, 0, 0, 0})
        Me.nudw.Name = "nudw"
        Me.nudw.Size = New System.Drawing.Size(48, 20)
        Me.nudw.TabIndex = 33
        '
        'nudh
        '
        Me.nudh.Location = New System.Drawing.Point(336, 2)
        Me.nudh.Maximum = New Decimal(New Integer() {480, 0, 0, 0})
        Me.nudh.Name = "nudh"
        Me.nudh.Size = New System.Drawing.Size(48, 20)
        Me.nudh.TabIndex = 34
        '
        'nudx
        '
        Me.nudx.Location = New System.Drawing.Point(132, 2)
        Me.nudx.Maximum = New Decimal(New Integer() {639, 0, 0, 0})
        Me.nudx.Name = "nudx"
        Me.nudx.Size = New System.Drawing.Size(48, 20)
        Me.nudx.TabIndex = 31
        '
        'nudy
        '
        Me.nudy.Location = New System.Drawing.Point(200, 2)
        Me.nudy.Maximum = New Decimal(New Integer() {479, 0, 0, 0})
        Me.nudy.Name = "nudy"
        Me.nudy.Size = New System.Drawing.Size(48, 20)
        Me.nudy.TabIndex = 32
        '
        'OptionNUD4
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.Controls.Add(Me.nudw)
        Me.Controls.Add(Me.nudh)
        Me.Controls.Add(Me.nudx)
        Me.Controls.Add(Me.nudy)
        Me.Name = "OptionNUD4"
        Me.Controls.SetChildIndex(Me.nudy, 0)
        Me.Controls.SetChildIndex(Me.nudx, 0)
        Me.Controls.SetChildIndex(Me.nudh, 0)
        Me.Controls.SetChildIndex(Me.nudw, 0)
        CType(Me.nudw, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nudh, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nudx, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nudy, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents nudw As System.Windows.Forms.NumericUpDown
    Friend WithEvents nudh As System.Windows.Forms.NumericUpDown
    Friend WithEvents nudx As System.Windows.Forms.NumericUpDown
    Friend WithEvents nudy As System.Windows.Forms.NumericUpDown

End Class
