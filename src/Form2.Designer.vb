<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Form2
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Form2))
        Me.RandomIDBtn = New System.Windows.Forms.Button()
        Me.npTitleTBox = New System.Windows.Forms.TextBox()
        Me.npTitleLabel = New System.Windows.Forms.Label()
        Me.titleTBox = New System.Windows.Forms.TextBox()
        Me.titleLabel = New System.Windows.Forms.Label()
        Me.createBtn = New System.Windows.Forms.Button()
        Me.IconTBox = New System.Windows.Forms.TextBox()
        Me.iconBtn = New System.Windows.Forms.Button()
        Me.iconLabel = New System.Windows.Forms.Label()
        Me.splashTBox = New System.Windows.Forms.TextBox()
        Me.bgBtn = New System.Windows.Forms.Button()
        Me.splashLabel = New System.Windows.Forms.Label()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.TabControl1 = New System.Windows.Forms.TabControl()
        Me.TabPage1 = New System.Windows.Forms.TabPage()
        Me.BackportCheck = New System.Windows.Forms.CheckBox()
        Me.miscLabel = New System.Windows.Forms.Label()
        Me.cartridgeLabel = New System.Windows.Forms.Label()
        Me.CartComboBox = New System.Windows.Forms.ComboBox()
        Me.HideOptionsCheck = New System.Windows.Forms.CheckBox()
        Me.DiscLabel = New System.Windows.Forms.Label()
        Me.SelDiscBtn = New System.Windows.Forms.Button()
        Me.DiscTBox = New System.Windows.Forms.TextBox()
        Me.TabPage6 = New System.Windows.Forms.TabPage()
        Me.Label23 = New System.Windows.Forms.Label()
        Me.SelDisc4Btn = New System.Windows.Forms.Button()
        Me.Disc4TBox = New System.Windows.Forms.TextBox()
        Me.Label22 = New System.Windows.Forms.Label()
        Me.SelDisc3Btn = New System.Windows.Forms.Button()
        Me.Disc3TBox = New System.Windows.Forms.TextBox()
        Me.Label21 = New System.Windows.Forms.Label()
        Me.SelDisc2Btn = New System.Windows.Forms.Button()
        Me.Disc2TBox = New System.Windows.Forms.TextBox()
        Me.TabPage2 = New System.Windows.Forms.TabPage()
        Me.configHintLabel = New System.Windows.Forms.Label()
        Me.EnableScanlinesCheck = New System.Windows.Forms.CheckBox()
        Me.EnableWidescreenCheck = New System.Windows.Forms.CheckBox()
        Me.graphicsLabel = New System.Windows.Forms.Label()
        Me.TrueTranspCheck = New System.Windows.Forms.CheckBox()
        Me.SelConfigBtn = New System.Windows.Forms.Button()
        Me.configTBox = New System.Windows.Forms.TextBox()
        Me.iniConfiglabel = New System.Windows.Forms.Label()
        Me.TabPage3 = New System.Windows.Forms.TabPage()
        Me.Border4Label = New System.Windows.Forms.Label()
        Me.Border3Label = New System.Windows.Forms.Label()
        Me.SelBorder4Btn = New System.Windows.Forms.Button()
        Me.Border4TBox = New System.Windows.Forms.TextBox()
        Me.SelBorder3Btn = New System.Windows.Forms.Button()
        Me.Border3TBox = New System.Windows.Forms.TextBox()
        Me.SelBorder2Btn = New System.Windows.Forms.Button()
        Me.Border2TBox = New System.Windows.Forms.TextBox()
        Me.SelBorder1Btn = New System.Windows.Forms.Button()
        Me.Border1TBox = New System.Windows.Forms.TextBox()
        Me.Border2Label = New System.Windows.Forms.Label()
        Me.Border1Label = New System.Windows.Forms.Label()
        Me.TabPage4 = New System.Windows.Forms.TabPage()
        Me.GuideHintLabel = New System.Windows.Forms.Label()
        Me.Guide3Label = New System.Windows.Forms.Label()
        Me.SelGuide3Btn = New System.Windows.Forms.Button()
        Me.Guide3TBox = New System.Windows.Forms.TextBox()
        Me.SelGuide2Btn = New System.Windows.Forms.Button()
        Me.Guide2TBox = New System.Windows.Forms.TextBox()
        Me.SelGuide1Btn = New System.Windows.Forms.Button()
        Me.Guide1TBox = New System.Windows.Forms.TextBox()
        Me.Guide2Label = New System.Windows.Forms.Label()
        Me.Guide1Label = New System.Windows.Forms.Label()
        Me.TabPage5 = New System.Windows.Forms.TabPage()
        Me.BuildLabel = New System.Windows.Forms.Label()
        Me.DebugDontCompressCheck = New System.Windows.Forms.CheckBox()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.DebugExternalEmuCheck = New System.Windows.Forms.CheckBox()
        Me.DebugRegionComboBox = New System.Windows.Forms.ComboBox()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.DebugPauseCheck = New System.Windows.Forms.CheckBox()
        Me.AboutTab = New System.Windows.Forms.TabPage()
        Me.LangComboBox = New System.Windows.Forms.ComboBox()
        Me.CreditsLabel = New System.Windows.Forms.Label()
        Me.iconBox = New System.Windows.Forms.PictureBox()
        Me.PictureBox2 = New System.Windows.Forms.PictureBox()
        Me.OpenCueDialog = New System.Windows.Forms.OpenFileDialog()
        Me.OpenImageDialog = New System.Windows.Forms.OpenFileDialog()
        Me.OpenConfigDialog = New System.Windows.Forms.OpenFileDialog()
        Me.SelectPKGDir = New System.Windows.Forms.FolderBrowserDialog()
        Me.OpenTexDialog = New System.Windows.Forms.OpenFileDialog()
        Me.KofiBtn = New System.Windows.Forms.PictureBox()
        Me.pleaseWaitLabel = New System.Windows.Forms.Label()
        Me.GroupBox1.SuspendLayout()
        Me.TabControl1.SuspendLayout()
        Me.TabPage1.SuspendLayout()
        Me.TabPage6.SuspendLayout()
        Me.TabPage2.SuspendLayout()
        Me.TabPage3.SuspendLayout()
        Me.TabPage4.SuspendLayout()
        Me.TabPage5.SuspendLayout()
        Me.AboutTab.SuspendLayout()
        CType(Me.iconBox, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.KofiBtn, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'RandomIDBtn
        '
        Me.RandomIDBtn.Location = New System.Drawing.Point(340, 68)
        Me.RandomIDBtn.Name = "RandomIDBtn"
        Me.RandomIDBtn.Size = New System.Drawing.Size(75, 23)
        Me.RandomIDBtn.TabIndex = 166
        Me.RandomIDBtn.Text = "Randomize"
        Me.RandomIDBtn.UseVisualStyleBackColor = True
        Me.RandomIDBtn.Visible = False
        '
        'npTitleTBox
        '
        Me.npTitleTBox.Location = New System.Drawing.Point(65, 70)
        Me.npTitleTBox.MaxLength = 9
        Me.npTitleTBox.Name = "npTitleTBox"
        Me.npTitleTBox.Size = New System.Drawing.Size(269, 20)
        Me.npTitleTBox.TabIndex = 161
        Me.npTitleTBox.Text = "STRN00001"
        '
        'npTitleLabel
        '
        Me.npTitleLabel.Location = New System.Drawing.Point(1, 73)
        Me.npTitleLabel.Name = "npTitleLabel"
        Me.npTitleLabel.Size = New System.Drawing.Size(58, 13)
        Me.npTitleLabel.TabIndex = 162
        Me.npTitleLabel.Text = "NP Title:"
        Me.npTitleLabel.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'titleTBox
        '
        Me.titleTBox.Location = New System.Drawing.Point(65, 96)
        Me.titleTBox.MaxLength = 64
        Me.titleTBox.Name = "titleTBox"
        Me.titleTBox.Size = New System.Drawing.Size(269, 20)
        Me.titleTBox.TabIndex = 163
        Me.titleTBox.Text = "Sega Saturn Game"
        '
        'titleLabel
        '
        Me.titleLabel.Location = New System.Drawing.Point(9, 99)
        Me.titleLabel.Name = "titleLabel"
        Me.titleLabel.Size = New System.Drawing.Size(50, 13)
        Me.titleLabel.TabIndex = 164
        Me.titleLabel.Text = "Title:"
        Me.titleLabel.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'createBtn
        '
        Me.createBtn.BackColor = System.Drawing.SystemColors.ControlLight
        Me.createBtn.Location = New System.Drawing.Point(340, 94)
        Me.createBtn.Name = "createBtn"
        Me.createBtn.Size = New System.Drawing.Size(75, 23)
        Me.createBtn.TabIndex = 165
        Me.createBtn.Text = "Create fPKG"
        Me.createBtn.UseVisualStyleBackColor = False
        '
        'IconTBox
        '
        Me.IconTBox.Location = New System.Drawing.Point(65, 16)
        Me.IconTBox.Name = "IconTBox"
        Me.IconTBox.ReadOnly = True
        Me.IconTBox.Size = New System.Drawing.Size(269, 20)
        Me.IconTBox.TabIndex = 167
        Me.IconTBox.Text = "Default"
        '
        'iconBtn
        '
        Me.iconBtn.Location = New System.Drawing.Point(340, 14)
        Me.iconBtn.Name = "iconBtn"
        Me.iconBtn.Size = New System.Drawing.Size(75, 23)
        Me.iconBtn.TabIndex = 168
        Me.iconBtn.Text = "Select"
        Me.iconBtn.UseVisualStyleBackColor = True
        '
        'iconLabel
        '
        Me.iconLabel.Location = New System.Drawing.Point(6, 19)
        Me.iconLabel.Name = "iconLabel"
        Me.iconLabel.Size = New System.Drawing.Size(53, 13)
        Me.iconLabel.TabIndex = 169
        Me.iconLabel.Text = "Icon:"
        Me.iconLabel.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'splashTBox
        '
        Me.splashTBox.Location = New System.Drawing.Point(65, 42)
        Me.splashTBox.Name = "splashTBox"
        Me.splashTBox.ReadOnly = True
        Me.splashTBox.Size = New System.Drawing.Size(269, 20)
        Me.splashTBox.TabIndex = 170
        Me.splashTBox.Text = "Default"
        '
        'bgBtn
        '
        Me.bgBtn.Location = New System.Drawing.Point(340, 40)
        Me.bgBtn.Name = "bgBtn"
        Me.bgBtn.Size = New System.Drawing.Size(75, 23)
        Me.bgBtn.TabIndex = 171
        Me.bgBtn.Text = "Select"
        Me.bgBtn.UseVisualStyleBackColor = True
        '
        'splashLabel
        '
        Me.splashLabel.Location = New System.Drawing.Point(6, 45)
        Me.splashLabel.Name = "splashLabel"
        Me.splashLabel.Size = New System.Drawing.Size(53, 13)
        Me.splashLabel.TabIndex = 172
        Me.splashLabel.Text = "Splash:"
        Me.splashLabel.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.iconLabel)
        Me.GroupBox1.Controls.Add(Me.IconTBox)
        Me.GroupBox1.Controls.Add(Me.titleLabel)
        Me.GroupBox1.Controls.Add(Me.createBtn)
        Me.GroupBox1.Controls.Add(Me.iconBtn)
        Me.GroupBox1.Controls.Add(Me.titleTBox)
        Me.GroupBox1.Controls.Add(Me.npTitleLabel)
        Me.GroupBox1.Controls.Add(Me.splashTBox)
        Me.GroupBox1.Controls.Add(Me.npTitleTBox)
        Me.GroupBox1.Controls.Add(Me.bgBtn)
        Me.GroupBox1.Controls.Add(Me.RandomIDBtn)
        Me.GroupBox1.Controls.Add(Me.splashLabel)
        Me.GroupBox1.Location = New System.Drawing.Point(146, 151)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(427, 134)
        Me.GroupBox1.TabIndex = 173
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "PKG Info"
        '
        'TabControl1
        '
        Me.TabControl1.Controls.Add(Me.TabPage1)
        Me.TabControl1.Controls.Add(Me.TabPage6)
        Me.TabControl1.Controls.Add(Me.TabPage2)
        Me.TabControl1.Controls.Add(Me.TabPage3)
        Me.TabControl1.Controls.Add(Me.TabPage4)
        Me.TabControl1.Controls.Add(Me.TabPage5)
        Me.TabControl1.Controls.Add(Me.AboutTab)
        Me.TabControl1.Location = New System.Drawing.Point(12, 12)
        Me.TabControl1.Name = "TabControl1"
        Me.TabControl1.SelectedIndex = 0
        Me.TabControl1.Size = New System.Drawing.Size(439, 133)
        Me.TabControl1.TabIndex = 173
        '
        'TabPage1
        '
        Me.TabPage1.BackColor = System.Drawing.Color.Silver
        Me.TabPage1.Controls.Add(Me.BackportCheck)
        Me.TabPage1.Controls.Add(Me.miscLabel)
        Me.TabPage1.Controls.Add(Me.cartridgeLabel)
        Me.TabPage1.Controls.Add(Me.CartComboBox)
        Me.TabPage1.Controls.Add(Me.HideOptionsCheck)
        Me.TabPage1.Controls.Add(Me.DiscLabel)
        Me.TabPage1.Controls.Add(Me.SelDiscBtn)
        Me.TabPage1.Controls.Add(Me.DiscTBox)
        Me.TabPage1.Location = New System.Drawing.Point(4, 22)
        Me.TabPage1.Name = "TabPage1"
        Me.TabPage1.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage1.Size = New System.Drawing.Size(431, 107)
        Me.TabPage1.TabIndex = 0
        Me.TabPage1.Text = "General"
        '
        'BackportCheck
        '
        Me.BackportCheck.AutoSize = True
        Me.BackportCheck.Location = New System.Drawing.Point(195, 69)
        Me.BackportCheck.Name = "BackportCheck"
        Me.BackportCheck.Size = New System.Drawing.Size(113, 17)
        Me.BackportCheck.TabIndex = 187
        Me.BackportCheck.Text = "FW 5.05 Backport"
        Me.BackportCheck.UseVisualStyleBackColor = True
        '
        'miscLabel
        '
        Me.miscLabel.Location = New System.Drawing.Point(9, 70)
        Me.miscLabel.Name = "miscLabel"
        Me.miscLabel.Size = New System.Drawing.Size(55, 13)
        Me.miscLabel.TabIndex = 186
        Me.miscLabel.Text = "Misc:"
        Me.miscLabel.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'cartridgeLabel
        '
        Me.cartridgeLabel.Location = New System.Drawing.Point(9, 45)
        Me.cartridgeLabel.Name = "cartridgeLabel"
        Me.cartridgeLabel.Size = New System.Drawing.Size(55, 13)
        Me.cartridgeLabel.TabIndex = 184
        Me.cartridgeLabel.Text = "Cartridge:"
        Me.cartridgeLabel.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'CartComboBox
        '
        Me.CartComboBox.FormattingEnabled = True
        Me.CartComboBox.Items.AddRange(New Object() {"None", "Backup RAM Cartridge", "1MB RAM Cartridge", "4MB RAM Cartridge"})
        Me.CartComboBox.Location = New System.Drawing.Point(70, 42)
        Me.CartComboBox.Name = "CartComboBox"
        Me.CartComboBox.Size = New System.Drawing.Size(269, 21)
        Me.CartComboBox.TabIndex = 183
        Me.CartComboBox.Text = "1MB RAM Cartridge"
        '
        'HideOptionsCheck
        '
        Me.HideOptionsCheck.AutoSize = True
        Me.HideOptionsCheck.Location = New System.Drawing.Point(70, 69)
        Me.HideOptionsCheck.Name = "HideOptionsCheck"
        Me.HideOptionsCheck.Size = New System.Drawing.Size(108, 17)
        Me.HideOptionsCheck.TabIndex = 185
        Me.HideOptionsCheck.Text = "Hide Options Box"
        Me.HideOptionsCheck.UseVisualStyleBackColor = True
        '
        'DiscLabel
        '
        Me.DiscLabel.Location = New System.Drawing.Point(6, 19)
        Me.DiscLabel.Name = "DiscLabel"
        Me.DiscLabel.Size = New System.Drawing.Size(58, 13)
        Me.DiscLabel.TabIndex = 182
        Me.DiscLabel.Text = "Disc:"
        Me.DiscLabel.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'SelDiscBtn
        '
        Me.SelDiscBtn.Location = New System.Drawing.Point(345, 14)
        Me.SelDiscBtn.Name = "SelDiscBtn"
        Me.SelDiscBtn.Size = New System.Drawing.Size(75, 23)
        Me.SelDiscBtn.TabIndex = 181
        Me.SelDiscBtn.Text = "Select"
        Me.SelDiscBtn.UseVisualStyleBackColor = True
        '
        'DiscTBox
        '
        Me.DiscTBox.Location = New System.Drawing.Point(70, 16)
        Me.DiscTBox.Name = "DiscTBox"
        Me.DiscTBox.ReadOnly = True
        Me.DiscTBox.Size = New System.Drawing.Size(269, 20)
        Me.DiscTBox.TabIndex = 180
        Me.DiscTBox.Text = "Only CUE/BIN games are supported!"
        '
        'TabPage6
        '
        Me.TabPage6.BackColor = System.Drawing.Color.Silver
        Me.TabPage6.Controls.Add(Me.Label23)
        Me.TabPage6.Controls.Add(Me.SelDisc4Btn)
        Me.TabPage6.Controls.Add(Me.Disc4TBox)
        Me.TabPage6.Controls.Add(Me.Label22)
        Me.TabPage6.Controls.Add(Me.SelDisc3Btn)
        Me.TabPage6.Controls.Add(Me.Disc3TBox)
        Me.TabPage6.Controls.Add(Me.Label21)
        Me.TabPage6.Controls.Add(Me.SelDisc2Btn)
        Me.TabPage6.Controls.Add(Me.Disc2TBox)
        Me.TabPage6.Location = New System.Drawing.Point(4, 22)
        Me.TabPage6.Name = "TabPage6"
        Me.TabPage6.Size = New System.Drawing.Size(431, 107)
        Me.TabPage6.TabIndex = 7
        Me.TabPage6.Text = "Multi-Disc"
        '
        'Label23
        '
        Me.Label23.AutoSize = True
        Me.Label23.Location = New System.Drawing.Point(24, 71)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(40, 13)
        Me.Label23.TabIndex = 191
        Me.Label23.Text = "Disc 4:"
        '
        'SelDisc4Btn
        '
        Me.SelDisc4Btn.Enabled = False
        Me.SelDisc4Btn.Location = New System.Drawing.Point(345, 66)
        Me.SelDisc4Btn.Name = "SelDisc4Btn"
        Me.SelDisc4Btn.Size = New System.Drawing.Size(75, 23)
        Me.SelDisc4Btn.TabIndex = 190
        Me.SelDisc4Btn.Text = "Select"
        Me.SelDisc4Btn.UseVisualStyleBackColor = True
        '
        'Disc4TBox
        '
        Me.Disc4TBox.Enabled = False
        Me.Disc4TBox.Location = New System.Drawing.Point(70, 68)
        Me.Disc4TBox.Name = "Disc4TBox"
        Me.Disc4TBox.ReadOnly = True
        Me.Disc4TBox.Size = New System.Drawing.Size(269, 20)
        Me.Disc4TBox.TabIndex = 189
        Me.Disc4TBox.Text = "You can reset the textboxes by right-clicking!"
        '
        'Label22
        '
        Me.Label22.AutoSize = True
        Me.Label22.Location = New System.Drawing.Point(24, 45)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(40, 13)
        Me.Label22.TabIndex = 188
        Me.Label22.Text = "Disc 3:"
        '
        'SelDisc3Btn
        '
        Me.SelDisc3Btn.Enabled = False
        Me.SelDisc3Btn.Location = New System.Drawing.Point(345, 40)
        Me.SelDisc3Btn.Name = "SelDisc3Btn"
        Me.SelDisc3Btn.Size = New System.Drawing.Size(75, 23)
        Me.SelDisc3Btn.TabIndex = 187
        Me.SelDisc3Btn.Text = "Select"
        Me.SelDisc3Btn.UseVisualStyleBackColor = True
        '
        'Disc3TBox
        '
        Me.Disc3TBox.Enabled = False
        Me.Disc3TBox.Location = New System.Drawing.Point(70, 42)
        Me.Disc3TBox.Name = "Disc3TBox"
        Me.Disc3TBox.ReadOnly = True
        Me.Disc3TBox.Size = New System.Drawing.Size(269, 20)
        Me.Disc3TBox.TabIndex = 186
        Me.Disc3TBox.Text = "Works fine with games that don't require hotswapping!"
        '
        'Label21
        '
        Me.Label21.AutoSize = True
        Me.Label21.Location = New System.Drawing.Point(24, 19)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(40, 13)
        Me.Label21.TabIndex = 185
        Me.Label21.Text = "Disc 2:"
        '
        'SelDisc2Btn
        '
        Me.SelDisc2Btn.Location = New System.Drawing.Point(345, 14)
        Me.SelDisc2Btn.Name = "SelDisc2Btn"
        Me.SelDisc2Btn.Size = New System.Drawing.Size(75, 23)
        Me.SelDisc2Btn.TabIndex = 184
        Me.SelDisc2Btn.Text = "Select"
        Me.SelDisc2Btn.UseVisualStyleBackColor = True
        '
        'Disc2TBox
        '
        Me.Disc2TBox.Location = New System.Drawing.Point(70, 16)
        Me.Disc2TBox.Name = "Disc2TBox"
        Me.Disc2TBox.ReadOnly = True
        Me.Disc2TBox.Size = New System.Drawing.Size(269, 20)
        Me.Disc2TBox.TabIndex = 183
        Me.Disc2TBox.Text = "Select a disc to enable multi-disc support!"
        '
        'TabPage2
        '
        Me.TabPage2.BackColor = System.Drawing.Color.Silver
        Me.TabPage2.Controls.Add(Me.configHintLabel)
        Me.TabPage2.Controls.Add(Me.EnableScanlinesCheck)
        Me.TabPage2.Controls.Add(Me.EnableWidescreenCheck)
        Me.TabPage2.Controls.Add(Me.graphicsLabel)
        Me.TabPage2.Controls.Add(Me.TrueTranspCheck)
        Me.TabPage2.Controls.Add(Me.SelConfigBtn)
        Me.TabPage2.Controls.Add(Me.configTBox)
        Me.TabPage2.Controls.Add(Me.iniConfiglabel)
        Me.TabPage2.Location = New System.Drawing.Point(4, 22)
        Me.TabPage2.Name = "TabPage2"
        Me.TabPage2.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage2.Size = New System.Drawing.Size(431, 107)
        Me.TabPage2.TabIndex = 1
        Me.TabPage2.Text = "Game Config"
        '
        'configHintLabel
        '
        Me.configHintLabel.AutoSize = True
        Me.configHintLabel.Location = New System.Drawing.Point(67, 91)
        Me.configHintLabel.Name = "configHintLabel"
        Me.configHintLabel.Size = New System.Drawing.Size(261, 13)
        Me.configHintLabel.TabIndex = 186
        Me.configHintLabel.Text = "The checkboxes work only with the default .ini config."
        '
        'EnableScanlinesCheck
        '
        Me.EnableScanlinesCheck.AutoSize = True
        Me.EnableScanlinesCheck.Location = New System.Drawing.Point(70, 65)
        Me.EnableScanlinesCheck.Name = "EnableScanlinesCheck"
        Me.EnableScanlinesCheck.Size = New System.Drawing.Size(72, 17)
        Me.EnableScanlinesCheck.TabIndex = 185
        Me.EnableScanlinesCheck.Text = "Scanlines"
        Me.EnableScanlinesCheck.UseVisualStyleBackColor = True
        Me.EnableScanlinesCheck.Visible = False
        '
        'EnableWidescreenCheck
        '
        Me.EnableWidescreenCheck.AutoSize = True
        Me.EnableWidescreenCheck.Location = New System.Drawing.Point(70, 42)
        Me.EnableWidescreenCheck.Name = "EnableWidescreenCheck"
        Me.EnableWidescreenCheck.Size = New System.Drawing.Size(135, 17)
        Me.EnableWidescreenCheck.TabIndex = 184
        Me.EnableWidescreenCheck.Text = "Widescreen(Stretched)"
        Me.EnableWidescreenCheck.UseVisualStyleBackColor = True
        '
        'graphicsLabel
        '
        Me.graphicsLabel.Location = New System.Drawing.Point(6, 43)
        Me.graphicsLabel.Name = "graphicsLabel"
        Me.graphicsLabel.Size = New System.Drawing.Size(58, 13)
        Me.graphicsLabel.TabIndex = 183
        Me.graphicsLabel.Text = "Graphics:"
        Me.graphicsLabel.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'TrueTranspCheck
        '
        Me.TrueTranspCheck.AutoSize = True
        Me.TrueTranspCheck.Location = New System.Drawing.Point(211, 43)
        Me.TrueTranspCheck.Name = "TrueTranspCheck"
        Me.TrueTranspCheck.Size = New System.Drawing.Size(116, 17)
        Me.TrueTranspCheck.TabIndex = 182
        Me.TrueTranspCheck.Text = "True Transparency"
        Me.TrueTranspCheck.UseVisualStyleBackColor = True
        '
        'SelConfigBtn
        '
        Me.SelConfigBtn.Location = New System.Drawing.Point(345, 14)
        Me.SelConfigBtn.Name = "SelConfigBtn"
        Me.SelConfigBtn.Size = New System.Drawing.Size(75, 23)
        Me.SelConfigBtn.TabIndex = 181
        Me.SelConfigBtn.Text = "Select"
        Me.SelConfigBtn.UseVisualStyleBackColor = True
        '
        'configTBox
        '
        Me.configTBox.Location = New System.Drawing.Point(70, 16)
        Me.configTBox.Name = "configTBox"
        Me.configTBox.ReadOnly = True
        Me.configTBox.Size = New System.Drawing.Size(269, 20)
        Me.configTBox.TabIndex = 180
        Me.configTBox.Text = "Default"
        '
        'iniConfiglabel
        '
        Me.iniConfiglabel.Location = New System.Drawing.Point(3, 19)
        Me.iniConfiglabel.Name = "iniConfiglabel"
        Me.iniConfiglabel.Size = New System.Drawing.Size(61, 13)
        Me.iniConfiglabel.TabIndex = 179
        Me.iniConfiglabel.Text = "INI Config:"
        Me.iniConfiglabel.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'TabPage3
        '
        Me.TabPage3.BackColor = System.Drawing.Color.Silver
        Me.TabPage3.Controls.Add(Me.Border4Label)
        Me.TabPage3.Controls.Add(Me.Border3Label)
        Me.TabPage3.Controls.Add(Me.SelBorder4Btn)
        Me.TabPage3.Controls.Add(Me.Border4TBox)
        Me.TabPage3.Controls.Add(Me.SelBorder3Btn)
        Me.TabPage3.Controls.Add(Me.Border3TBox)
        Me.TabPage3.Controls.Add(Me.SelBorder2Btn)
        Me.TabPage3.Controls.Add(Me.Border2TBox)
        Me.TabPage3.Controls.Add(Me.SelBorder1Btn)
        Me.TabPage3.Controls.Add(Me.Border1TBox)
        Me.TabPage3.Controls.Add(Me.Border2Label)
        Me.TabPage3.Controls.Add(Me.Border1Label)
        Me.TabPage3.Location = New System.Drawing.Point(4, 22)
        Me.TabPage3.Name = "TabPage3"
        Me.TabPage3.Size = New System.Drawing.Size(431, 107)
        Me.TabPage3.TabIndex = 2
        Me.TabPage3.Text = "Borders"
        '
        'Border4Label
        '
        Me.Border4Label.Location = New System.Drawing.Point(3, 83)
        Me.Border4Label.Name = "Border4Label"
        Me.Border4Label.Size = New System.Drawing.Size(66, 13)
        Me.Border4Label.TabIndex = 191
        Me.Border4Label.Text = "Border 4:"
        Me.Border4Label.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Border3Label
        '
        Me.Border3Label.Location = New System.Drawing.Point(3, 57)
        Me.Border3Label.Name = "Border3Label"
        Me.Border3Label.Size = New System.Drawing.Size(66, 13)
        Me.Border3Label.TabIndex = 190
        Me.Border3Label.Text = "Border 3:"
        Me.Border3Label.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'SelBorder4Btn
        '
        Me.SelBorder4Btn.Location = New System.Drawing.Point(350, 78)
        Me.SelBorder4Btn.Name = "SelBorder4Btn"
        Me.SelBorder4Btn.Size = New System.Drawing.Size(75, 23)
        Me.SelBorder4Btn.TabIndex = 189
        Me.SelBorder4Btn.Text = "Select"
        Me.SelBorder4Btn.UseVisualStyleBackColor = True
        '
        'Border4TBox
        '
        Me.Border4TBox.Location = New System.Drawing.Point(75, 80)
        Me.Border4TBox.Name = "Border4TBox"
        Me.Border4TBox.ReadOnly = True
        Me.Border4TBox.Size = New System.Drawing.Size(269, 20)
        Me.Border4TBox.TabIndex = 188
        Me.Border4TBox.Text = "Default"
        '
        'SelBorder3Btn
        '
        Me.SelBorder3Btn.Location = New System.Drawing.Point(350, 52)
        Me.SelBorder3Btn.Name = "SelBorder3Btn"
        Me.SelBorder3Btn.Size = New System.Drawing.Size(75, 23)
        Me.SelBorder3Btn.TabIndex = 187
        Me.SelBorder3Btn.Text = "Select"
        Me.SelBorder3Btn.UseVisualStyleBackColor = True
        '
        'Border3TBox
        '
        Me.Border3TBox.Location = New System.Drawing.Point(75, 54)
        Me.Border3TBox.Name = "Border3TBox"
        Me.Border3TBox.ReadOnly = True
        Me.Border3TBox.Size = New System.Drawing.Size(269, 20)
        Me.Border3TBox.TabIndex = 186
        Me.Border3TBox.Text = "Default"
        '
        'SelBorder2Btn
        '
        Me.SelBorder2Btn.Location = New System.Drawing.Point(350, 28)
        Me.SelBorder2Btn.Name = "SelBorder2Btn"
        Me.SelBorder2Btn.Size = New System.Drawing.Size(75, 23)
        Me.SelBorder2Btn.TabIndex = 185
        Me.SelBorder2Btn.Text = "Select"
        Me.SelBorder2Btn.UseVisualStyleBackColor = True
        '
        'Border2TBox
        '
        Me.Border2TBox.Location = New System.Drawing.Point(75, 30)
        Me.Border2TBox.Name = "Border2TBox"
        Me.Border2TBox.ReadOnly = True
        Me.Border2TBox.Size = New System.Drawing.Size(269, 20)
        Me.Border2TBox.TabIndex = 184
        Me.Border2TBox.Text = "Default"
        '
        'SelBorder1Btn
        '
        Me.SelBorder1Btn.Location = New System.Drawing.Point(350, 4)
        Me.SelBorder1Btn.Name = "SelBorder1Btn"
        Me.SelBorder1Btn.Size = New System.Drawing.Size(75, 23)
        Me.SelBorder1Btn.TabIndex = 183
        Me.SelBorder1Btn.Text = "Select"
        Me.SelBorder1Btn.UseVisualStyleBackColor = True
        '
        'Border1TBox
        '
        Me.Border1TBox.Location = New System.Drawing.Point(75, 6)
        Me.Border1TBox.Name = "Border1TBox"
        Me.Border1TBox.ReadOnly = True
        Me.Border1TBox.Size = New System.Drawing.Size(269, 20)
        Me.Border1TBox.TabIndex = 182
        Me.Border1TBox.Text = "Default"
        '
        'Border2Label
        '
        Me.Border2Label.Location = New System.Drawing.Point(3, 33)
        Me.Border2Label.Name = "Border2Label"
        Me.Border2Label.Size = New System.Drawing.Size(66, 13)
        Me.Border2Label.TabIndex = 1
        Me.Border2Label.Text = "Border 2:"
        Me.Border2Label.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Border1Label
        '
        Me.Border1Label.Location = New System.Drawing.Point(3, 9)
        Me.Border1Label.Name = "Border1Label"
        Me.Border1Label.Size = New System.Drawing.Size(66, 13)
        Me.Border1Label.TabIndex = 0
        Me.Border1Label.Text = "Border 1:"
        Me.Border1Label.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'TabPage4
        '
        Me.TabPage4.BackColor = System.Drawing.Color.Silver
        Me.TabPage4.Controls.Add(Me.GuideHintLabel)
        Me.TabPage4.Controls.Add(Me.Guide3Label)
        Me.TabPage4.Controls.Add(Me.SelGuide3Btn)
        Me.TabPage4.Controls.Add(Me.Guide3TBox)
        Me.TabPage4.Controls.Add(Me.SelGuide2Btn)
        Me.TabPage4.Controls.Add(Me.Guide2TBox)
        Me.TabPage4.Controls.Add(Me.SelGuide1Btn)
        Me.TabPage4.Controls.Add(Me.Guide1TBox)
        Me.TabPage4.Controls.Add(Me.Guide2Label)
        Me.TabPage4.Controls.Add(Me.Guide1Label)
        Me.TabPage4.Location = New System.Drawing.Point(4, 22)
        Me.TabPage4.Name = "TabPage4"
        Me.TabPage4.Size = New System.Drawing.Size(431, 107)
        Me.TabPage4.TabIndex = 3
        Me.TabPage4.Text = "Guide"
        '
        'GuideHintLabel
        '
        Me.GuideHintLabel.AutoSize = True
        Me.GuideHintLabel.Location = New System.Drawing.Point(72, 78)
        Me.GuideHintLabel.Name = "GuideHintLabel"
        Me.GuideHintLabel.Size = New System.Drawing.Size(287, 13)
        Me.GuideHintLabel.TabIndex = 203
        Me.GuideHintLabel.Text = "The first guide page is also displayed when the game starts!"
        '
        'Guide3Label
        '
        Me.Guide3Label.Location = New System.Drawing.Point(3, 57)
        Me.Guide3Label.Name = "Guide3Label"
        Me.Guide3Label.Size = New System.Drawing.Size(66, 13)
        Me.Guide3Label.TabIndex = 202
        Me.Guide3Label.Text = "Guide 3:"
        Me.Guide3Label.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'SelGuide3Btn
        '
        Me.SelGuide3Btn.Location = New System.Drawing.Point(350, 52)
        Me.SelGuide3Btn.Name = "SelGuide3Btn"
        Me.SelGuide3Btn.Size = New System.Drawing.Size(75, 23)
        Me.SelGuide3Btn.TabIndex = 199
        Me.SelGuide3Btn.Text = "Select"
        Me.SelGuide3Btn.UseVisualStyleBackColor = True
        '
        'Guide3TBox
        '
        Me.Guide3TBox.Location = New System.Drawing.Point(75, 54)
        Me.Guide3TBox.Name = "Guide3TBox"
        Me.Guide3TBox.ReadOnly = True
        Me.Guide3TBox.Size = New System.Drawing.Size(269, 20)
        Me.Guide3TBox.TabIndex = 198
        Me.Guide3TBox.Text = "Default"
        '
        'SelGuide2Btn
        '
        Me.SelGuide2Btn.Location = New System.Drawing.Point(350, 28)
        Me.SelGuide2Btn.Name = "SelGuide2Btn"
        Me.SelGuide2Btn.Size = New System.Drawing.Size(75, 23)
        Me.SelGuide2Btn.TabIndex = 197
        Me.SelGuide2Btn.Text = "Select"
        Me.SelGuide2Btn.UseVisualStyleBackColor = True
        '
        'Guide2TBox
        '
        Me.Guide2TBox.Location = New System.Drawing.Point(75, 30)
        Me.Guide2TBox.Name = "Guide2TBox"
        Me.Guide2TBox.ReadOnly = True
        Me.Guide2TBox.Size = New System.Drawing.Size(269, 20)
        Me.Guide2TBox.TabIndex = 196
        Me.Guide2TBox.Text = "Default"
        '
        'SelGuide1Btn
        '
        Me.SelGuide1Btn.Location = New System.Drawing.Point(350, 4)
        Me.SelGuide1Btn.Name = "SelGuide1Btn"
        Me.SelGuide1Btn.Size = New System.Drawing.Size(75, 23)
        Me.SelGuide1Btn.TabIndex = 195
        Me.SelGuide1Btn.Text = "Select"
        Me.SelGuide1Btn.UseVisualStyleBackColor = True
        '
        'Guide1TBox
        '
        Me.Guide1TBox.Location = New System.Drawing.Point(75, 6)
        Me.Guide1TBox.Name = "Guide1TBox"
        Me.Guide1TBox.ReadOnly = True
        Me.Guide1TBox.Size = New System.Drawing.Size(269, 20)
        Me.Guide1TBox.TabIndex = 194
        Me.Guide1TBox.Text = "Default"
        '
        'Guide2Label
        '
        Me.Guide2Label.Location = New System.Drawing.Point(3, 33)
        Me.Guide2Label.Name = "Guide2Label"
        Me.Guide2Label.Size = New System.Drawing.Size(66, 13)
        Me.Guide2Label.TabIndex = 193
        Me.Guide2Label.Text = "Guide 2:"
        Me.Guide2Label.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Guide1Label
        '
        Me.Guide1Label.Location = New System.Drawing.Point(3, 9)
        Me.Guide1Label.Name = "Guide1Label"
        Me.Guide1Label.Size = New System.Drawing.Size(66, 13)
        Me.Guide1Label.TabIndex = 192
        Me.Guide1Label.Text = "Guide 1:"
        Me.Guide1Label.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'TabPage5
        '
        Me.TabPage5.BackColor = System.Drawing.Color.Silver
        Me.TabPage5.Controls.Add(Me.BuildLabel)
        Me.TabPage5.Controls.Add(Me.DebugDontCompressCheck)
        Me.TabPage5.Controls.Add(Me.Label17)
        Me.TabPage5.Controls.Add(Me.DebugExternalEmuCheck)
        Me.TabPage5.Controls.Add(Me.DebugRegionComboBox)
        Me.TabPage5.Controls.Add(Me.Label16)
        Me.TabPage5.Controls.Add(Me.DebugPauseCheck)
        Me.TabPage5.Location = New System.Drawing.Point(4, 22)
        Me.TabPage5.Name = "TabPage5"
        Me.TabPage5.Size = New System.Drawing.Size(431, 107)
        Me.TabPage5.TabIndex = 5
        Me.TabPage5.Text = "Debug/Test"
        '
        'BuildLabel
        '
        Me.BuildLabel.AutoSize = True
        Me.BuildLabel.Location = New System.Drawing.Point(4, 88)
        Me.BuildLabel.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.BuildLabel.Name = "BuildLabel"
        Me.BuildLabel.Size = New System.Drawing.Size(196, 13)
        Me.BuildLabel.TabIndex = 149
        Me.BuildLabel.Text = "Ver: 0.0  Build: 00.00.0000 00:00:00,00 "
        Me.BuildLabel.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'DebugDontCompressCheck
        '
        Me.DebugDontCompressCheck.AutoSize = True
        Me.DebugDontCompressCheck.Location = New System.Drawing.Point(103, 68)
        Me.DebugDontCompressCheck.Name = "DebugDontCompressCheck"
        Me.DebugDontCompressCheck.Size = New System.Drawing.Size(164, 17)
        Me.DebugDontCompressCheck.TabIndex = 148
        Me.DebugDontCompressCheck.Text = "Don't compress game images"
        Me.DebugDontCompressCheck.UseVisualStyleBackColor = True
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.Location = New System.Drawing.Point(61, 47)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(36, 13)
        Me.Label17.TabIndex = 4
        Me.Label17.Text = "Other:"
        '
        'DebugExternalEmuCheck
        '
        Me.DebugExternalEmuCheck.AutoSize = True
        Me.DebugExternalEmuCheck.Location = New System.Drawing.Point(260, 47)
        Me.DebugExternalEmuCheck.Name = "DebugExternalEmuCheck"
        Me.DebugExternalEmuCheck.Size = New System.Drawing.Size(149, 17)
        Me.DebugExternalEmuCheck.TabIndex = 3
        Me.DebugExternalEmuCheck.Text = "Use external emulator files"
        Me.DebugExternalEmuCheck.UseVisualStyleBackColor = True
        '
        'DebugRegionComboBox
        '
        Me.DebugRegionComboBox.FormattingEnabled = True
        Me.DebugRegionComboBox.Items.AddRange(New Object() {"Disabled", "Japan", "Taiwan, Korea, Philippines", "America, Canada, Brazil", "Europe, Australia, South Africa"})
        Me.DebugRegionComboBox.Location = New System.Drawing.Point(103, 20)
        Me.DebugRegionComboBox.Name = "DebugRegionComboBox"
        Me.DebugRegionComboBox.Size = New System.Drawing.Size(172, 21)
        Me.DebugRegionComboBox.TabIndex = 2
        Me.DebugRegionComboBox.Text = "Disabled"
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.Location = New System.Drawing.Point(23, 23)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(74, 13)
        Me.Label16.TabIndex = 1
        Me.Label16.Text = "Force Region:"
        '
        'DebugPauseCheck
        '
        Me.DebugPauseCheck.AutoSize = True
        Me.DebugPauseCheck.Location = New System.Drawing.Point(103, 47)
        Me.DebugPauseCheck.Name = "DebugPauseCheck"
        Me.DebugPauseCheck.Size = New System.Drawing.Size(151, 17)
        Me.DebugPauseCheck.TabIndex = 0
        Me.DebugPauseCheck.Text = "Pause before creating pkg"
        Me.DebugPauseCheck.UseVisualStyleBackColor = True
        '
        'AboutTab
        '
        Me.AboutTab.BackColor = System.Drawing.Color.Silver
        Me.AboutTab.Controls.Add(Me.LangComboBox)
        Me.AboutTab.Controls.Add(Me.CreditsLabel)
        Me.AboutTab.Location = New System.Drawing.Point(4, 22)
        Me.AboutTab.Name = "AboutTab"
        Me.AboutTab.Size = New System.Drawing.Size(431, 107)
        Me.AboutTab.TabIndex = 6
        Me.AboutTab.Text = "About"
        '
        'LangComboBox
        '
        Me.LangComboBox.FormattingEnabled = True
        Me.LangComboBox.Items.AddRange(New Object() {"English"})
        Me.LangComboBox.Location = New System.Drawing.Point(3, 83)
        Me.LangComboBox.Name = "LangComboBox"
        Me.LangComboBox.Size = New System.Drawing.Size(71, 21)
        Me.LangComboBox.TabIndex = 1
        '
        'CreditsLabel
        '
        Me.CreditsLabel.AutoSize = True
        Me.CreditsLabel.Location = New System.Drawing.Point(141, 11)
        Me.CreditsLabel.Name = "CreditsLabel"
        Me.CreditsLabel.Size = New System.Drawing.Size(151, 65)
        Me.CreditsLabel.TabIndex = 0
        Me.CreditsLabel.Text = "Coded by Norvaren" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Thanks to: " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "bravidex for the logo and support" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "velravio for support"
        Me.CreditsLabel.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'iconBox
        '
        Me.iconBox.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.iconBox.Image = My.Resources.Resources.icon0
        Me.iconBox.Location = New System.Drawing.Point(12, 156)
        Me.iconBox.Name = "iconBox"
        Me.iconBox.Size = New System.Drawing.Size(128, 128)
        Me.iconBox.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.iconBox.TabIndex = 0
        Me.iconBox.TabStop = False
        '
        'PictureBox2
        '
        Me.PictureBox2.Image = My.Resources.Resources.test2idk
        Me.PictureBox2.Location = New System.Drawing.Point(435, 23)
        Me.PictureBox2.Name = "PictureBox2"
        Me.PictureBox2.Size = New System.Drawing.Size(158, 125)
        Me.PictureBox2.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.PictureBox2.TabIndex = 175
        Me.PictureBox2.TabStop = False
        '
        'OpenCueDialog
        '
        Me.OpenCueDialog.Filter = "CUE File|*.cue|All Files|*.*"
        Me.OpenCueDialog.Title = "Select a disc image CUE file"
        '
        'OpenImageDialog
        '
        Me.OpenImageDialog.Filter = "Supported Images|*.png;*.bmp;*.jpg;*.jpeg|All files|*.*"
        Me.OpenImageDialog.Title = "Select a image..."
        '
        'OpenConfigDialog
        '
        Me.OpenConfigDialog.Filter = "INI Config|*.ini|All Files|*.*"
        Me.OpenConfigDialog.Title = "Select a game config file..."
        '
        'OpenTexDialog
        '
        Me.OpenTexDialog.Filter = "All supoported files|*.tex;*.png|TEX File|*.tex|PNG Image|*.png"
        Me.OpenTexDialog.Title = "Select a border/instruction image..."
        '
        'KofiBtn
        '
        Me.KofiBtn.Cursor = System.Windows.Forms.Cursors.Hand
        Me.KofiBtn.Image = My.Resources.Resources.kofi_button_dark
        Me.KofiBtn.Location = New System.Drawing.Point(453, -1)
        Me.KofiBtn.Name = "KofiBtn"
        Me.KofiBtn.Size = New System.Drawing.Size(130, 35)
        Me.KofiBtn.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.KofiBtn.TabIndex = 176
        Me.KofiBtn.TabStop = False
        '
        'pleaseWaitLabel
        '
        Me.pleaseWaitLabel.AutoSize = True
        Me.pleaseWaitLabel.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.pleaseWaitLabel.Location = New System.Drawing.Point(228, 268)
        Me.pleaseWaitLabel.Name = "pleaseWaitLabel"
        Me.pleaseWaitLabel.Size = New System.Drawing.Size(234, 24)
        Me.pleaseWaitLabel.TabIndex = 173
        Me.pleaseWaitLabel.Text = "Creating pkg, please wait..."
        Me.pleaseWaitLabel.Visible = False
        '
        'Form2
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.Silver
        Me.ClientSize = New System.Drawing.Size(589, 293)
        Me.Controls.Add(Me.pleaseWaitLabel)
        Me.Controls.Add(Me.KofiBtn)
        Me.Controls.Add(Me.TabControl1)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.iconBox)
        Me.Controls.Add(Me.PictureBox2)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.Name = "Form2"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "SATURN-FPKG v0.0 - Convert your Sega Saturn games into PS4 fPKGs!"
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.TabControl1.ResumeLayout(False)
        Me.TabPage1.ResumeLayout(False)
        Me.TabPage1.PerformLayout()
        Me.TabPage6.ResumeLayout(False)
        Me.TabPage6.PerformLayout()
        Me.TabPage2.ResumeLayout(False)
        Me.TabPage2.PerformLayout()
        Me.TabPage3.ResumeLayout(False)
        Me.TabPage3.PerformLayout()
        Me.TabPage4.ResumeLayout(False)
        Me.TabPage4.PerformLayout()
        Me.TabPage5.ResumeLayout(False)
        Me.TabPage5.PerformLayout()
        Me.AboutTab.ResumeLayout(False)
        Me.AboutTab.PerformLayout()
        CType(Me.iconBox, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.KofiBtn, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents iconBox As PictureBox
    Friend WithEvents RandomIDBtn As Button
    Friend WithEvents npTitleTBox As TextBox
    Friend WithEvents npTitleLabel As Label
    Friend WithEvents titleTBox As TextBox
    Friend WithEvents titleLabel As Label
    Friend WithEvents createBtn As Button
    Friend WithEvents IconTBox As TextBox
    Friend WithEvents iconBtn As Button
    Friend WithEvents iconLabel As Label
    Friend WithEvents splashTBox As TextBox
    Friend WithEvents bgBtn As Button
    Friend WithEvents splashLabel As Label
    Friend WithEvents GroupBox1 As GroupBox
    Friend WithEvents PictureBox2 As PictureBox
    Friend WithEvents TabControl1 As TabControl
    Friend WithEvents TabPage1 As TabPage
    Friend WithEvents miscLabel As Label
    Friend WithEvents cartridgeLabel As Label
    Friend WithEvents CartComboBox As ComboBox
    Friend WithEvents HideOptionsCheck As CheckBox
    Friend WithEvents DiscLabel As Label
    Friend WithEvents SelDiscBtn As Button
    Friend WithEvents DiscTBox As TextBox
    Friend WithEvents TabPage2 As TabPage
    Friend WithEvents EnableScanlinesCheck As CheckBox
    Friend WithEvents EnableWidescreenCheck As CheckBox
    Friend WithEvents graphicsLabel As Label
    Friend WithEvents TrueTranspCheck As CheckBox
    Friend WithEvents SelConfigBtn As Button
    Friend WithEvents configTBox As TextBox
    Friend WithEvents iniConfiglabel As Label
    Friend WithEvents TabPage3 As TabPage
    Friend WithEvents TabPage4 As TabPage
    Friend WithEvents TabPage5 As TabPage
    Friend WithEvents configHintLabel As Label
    Friend WithEvents DebugPauseCheck As CheckBox
    Friend WithEvents DebugRegionComboBox As ComboBox
    Friend WithEvents Label16 As Label
    Friend WithEvents Label17 As Label
    Friend WithEvents DebugExternalEmuCheck As CheckBox
    Friend WithEvents OpenCueDialog As OpenFileDialog
    Friend WithEvents OpenImageDialog As OpenFileDialog
    Friend WithEvents OpenConfigDialog As OpenFileDialog
    Friend WithEvents SelectPKGDir As FolderBrowserDialog
    Friend WithEvents DebugDontCompressCheck As CheckBox
    Friend WithEvents AboutTab As TabPage
    Friend WithEvents CreditsLabel As Label
    Friend WithEvents Border4Label As Label
    Friend WithEvents Border3Label As Label
    Friend WithEvents SelBorder4Btn As Button
    Friend WithEvents Border4TBox As TextBox
    Friend WithEvents SelBorder3Btn As Button
    Friend WithEvents Border3TBox As TextBox
    Friend WithEvents SelBorder2Btn As Button
    Friend WithEvents Border2TBox As TextBox
    Friend WithEvents SelBorder1Btn As Button
    Friend WithEvents Border1TBox As TextBox
    Friend WithEvents Border2Label As Label
    Friend WithEvents Border1Label As Label
    Friend WithEvents OpenTexDialog As OpenFileDialog
    Friend WithEvents BuildLabel As Label
    Friend WithEvents GuideHintLabel As Label
    Friend WithEvents Guide3Label As Label
    Friend WithEvents SelGuide3Btn As Button
    Friend WithEvents Guide3TBox As TextBox
    Friend WithEvents SelGuide2Btn As Button
    Friend WithEvents Guide2TBox As TextBox
    Friend WithEvents SelGuide1Btn As Button
    Friend WithEvents Guide1TBox As TextBox
    Friend WithEvents Guide2Label As Label
    Friend WithEvents Guide1Label As Label
    Friend WithEvents TabPage6 As TabPage
    Friend WithEvents Label23 As Label
    Friend WithEvents SelDisc4Btn As Button
    Friend WithEvents Disc4TBox As TextBox
    Friend WithEvents Label22 As Label
    Friend WithEvents SelDisc3Btn As Button
    Friend WithEvents Disc3TBox As TextBox
    Friend WithEvents Label21 As Label
    Friend WithEvents SelDisc2Btn As Button
    Friend WithEvents Disc2TBox As TextBox
    Friend WithEvents BackportCheck As CheckBox
    Friend WithEvents KofiBtn As PictureBox
    Friend WithEvents LangComboBox As ComboBox
    Friend WithEvents pleaseWaitLabel As Label
End Class
