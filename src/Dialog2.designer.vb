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

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Me.games = New System.Windows.Forms.DataGridView()
        Me.column_titles = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.column_ID = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.column_2d = New System.Windows.Forms.DataGridViewCheckBoxColumn()
        Me.column_3d = New System.Windows.Forms.DataGridViewCheckBoxColumn()
        Me.column_disc = New System.Windows.Forms.DataGridViewCheckBoxColumn()
        Me.column_full = New System.Windows.Forms.DataGridViewCheckBoxColumn()
        Me.Image_2D = New System.Windows.Forms.PictureBox()
        Me.Image_3D = New System.Windows.Forms.PictureBox()
        Me.Image_disc = New System.Windows.Forms.PictureBox()
        Me.Image_full = New System.Windows.Forms.PictureBox()
        Me.Label_2D = New System.Windows.Forms.Label()
        Me.Label_3D = New System.Windows.Forms.Label()
        Me.Label_Disc = New System.Windows.Forms.Label()
        Me.Label_full = New System.Windows.Forms.Label()
        Me.Label_Miss2D = New System.Windows.Forms.Label()
        Me.Label_Miss3D = New System.Windows.Forms.Label()
        Me.Label_MissDisc = New System.Windows.Forms.Label()
        Me.Label_MissFull = New System.Windows.Forms.Label()
        Me.FixFullRes = New System.Windows.Forms.Label()
        Me.Label_Path_Base = New System.Windows.Forms.Label()
        Me.Label_Path_2D = New System.Windows.Forms.Label()
        Me.Label_Path_3D = New System.Windows.Forms.Label()
        Me.Label_Path_Disc = New System.Windows.Forms.Label()
        Me.Label_Path_Full = New System.Windows.Forms.Label()
        Me.Label_URL_2D = New System.Windows.Forms.Label()
        Me.Label_URL_3D = New System.Windows.Forms.Label()
        Me.Label_URL_Disc = New System.Windows.Forms.Label()
        Me.Label_URL_Full = New System.Windows.Forms.Label()
        Me.Label_CC = New System.Windows.Forms.Label()
        Me.Label_Types = New System.Windows.Forms.Label()
        Me.Label_Mode = New System.Windows.Forms.Label()
        Me.Path_Base = New System.Windows.Forms.TextBox()
        Me.Path_2D = New System.Windows.Forms.TextBox()
        Me.Path_3D = New System.Windows.Forms.TextBox()
        Me.Path_Disc = New System.Windows.Forms.TextBox()
        Me.Path_Full = New System.Windows.Forms.TextBox()
        Me.URL_2D = New System.Windows.Forms.TextBox()
        Me.URL_3D = New System.Windows.Forms.TextBox()
        Me.URL_Disc = New System.Windows.Forms.TextBox()
        Me.URL_Full = New System.Windows.Forms.TextBox()
        Me.CC = New System.Windows.Forms.TextBox()
        Me.ButtonChooseBase = New System.Windows.Forms.Button()
        Me.ButtonChoose2D = New System.Windows.Forms.Button()
        Me.ButtonChoose3D = New System.Windows.Forms.Button()
        Me.ButtonChooseDisc = New System.Windows.Forms.Button()
        Me.ButtonChooseFull = New System.Windows.Forms.Button()
        Me.ButtonAddTxt = New System.Windows.Forms.Button()
        Me.ButtonAddFolder = New System.Windows.Forms.Button()
        Me.ButtonRemove = New System.Windows.Forms.Button()
        Me.ButtonAll = New System.Windows.Forms.Button()
        Me.ButtonSelected = New System.Windows.Forms.Button()
        Me.ButtonReset = New System.Windows.Forms.Button()
        Me.ButtonDeleteSelected = New System.Windows.Forms.Button()
        Me.ButtonDeleteSurplus = New System.Windows.Forms.Button()
        Me.ButtonExit = New System.Windows.Forms.Button()
        Me.Type_2D = New System.Windows.Forms.CheckBox()
        Me.Type_3D = New System.Windows.Forms.CheckBox()
        Me.Type_Disc = New System.Windows.Forms.CheckBox()
        Me.Type_Full = New System.Windows.Forms.CheckBox()
        Me.Mode_Missing = New System.Windows.Forms.RadioButton()
        Me.Mode_All = New System.Windows.Forms.RadioButton()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.Prog = New System.Windows.Forms.ProgressBar()
        Me.OpenFileDialogTitles = New System.Windows.Forms.OpenFileDialog()
        Me.FolderBrowserDialog = New System.Windows.Forms.FolderBrowserDialog()
        Me.ToolTips = New System.Windows.Forms.ToolTip(Me.components)
        CType(Me.games, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Image_2D, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Image_3D, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Image_disc, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Image_full, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel1.SuspendLayout()
        Me.Panel2.SuspendLayout()
        Me.SuspendLayout()
        '
        'games
        '
        Me.games.AllowUserToAddRows = False
        Me.games.AllowUserToDeleteRows = False
        Me.games.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.games.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.column_titles, Me.column_ID, Me.column_2d, Me.column_3d, Me.column_disc, Me.column_full})
        Me.games.Location = New System.Drawing.Point(4, 4)
        Me.games.Name = "games"
        Me.games.Size = New System.Drawing.Size(536, 330)
        Me.games.TabIndex = 0
        Me.games.RowHeadersVisible = False
        Me.games.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        '
        'column_titles
        '
        Me.column_titles.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        Me.column_titles.HeaderText = "Game Titles: (0)"
        Me.column_titles.Name = "column_titles"
        Me.column_titles.ReadOnly = True
        '
        'column_ID
        '
        Me.column_ID.HeaderText = "ID"
        Me.column_ID.Name = "column_ID"
        Me.column_ID.ReadOnly = True
        Me.column_ID.Width = 70
        '
        'column_2d
        '
        Me.column_2d.HeaderText = "2D"
        Me.column_2d.Name = "column_2d"
        Me.column_2d.Width = 45
        '
        'column_3d
        '
        Me.column_3d.HeaderText = "3D"
        Me.column_3d.Name = "column_3d"
        Me.column_3d.Width = 45
        '
        'column_disc
        '
        Me.column_disc.HeaderText = "Disc"
        Me.column_disc.Name = "column_disc"
        Me.column_disc.Width = 45
        '
        'column_full
        '
        Me.column_full.HeaderText = "Full"
        Me.column_full.Name = "column_full"
        Me.column_full.Width = 45
        '
        'Label_2D
        '
        Me.Label_2D.AutoSize = True
        Me.Label_2D.Location = New System.Drawing.Point(4, 340)
        Me.Label_2D.Name = "Label_2D"
        Me.Label_2D.Size = New System.Drawing.Size(16, 13)
        Me.Label_2D.TabIndex = 1
        Me.Label_2D.Text = "2D"
        '
        'Image_2D
        '
        Me.Image_2D.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Image_2D.Location = New System.Drawing.Point(4, 356)
        Me.Image_2D.Name = "Image_2D"
        Me.Image_2D.Size = New System.Drawing.Size(130, 180)
        Me.Image_2D.TabIndex = 2
        Me.Image_2D.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.Image_2D.TabStop = False
        '
        'Label_Miss2D
        '
        Me.Label_Miss2D.AutoSize = True
        Me.Label_Miss2D.Location = New System.Drawing.Point(4, 540)
        Me.Label_Miss2D.Name = "Label_Miss2D"
        Me.Label_Miss2D.Size = New System.Drawing.Size(58, 13)
        Me.Label_Miss2D.TabIndex = 3
        Me.Label_Miss2D.Text = "0 Missing"
        '
        'Label_3D
        '
        Me.Label_3D.AutoSize = True
        Me.Label_3D.Location = New System.Drawing.Point(138, 340)
        Me.Label_3D.Name = "Label_3D"
        Me.Label_3D.Size = New System.Drawing.Size(16, 13)
        Me.Label_3D.TabIndex = 4
        Me.Label_3D.Text = "3D"
        '
        'Image_3D
        '
        Me.Image_3D.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Image_3D.Location = New System.Drawing.Point(138, 356)
        Me.Image_3D.Name = "Image_3D"
        Me.Image_3D.Size = New System.Drawing.Size(130, 180)
        Me.Image_3D.TabIndex = 5
        Me.Image_3D.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.Image_3D.TabStop = False
        '
        'Label_Miss3D
        '
        Me.Label_Miss3D.AutoSize = True
        Me.Label_Miss3D.Location = New System.Drawing.Point(138, 540)
        Me.Label_Miss3D.Name = "Label_Miss3D"
        Me.Label_Miss3D.Size = New System.Drawing.Size(58, 13)
        Me.Label_Miss3D.TabIndex = 6
        Me.Label_Miss3D.Text = "0 Missing"
        '
        'Label_Disc
        '
        Me.Label_Disc.AutoSize = True
        Me.Label_Disc.Location = New System.Drawing.Point(272, 340)
        Me.Label_Disc.Name = "Label_Disc"
        Me.Label_Disc.Size = New System.Drawing.Size(28, 13)
        Me.Label_Disc.TabIndex = 7
        Me.Label_Disc.Text = "Disc"
        '
        'Image_disc
        '
        Me.Image_disc.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Image_disc.Location = New System.Drawing.Point(272, 356)
        Me.Image_disc.Name = "Image_disc"
        Me.Image_disc.Size = New System.Drawing.Size(130, 180)
        Me.Image_disc.TabIndex = 8
        Me.Image_disc.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.Image_disc.TabStop = False
        '
        'Label_MissDisc
        '
        Me.Label_MissDisc.AutoSize = True
        Me.Label_MissDisc.Location = New System.Drawing.Point(272, 540)
        Me.Label_MissDisc.Name = "Label_MissDisc"
        Me.Label_MissDisc.Size = New System.Drawing.Size(58, 13)
        Me.Label_MissDisc.TabIndex = 9
        Me.Label_MissDisc.Text = "0 Missing"
        '
        'Label_full
        '
        Me.Label_full.AutoSize = True
        Me.Label_full.Location = New System.Drawing.Point(406, 340)
        Me.Label_full.Name = "Label_full"
        Me.Label_full.Size = New System.Drawing.Size(28, 13)
        Me.Label_full.TabIndex = 10
        Me.Label_full.Text = "Full"
        '
        'Image_full
        '
        Me.Image_full.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Image_full.Location = New System.Drawing.Point(406, 356)
        Me.Image_full.Name = "Image_full"
        Me.Image_full.Size = New System.Drawing.Size(130, 180)
        Me.Image_full.TabIndex = 11
        Me.Image_full.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.Image_full.TabStop = False
        '
        'Label_MissFull
        '
        Me.Label_MissFull.AutoSize = True
        Me.Label_MissFull.Location = New System.Drawing.Point(406, 540)
        Me.Label_MissFull.Name = "Label_MissFull"
        Me.Label_MissFull.Size = New System.Drawing.Size(58, 13)
        Me.Label_MissFull.TabIndex = 12
        Me.Label_MissFull.Text = "0 Missing"
        '
        'FixFullRes
        '
        Me.FixFullRes.AutoSize = True
        Me.FixFullRes.Location = New System.Drawing.Point(446, 340)
        Me.FixFullRes.Name = "FixFullRes"
        Me.FixFullRes.Size = New System.Drawing.Size(0, 13)
        Me.FixFullRes.TabIndex = 13
        '
        'Label_Path_Base
        '
        Me.Label_Path_Base.AutoSize = True
        Me.Label_Path_Base.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label_Path_Base.Location = New System.Drawing.Point(548, 4)
        Me.Label_Path_Base.Name = "Label_Path_Base"
        Me.Label_Path_Base.Size = New System.Drawing.Size(124, 13)
        Me.Label_Path_Base.TabIndex = 14
        Me.Label_Path_Base.Text = "Base folder (*base*)"
        '
        'Path_Base
        '
        Me.Path_Base.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Path_Base.Location = New System.Drawing.Point(548, 20)
        Me.Path_Base.Name = "Path_Base"
        Me.Path_Base.Size = New System.Drawing.Size(290, 20)
        Me.Path_Base.TabIndex = 15
        Me.Path_Base.Text = ""
        Me.ToolTips.SetToolTip(Me.Path_Base, "The folder that replaces *base* in the folder boxes")
        '
        'ButtonChooseBase
        '
        Me.ButtonChooseBase.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ButtonChooseBase.Location = New System.Drawing.Point(842, 19)
        Me.ButtonChooseBase.Name = "ButtonChooseBase"
        Me.ButtonChooseBase.Size = New System.Drawing.Size(54, 23)
        Me.ButtonChooseBase.TabIndex = 16
        Me.ButtonChooseBase.Text = "Choose"
        Me.ButtonChooseBase.UseVisualStyleBackColor = True
        '
        'Label_Path_2D
        '
        Me.Label_Path_2D.AutoSize = True
        Me.Label_Path_2D.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label_Path_2D.Location = New System.Drawing.Point(548, 46)
        Me.Label_Path_2D.Name = "Label_Path_2D"
        Me.Label_Path_2D.Size = New System.Drawing.Size(100, 13)
        Me.Label_Path_2D.TabIndex = 17
        Me.Label_Path_2D.Text = "2D covers folder"
        '
        'Path_2D
        '
        Me.Path_2D.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Path_2D.Location = New System.Drawing.Point(548, 62)
        Me.Path_2D.Name = "Path_2D"
        Me.Path_2D.Size = New System.Drawing.Size(290, 20)
        Me.Path_2D.TabIndex = 18
        Me.Path_2D.Text = "*base*\2d"
        Me.ToolTips.SetToolTip(Me.Path_2D, "Folder the covers are saved to; *base* stands for the base folder")
        '
        'ButtonChoose2D
        '
        Me.ButtonChoose2D.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ButtonChoose2D.Location = New System.Drawing.Point(842, 61)
        Me.ButtonChoose2D.Name = "ButtonChoose2D"
        Me.ButtonChoose2D.Size = New System.Drawing.Size(54, 23)
        Me.ButtonChoose2D.TabIndex = 19
        Me.ButtonChoose2D.Text = "Choose"
        Me.ButtonChoose2D.UseVisualStyleBackColor = True
        '
        'Label_Path_3D
        '
        Me.Label_Path_3D.AutoSize = True
        Me.Label_Path_3D.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label_Path_3D.Location = New System.Drawing.Point(548, 88)
        Me.Label_Path_3D.Name = "Label_Path_3D"
        Me.Label_Path_3D.Size = New System.Drawing.Size(100, 13)
        Me.Label_Path_3D.TabIndex = 20
        Me.Label_Path_3D.Text = "3D covers folder"
        '
        'Path_3D
        '
        Me.Path_3D.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Path_3D.Location = New System.Drawing.Point(548, 104)
        Me.Path_3D.Name = "Path_3D"
        Me.Path_3D.Size = New System.Drawing.Size(290, 20)
        Me.Path_3D.TabIndex = 21
        Me.Path_3D.Text = "*base*\3d"
        Me.ToolTips.SetToolTip(Me.Path_3D, "Folder the covers are saved to; *base* stands for the base folder")
        '
        'ButtonChoose3D
        '
        Me.ButtonChoose3D.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ButtonChoose3D.Location = New System.Drawing.Point(842, 103)
        Me.ButtonChoose3D.Name = "ButtonChoose3D"
        Me.ButtonChoose3D.Size = New System.Drawing.Size(54, 23)
        Me.ButtonChoose3D.TabIndex = 22
        Me.ButtonChoose3D.Text = "Choose"
        Me.ButtonChoose3D.UseVisualStyleBackColor = True
        '
        'Label_Path_Disc
        '
        Me.Label_Path_Disc.AutoSize = True
        Me.Label_Path_Disc.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label_Path_Disc.Location = New System.Drawing.Point(548, 130)
        Me.Label_Path_Disc.Name = "Label_Path_Disc"
        Me.Label_Path_Disc.Size = New System.Drawing.Size(112, 13)
        Me.Label_Path_Disc.TabIndex = 23
        Me.Label_Path_Disc.Text = "Disc covers folder"
        '
        'Path_Disc
        '
        Me.Path_Disc.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Path_Disc.Location = New System.Drawing.Point(548, 146)
        Me.Path_Disc.Name = "Path_Disc"
        Me.Path_Disc.Size = New System.Drawing.Size(290, 20)
        Me.Path_Disc.TabIndex = 24
        Me.Path_Disc.Text = "*base*\disc"
        Me.ToolTips.SetToolTip(Me.Path_Disc, "Folder the covers are saved to; *base* stands for the base folder")
        '
        'ButtonChooseDisc
        '
        Me.ButtonChooseDisc.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ButtonChooseDisc.Location = New System.Drawing.Point(842, 145)
        Me.ButtonChooseDisc.Name = "ButtonChooseDisc"
        Me.ButtonChooseDisc.Size = New System.Drawing.Size(54, 23)
        Me.ButtonChooseDisc.TabIndex = 25
        Me.ButtonChooseDisc.Text = "Choose"
        Me.ButtonChooseDisc.UseVisualStyleBackColor = True
        '
        'Label_Path_Full
        '
        Me.Label_Path_Full.AutoSize = True
        Me.Label_Path_Full.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label_Path_Full.Location = New System.Drawing.Point(548, 172)
        Me.Label_Path_Full.Name = "Label_Path_Full"
        Me.Label_Path_Full.Size = New System.Drawing.Size(112, 13)
        Me.Label_Path_Full.TabIndex = 26
        Me.Label_Path_Full.Text = "Full covers folder"
        '
        'Path_Full
        '
        Me.Path_Full.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Path_Full.Location = New System.Drawing.Point(548, 188)
        Me.Path_Full.Name = "Path_Full"
        Me.Path_Full.Size = New System.Drawing.Size(290, 20)
        Me.Path_Full.TabIndex = 27
        Me.Path_Full.Text = "*base*\full"
        Me.ToolTips.SetToolTip(Me.Path_Full, "Folder the covers are saved to; *base* stands for the base folder")
        '
        'ButtonChooseFull
        '
        Me.ButtonChooseFull.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ButtonChooseFull.Location = New System.Drawing.Point(842, 187)
        Me.ButtonChooseFull.Name = "ButtonChooseFull"
        Me.ButtonChooseFull.Size = New System.Drawing.Size(54, 23)
        Me.ButtonChooseFull.TabIndex = 28
        Me.ButtonChooseFull.Text = "Choose"
        Me.ButtonChooseFull.UseVisualStyleBackColor = True
        '
        'Label_URL_2D
        '
        Me.Label_URL_2D.AutoSize = True
        Me.Label_URL_2D.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label_URL_2D.Location = New System.Drawing.Point(548, 214)
        Me.Label_URL_2D.Name = "Label_URL_2D"
        Me.Label_URL_2D.Size = New System.Drawing.Size(82, 13)
        Me.Label_URL_2D.TabIndex = 29
        Me.Label_URL_2D.Text = "2D covers URL"
        '
        'URL_2D
        '
        Me.URL_2D.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.URL_2D.Location = New System.Drawing.Point(548, 230)
        Me.URL_2D.Name = "URL_2D"
        Me.URL_2D.Size = New System.Drawing.Size(348, 20)
        Me.URL_2D.TabIndex = 30
        Me.URL_2D.Text = "http://127.0.0.1:8080/2d/{CC}/{ID}.png"
        Me.ToolTips.SetToolTip(Me.URL_2D, "{ID} is replaced by the game ID, {CC} by the country code")
        '
        'Label_URL_3D
        '
        Me.Label_URL_3D.AutoSize = True
        Me.Label_URL_3D.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label_URL_3D.Location = New System.Drawing.Point(548, 256)
        Me.Label_URL_3D.Name = "Label_URL_3D"
        Me.Label_URL_3D.Size = New System.Drawing.Size(82, 13)
        Me.Label_URL_3D.TabIndex = 31
        Me.Label_URL_3D.Text = "3D covers URL"
        '
        'URL_3D
        '
        Me.URL_3D.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.URL_3D.Location = New System.Drawing.Point(548, 272)
        Me.URL_3D.Name = "URL_3D"
        Me.URL_3D.Size = New System.Drawing.Size(348, 20)
        Me.URL_3D.TabIndex = 32
        Me.URL_3D.Text = "http://127.0.0.1:8080/3d/{CC}/{ID}.png"
        Me.ToolTips.SetToolTip(Me.URL_3D, "{ID} is replaced by the game ID, {CC} by the country code")
        '
        'Label_URL_Disc
        '
        Me.Label_URL_Disc.AutoSize = True
        Me.Label_URL_Disc.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label_URL_Disc.Location = New System.Drawing.Point(548, 298)
        Me.Label_URL_Disc.Name = "Label_URL_Disc"
        Me.Label_URL_Disc.Size = New System.Drawing.Size(94, 13)
        Me.Label_URL_Disc.TabIndex = 33
        Me.Label_URL_Disc.Text = "Disc covers URL"
        '
        'URL_Disc
        '
        Me.URL_Disc.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.URL_Disc.Location = New System.Drawing.Point(548, 314)
        Me.URL_Disc.Name = "URL_Disc"
        Me.URL_Disc.Size = New System.Drawing.Size(348, 20)
        Me.URL_Disc.TabIndex = 34
        Me.URL_Disc.Text = "http://127.0.0.1:8080/disc/{CC}/{ID}.png"
        Me.ToolTips.SetToolTip(Me.URL_Disc, "{ID} is replaced by the game ID, {CC} by the country code")
        '
        'Label_URL_Full
        '
        Me.Label_URL_Full.AutoSize = True
        Me.Label_URL_Full.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label_URL_Full.Location = New System.Drawing.Point(548, 340)
        Me.Label_URL_Full.Name = "Label_URL_Full"
        Me.Label_URL_Full.Size = New System.Drawing.Size(94, 13)
        Me.Label_URL_Full.TabIndex = 35
        Me.Label_URL_Full.Text = "Full covers URL"
        '
        'URL_Full
        '
        Me.URL_Full.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.URL_Full.Location = New System.Drawing.Point(548, 356)
        Me.URL_Full.Name = "URL_Full"
        Me.URL_Full.Size = New System.Drawing.Size(348, 20)
        Me.URL_Full.TabIndex = 36
        Me.URL_Full.Text = "http://127.0.0.1:8080/full/{CC}/{ID}.png"
        Me.ToolTips.SetToolTip(Me.URL_Full, "{ID} is replaced by the game ID, {CC} by the country code")
        '
        'Label_CC
        '
        Me.Label_CC.AutoSize = True
        Me.Label_CC.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label_CC.Location = New System.Drawing.Point(548, 386)
        Me.Label_CC.Name = "Label_CC"
        Me.Label_CC.Size = New System.Drawing.Size(118, 13)
        Me.Label_CC.TabIndex = 37
        Me.Label_CC.Text = "Country code ({CC})"
        '
        'CC
        '
        Me.CC.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CC.Location = New System.Drawing.Point(672, 382)
        Me.CC.Name = "CC"
        Me.CC.Size = New System.Drawing.Size(40, 20)
        Me.CC.TabIndex = 38
        Me.CC.Text = "EN"
        '
        'Panel2
        '
        Me.Panel2.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Panel2.Controls.Add(Me.Type_Full)
        Me.Panel2.Controls.Add(Me.Type_Disc)
        Me.Panel2.Controls.Add(Me.Type_3D)
        Me.Panel2.Controls.Add(Me.Type_2D)
        Me.Panel2.Controls.Add(Me.Label_Types)
        Me.Panel2.Location = New System.Drawing.Point(548, 408)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(348, 24)
        Me.Panel2.TabIndex = 39
        '
        'Label_Types
        '
        Me.Label_Types.AutoSize = True
        Me.Label_Types.Location = New System.Drawing.Point(0, 4)
        Me.Label_Types.Name = "Label_Types"
        Me.Label_Types.Size = New System.Drawing.Size(40, 13)
        Me.Label_Types.TabIndex = 40
        Me.Label_Types.Text = "Types:"
        '
        'Type_2D
        '
        Me.Type_2D.AutoSize = True
        Me.Type_2D.Checked = True
        Me.Type_2D.CheckState = System.Windows.Forms.CheckState.Checked
        Me.Type_2D.Location = New System.Drawing.Point(70, 2)
        Me.Type_2D.Name = "Type_2D"
        Me.Type_2D.Size = New System.Drawing.Size(38, 17)
        Me.Type_2D.TabIndex = 41
        Me.Type_2D.Text = "2D"
        Me.Type_2D.UseVisualStyleBackColor = True
        '
        'Type_3D
        '
        Me.Type_3D.AutoSize = True
        Me.Type_3D.Checked = True
        Me.Type_3D.CheckState = System.Windows.Forms.CheckState.Checked
        Me.Type_3D.Location = New System.Drawing.Point(130, 2)
        Me.Type_3D.Name = "Type_3D"
        Me.Type_3D.Size = New System.Drawing.Size(38, 17)
        Me.Type_3D.TabIndex = 42
        Me.Type_3D.Text = "3D"
        Me.Type_3D.UseVisualStyleBackColor = True
        '
        'Type_Disc
        '
        Me.Type_Disc.AutoSize = True
        Me.Type_Disc.Checked = True
        Me.Type_Disc.CheckState = System.Windows.Forms.CheckState.Checked
        Me.Type_Disc.Location = New System.Drawing.Point(190, 2)
        Me.Type_Disc.Name = "Type_Disc"
        Me.Type_Disc.Size = New System.Drawing.Size(52, 17)
        Me.Type_Disc.TabIndex = 43
        Me.Type_Disc.Text = "Disc"
        Me.Type_Disc.UseVisualStyleBackColor = True
        '
        'Type_Full
        '
        Me.Type_Full.AutoSize = True
        Me.Type_Full.Checked = True
        Me.Type_Full.CheckState = System.Windows.Forms.CheckState.Checked
        Me.Type_Full.Location = New System.Drawing.Point(260, 2)
        Me.Type_Full.Name = "Type_Full"
        Me.Type_Full.Size = New System.Drawing.Size(52, 17)
        Me.Type_Full.TabIndex = 44
        Me.Type_Full.Text = "Full"
        Me.Type_Full.UseVisualStyleBackColor = True
        '
        'Panel1
        '
        Me.Panel1.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Panel1.Controls.Add(Me.Mode_All)
        Me.Panel1.Controls.Add(Me.Mode_Missing)
        Me.Panel1.Controls.Add(Me.Label_Mode)
        Me.Panel1.Location = New System.Drawing.Point(548, 434)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(348, 24)
        Me.Panel1.TabIndex = 45
        '
        'Label_Mode
        '
        Me.Label_Mode.AutoSize = True
        Me.Label_Mode.Location = New System.Drawing.Point(0, 4)
        Me.Label_Mode.Name = "Label_Mode"
        Me.Label_Mode.Size = New System.Drawing.Size(58, 13)
        Me.Label_Mode.TabIndex = 46
        Me.Label_Mode.Text = "Download:"
        '
        'Mode_Missing
        '
        Me.Mode_Missing.AutoSize = True
        Me.Mode_Missing.Checked = True
        Me.Mode_Missing.Location = New System.Drawing.Point(70, 2)
        Me.Mode_Missing.Name = "Mode_Missing"
        Me.Mode_Missing.Size = New System.Drawing.Size(108, 17)
        Me.Mode_Missing.TabIndex = 47
        Me.Mode_Missing.Text = "Missing only"
        Me.Mode_Missing.TabStop = True
        Me.Mode_Missing.UseVisualStyleBackColor = True
        '
        'Mode_All
        '
        Me.Mode_All.AutoSize = True
        Me.Mode_All.Location = New System.Drawing.Point(190, 2)
        Me.Mode_All.Name = "Mode_All"
        Me.Mode_All.Size = New System.Drawing.Size(45, 17)
        Me.Mode_All.TabIndex = 48
        Me.Mode_All.Text = "All"
        Me.Mode_All.TabStop = True
        Me.Mode_All.UseVisualStyleBackColor = True
        '
        'ButtonAddTxt
        '
        Me.ButtonAddTxt.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ButtonAddTxt.Location = New System.Drawing.Point(548, 464)
        Me.ButtonAddTxt.Name = "ButtonAddTxt"
        Me.ButtonAddTxt.Size = New System.Drawing.Size(114, 23)
        Me.ButtonAddTxt.TabIndex = 49
        Me.ButtonAddTxt.Text = "Add titles.txt"
        Me.ButtonAddTxt.UseVisualStyleBackColor = True
        '
        'ButtonAddFolder
        '
        Me.ButtonAddFolder.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ButtonAddFolder.Location = New System.Drawing.Point(665, 464)
        Me.ButtonAddFolder.Name = "ButtonAddFolder"
        Me.ButtonAddFolder.Size = New System.Drawing.Size(114, 23)
        Me.ButtonAddFolder.TabIndex = 50
        Me.ButtonAddFolder.Text = "Add folder"
        Me.ButtonAddFolder.UseVisualStyleBackColor = True
        '
        'ButtonRemove
        '
        Me.ButtonRemove.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ButtonRemove.Location = New System.Drawing.Point(782, 464)
        Me.ButtonRemove.Name = "ButtonRemove"
        Me.ButtonRemove.Size = New System.Drawing.Size(114, 23)
        Me.ButtonRemove.TabIndex = 51
        Me.ButtonRemove.Text = "Remove"
        Me.ButtonRemove.UseVisualStyleBackColor = True
        '
        'ButtonAll
        '
        Me.ButtonAll.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ButtonAll.Location = New System.Drawing.Point(548, 492)
        Me.ButtonAll.Name = "ButtonAll"
        Me.ButtonAll.Size = New System.Drawing.Size(114, 23)
        Me.ButtonAll.TabIndex = 52
        Me.ButtonAll.Text = "Download All"
        Me.ButtonAll.UseVisualStyleBackColor = True
        '
        'ButtonSelected
        '
        Me.ButtonSelected.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ButtonSelected.Location = New System.Drawing.Point(665, 492)
        Me.ButtonSelected.Name = "ButtonSelected"
        Me.ButtonSelected.Size = New System.Drawing.Size(114, 23)
        Me.ButtonSelected.TabIndex = 53
        Me.ButtonSelected.Text = "Download Selected"
        Me.ButtonSelected.UseVisualStyleBackColor = True
        '
        'ButtonReset
        '
        Me.ButtonReset.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ButtonReset.Location = New System.Drawing.Point(782, 492)
        Me.ButtonReset.Name = "ButtonReset"
        Me.ButtonReset.Size = New System.Drawing.Size(114, 23)
        Me.ButtonReset.TabIndex = 54
        Me.ButtonReset.Text = "Reset"
        Me.ButtonReset.UseVisualStyleBackColor = True
        '
        'ButtonDeleteSelected
        '
        Me.ButtonDeleteSelected.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ButtonDeleteSelected.Location = New System.Drawing.Point(548, 520)
        Me.ButtonDeleteSelected.Name = "ButtonDeleteSelected"
        Me.ButtonDeleteSelected.Size = New System.Drawing.Size(114, 23)
        Me.ButtonDeleteSelected.TabIndex = 55
        Me.ButtonDeleteSelected.Text = "Delete Selected"
        Me.ButtonDeleteSelected.UseVisualStyleBackColor = True
        '
        'ButtonDeleteSurplus
        '
        Me.ButtonDeleteSurplus.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ButtonDeleteSurplus.Location = New System.Drawing.Point(665, 520)
        Me.ButtonDeleteSurplus.Name = "ButtonDeleteSurplus"
        Me.ButtonDeleteSurplus.Size = New System.Drawing.Size(114, 23)
        Me.ButtonDeleteSurplus.TabIndex = 56
        Me.ButtonDeleteSurplus.Text = "Delete Surplus"
        Me.ButtonDeleteSurplus.UseVisualStyleBackColor = True
        '
        'ButtonExit
        '
        Me.ButtonExit.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ButtonExit.Location = New System.Drawing.Point(782, 520)
        Me.ButtonExit.Name = "ButtonExit"
        Me.ButtonExit.Size = New System.Drawing.Size(114, 23)
        Me.ButtonExit.TabIndex = 57
        Me.ButtonExit.Text = "Exit"
        Me.ButtonExit.UseVisualStyleBackColor = True
        '
        'Prog
        '
        Me.Prog.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Prog.Location = New System.Drawing.Point(548, 548)
        Me.Prog.Name = "Prog"
        Me.Prog.Size = New System.Drawing.Size(348, 20)
        Me.Prog.TabIndex = 58
        Me.Prog.Visible = False
        '
        'OpenFileDialogTitles
        '
        Me.OpenFileDialogTitles.FileName = "titles.txt"
        Me.OpenFileDialogTitles.Filter = "Text files|*.txt|All files|*.*"
        '
        'ToolTips
        '
        Me.ToolTips.AutomaticDelay = 1000
        '
        'Dialog2
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.ClientSize = New System.Drawing.Size(900, 580)
        Me.Controls.Add(Me.Prog)
        Me.Controls.Add(Me.ButtonExit)
        Me.Controls.Add(Me.ButtonDeleteSurplus)
        Me.Controls.Add(Me.ButtonDeleteSelected)
        Me.Controls.Add(Me.ButtonReset)
        Me.Controls.Add(Me.ButtonSelected)
        Me.Controls.Add(Me.ButtonAll)
        Me.Controls.Add(Me.ButtonRemove)
        Me.Controls.Add(Me.ButtonAddFolder)
        Me.Controls.Add(Me.ButtonAddTxt)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.Panel2)
        Me.Controls.Add(Me.CC)
        Me.Controls.Add(Me.Label_CC)
        Me.Controls.Add(Me.URL_Full)
        Me.Controls.Add(Me.Label_URL_Full)
        Me.Controls.Add(Me.URL_Disc)
        Me.Controls.Add(Me.Label_URL_Disc)
        Me.Controls.Add(Me.URL_3D)
        Me.Controls.Add(Me.Label_URL_3D)
        Me.Controls.Add(Me.URL_2D)
        Me.Controls.Add(Me.Label_URL_2D)
        Me.Controls.Add(Me.ButtonChooseFull)
        Me.Controls.Add(Me.Path_Full)
        Me.Controls.Add(Me.Label_Path_Full)
        Me.Controls.Add(Me.ButtonChooseDisc)
        Me.Controls.Add(Me.Path_Disc)
        Me.Controls.Add(Me.Label_Path_Disc)
        Me.Controls.Add(Me.ButtonChoose3D)
        Me.Controls.Add(Me.Path_3D)
        Me.Controls.Add(Me.Label_Path_3D)
        Me.Controls.Add(Me.ButtonChoose2D)
        Me.Controls.Add(Me.Path_2D)
        Me.Controls.Add(Me.Label_Path_2D)
        Me.Controls.Add(Me.ButtonChooseBase)
        Me.Controls.Add(Me.Path_Base)
        Me.Controls.Add(Me.Label_Path_Base)
        Me.Controls.Add(Me.FixFullRes)
        Me.Controls.Add(Me.Label_MissFull)
        Me.Controls.Add(Me.Image_full)
        Me.Controls.Add(Me.Label_full)
        Me.Controls.Add(Me.Label_MissDisc)
        Me.Controls.Add(Me.Image_disc)
        Me.Controls.Add(Me.Label_Disc)
        Me.Controls.Add(Me.Label_Miss3D)
        Me.Controls.Add(Me.Image_3D)
        Me.Controls.Add(Me.Label_3D)
        Me.Controls.Add(Me.Label_Miss2D)
        Me.Controls.Add(Me.Image_2D)
        Me.Controls.Add(Me.Label_2D)
        Me.Controls.Add(Me.games)
        Me.KeyPreview = True
        Me.MinimumSize = New System.Drawing.Size(916, 618)
        Me.Name = "Dialog2"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Covers Wizard"
        CType(Me.games, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Image_2D, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Image_3D, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Image_disc, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Image_full, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.Panel2.ResumeLayout(False)
        Me.Panel2.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()
    End Sub
End Class