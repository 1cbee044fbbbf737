Partial Class Dialog2
    Inherits System.Windows.Forms.Form

    Friend WithEvents Image_2D As System.Windows.Forms.PictureBox
    Friend WithEvents Image_3D As System.Windows.Forms.PictureBox
    Friend WithEvents Image_full As System.Windows.Forms.PictureBox
    Friend WithEvents Image_disc As System.Windows.Forms.PictureBox
    Friend WithEvents Label_2D As System.Windows.Forms.Label
    Friend WithEvents Label_3D As System.Windows.Forms.Label
    Friend WithEvents Label_Disc As System.Windows.Forms.Label
    Friend WithEvents Label_full As System.Windows.Forms.Label
    Friend WithEvents games As System.Windows.Forms.DataGridView
    Friend WithEvents ButtonAddTxt As System.Windows.Forms.Button
    Friend WithEvents ButtonAddFolder As System.Windows.Forms.Button
    Friend WithEvents Path_Full As System.Windows.Forms.TextBox
    Friend WithEvents Path_Disc As System.Windows.Forms.TextBox
    Friend WithEvents Path_3D As System.Windows.Forms.TextBox
    Friend WithEvents Path_2D As System.Windows.Forms.TextBox
    Friend WithEvents URL_Full As System.Windows.Forms.TextBox
    Friend WithEvents URL_Disc As System.Windows.Forms.TextBox
    Friend WithEvents URL_3D As System.Windows.Forms.TextBox
    Friend WithEvents URL_2D As System.Windows.Forms.TextBox
    Friend WithEvents ButtonExit As System.Windows.Forms.Button
    Friend WithEvents Mode_Missing As System.Windows.Forms.RadioButton
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents Label_Mode As System.Windows.Forms.Label
    Friend WithEvents Mode_All As System.Windows.Forms.RadioButton
    Friend WithEvents Label_Path_2D As System.Windows.Forms.Label
    Friend WithEvents Label_Path_3D As System.Windows.Forms.Label
    Friend WithEvents Label_Path_Disc As System.Windows.Forms.Label
    Friend WithEvents Label_Path_Full As System.Windows.Forms.Label
    Friend WithEvents Label_URL_Full As System.Windows.Forms.Label
    Friend WithEvents Label_URL_Disc As System.Windows.Forms.Label
    Friend WithEvents Label_URL_3D As System.Windows.Forms.Label
    Friend WithEvents Label_URL_2D As System.Windows.Forms.Label
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents Label_Types As System.Windows.Forms.Label
    Friend WithEvents Type_Full As System.Windows.Forms.CheckBox
    Friend WithEvents Type_Disc As System.Windows.Forms.CheckBox
    Friend WithEvents Type_3D As System.Windows.Forms.CheckBox
    Friend WithEvents Type_2D As System.Windows.Forms.CheckBox
    Friend WithEvents ButtonAll As System.Windows.Forms.Button
    Friend WithEvents ButtonSelected As System.Windows.Forms.Button
    Friend WithEvents OpenFileDialogTitles As System.Windows.Forms.OpenFileDialog
    Friend WithEvents ButtonReset As System.Windows.Forms.Button
    Friend WithEvents FolderBrowserDialog As System.Windows.Forms.FolderBrowserDialog
    Friend WithEvents Label_CC As System.Windows.Forms.Label
    Friend WithEvents CC As System.Windows.Forms.TextBox
    Friend WithEvents ButtonChoose2D As System.Windows.Forms.Button
    Friend WithEvents ButtonChoose3D As System.Windows.Forms.Button
    Friend WithEvents ButtonChooseDisc As System.Windows.Forms.Button
    Friend WithEvents ButtonChooseFull As System.Windows.Forms.Button
    Friend WithEvents ToolTips As System.Windows.Forms.ToolTip
    Friend WithEvents Label_MissFull As System.Windows.Forms.Label
    Friend WithEvents Label_MissDisc As System.Windows.Forms.Label
    Friend WithEvents Label_Miss2D As System.Windows.Forms.Label
    Friend WithEvents Label_Miss3D As System.Windows.Forms.Label
    Friend WithEvents Label_Path_Base As System.Windows.Forms.Label
    Friend WithEvents Path_Base As System.Windows.Forms.TextBox
    Friend WithEvents ButtonChooseBase As System.Windows.Forms.Button
    Friend WithEvents FixFullRes As System.Windows.Forms.Label
    Friend WithEvents column_titles As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents column_ID As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents column_2d As System.Windows.Forms.DataGridViewCheckBoxColumn
    Friend WithEvents column_3d As System.Windows.Forms.DataGridViewCheckBoxColumn
    Friend WithEvents column_disc As System.Windows.Forms.DataGridViewCheckBoxColumn
    Friend WithEvents column_full As System.Windows.Forms.DataGridViewCheckBoxColumn
    Friend WithEvents ButtonDeleteSurplus As System.Windows.Forms.Button
    ' Placeholders so the build passes; the covers wizard issue writes them.
    Private Sub InitializeComponent()
    End Sub
    Private Sub DownloadCovers(ByVal row As DataGridViewRow, ByVal types() As Boolean, ByVal stw As IO.StringWriter)
    End Sub
    Private Sub UpdateCounts(ByVal refresh As Boolean)
    End Sub
End Class
