<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Dialog1
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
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
        Me.components = New System.ComponentModel.Container()
        Me.TableLayoutPanel1 = New System.Windows.Forms.TableLayoutPanel()
        Me.OK_Button = New System.Windows.Forms.Button()
        Me.Cancel_Button = New System.Windows.Forms.Button()
        Me.profile_text = New System.Windows.Forms.TextBox()
        Me.ToolTips = New System.Windows.Forms.ToolTip(Me.components)
        Me.ButtonRename = New System.Windows.Forms.Button()
        Me.profile_lb = New System.Windows.Forms.ListBox()
        Me.Label_lb = New System.Windows.Forms.Label()
        Me.Label_text = New System.Windows.Forms.Label()
        Me.ButtonAdd = New System.Windows.Forms.Button()
        Me.ButtonDelete = New System.Windows.Forms.Button()
        Me.ButtonUp = New System.Windows.Forms.Button()
        Me.ButtonDown = New System.Windows.Forms.Button()
        Me.TableLayoutPanel1.SuspendLayout()
        Me.SuspendLayout()
        '
        'TableLayoutPanel1
        '
        Me.TableLayoutPanel1.ColumnCount = 2
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel1.Controls.Add(Me.OK_Button, 0, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.Cancel_Button, 1, 0)
        Me.TableLayoutPanel1.Location = New System.Drawing.Point(0, 172)
        Me.TableLayoutPanel1.Name = "TableLayoutPanel1"
        Me.TableLayoutPanel1.RowCount = 1
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel1.Size = New System.Drawing.Size(260, 29)
        Me.TableLayoutPanel1.TabIndex = 0
        '
        'OK_Button
        '
        Me.OK_Button.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.OK_Button.Location = New System.Drawing.Point(3, 3)
        Me.OK_Button.Name = "OK_Button"
        Me.OK_Button.Size = New System.Drawing.Size(124, 23)
        Me.OK_Button.TabIndex = 0
        Me.OK_Button.Text = "OK"
        '
        'Cancel_Button
        '
        Me.Cancel_Button.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.Cancel_Button.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Cancel_Button.Location = New System.Drawing.Point(133, 3)
        Me.Cancel_Button.Name = "Cancel_Button"
        Me.Cancel_Button.Size = New System.Drawing.Size(124, 23)
        Me.Cancel_Button.TabIndex = 1
        Me.Cancel_Button.Text = "Cancel"
        '
        'profile_text
        '
        Me.profile_text.Location = New System.Drawing.Point(132, 20)
        Me.profile_text.MaxLength = 16
        Me.profile_text.Name = "profile_text"
        Me.profile_text.Size = New System.Drawing.Size(128, 20)
        Me.profile_text.TabIndex = 9
        Me.ToolTips.SetToolTip(Me.profile_text, "Name of profile to be added or new name when renaming profile.")
        Me.ToolTips.AutomaticDelay = 1000
        '
        'ButtonRename
        '
        Me.ButtonRename.Location = New System.Drawing.Point(132, 67)
        Me.ButtonRename.Name = "ButtonRename"
        Me.ButtonRename.Size = New System.Drawing.Size(128, 22)
        Me.ButtonRename.TabIndex = 16
        Me.ButtonRename.Text = "Rename Chosen Profile"
        Me.ToolTips.SetToolTip(Me.ButtonRename, "settings.cfg is required for this action")
        Me.ButtonRename.UseVisualStyleBackColor = True
        '
        'profile_lb
        '
        Me.profile_lb.FormattingEnabled = True
        Me.profile_lb.Location = New System.Drawing.Point(4, 20)
        Me.profile_lb.Name = "profile_lb"
        Me.profile_lb.Size = New System.Drawing.Size(120, 147)
        Me.profile_lb.TabIndex = 12
        '
        'Label_lb
        '
        Me.Label_lb.AutoSize = True
        Me.Label_lb.Location = New System.Drawing.Point(4, 4)
        Me.Label_lb.Name = "Label_lb"
        Me.Label_lb.Size = New System.Drawing.Size(58, 13)
        Me.Label_lb.TabIndex = 13
        Me.Label_lb.Text = "Profile List:"
        '
        'Label_text
        '
        Me.Label_text.AutoSize = True
        Me.Label_text.Location = New System.Drawing.Point(132, 4)
        Me.Label_text.Name = "Label_text"
        Me.Label_text.Size = New System.Drawing.Size(93, 13)
        Me.Label_text.TabIndex = 14
        Me.Label_text.Text = "New Profile name:"
        '
        'ButtonAdd
        '
        Me.ButtonAdd.Location = New System.Drawing.Point(132, 42)
        Me.ButtonAdd.Name = "ButtonAdd"
        Me.ButtonAdd.Size = New System.Drawing.Size(128, 23)
        Me.ButtonAdd.TabIndex = 15
        Me.ButtonAdd.Text = "Add Profile"
        Me.ButtonAdd.UseVisualStyleBackColor = True
        '
        'ButtonDelete
        '
        Me.ButtonDelete.Location = New System.Drawing.Point(132, 91)
        Me.ButtonDelete.Name = "ButtonDelete"
        Me.ButtonDelete.Size = New System.Drawing.Size(128, 25)
        Me.ButtonDelete.TabIndex = 17
        Me.ButtonDelete.Text = "Delete Chosen Profile"
        Me.ButtonDelete.UseVisualStyleBackColor = True
        '
        'ButtonUp
        '
        Me.ButtonUp.Location = New System.Drawing.Point(132, 118)
        Me.ButtonUp.Name = "ButtonUp"
        Me.ButtonUp.Size = New System.Drawing.Size(128, 24)
        Me.ButtonUp.TabIndex = 18
        Me.ButtonUp.Text = "Move Profile Up"
        Me.ButtonUp.UseVisualStyleBackColor = True
        '
        'ButtonDown
        '
        Me.ButtonDown.Location = New System.Drawing.Point(132, 144)
        Me.ButtonDown.Name = "ButtonDown"
        Me.ButtonDown.Size = New System.Drawing.Size(128, 23)
        Me.ButtonDown.TabIndex = 19
        Me.ButtonDown.Text = "Move Profile Down"
        Me.ButtonDown.UseVisualStyleBackColor = True
        '
        'Dialog1
        '
        Me.AcceptButton = Me.ButtonAdd
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.Cancel_Button
        Me.ClientSize = New System.Drawing.Size(264, 202)
        Me.Controls.Add(Me.ButtonDown)
        Me.Controls.Add(Me.ButtonUp)
        Me.Controls.Add(Me.ButtonDelete)
        Me.Controls.Add(Me.ButtonRename)
        Me.Controls.Add(Me.ButtonAdd)
        Me.Controls.Add(Me.Label_text)
        Me.Controls.Add(Me.Label_lb)
        Me.Controls.Add(Me.profile_lb)
        Me.Controls.Add(Me.profile_text)
        Me.Controls.Add(Me.TableLayoutPanel1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "Dialog1"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Profile Management"
        Me.TableLayoutPanel1.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents TableLayoutPanel1 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents OK_Button As System.Windows.Forms.Button
    Friend WithEvents Cancel_Button As System.Windows.Forms.Button
    Friend WithEvents profile_text As System.Windows.Forms.TextBox
    Friend WithEvents ToolTips As System.Windows.Forms.ToolTip
    Friend WithEvents profile_lb As System.Windows.Forms.ListBox
    Friend WithEvents Label_lb As System.Windows.Forms.Label
    Friend WithEvents Label_text As System.Windows.Forms.Label
    Friend WithEvents ButtonAdd As System.Windows.Forms.Button
    Friend WithEvents ButtonRename As System.Windows.Forms.Button
    Friend WithEvents ButtonDelete As System.Windows.Forms.Button
    Friend WithEvents ButtonUp As System.Windows.Forms.Button
    Friend WithEvents ButtonDown As System.Windows.Forms.Button

End Class
