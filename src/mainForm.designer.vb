Partial Class mainForm
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(mainForm))
        Me.mainPanel = New System.Windows.Forms.Panel()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.pFDInFreq_TextBox = New System.Windows.Forms.TextBox()
        Me.Cancel_Button = New System.Windows.Forms.Button()
        Me.Apply_Button = New System.Windows.Forms.Button()
        Me.GroupBox3 = New System.Windows.Forms.GroupBox()
        Me.c3_ComboBox = New System.Windows.Forms.ComboBox()
        Me.r3_ComboBox = New System.Windows.Forms.ComboBox()
        Me.c2_ComboBox = New System.Windows.Forms.ComboBox()
        Me.r2_ComboBox = New System.Windows.Forms.ComboBox()
        Me.c1_ComboBox = New System.Windows.Forms.ComboBox()
        Me.standardRC_CheckBox = New System.Windows.Forms.CheckBox()
        Me.Label3_6 = New System.Windows.Forms.Label()
        Me.Label3_5 = New System.Windows.Forms.Label()
        Me.Label3_4 = New System.Windows.Forms.Label()
        Me.Label3_3 = New System.Windows.Forms.Label()
        Me.Label3_2 = New System.Windows.Forms.Label()
        Me.c3_TextBox = New System.Windows.Forms.TextBox()
        Me.r3_TextBox = New System.Windows.Forms.TextBox()
        Me.c2_TextBox = New System.Windows.Forms.TextBox()
        Me.r2_TextBox = New System.Windows.Forms.TextBox()
        Me.c1_TextBox = New System.Windows.Forms.TextBox()
        Me.suggestRC_Button = New System.Windows.Forms.Button()
        Me.c3Tol_TextBox = New System.Windows.Forms.TextBox()
        Me.r3Tol_TextBox = New System.Windows.Forms.TextBox()
        Me.c2Tol_TextBox = New System.Windows.Forms.TextBox()
        Me.r2Tol_TextBox = New System.Windows.Forms.TextBox()
        Me.c1Tol_TextBox = New System.Windows.Forms.TextBox()
        Me.Label3_1 = New System.Windows.Forms.Label()
        Me.output_TextBox = New System.Windows.Forms.TextBox()
        Me.exit_Button = New System.Windows.Forms.Button()
        Me.externalLoop_CheckBox = New System.Windows.Forms.CheckBox()
        Me.root_Button = New System.Windows.Forms.Button()
        Me.noiseTransfer_Button = New System.Windows.Forms.Button()
        Me.filterTransfer_Button = New System.Windows.Forms.Button()
        Me.emphasizeGraphPoints_CheckBox = New System.Windows.Forms.CheckBox()
        Me.hS_CheckBox = New System.Windows.Forms.CheckBox()
        Me.UltraResGraph_CheckBox = New System.Windows.Forms.CheckBox()
        Me.vCOFreq_Label = New System.Windows.Forms.Label()
        Me.m_TextBox = New System.Windows.Forms.TextBox()
        Me.p_TextBox = New System.Windows.Forms.TextBox()
        Me.n_TextBox = New System.Windows.Forms.TextBox()
        Me.r_TextBox = New System.Windows.Forms.TextBox()
        Me.HzLabel_4 = New System.Windows.Forms.Label()
        Me.outFreq_TextBox = New System.Windows.Forms.TextBox()
        Me.HzLabel_3 = New System.Windows.Forms.Label()
        Me.vCOFreq_TextBox = New System.Windows.Forms.TextBox()
        Me.HzLabel_2 = New System.Windows.Forms.Label()
        Me.pFDFreq_TextBox = New System.Windows.Forms.TextBox()
        Me.HzLabel_1 = New System.Windows.Forms.Label()
        Me.refFreq_TextBox = New System.Windows.Forms.TextBox()
        Me.GroupBox4 = New System.Windows.Forms.GroupBox()
        Me.thirdGraph_CheckBox = New System.Windows.Forms.CheckBox()
        Me.closeAll_Button = New System.Windows.Forms.Button()
        Me.phaseMargin_Button = New System.Windows.Forms.Button()
        Me.openLoop_Button = New System.Windows.Forms.Button()
        Me.closedLoop_Button = New System.Windows.Forms.Button()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.CalculateActual_Button = New System.Windows.Forms.Button()
        Me.order3BW_TextBox = New System.Windows.Forms.TextBox()
        Me.Label2_4 = New System.Windows.Forms.Label()
        Me.attenuation_TextBox = New System.Windows.Forms.TextBox()
        Me.Label2_3 = New System.Windows.Forms.Label()
        Me.loopBW_TextBox = New System.Windows.Forms.TextBox()
        Me.Label2_2 = New System.Windows.Forms.Label()
        Me.phaseMargin_TextBox = New System.Windows.Forms.TextBox()
        Me.Label2_1 = New System.Windows.Forms.Label()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.currentCP_ComboBox = New System.Windows.Forms.ComboBox()
        Me.kVCOMargin_TextBox = New System.Windows.Forms.TextBox()
        Me.kVCO_TextBox = New System.Windows.Forms.TextBox()
        Me.Label1_5 = New System.Windows.Forms.Label()
        Me.currentCPMargin_TextBox = New System.Windows.Forms.TextBox()
        Me.currentCP_TextBox = New System.Windows.Forms.TextBox()
        Me.Label1_4 = New System.Windows.Forms.Label()
        Me.Label1_3 = New System.Windows.Forms.Label()
        Me.t3Tot1_TextBox = New System.Windows.Forms.TextBox()
        Me.gamma_TextBox = New System.Windows.Forms.TextBox()
        Me.Label1_2 = New System.Windows.Forms.Label()
        Me.Label1_1 = New System.Windows.Forms.Label()
        Me.PictureBox = New System.Windows.Forms.PictureBox()
        Me.mainWindow_MenuStrip = New System.Windows.Forms.MenuStrip()
        Me.FileToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.OpenToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.SaveToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.SaveAsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ExportGraphToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.PageSetupToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.PrintToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator()
        Me.ExitToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ConfigurationToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.GraphLimitsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.LowerLimitToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.UpperLimitToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.GraphToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.FilterTransferToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.NoiseTransferToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator4 = New System.Windows.Forms.ToolStripSeparator()
        Me.ClosedLoopToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.OpenLoopToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator5 = New System.Windows.Forms.ToolStripSeparator()
        Me.PhaseMarginToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.HelpToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.HelpContentToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.AboutToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.OpenFileDialog = New System.Windows.Forms.OpenFileDialog()
        Me.SaveFileDialog = New System.Windows.Forms.SaveFileDialog()
        Me.PrintDialog = New System.Windows.Forms.PrintDialog()
        Me.mainWindow_ToolTip = New System.Windows.Forms.ToolTip(Me.components)
        Me.mainPanel.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        Me.GroupBox4.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        CType(Me.PictureBox, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.mainWindow_MenuStrip.SuspendLayout()
        Me.SuspendLayout()
        '
        'mainPanel
        '
        Me.mainPanel.BackColor = System.Drawing.SystemColors.Control
        Me.mainPanel.Controls.Add(Me.Label1)
        Me.mainPanel.Controls.Add(Me.pFDInFreq_TextBox)
        Me.mainPanel.Controls.Add(Me.Cancel_Button)
        Me.mainPanel.Controls.Add(Me.Apply_Button)
        Me.mainPanel.Controls.Add(Me.GroupBox3)
        Me.mainPanel.Controls.Add(Me.output_TextBox)
        Me.mainPanel.Controls.Add(Me.exit_Button)
        Me.mainPanel.Controls.Add(Me.externalLoop_CheckBox)
        Me.mainPanel.Controls.Add(Me.root_Button)
        Me.mainPanel.Controls.Add(Me.noiseTransfer_Button)
        Me.mainPanel.Controls.Add(Me.filterTransfer_Button)
        Me.mainPanel.Controls.Add(Me.emphasizeGraphPoints_CheckBox)
        Me.mainPanel.Controls.Add(Me.hS_CheckBox)
        Me.mainPanel.Controls.Add(Me.UltraResGraph_CheckBox)
        Me.mainPanel.Controls.Add(Me.vCOFreq_Label)
        Me.mainPanel.Controls.Add(Me.m_TextBox)
        Me.mainPanel.Controls.Add(Me.p_TextBox)
        Me.mainPanel.Controls.Add(Me.n_TextBox)
        Me.mainPanel.Controls.Add(Me.r_TextBox)
        Me.mainPanel.Controls.Add(Me.HzLabel_4)
        Me.mainPanel.Controls.Add(Me.outFreq_TextBox)
        Me.mainPanel.Controls.Add(Me.HzLabel_3)
        Me.mainPanel.Controls.Add(Me.vCOFreq_TextBox)
        Me.mainPanel.Controls.Add(Me.HzLabel_2)
        Me.mainPanel.Controls.Add(Me.pFDFreq_TextBox)
        Me.mainPanel.Controls.Add(Me.HzLabel_1)
        Me.mainPanel.Controls.Add(Me.refFreq_TextBox)
        Me.mainPanel.Controls.Add(Me.GroupBox4)
        Me.mainPanel.Controls.Add(Me.GroupBox2)
        Me.mainPanel.Controls.Add(Me.GroupBox1)
        Me.mainPanel.Controls.Add(Me.PictureBox)
        Me.mainPanel.Location = New System.Drawing.Point(5, 30)
        Me.mainPanel.Name = "mainPanel"
        Me.mainPanel.Size = New System.Drawing.Size(990, 501)
        Me.mainPanel.TabIndex = 0
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.BackColor = System.Drawing.Color.White
        Me.Label1.Location = New System.Drawing.Point(325, 15)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(20, 13)
        Me.Label1.TabIndex = 62
        Me.Label1.Text = "Hz"
        '
        'pFDInFreq_TextBox
        '
        Me.pFDInFreq_TextBox.Enabled = False
        Me.pFDInFreq_TextBox.Location = New System.Drawing.Point(251, 12)
        Me.pFDInFreq_TextBox.MaxLength = 11
        Me.pFDInFreq_TextBox.Name = "pFDInFreq_TextBox"
        Me.pFDInFreq_TextBox.Size = New System.Drawing.Size(72, 20)
        Me.pFDInFreq_TextBox.TabIndex = 61
        Me.pFDInFreq_TextBox.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Cancel_Button
        '
        Me.Cancel_Button.Location = New System.Drawing.Point(749, 473)
        Me.Cancel_Button.Name = "Cancel_Button"
        Me.Cancel_Button.Size = New System.Drawing.Size(111, 23)
        Me.Cancel_Button.TabIndex = 60
        Me.Cancel_Button.Text = "Cancel"
        Me.Cancel_Button.UseVisualStyleBackColor = True
        '
        'Apply_Button
        '
        Me.Apply_Button.Location = New System.Drawing.Point(868, 473)
        Me.Apply_Button.Name = "Apply_Button"
        Me.Apply_Button.Size = New System.Drawing.Size(111, 23)
        Me.Apply_Button.TabIndex = 59
        Me.Apply_Button.Text = "Apply"
        Me.Apply_Button.UseVisualStyleBackColor = True
        '
        'GroupBox3
        '
        Me.GroupBox3.Controls.Add(Me.c3_ComboBox)
        Me.GroupBox3.Controls.Add(Me.r3_ComboBox)
        Me.GroupBox3.Controls.Add(Me.c2_ComboBox)
        Me.GroupBox3.Controls.Add(Me.r2_ComboBox)
        Me.GroupBox3.Controls.Add(Me.c1_ComboBox)
        Me.GroupBox3.Controls.Add(Me.standardRC_CheckBox)
        Me.GroupBox3.Controls.Add(Me.Label3_6)
        Me.GroupBox3.Controls.Add(Me.Label3_5)
        Me.GroupBox3.Controls.Add(Me.Label3_4)
        Me.GroupBox3.Controls.Add(Me.Label3_3)
        Me.GroupBox3.Controls.Add(Me.Label3_2)
        Me.GroupBox3.Controls.Add(Me.c3_TextBox)
        Me.GroupBox3.Controls.Add(Me.r3_TextBox)
        Me.GroupBox3.Controls.Add(Me.c2_TextBox)
        Me.GroupBox3.Controls.Add(Me.r2_TextBox)
        Me.GroupBox3.Controls.Add(Me.c1_TextBox)
        Me.GroupBox3.Controls.Add(Me.suggestRC_Button)
        Me.GroupBox3.Controls.Add(Me.c3Tol_TextBox)
        Me.GroupBox3.Controls.Add(Me.r3Tol_TextBox)
        Me.GroupBox3.Controls.Add(Me.c2Tol_TextBox)
        Me.GroupBox3.Controls.Add(Me.r2Tol_TextBox)
        Me.GroupBox3.Controls.Add(Me.c1Tol_TextBox)
        Me.GroupBox3.Controls.Add(Me.Label3_1)
        Me.GroupBox3.Location = New System.Drawing.Point(484, 313)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(253, 182)
        Me.GroupBox3.TabIndex = 3
        Me.GroupBox3.TabStop = False
        Me.GroupBox3.Text = "RC Input / Output"
        '
        'c3_ComboBox
        '
        Me.c3_ComboBox.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.c3_ComboBox.FormattingEnabled = True
        Me.c3_ComboBox.Items.AddRange(New Object() {"0.01p", "2.5p", "5.5p", "8.0p", "19.5p", "22.0p", "25.0p", "27.5p", "85.0p", "87.5p", "90.5p", "93.0p", "104.5p", "107.0p", "110.0p", "112.5p"})
        Me.c3_ComboBox.Location = New System.Drawing.Point(11, 123)
        Me.c3_ComboBox.Name = "c3_ComboBox"
        Me.c3_ComboBox.Size = New System.Drawing.Size(10, 21)
        Me.c3_ComboBox.TabIndex = 48
        Me.c3_ComboBox.Visible = False
        '
        'r3_ComboBox
        '
        Me.r3_ComboBox.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.r3_ComboBox.FormattingEnabled = True
        Me.r3_ComboBox.Items.AddRange(New Object() {"5.0k", "10.0k", "15.0k", "20.0k"})
        Me.r3_ComboBox.Location = New System.Drawing.Point(11, 100)
        Me.r3_ComboBox.Name = "r3_ComboBox"
        Me.r3_ComboBox.Size = New System.Drawing.Size(10, 21)
        Me.r3_ComboBox.TabIndex = 47
        Me.r3_ComboBox.Visible = False
        '
        'c2_ComboBox
        '
        Me.c2_ComboBox.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.c2_ComboBox.FormattingEnabled = True
        Me.c2_ComboBox.Items.AddRange(New Object() {"0.01p", "12.5p", "25.0p", "37.5p", "87.0p", "95.5p", "112.0p", "123.0p", "124.5p", "135.5p", "148.0p", "160.5p", "210.0p", "222.5p", "226.0p", "235.0p", "238.5p", "247.5p", "251.0p", "263.5p", "313.0p", "325.5p", "338.0p", "350.5p", "349.0p", "361.5p", "374.0p", "386.5p", "436.0p", "448.5p", "461.0p", "473.5p"})
        Me.c2_ComboBox.Location = New System.Drawing.Point(11, 77)
        Me.c2_ComboBox.Name = "c2_ComboBox"
        Me.c2_ComboBox.Size = New System.Drawing.Size(10, 21)
        Me.c2_ComboBox.TabIndex = 46
        Me.c2_ComboBox.Visible = False
        '
        'r2_ComboBox
        '
        Me.r2_ComboBox.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.r2_ComboBox.FormattingEnabled = True
        Me.r2_ComboBox.Items.AddRange(New Object() {"0.1k", "4.0k", "9.0k", "13.0k", "20.0k", "24.0k", "29.0k", "33.0k", "38.2k", "42.2k", "47.2k", "51.2k", "56.4k", "58.2k", "60.4k", "62.2k", "65.4k", "67.2k", "69.4k", "71.2k", "76.4k", "80.4k", "85.4k", "89.4k", "94.6k", "98.6k", "103.6k", "107.6k", "114.6k", "118.6k", "123.6k", "127.6k"})
        Me.r2_ComboBox.Location = New System.Drawing.Point(11, 54)
        Me.r2_ComboBox.Name = "r2_ComboBox"
        Me.r2_ComboBox.Size = New System.Drawing.Size(10, 21)
        Me.r2_ComboBox.TabIndex = 45
        Me.r2_ComboBox.Visible = False
        '
        'c1_ComboBox
        '
        Me.c1_ComboBox.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.c1_ComboBox.FormattingEnabled = True
        Me.c1_ComboBox.Items.AddRange(New Object() {"0.01p", "1.5p", "6.5p", "8.0p", "10.0p", "11.5p", "16.5p", "18.0p", "21.5p", "23.0p", "28.0p", "29.5p", "31.5p", "33.0p", "37.5p", "38.0p", "39.0p", "39.5p", "44.0p", "45.5p", "47.5p", "49.0p", "54.0p", "55.5p", "59.0p", "60.5p", "65.5p", "67.0p", "69.0p", "70.5p", "75.5p", "77.0p"})
        Me.c1_ComboBox.Location = New System.Drawing.Point(11, 31)
        Me.c1_ComboBox.Name = "c1_ComboBox"
        Me.c1_ComboBox.Size = New System.Drawing.Size(10, 21)
        Me.c1_ComboBox.TabIndex = 44
        Me.c1_ComboBox.Visible = False
        '
        'standardRC_CheckBox
        '
        Me.standardRC_CheckBox.AutoSize = True
        Me.standardRC_CheckBox.Location = New System.Drawing.Point(5, 157)
        Me.standardRC_CheckBox.Name = "standardRC_CheckBox"
        Me.standardRC_CheckBox.Size = New System.Drawing.Size(104, 17)
        Me.standardRC_CheckBox.TabIndex = 37
        Me.standardRC_CheckBox.Text = "Standard Values"
        Me.standardRC_CheckBox.UseVisualStyleBackColor = True
        '
        'Label3_6
        '
        Me.Label3_6.AutoSize = True
        Me.Label3_6.Location = New System.Drawing.Point(76, 127)
        Me.Label3_6.Name = "Label3_6"
        Me.Label3_6.Size = New System.Drawing.Size(41, 13)
        Me.Label3_6.TabIndex = 33
        Me.Label3_6.Text = "C3 ( F )"
        '
        'Label3_5
        '
        Me.Label3_5.AutoSize = True
        Me.Label3_5.Location = New System.Drawing.Point(72, 104)
        Me.Label3_5.Name = "Label3_5"
        Me.Label3_5.Size = New System.Drawing.Size(45, 13)
        Me.Label3_5.TabIndex = 30
        Me.Label3_5.Text = "R3 ( Ω )"
        '
        'Label3_4
        '
        Me.Label3_4.AutoSize = True
        Me.Label3_4.Location = New System.Drawing.Point(76, 81)
        Me.Label3_4.Name = "Label3_4"
        Me.Label3_4.Size = New System.Drawing.Size(41, 13)
        Me.Label3_4.TabIndex = 27
        Me.Label3_4.Text = "C2 ( F )"
        '
        'Label3_3
        '
        Me.Label3_3.AutoSize = True
        Me.Label3_3.Location = New System.Drawing.Point(72, 58)
        Me.Label3_3.Name = "Label3_3"
        Me.Label3_3.Size = New System.Drawing.Size(45, 13)
        Me.Label3_3.TabIndex = 24
        Me.Label3_3.Text = "R2 ( Ω )"
        '
        'Label3_2
        '
        Me.Label3_2.AutoSize = True
        Me.Label3_2.Location = New System.Drawing.Point(76, 35)
        Me.Label3_2.Name = "Label3_2"
        Me.Label3_2.Size = New System.Drawing.Size(41, 13)
        Me.Label3_2.TabIndex = 21
        Me.Label3_2.Text = "C1 ( F )"
        '
        'c3_TextBox
        '
        Me.c3_TextBox.Location = New System.Drawing.Point(119, 124)
        Me.c3_TextBox.MaxLength = 14
        Me.c3_TextBox.Name = "c3_TextBox"
        Me.c3_TextBox.Size = New System.Drawing.Size(126, 20)
        Me.c3_TextBox.TabIndex = 34
        Me.c3_TextBox.Text = "20p"
        Me.c3_TextBox.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'r3_TextBox
        '
        Me.r3_TextBox.Location = New System.Drawing.Point(119, 101)
        Me.r3_TextBox.MaxLength = 14
        Me.r3_TextBox.Name = "r3_TextBox"
        Me.r3_TextBox.Size = New System.Drawing.Size(126, 20)
        Me.r3_TextBox.TabIndex = 31
        Me.r3_TextBox.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'c2_TextBox
        '
        Me.c2_TextBox.Enabled = False
        Me.c2_TextBox.Location = New System.Drawing.Point(119, 78)
        Me.c2_TextBox.MaxLength = 14
        Me.c2_TextBox.Name = "c2_TextBox"
        Me.c2_TextBox.Size = New System.Drawing.Size(126, 20)
        Me.c2_TextBox.TabIndex = 28
        Me.c2_TextBox.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'r2_TextBox
        '
        Me.r2_TextBox.Enabled = False
        Me.r2_TextBox.Location = New System.Drawing.Point(119, 55)
        Me.r2_TextBox.MaxLength = 14
        Me.r2_TextBox.Name = "r2_TextBox"
        Me.r2_TextBox.Size = New System.Drawing.Size(126, 20)
        Me.r2_TextBox.TabIndex = 25
        Me.r2_TextBox.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'c1_TextBox
        '
        Me.c1_TextBox.Enabled = False
        Me.c1_TextBox.Location = New System.Drawing.Point(119, 32)
        Me.c1_TextBox.MaxLength = 14
        Me.c1_TextBox.Name = "c1_TextBox"
        Me.c1_TextBox.Size = New System.Drawing.Size(126, 20)
        Me.c1_TextBox.TabIndex = 22
        Me.c1_TextBox.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'suggestRC_Button
        '
        Me.suggestRC_Button.Location = New System.Drawing.Point(115, 153)
        Me.suggestRC_Button.Name = "suggestRC_Button"
        Me.suggestRC_Button.Size = New System.Drawing.Size(130, 23)
        Me.suggestRC_Button.TabIndex = 36
        Me.suggestRC_Button.Text = "Suggest RC's"
        Me.suggestRC_Button.UseVisualStyleBackColor = True
        '
        'c3Tol_TextBox
        '
        Me.c3Tol_TextBox.Enabled = False
        Me.c3Tol_TextBox.Location = New System.Drawing.Point(25, 124)
        Me.c3Tol_TextBox.MaxLength = 4
        Me.c3Tol_TextBox.Name = "c3Tol_TextBox"
        Me.c3Tol_TextBox.Size = New System.Drawing.Size(35, 20)
        Me.c3Tol_TextBox.TabIndex = 35
        Me.c3Tol_TextBox.Text = "0"
        Me.c3Tol_TextBox.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.c3Tol_TextBox.Visible = False
        '
        'r3Tol_TextBox
        '
        Me.r3Tol_TextBox.Enabled = False
        Me.r3Tol_TextBox.Location = New System.Drawing.Point(25, 101)
        Me.r3Tol_TextBox.MaxLength = 4
        Me.r3Tol_TextBox.Name = "r3Tol_TextBox"
        Me.r3Tol_TextBox.Size = New System.Drawing.Size(35, 20)
        Me.r3Tol_TextBox.TabIndex = 32
        Me.r3Tol_TextBox.Text = "0"
        Me.r3Tol_TextBox.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.r3Tol_TextBox.Visible = False
        '
        'c2Tol_TextBox
        '
        Me.c2Tol_TextBox.Enabled = False
        Me.c2Tol_TextBox.Location = New System.Drawing.Point(25, 78)
        Me.c2Tol_TextBox.MaxLength = 4
        Me.c2Tol_TextBox.Name = "c2Tol_TextBox"
        Me.c2Tol_TextBox.Size = New System.Drawing.Size(35, 20)
        Me.c2Tol_TextBox.TabIndex = 29
        Me.c2Tol_TextBox.Text = "0"
        Me.c2Tol_TextBox.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.c2Tol_TextBox.Visible = False
        '
        'r2Tol_TextBox
        '
        Me.r2Tol_TextBox.Enabled = False
        Me.r2Tol_TextBox.Location = New System.Drawing.Point(25, 55)
        Me.r2Tol_TextBox.MaxLength = 4
        Me.r2Tol_TextBox.Name = "r2Tol_TextBox"
        Me.r2Tol_TextBox.Size = New System.Drawing.Size(35, 20)
        Me.r2Tol_TextBox.TabIndex = 26
        Me.r2Tol_TextBox.Text = "0"
        Me.r2Tol_TextBox.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.r2Tol_TextBox.Visible = False
        '
        'c1Tol_TextBox
        '
        Me.c1Tol_TextBox.Enabled = False
        Me.c1Tol_TextBox.Location = New System.Drawing.Point(25, 32)
        Me.c1Tol_TextBox.MaxLength = 4
        Me.c1Tol_TextBox.Name = "c1Tol_TextBox"
        Me.c1Tol_TextBox.Size = New System.Drawing.Size(35, 20)
        Me.c1Tol_TextBox.TabIndex = 23
        Me.c1Tol_TextBox.Text = "0"
        Me.c1Tol_TextBox.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.c1Tol_TextBox.Visible = False
        '
        'Label3_1
        '
        Me.Label3_1.AutoSize = True
        Me.Label3_1.Enabled = False
        Me.Label3_1.Location = New System.Drawing.Point(23, 17)
        Me.Label3_1.Name = "Label3_1"
        Me.Label3_1.Size = New System.Drawing.Size(42, 13)
        Me.Label3_1.TabIndex = 20
        Me.Label3_1.Text = "Tol. (%)"
        Me.Label3_1.Visible = False
        '
        'output_TextBox
        '
        Me.output_TextBox.Location = New System.Drawing.Point(868, 163)
        Me.output_TextBox.MaxLength = 11
        Me.output_TextBox.Name = "output_TextBox"
        Me.output_TextBox.Size = New System.Drawing.Size(106, 20)
        Me.output_TextBox.TabIndex = 57
        Me.output_TextBox.Text = "(Text)"
        Me.output_TextBox.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.output_TextBox.Visible = False
        '
        'exit_Button
        '
        Me.exit_Button.Location = New System.Drawing.Point(868, 276)
        Me.exit_Button.Name = "exit_Button"
        Me.exit_Button.Size = New System.Drawing.Size(106, 23)
        Me.exit_Button.TabIndex = 56
        Me.exit_Button.Text = "Exit"
        Me.exit_Button.UseVisualStyleBackColor = True
        Me.exit_Button.Visible = False
        '
        'externalLoop_CheckBox
        '
        Me.externalLoop_CheckBox.AutoSize = True
        Me.externalLoop_CheckBox.Checked = True
        Me.externalLoop_CheckBox.CheckState = System.Windows.Forms.CheckState.Checked
        Me.externalLoop_CheckBox.Location = New System.Drawing.Point(13, 215)
        Me.externalLoop_CheckBox.Name = "externalLoop_CheckBox"
        Me.externalLoop_CheckBox.Size = New System.Drawing.Size(86, 17)
        Me.externalLoop_CheckBox.TabIndex = 43
        Me.externalLoop_CheckBox.Text = "External LFC"
        Me.externalLoop_CheckBox.UseVisualStyleBackColor = True
        Me.externalLoop_CheckBox.Visible = False
        '
        'root_Button
        '
        Me.root_Button.Location = New System.Drawing.Point(868, 247)
        Me.root_Button.Name = "root_Button"
        Me.root_Button.Size = New System.Drawing.Size(106, 23)
        Me.root_Button.TabIndex = 55
        Me.root_Button.Text = "Root(20 * log(T(x))"
        Me.root_Button.UseVisualStyleBackColor = True
        Me.root_Button.Visible = False
        '
        'noiseTransfer_Button
        '
        Me.noiseTransfer_Button.Location = New System.Drawing.Point(868, 189)
        Me.noiseTransfer_Button.Name = "noiseTransfer_Button"
        Me.noiseTransfer_Button.Size = New System.Drawing.Size(106, 23)
        Me.noiseTransfer_Button.TabIndex = 54
        Me.noiseTransfer_Button.Text = "Noise Transfer"
        Me.noiseTransfer_Button.UseVisualStyleBackColor = True
        Me.noiseTransfer_Button.Visible = False
        '
        'filterTransfer_Button
        '
        Me.filterTransfer_Button.Location = New System.Drawing.Point(868, 218)
        Me.filterTransfer_Button.Name = "filterTransfer_Button"
        Me.filterTransfer_Button.Size = New System.Drawing.Size(106, 23)
        Me.filterTransfer_Button.TabIndex = 53
        Me.filterTransfer_Button.Text = "Filter Transfer"
        Me.filterTransfer_Button.UseVisualStyleBackColor = True
        Me.filterTransfer_Button.Visible = False
        '
        'emphasizeGraphPoints_CheckBox
        '
        Me.emphasizeGraphPoints_CheckBox.AutoSize = True
        Me.emphasizeGraphPoints_CheckBox.Location = New System.Drawing.Point(14, 284)
        Me.emphasizeGraphPoints_CheckBox.Name = "emphasizeGraphPoints_CheckBox"
        Me.emphasizeGraphPoints_CheckBox.Size = New System.Drawing.Size(152, 17)
        Me.emphasizeGraphPoints_CheckBox.TabIndex = 52
        Me.emphasizeGraphPoints_CheckBox.Text = "Emphasize Graph Samples"
        Me.emphasizeGraphPoints_CheckBox.UseVisualStyleBackColor = True
        Me.emphasizeGraphPoints_CheckBox.Visible = False
        '
        'hS_CheckBox
        '
        Me.hS_CheckBox.AutoSize = True
        Me.hS_CheckBox.Checked = True
        Me.hS_CheckBox.CheckState = System.Windows.Forms.CheckState.Checked
        Me.hS_CheckBox.Location = New System.Drawing.Point(14, 238)
        Me.hS_CheckBox.Name = "hS_CheckBox"
        Me.hS_CheckBox.Size = New System.Drawing.Size(80, 17)
        Me.hS_CheckBox.TabIndex = 51
        Me.hS_CheckBox.Text = "HS Method"
        Me.hS_CheckBox.UseVisualStyleBackColor = True
        Me.hS_CheckBox.Visible = False
        '
        'UltraResGraph_CheckBox
        '
        Me.UltraResGraph_CheckBox.AutoSize = True
        Me.UltraResGraph_CheckBox.Checked = True
        Me.UltraResGraph_CheckBox.CheckState = System.Windows.Forms.CheckState.Checked
        Me.UltraResGraph_CheckBox.Location = New System.Drawing.Point(14, 261)
        Me.UltraResGraph_CheckBox.Name = "UltraResGraph_CheckBox"
        Me.UltraResGraph_CheckBox.Size = New System.Drawing.Size(138, 17)
        Me.UltraResGraph_CheckBox.TabIndex = 50
        Me.UltraResGraph_CheckBox.Text = "Ultra Resolution Graphs"
        Me.UltraResGraph_CheckBox.UseVisualStyleBackColor = True
        Me.UltraResGraph_CheckBox.Visible = False
        '
        'vCOFreq_Label
        '
        Me.vCOFreq_Label.AutoSize = True
        Me.vCOFreq_Label.BackColor = System.Drawing.Color.White
        Me.vCOFreq_Label.Location = New System.Drawing.Point(954, 147)
        Me.vCOFreq_Label.Name = "vCOFreq_Label"
        Me.vCOFreq_Label.Size = New System.Drawing.Size(20, 13)
        Me.vCOFreq_Label.TabIndex = 49
        Me.vCOFreq_Label.Text = "Hz"
        Me.vCOFreq_Label.Visible = False
        '
        'm_TextBox
        '
        Me.m_TextBox.Enabled = False
        Me.m_TextBox.Location = New System.Drawing.Point(810, 30)
        Me.m_TextBox.MaxLength = 6
        Me.m_TextBox.Name = "m_TextBox"
        Me.m_TextBox.Size = New System.Drawing.Size(57, 20)
        Me.m_TextBox.TabIndex = 47
        Me.m_TextBox.Text = "8"
        Me.m_TextBox.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'p_TextBox
        '
        Me.p_TextBox.Enabled = False
        Me.p_TextBox.Location = New System.Drawing.Point(720, 30)
        Me.p_TextBox.MaxLength = 6
        Me.p_TextBox.Name = "p_TextBox"
        Me.p_TextBox.Size = New System.Drawing.Size(57, 20)
        Me.p_TextBox.TabIndex = 46
        Me.p_TextBox.Text = "2"
        Me.p_TextBox.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'n_TextBox
        '
        Me.n_TextBox.Enabled = False
        Me.n_TextBox.Location = New System.Drawing.Point(154, 138)
        Me.n_TextBox.MaxLength = 6
        Me.n_TextBox.Name = "n_TextBox"
        Me.n_TextBox.Size = New System.Drawing.Size(57, 20)
        Me.n_TextBox.TabIndex = 43
        Me.n_TextBox.Text = "32"
        Me.n_TextBox.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'r_TextBox
        '
        Me.r_TextBox.Enabled = False
        Me.r_TextBox.Location = New System.Drawing.Point(123, 12)
        Me.r_TextBox.MaxLength = 6
        Me.r_TextBox.Name = "r_TextBox"
        Me.r_TextBox.Size = New System.Drawing.Size(57, 20)
        Me.r_TextBox.TabIndex = 41
        Me.r_TextBox.Text = "1"
        Me.r_TextBox.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'HzLabel_4
        '
        Me.HzLabel_4.AutoSize = True
        Me.HzLabel_4.BackColor = System.Drawing.Color.White
        Me.HzLabel_4.Location = New System.Drawing.Point(962, 51)
        Me.HzLabel_4.Name = "HzLabel_4"
        Me.HzLabel_4.Size = New System.Drawing.Size(20, 13)
        Me.HzLabel_4.TabIndex = 48
        Me.HzLabel_4.Text = "Hz"
        '
        'outFreq_TextBox
        '
        Me.outFreq_TextBox.Enabled = False
        Me.outFreq_TextBox.Location = New System.Drawing.Point(890, 48)
        Me.outFreq_TextBox.MaxLength = 11
        Me.outFreq_TextBox.Name = "outFreq_TextBox"
        Me.outFreq_TextBox.Size = New System.Drawing.Size(70, 20)
        Me.outFreq_TextBox.TabIndex = 48
        Me.outFreq_TextBox.Text = "Hz"
        Me.outFreq_TextBox.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'HzLabel_3
        '
        Me.HzLabel_3.AutoSize = True
        Me.HzLabel_3.BackColor = System.Drawing.Color.White
        Me.HzLabel_3.Location = New System.Drawing.Point(689, 118)
        Me.HzLabel_3.Name = "HzLabel_3"
        Me.HzLabel_3.Size = New System.Drawing.Size(20, 13)
        Me.HzLabel_3.TabIndex = 46
        Me.HzLabel_3.Text = "Hz"
        '
        'vCOFreq_TextBox
        '
        Me.vCOFreq_TextBox.Enabled = False
        Me.vCOFreq_TextBox.Location = New System.Drawing.Point(615, 115)
        Me.vCOFreq_TextBox.MaxLength = 11
        Me.vCOFreq_TextBox.Name = "vCOFreq_TextBox"
        Me.vCOFreq_TextBox.Size = New System.Drawing.Size(72, 20)
        Me.vCOFreq_TextBox.TabIndex = 45
        Me.vCOFreq_TextBox.Text = "Hz"
        Me.vCOFreq_TextBox.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'HzLabel_2
        '
        Me.HzLabel_2.AutoSize = True
        Me.HzLabel_2.BackColor = System.Drawing.Color.White
        Me.HzLabel_2.Location = New System.Drawing.Point(325, 114)
        Me.HzLabel_2.Name = "HzLabel_2"
        Me.HzLabel_2.Size = New System.Drawing.Size(20, 13)
        Me.HzLabel_2.TabIndex = 44
        Me.HzLabel_2.Text = "Hz"
        '
        'pFDFreq_TextBox
        '
        Me.pFDFreq_TextBox.Enabled = False
        Me.pFDFreq_TextBox.Location = New System.Drawing.Point(251, 111)
        Me.pFDFreq_TextBox.MaxLength = 11
        Me.pFDFreq_TextBox.Name = "pFDFreq_TextBox"
        Me.pFDFreq_TextBox.Size = New System.Drawing.Size(72, 20)
        Me.pFDFreq_TextBox.TabIndex = 44
        Me.pFDFreq_TextBox.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'HzLabel_1
        '
        Me.HzLabel_1.AutoSize = True
        Me.HzLabel_1.BackColor = System.Drawing.Color.White
        Me.HzLabel_1.Location = New System.Drawing.Point(85, 33)
        Me.HzLabel_1.Name = "HzLabel_1"
        Me.HzLabel_1.Size = New System.Drawing.Size(20, 13)
        Me.HzLabel_1.TabIndex = 42
        Me.HzLabel_1.Text = "Hz"
        '
        'refFreq_TextBox
        '
        Me.refFreq_TextBox.Enabled = False
        Me.refFreq_TextBox.Location = New System.Drawing.Point(13, 30)
        Me.refFreq_TextBox.MaxLength = 11
        Me.refFreq_TextBox.Name = "refFreq_TextBox"
        Me.refFreq_TextBox.Size = New System.Drawing.Size(70, 20)
        Me.refFreq_TextBox.TabIndex = 42
        Me.refFreq_TextBox.Text = "Hz"
        Me.refFreq_TextBox.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'GroupBox4
        '
        Me.GroupBox4.Controls.Add(Me.thirdGraph_CheckBox)
        Me.GroupBox4.Controls.Add(Me.closeAll_Button)
        Me.GroupBox4.Controls.Add(Me.phaseMargin_Button)
        Me.GroupBox4.Controls.Add(Me.openLoop_Button)
        Me.GroupBox4.Controls.Add(Me.closedLoop_Button)
        Me.GroupBox4.Location = New System.Drawing.Point(743, 313)
        Me.GroupBox4.Name = "GroupBox4"
        Me.GroupBox4.Size = New System.Drawing.Size(242, 154)
        Me.GroupBox4.TabIndex = 4
        Me.GroupBox4.TabStop = False
        Me.GroupBox4.Text = "Graph"
        '
        'thirdGraph_CheckBox
        '
        Me.thirdGraph_CheckBox.AutoSize = True
        Me.thirdGraph_CheckBox.Enabled = False
        Me.thirdGraph_CheckBox.Location = New System.Drawing.Point(6, 16)
        Me.thirdGraph_CheckBox.Name = "thirdGraph_CheckBox"
        Me.thirdGraph_CheckBox.Size = New System.Drawing.Size(111, 17)
        Me.thirdGraph_CheckBox.TabIndex = 41
        Me.thirdGraph_CheckBox.Text = "3rd Curve Loaded"
        Me.thirdGraph_CheckBox.UseVisualStyleBackColor = True
        '
        'closeAll_Button
        '
        Me.closeAll_Button.Location = New System.Drawing.Point(6, 125)
        Me.closeAll_Button.Name = "closeAll_Button"
        Me.closeAll_Button.Size = New System.Drawing.Size(230, 23)
        Me.closeAll_Button.TabIndex = 40
        Me.closeAll_Button.Text = "Close All"
        Me.closeAll_Button.UseVisualStyleBackColor = True
        '
        'phaseMargin_Button
        '
        Me.phaseMargin_Button.Location = New System.Drawing.Point(6, 96)
        Me.phaseMargin_Button.Name = "phaseMargin_Button"
        Me.phaseMargin_Button.Size = New System.Drawing.Size(230, 23)
        Me.phaseMargin_Button.TabIndex = 39
        Me.phaseMargin_Button.Text = "Phase Margin Graph"
        Me.phaseMargin_Button.UseVisualStyleBackColor = True
        '
        'openLoop_Button
        '
        Me.openLoop_Button.Location = New System.Drawing.Point(6, 67)
        Me.openLoop_Button.Name = "openLoop_Button"
        Me.openLoop_Button.Size = New System.Drawing.Size(230, 23)
        Me.openLoop_Button.TabIndex = 38
        Me.openLoop_Button.Text = "Open Loop Graph"
        Me.openLoop_Button.UseVisualStyleBackColor = True
        '
        'closedLoop_Button
        '
        Me.closedLoop_Button.Location = New System.Drawing.Point(6, 38)
        Me.closedLoop_Button.Name = "closedLoop_Button"
        Me.closedLoop_Button.Size = New System.Drawing.Size(230, 23)
        Me.closedLoop_Button.TabIndex = 37
        Me.closedLoop_Button.Text = "Closed Loop Graph"
        Me.closedLoop_Button.UseVisualStyleBackColor = True
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.CalculateActual_Button)
        Me.GroupBox2.Controls.Add(Me.order3BW_TextBox)
        Me.GroupBox2.Controls.Add(Me.Label2_4)
        Me.GroupBox2.Controls.Add(Me.attenuation_TextBox)
        Me.GroupBox2.Controls.Add(Me.Label2_3)
        Me.GroupBox2.Controls.Add(Me.loopBW_TextBox)
        Me.GroupBox2.Controls.Add(Me.Label2_2)
        Me.GroupBox2.Controls.Add(Me.phaseMargin_TextBox)
        Me.GroupBox2.Controls.Add(Me.Label2_1)
        Me.GroupBox2.Location = New System.Drawing.Point(242, 313)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(235, 182)
        Me.GroupBox2.TabIndex = 2
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "Input / Output"
        '
        'CalculateActual_Button
        '
        Me.CalculateActual_Button.Location = New System.Drawing.Point(6, 151)
        Me.CalculateActual_Button.Name = "CalculateActual_Button"
        Me.CalculateActual_Button.Size = New System.Drawing.Size(223, 23)
        Me.CalculateActual_Button.TabIndex = 19
        Me.CalculateActual_Button.Text = "Calculate Output (Using RC Input)"
        Me.CalculateActual_Button.UseVisualStyleBackColor = True
        '
        'order3BW_TextBox
        '
        Me.order3BW_TextBox.BackColor = System.Drawing.SystemColors.ControlLight
        Me.order3BW_TextBox.Location = New System.Drawing.Point(132, 119)
        Me.order3BW_TextBox.MaxLength = 11
        Me.order3BW_TextBox.Name = "order3BW_TextBox"
        Me.order3BW_TextBox.Size = New System.Drawing.Size(97, 20)
        Me.order3BW_TextBox.TabIndex = 18
        Me.order3BW_TextBox.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label2_4
        '
        Me.Label2_4.AutoSize = True
        Me.Label2_4.Location = New System.Drawing.Point(37, 122)
        Me.Label2_4.Name = "Label2_4"
        Me.Label2_4.Size = New System.Drawing.Size(93, 13)
        Me.Label2_4.TabIndex = 17
        Me.Label2_4.Text = "3rd order pole BW"
        '
        'attenuation_TextBox
        '
        Me.attenuation_TextBox.BackColor = System.Drawing.SystemColors.ControlLight
        Me.attenuation_TextBox.Location = New System.Drawing.Point(132, 85)
        Me.attenuation_TextBox.MaxLength = 11
        Me.attenuation_TextBox.Name = "attenuation_TextBox"
        Me.attenuation_TextBox.Size = New System.Drawing.Size(97, 20)
        Me.attenuation_TextBox.TabIndex = 16
        Me.attenuation_TextBox.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.mainWindow_ToolTip.SetToolTip(Me.attenuation_TextBox, "Additional attenuation (dB) from 3rd pole set by R3 and C3 at PFD frequency to sup" & _
                "ress spurs.")
        '
        'Label2_3
        '
        Me.Label2_3.AutoSize = True
        Me.Label2_3.Location = New System.Drawing.Point(1, 88)
        Me.Label2_3.Name = "Label2_3"
        Me.Label2_3.Size = New System.Drawing.Size(129, 13)
        Me.Label2_3.TabIndex = 15
        Me.Label2_3.Text = "PFD spur attenuation (dB)"
        Me.mainWindow_ToolTip.SetToolTip(Me.Label2_3, "Additional attenuation (dB) from 3rd pole set by R3 and C3 at PFD frequency to sup" & _
                "ress spurs.")
        '
        'loopBW_TextBox
        '
        Me.loopBW_TextBox.Location = New System.Drawing.Point(132, 51)
        Me.loopBW_TextBox.MaxLength = 11
        Me.loopBW_TextBox.Name = "loopBW_TextBox"
        Me.loopBW_TextBox.Size = New System.Drawing.Size(97, 20)
        Me.loopBW_TextBox.TabIndex = 14
        Me.loopBW_TextBox.Text = "70k"
        Me.loopBW_TextBox.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label2_2
        '
        Me.Label2_2.AutoSize = True
        Me.Label2_2.Location = New System.Drawing.Point(24, 54)
        Me.Label2_2.Name = "Label2_2"
        Me.Label2_2.Size = New System.Drawing.Size(106, 13)
        Me.Label2_2.TabIndex = 13
        Me.Label2_2.Text = "Loop Bandwidth (Hz)"
        '
        'phaseMargin_TextBox
        '
        Me.phaseMargin_TextBox.Location = New System.Drawing.Point(132, 17)
        Me.phaseMargin_TextBox.MaxLength = 7
        Me.phaseMargin_TextBox.Name = "phaseMargin_TextBox"
        Me.phaseMargin_TextBox.Size = New System.Drawing.Size(97, 20)
        Me.phaseMargin_TextBox.TabIndex = 12
        Me.phaseMargin_TextBox.Text = "60"
        Me.phaseMargin_TextBox.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.mainWindow_ToolTip.SetToolTip(Me.phaseMargin_TextBox, "If uncertain use 60 or between 46 to 89.")
        '
        'Label2_1
        '
        Me.Label2_1.AutoSize = True
        Me.Label2_1.Location = New System.Drawing.Point(14, 20)
        Me.Label2_1.Name = "Label2_1"
        Me.Label2_1.Size = New System.Drawing.Size(116, 13)
        Me.Label2_1.TabIndex = 11
        Me.Label2_1.Text = "Phase Margin (Degree)"
        Me.mainWindow_ToolTip.SetToolTip(Me.Label2_1, "If uncertain use 60 or between 46 to 89.")
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.currentCP_ComboBox)
        Me.GroupBox1.Controls.Add(Me.kVCOMargin_TextBox)
        Me.GroupBox1.Controls.Add(Me.kVCO_TextBox)
        Me.GroupBox1.Controls.Add(Me.Label1_5)
        Me.GroupBox1.Controls.Add(Me.currentCPMargin_TextBox)
        Me.GroupBox1.Controls.Add(Me.currentCP_TextBox)
        Me.GroupBox1.Controls.Add(Me.Label1_4)
        Me.GroupBox1.Controls.Add(Me.Label1_3)
        Me.GroupBox1.Controls.Add(Me.t3Tot1_TextBox)
        Me.GroupBox1.Controls.Add(Me.gamma_TextBox)
        Me.GroupBox1.Controls.Add(Me.Label1_2)
        Me.GroupBox1.Controls.Add(Me.Label1_1)
        Me.GroupBox1.Location = New System.Drawing.Point(7, 313)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(229, 182)
        Me.GroupBox1.TabIndex = 1
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Input Only"
        '
        'currentCP_ComboBox
        '
        Me.currentCP_ComboBox.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.currentCP_ComboBox.FormattingEnabled = True
        Me.currentCP_ComboBox.Items.AddRange(New Object() {"1u", "200u", "400u", "600u", "800u", "1.0m", "1.2m", "1.4m", "1.6m", "1.8m", "2.0m", "2.2m", "2.4m", "2.6m", "2.8m", "3.0m"})
        Me.currentCP_ComboBox.Location = New System.Drawing.Point(78, 127)
        Me.currentCP_ComboBox.Name = "currentCP_ComboBox"
        Me.currentCP_ComboBox.Size = New System.Drawing.Size(145, 21)
        Me.currentCP_ComboBox.TabIndex = 11
        '
        'kVCOMargin_TextBox
        '
        Me.kVCOMargin_TextBox.Location = New System.Drawing.Point(42, 102)
        Me.kVCOMargin_TextBox.MaxLength = 4
        Me.kVCOMargin_TextBox.Name = "kVCOMargin_TextBox"
        Me.kVCOMargin_TextBox.Size = New System.Drawing.Size(24, 20)
        Me.kVCOMargin_TextBox.TabIndex = 10
        Me.kVCOMargin_TextBox.Text = "0"
        Me.kVCOMargin_TextBox.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.kVCOMargin_TextBox.Visible = False
        '
        'kVCO_TextBox
        '
        Me.kVCO_TextBox.Location = New System.Drawing.Point(78, 154)
        Me.kVCO_TextBox.MaxLength = 14
        Me.kVCO_TextBox.Name = "kVCO_TextBox"
        Me.kVCO_TextBox.Size = New System.Drawing.Size(145, 20)
        Me.kVCO_TextBox.TabIndex = 9
        Me.kVCO_TextBox.Text = "30M"
        Me.kVCO_TextBox.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label1_5
        '
        Me.Label1_5.AutoSize = True
        Me.Label1_5.Location = New System.Drawing.Point(3, 157)
        Me.Label1_5.Name = "Label1_5"
        Me.Label1_5.Size = New System.Drawing.Size(75, 13)
        Me.Label1_5.TabIndex = 8
        Me.Label1_5.Text = "kVCO (Hz / V)"
        '
        'currentCPMargin_TextBox
        '
        Me.currentCPMargin_TextBox.Location = New System.Drawing.Point(42, 80)
        Me.currentCPMargin_TextBox.MaxLength = 4
        Me.currentCPMargin_TextBox.Name = "currentCPMargin_TextBox"
        Me.currentCPMargin_TextBox.Size = New System.Drawing.Size(24, 20)
        Me.currentCPMargin_TextBox.TabIndex = 7
        Me.currentCPMargin_TextBox.Text = "0"
        Me.currentCPMargin_TextBox.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.currentCPMargin_TextBox.Visible = False
        '
        'currentCP_TextBox
        '
        Me.currentCP_TextBox.Location = New System.Drawing.Point(6, 80)
        Me.currentCP_TextBox.MaxLength = 14
        Me.currentCP_TextBox.Name = "currentCP_TextBox"
        Me.currentCP_TextBox.Size = New System.Drawing.Size(30, 20)
        Me.currentCP_TextBox.TabIndex = 6
        Me.currentCP_TextBox.Text = "50u"
        Me.currentCP_TextBox.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.currentCP_TextBox.Visible = False
        '
        'Label1_4
        '
        Me.Label1_4.AutoSize = True
        Me.Label1_4.Location = New System.Drawing.Point(3, 130)
        Me.Label1_4.Name = "Label1_4"
        Me.Label1_4.Size = New System.Drawing.Size(74, 13)
        Me.Label1_4.TabIndex = 5
        Me.Label1_4.Text = "CP Current (A)"
        '
        'Label1_3
        '
        Me.Label1_3.AutoSize = True
        Me.Label1_3.Location = New System.Drawing.Point(26, 64)
        Me.Label1_3.Name = "Label1_3"
        Me.Label1_3.Size = New System.Drawing.Size(42, 13)
        Me.Label1_3.TabIndex = 4
        Me.Label1_3.Text = "Tol. (%)"
        Me.Label1_3.Visible = False
        '
        't3Tot1_TextBox
        '
        Me.t3Tot1_TextBox.Location = New System.Drawing.Point(78, 80)
        Me.t3Tot1_TextBox.MaxLength = 5
        Me.t3Tot1_TextBox.Name = "t3Tot1_TextBox"
        Me.t3Tot1_TextBox.Size = New System.Drawing.Size(145, 20)
        Me.t3Tot1_TextBox.TabIndex = 3
        Me.t3Tot1_TextBox.Text = "0.47"
        Me.t3Tot1_TextBox.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.mainWindow_ToolTip.SetToolTip(Me.t3Tot1_TextBox, "Use 0.47 if uncertain.")
        '
        'gamma_TextBox
        '
        Me.gamma_TextBox.Location = New System.Drawing.Point(78, 36)
        Me.gamma_TextBox.MaxLength = 5
        Me.gamma_TextBox.Name = "gamma_TextBox"
        Me.gamma_TextBox.Size = New System.Drawing.Size(145, 20)
        Me.gamma_TextBox.TabIndex = 1
        Me.gamma_TextBox.Text = "1"
        Me.gamma_TextBox.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.mainWindow_ToolTip.SetToolTip(Me.gamma_TextBox, "Use 1 if uncertain.")
        '
        'Label1_2
        '
        Me.Label1_2.AutoSize = True
        Me.Label1_2.Location = New System.Drawing.Point(124, 64)
        Me.Label1_2.Name = "Label1_2"
        Me.Label1_2.Size = New System.Drawing.Size(99, 13)
        Me.Label1_2.TabIndex = 2
        Me.Label1_2.Text = "Ratio pole T3 to T1"
        Me.mainWindow_ToolTip.SetToolTip(Me.Label1_2, "Use 0.47 if uncertain.")
        '
        'Label1_1
        '
        Me.Label1_1.AutoSize = True
        Me.Label1_1.Location = New System.Drawing.Point(75, 20)
        Me.Label1_1.Name = "Label1_1"
        Me.Label1_1.Size = New System.Drawing.Size(149, 13)
        Me.Label1_1.TabIndex = 0
        Me.Label1_1.Text = "Gamma Optimiation Parameter"
        Me.mainWindow_ToolTip.SetToolTip(Me.Label1_1, "Use 1 if uncertain.")
        '
        'PictureBox
        '
        Me.PictureBox.Image = CType(resources.GetObject("PictureBox.Image"), System.Drawing.Image)
        Me.PictureBox.Location = New System.Drawing.Point(5, 5)
        Me.PictureBox.Name = "PictureBox"
        Me.PictureBox.Size = New System.Drawing.Size(980, 305)
        Me.PictureBox.TabIndex = 0
        Me.PictureBox.TabStop = False
        '
        'mainWindow_MenuStrip
        '
        Me.mainWindow_MenuStrip.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.FileToolStripMenuItem, Me.ConfigurationToolStripMenuItem, Me.GraphLimitsToolStripMenuItem, Me.GraphToolStripMenuItem, Me.HelpToolStripMenuItem})
        Me.mainWindow_MenuStrip.Location = New System.Drawing.Point(0, 0)
        Me.mainWindow_MenuStrip.Name = "mainWindow_MenuStrip"
        Me.mainWindow_MenuStrip.Size = New System.Drawing.Size(1000, 24)
        Me.mainWindow_MenuStrip.TabIndex = 1
        Me.mainWindow_MenuStrip.Text = "MenuStrip1"
        '
        'FileToolStripMenuItem
        '
        Me.FileToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.OpenToolStripMenuItem, Me.SaveToolStripMenuItem, Me.SaveAsToolStripMenuItem, Me.ExportGraphToolStripMenuItem, Me.ToolStripSeparator1, Me.PageSetupToolStripMenuItem, Me.PrintToolStripMenuItem, Me.ToolStripSeparator2, Me.ExitToolStripMenuItem})
        Me.FileToolStripMenuItem.Name = "FileToolStripMenuItem"
        Me.FileToolStripMenuItem.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.S), System.Windows.Forms.Keys)
        Me.FileToolStripMenuItem.Size = New System.Drawing.Size(35, 20)
        Me.FileToolStripMenuItem.Text = "&File"
        '
        'OpenToolStripMenuItem
        '
        Me.OpenToolStripMenuItem.Name = "OpenToolStripMenuItem"
        Me.OpenToolStripMenuItem.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.O), System.Windows.Forms.Keys)
        Me.OpenToolStripMenuItem.Size = New System.Drawing.Size(154, 22)
        Me.OpenToolStripMenuItem.Text = "Open"
        '
        'SaveToolStripMenuItem
        '
        Me.SaveToolStripMenuItem.Name = "SaveToolStripMenuItem"
        Me.SaveToolStripMenuItem.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.S), System.Windows.Forms.Keys)
        Me.SaveToolStripMenuItem.Size = New System.Drawing.Size(154, 22)
        Me.SaveToolStripMenuItem.Text = "Save"
        '
        'SaveAsToolStripMenuItem
        '
        Me.SaveAsToolStripMenuItem.Name = "SaveAsToolStripMenuItem"
        Me.SaveAsToolStripMenuItem.Size = New System.Drawing.Size(154, 22)
        Me.SaveAsToolStripMenuItem.Text = "Save As"
        '
        'ExportGraphToolStripMenuItem
        '
        Me.ExportGraphToolStripMenuItem.Name = "ExportGraphToolStripMenuItem"
        Me.ExportGraphToolStripMenuItem.Size = New System.Drawing.Size(154, 22)
        Me.ExportGraphToolStripMenuItem.Text = "Export Graphs"
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(151, 6)
        '
        'PageSetupToolStripMenuItem
        '
        Me.PageSetupToolStripMenuItem.Name = "PageSetupToolStripMenuItem"
        Me.PageSetupToolStripMenuItem.Size = New System.Drawing.Size(154, 22)
        Me.PageSetupToolStripMenuItem.Text = "Page Setup"
        '
        'PrintToolStripMenuItem
        '
        Me.PrintToolStripMenuItem.Name = "PrintToolStripMenuItem"
        Me.PrintToolStripMenuItem.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.P), System.Windows.Forms.Keys)
        Me.PrintToolStripMenuItem.Size = New System.Drawing.Size(154, 22)
        Me.PrintToolStripMenuItem.Text = "Print"
        '
        'ToolStripSeparator2
        '
        Me.ToolStripSeparator2.Name = "ToolStripSeparator2"
        Me.ToolStripSeparator2.Size = New System.Drawing.Size(151, 6)
        '
        'ExitToolStripMenuItem
        '
        Me.ExitToolStripMenuItem.Name = "ExitToolStripMenuItem"
        Me.ExitToolStripMenuItem.Size = New System.Drawing.Size(154, 22)
        Me.ExitToolStripMenuItem.Text = "Exit"
        '
        'ConfigurationToolStripMenuItem
        '
        Me.ConfigurationToolStripMenuItem.Name = "ConfigurationToolStripMenuItem"
        Me.ConfigurationToolStripMenuItem.Size = New System.Drawing.Size(84, 20)
        Me.ConfigurationToolStripMenuItem.Text = "&Configuration"
        '
        'GraphLimitsToolStripMenuItem
        '
        Me.GraphLimitsToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.LowerLimitToolStripMenuItem, Me.UpperLimitToolStripMenuItem})
        Me.GraphLimitsToolStripMenuItem.Name = "GraphLimitsToolStripMenuItem"
        Me.GraphLimitsToolStripMenuItem.Size = New System.Drawing.Size(77, 20)
        Me.GraphLimitsToolStripMenuItem.Text = "Graph Limits"
        '
        'LowerLimitToolStripMenuItem
        '
        Me.LowerLimitToolStripMenuItem.Name = "LowerLimitToolStripMenuItem"
        Me.LowerLimitToolStripMenuItem.Size = New System.Drawing.Size(138, 22)
        Me.LowerLimitToolStripMenuItem.Text = "Lower Limit"
        '
        'UpperLimitToolStripMenuItem
        '
        Me.UpperLimitToolStripMenuItem.Name = "UpperLimitToolStripMenuItem"
        Me.UpperLimitToolStripMenuItem.Size = New System.Drawing.Size(138, 22)
        Me.UpperLimitToolStripMenuItem.Text = "Upper Limit"
        '
        'GraphToolStripMenuItem
        '
        Me.GraphToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.FilterTransferToolStripMenuItem, Me.NoiseTransferToolStripMenuItem, Me.ToolStripSeparator4, Me.ClosedLoopToolStripMenuItem, Me.OpenLoopToolStripMenuItem, Me.ToolStripSeparator5, Me.PhaseMarginToolStripMenuItem})
        Me.GraphToolStripMenuItem.Name = "GraphToolStripMenuItem"
        Me.GraphToolStripMenuItem.Size = New System.Drawing.Size(48, 20)
        Me.GraphToolStripMenuItem.Text = "&Graph"
        '
        'FilterTransferToolStripMenuItem
        '
        Me.FilterTransferToolStripMenuItem.Name = "FilterTransferToolStripMenuItem"
        Me.FilterTransferToolStripMenuItem.Size = New System.Drawing.Size(155, 22)
        Me.FilterTransferToolStripMenuItem.Text = "Filter Transfer"
        '
        'NoiseTransferToolStripMenuItem
        '
        Me.NoiseTransferToolStripMenuItem.Name = "NoiseTransferToolStripMenuItem"
        Me.NoiseTransferToolStripMenuItem.Size = New System.Drawing.Size(155, 22)
        Me.NoiseTransferToolStripMenuItem.Text = "Noise Transfer"
        '
        'ToolStripSeparator4
        '
        Me.ToolStripSeparator4.Name = "ToolStripSeparator4"
        Me.ToolStripSeparator4.Size = New System.Drawing.Size(152, 6)
        '
        'ClosedLoopToolStripMenuItem
        '
        Me.ClosedLoopToolStripMenuItem.Name = "ClosedLoopToolStripMenuItem"
        Me.ClosedLoopToolStripMenuItem.Size = New System.Drawing.Size(155, 22)
        Me.ClosedLoopToolStripMenuItem.Text = "Closed Loop"
        '
        'OpenLoopToolStripMenuItem
        '
        Me.OpenLoopToolStripMenuItem.Name = "OpenLoopToolStripMenuItem"
        Me.OpenLoopToolStripMenuItem.Size = New System.Drawing.Size(155, 22)
        Me.OpenLoopToolStripMenuItem.Text = "Open Loop"
        '
        'ToolStripSeparator5
        '
        Me.ToolStripSeparator5.Name = "ToolStripSeparator5"
        Me.ToolStripSeparator5.Size = New System.Drawing.Size(152, 6)
        '
        'PhaseMarginToolStripMenuItem
        '
        Me.PhaseMarginToolStripMenuItem.Name = "PhaseMarginToolStripMenuItem"
        Me.PhaseMarginToolStripMenuItem.Size = New System.Drawing.Size(155, 22)
        Me.PhaseMarginToolStripMenuItem.Text = "Phase Margin"
        '
        'HelpToolStripMenuItem
        '
        Me.HelpToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.HelpContentToolStripMenuItem, Me.AboutToolStripMenuItem})
        Me.HelpToolStripMenuItem.Name = "HelpToolStripMenuItem"
        Me.HelpToolStripMenuItem.Size = New System.Drawing.Size(40, 20)
        Me.HelpToolStripMenuItem.Text = "&Help"
        '
        'HelpContentToolStripMenuItem
        '
        Me.HelpContentToolStripMenuItem.Name = "HelpContentToolStripMenuItem"
        Me.HelpContentToolStripMenuItem.Size = New System.Drawing.Size(148, 22)
        Me.HelpContentToolStripMenuItem.Text = "Help Content"
        '
        'AboutToolStripMenuItem
        '
        Me.AboutToolStripMenuItem.Name = "AboutToolStripMenuItem"
        Me.AboutToolStripMenuItem.Size = New System.Drawing.Size(148, 22)
        Me.AboutToolStripMenuItem.Text = "About"
        '
        'OpenFileDialog
        '
        Me.OpenFileDialog.FileName = "OpenFileDialog1"
        '
        'PrintDialog
        '
        Me.PrintDialog.UseEXDialog = True
        '
        'mainForm
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.SystemColors.ControlDark
        Me.ClientSize = New System.Drawing.Size(1000, 536)
        Me.Controls.Add(Me.mainPanel)
        Me.Controls.Add(Me.mainWindow_MenuStrip)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MainMenuStrip = Me.mainWindow_MenuStrip
        Me.MaximizeBox = False
        Me.Name = "mainForm"
        Me.Text = "Contoso PLL Simulator"
        Me.mainPanel.ResumeLayout(False)
        Me.mainPanel.PerformLayout()
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox3.PerformLayout()
        Me.GroupBox4.ResumeLayout(False)
        Me.GroupBox4.PerformLayout()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        CType(Me.PictureBox, System.ComponentModel.ISupportInitialize).EndInit()
        Me.mainWindow_MenuStrip.ResumeLayout(False)
        Me.mainWindow_MenuStrip.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

End Class
