Namespace Quick_BSM_Editor_GUI
Partial Class frmMain
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me._components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmMain))
        Me.MainGroupBox = New System.Windows.Forms.GroupBox()
        Me.OutputFolderLabel = New System.Windows.Forms.Label()
        Me.BsmPathLabel = New System.Windows.Forms.Label()
        Me.InputFileLabel = New System.Windows.Forms.Label()
        Me.LabelOne = New System.Windows.Forms.Label()
        Me.LabelTwo = New System.Windows.Forms.Label()
        Me.LabelThree = New System.Windows.Forms.Label()
        Me.MainMenuStrip = New System.Windows.Forms.MenuStrip()
        Me.IconImageList = New System.Windows.Forms.ImageList(Me._components)
        Me.SidebarGroupBox = New System.Windows.Forms.GroupBox()
        Me.OptionsGroup = New System.Windows.Forms.GroupBox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Co4TextBox = New System.Windows.Forms.TextBox()
        Me.Co2TextBox = New System.Windows.Forms.TextBox()
        Me.Co5TextBox = New System.Windows.Forms.TextBox()
        Me.Co3TextBox = New System.Windows.Forms.TextBox()
        Me.Co1TextBox = New System.Windows.Forms.TextBox()
        Me.GroupBoxFour = New System.Windows.Forms.GroupBox()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.HtmlViewCheckBox = New System.Windows.Forms.CheckBox()
        Me.EighthOptionCheck = New System.Windows.Forms.CheckBox()
        Me.NinthOptionCheck = New System.Windows.Forms.CheckBox()
        Me.OptionCheckOne = New System.Windows.Forms.CheckBox()
        Me.BackupCheckBox = New System.Windows.Forms.CheckBox()
        Me.GroupBoxFive = New System.Windows.Forms.GroupBox()
        Me.AutoLoadCheckBox = New System.Windows.Forms.CheckBox()
        Me.OptionCCheckBox = New System.Windows.Forms.CheckBox()
        Me.GroupBoxThree = New System.Windows.Forms.GroupBox()
        Me.OptionBCheckBox = New System.Windows.Forms.CheckBox()
        Me.OptionACheckBox = New System.Windows.Forms.CheckBox()
        Me.ArgumentCheck = New System.Windows.Forms.CheckBox()
        Me.ArgumentTextBox = New System.Windows.Forms.TextBox()
        Me.DebugWindowCheckBox = New System.Windows.Forms.CheckBox()
        Me.OutputTextBox = New System.Windows.Forms.TextBox()
        Me.InfoLabel = New System.Windows.Forms.Label()
        Me.HintTip = New System.Windows.Forms.ToolTip(Me._components)
        Me.CodeEditor = New FastColoredTextBoxNS.FastColoredTextBox()
        Me.SidebarButton = New System.Windows.Forms.Button()
        Me.StatusBar = New System.Windows.Forms.StatusStrip()
        Me.StatusLabelOne = New System.Windows.Forms.ToolStripStatusLabel()
        Me.StatusLabel = New System.Windows.Forms.ToolStripStatusLabel()
        Me.StatusTimer = New System.Windows.Forms.Timer(Me._components)
        Me.MenuImageList = New System.Windows.Forms.ImageList(Me._components)
        Me.AutoSaveTimer = New System.Windows.Forms.Timer(Me._components)
        Me.PictureBox10 = New System.Windows.Forms.PictureBox()
        Me.PictureBox11 = New System.Windows.Forms.PictureBox()
        Me.ImageBoxTwo = New System.Windows.Forms.PictureBox()
        Me.ImageBoxThree = New System.Windows.Forms.PictureBox()
        Me.ImageBoxFour = New System.Windows.Forms.PictureBox()
        Me.ImageBoxOne = New System.Windows.Forms.PictureBox()
        Me.ImageBoxNine = New System.Windows.Forms.PictureBox()
        Me.ImageBoxFive = New System.Windows.Forms.PictureBox()
        Me.ImageBoxSix = New System.Windows.Forms.PictureBox()
        Me.ImageBoxSeven = New System.Windows.Forms.PictureBox()
        Me.ImageBoxEight = New System.Windows.Forms.PictureBox()
        Me.OutputFolderButton = New System.Windows.Forms.Button()
        Me.StopButton = New System.Windows.Forms.Button()
        Me.BuildButton = New System.Windows.Forms.Button()
        Me.OpenFileButton = New System.Windows.Forms.Button()
        Me.CustomModeButton = New System.Windows.Forms.Button()
        Me.MenuEntry14 = New System.Windows.Forms.ToolStripMenuItem()
        Me.MenuEntry15 = New System.Windows.Forms.ToolStripMenuItem()
        Me.MenuEntry16 = New System.Windows.Forms.ToolStripMenuItem()
        Me.SaveSeparator = New System.Windows.Forms.ToolStripSeparator()
        Me.ExitItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.DemoItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.MenuItemOne = New System.Windows.Forms.ToolStripMenuItem()
        Me.MenuItemFour = New System.Windows.Forms.ToolStripMenuItem()
        Me.MenuItemTwo = New System.Windows.Forms.ToolStripMenuItem()
        Me.MenuEntry06 = New System.Windows.Forms.ToolStripMenuItem()
        Me.SeparatorTwo = New System.Windows.Forms.ToolStripSeparator()
        Me.MenuItemTen = New System.Windows.Forms.ToolStripMenuItem()
        Me.MenuItemEleven = New System.Windows.Forms.ToolStripMenuItem()
        Me.MenuItemThree = New System.Windows.Forms.ToolStripMenuItem()
        Me.MenuItemSix = New System.Windows.Forms.ToolStripMenuItem()
        Me.MenuItemFive = New System.Windows.Forms.ToolStripMenuItem()
        Me.SeparatorOne2 = New System.Windows.Forms.ToolStripSeparator()
        Me.MenuItemNine = New System.Windows.Forms.ToolStripMenuItem()
        Me.MenuItemFourteen = New System.Windows.Forms.ToolStripMenuItem()
        Me.MenuItemFifteen = New System.Windows.Forms.ToolStripMenuItem()
        Me.MenuEntry05 = New System.Windows.Forms.ToolStripMenuItem()
        Me.SeparatorThree2 = New System.Windows.Forms.ToolStripSeparator()
        Me.MenuEntry13 = New System.Windows.Forms.ToolStripMenuItem()
        Me.MenuItemSeventeen = New System.Windows.Forms.ToolStripMenuItem()
        Me.MenuEntry01 = New System.Windows.Forms.ToolStripMenuItem()
        Me.MenuEntry04 = New System.Windows.Forms.ToolStripMenuItem()
        Me.MenuEntry07 = New System.Windows.Forms.ToolStripMenuItem()
        Me.SeparatorNine = New System.Windows.Forms.ToolStripSeparator()
        Me.OpenHtmlFileItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.MenuEntry09 = New System.Windows.Forms.ToolStripMenuItem()
        Me.MenuEntry10 = New System.Windows.Forms.ToolStripMenuItem()
        Me.MenuEntry11 = New System.Windows.Forms.ToolStripMenuItem()
        Me.SeparatorThree = New System.Windows.Forms.ToolStripSeparator()
        Me.OptionsItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.MenuItemSeven = New System.Windows.Forms.ToolStripMenuItem()
        Me.MenuItemEight = New System.Windows.Forms.ToolStripMenuItem()
        Me.MenuItemSixteen = New System.Windows.Forms.ToolStripMenuItem()
        Me.MenuEntry03 = New System.Windows.Forms.ToolStripMenuItem()
        Me.MenuEntry08 = New System.Windows.Forms.ToolStripMenuItem()
        Me.SeparatorTwo2 = New System.Windows.Forms.ToolStripSeparator()
        Me.MenuEntry12 = New System.Windows.Forms.ToolStripMenuItem()
        Me.QuickListItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.SeparatorOne = New System.Windows.Forms.ToolStripSeparator()
        Me.MenuItemThirteen = New System.Windows.Forms.ToolStripMenuItem()
        Me.MenuEntry02 = New System.Windows.Forms.ToolStripMenuItem()
        Me.MenuItemTwelve = New System.Windows.Forms.ToolStripMenuItem()
        Me.MainGroupBox.SuspendLayout()
        Me.MainMenuStrip.SuspendLayout()
        Me.SidebarGroupBox.SuspendLayout()
        Me.OptionsGroup.SuspendLayout()
        Me.GroupBoxFour.SuspendLayout()
        Me.GroupBoxFive.SuspendLayout()
        Me.GroupBoxThree.SuspendLayout()
        Me.StatusBar.SuspendLayout()
        CType(Me.PictureBox10, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox11, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ImageBoxTwo, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ImageBoxThree, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ImageBoxFour, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ImageBoxOne, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ImageBoxNine, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ImageBoxFive, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ImageBoxSix, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ImageBoxSeven, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ImageBoxEight, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'MainGroupBox
        '
        Me.MainGroupBox.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.MainGroupBox.Controls.Add(Me.OutputFolderLabel)
        Me.MainGroupBox.Controls.Add(Me.BsmPathLabel)
        Me.MainGroupBox.Controls.Add(Me.InputFileLabel)
        Me.MainGroupBox.Controls.Add(Me.LabelOne)
        Me.MainGroupBox.Controls.Add(Me.LabelTwo)
        Me.MainGroupBox.Controls.Add(Me.LabelThree)
        Me.MainGroupBox.Location = New System.Drawing.Point(12, 38)
        Me.MainGroupBox.Name = "rec_box"
        Me.MainGroupBox.Size = New System.Drawing.Size(772, 62)
        Me.MainGroupBox.TabIndex = 1
        Me.MainGroupBox.TabStop = False
        Me.MainGroupBox.Text = "RECG (RECOG)"
        '
        'OutputFolderLabel
        '
        Me.OutputFolderLabel.AutoSize = True
        Me.OutputFolderLabel.Location = New System.Drawing.Point(110, 42)
        Me.OutputFolderLabel.Name = "lblVersion"
        Me.OutputFolderLabel.Size = New System.Drawing.Size(19, 13)
        Me.OutputFolderLabel.TabIndex = 1
        Me.OutputFolderLabel.Text = "..."
        '
        'BsmPathLabel
        '
        Me.BsmPathLabel.AutoSize = True
        Me.BsmPathLabel.Location = New System.Drawing.Point(110, 29)
        Me.BsmPathLabel.Name = "lblTargetModel"
        Me.BsmPathLabel.Size = New System.Drawing.Size(19, 13)
        Me.BsmPathLabel.TabIndex = 1
        Me.BsmPathLabel.Text = "..."
        '
        'InputFileLabel
        '
        Me.InputFileLabel.AutoSize = True
        Me.InputFileLabel.Location = New System.Drawing.Point(110, 16)
        Me.InputFileLabel.Name = "lblBmsVersion"
        Me.InputFileLabel.Size = New System.Drawing.Size(19, 13)
        Me.InputFileLabel.TabIndex = 1
        Me.InputFileLabel.Text = "..."
        '
        'LabelOne
        '
        Me.LabelOne.AutoSize = True
        Me.LabelOne.Location = New System.Drawing.Point(16, 42)
        Me.LabelOne.Name = "lblCDIHL"
        Me.LabelOne.Size = New System.Drawing.Size(77, 13)
        Me.LabelOne.TabIndex = 0
        Me.LabelOne.Text = "Version (CDIH):"
        '
        'LabelTwo
        '
        Me.LabelTwo.AutoSize = True
        Me.LabelTwo.Location = New System.Drawing.Point(16, 29)
        Me.LabelTwo.Name = "lblCDIHLVer"
        Me.LabelTwo.Size = New System.Drawing.Size(79, 13)
        Me.LabelTwo.TabIndex = 0
        Me.LabelTwo.Text = "Target Model:"
        '
        'LabelThree
        '
        Me.LabelThree.AutoSize = True
        Me.LabelThree.Location = New System.Drawing.Point(16, 16)
        Me.LabelThree.Name = "lblTitleID"
        Me.LabelThree.Size = New System.Drawing.Size(88, 13)
        Me.LabelThree.TabIndex = 0
        Me.LabelThree.Text = "BMS File Version:"
        '
        'MainMenuStrip
        '
        Me.MainMenuStrip.ImageScalingSize = New System.Drawing.Size(20, 20)
        Me.MainMenuStrip.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.MenuEntry14, Me.MenuItemOne, Me.MenuItemThree, Me.MenuItemFourteen, Me.MenuItemSeventeen, Me.MenuEntry09, Me.MenuItemSeven, Me.MenuItemTwelve})
        Me.MainMenuStrip.Location = New System.Drawing.Point(0, 0)
        Me.MainMenuStrip.Name = Global.Helpers.ResourceStrings.ReadEncodedString(3841)
        Me.MainMenuStrip.Size = New System.Drawing.Size(1026, 28)
        Me.MainMenuStrip.TabIndex = 2
        Me.MainMenuStrip.Text = Global.Helpers.ResourceStrings.ReadEncodedString(3841)
        '
        'IconImageList
        '
        Me.IconImageList.ImageStream = CType(resources.GetObject("iml_icons.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.IconImageList.TransparentColor = System.Drawing.Color.Transparent
        Me.IconImageList.Images.SetKeyName(0, "b3.ico")
        Me.IconImageList.Images.SetKeyName(1, "save.ico")
        Me.IconImageList.Images.SetKeyName(2, "folder.ico")
        Me.IconImageList.Images.SetKeyName(3, "convert.ico")
        Me.IconImageList.Images.SetKeyName(4, "exit.ico")
        '
        'SidebarGroupBox
        '
        Me.SidebarGroupBox.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.SidebarGroupBox.Controls.Add(Me.OptionsGroup)
        Me.SidebarGroupBox.Controls.Add(Me.GroupBoxFour)
        Me.SidebarGroupBox.Controls.Add(Me.GroupBoxFive)
        Me.SidebarGroupBox.Controls.Add(Me.GroupBoxThree)
        Me.SidebarGroupBox.Location = New System.Drawing.Point(793, 38)
        Me.SidebarGroupBox.Name = "bsip_box"
        Me.SidebarGroupBox.Size = New System.Drawing.Size(206, 646)
        Me.SidebarGroupBox.TabIndex = 6
        Me.SidebarGroupBox.TabStop = False
        Me.SidebarGroupBox.Text = Global.Helpers.ResourceStrings.ReadEncodedString(4029)
        Me.SidebarGroupBox.Visible = False
        '
        'OptionsGroup
        '
        Me.OptionsGroup.Controls.Add(Me.PictureBox10)
        Me.OptionsGroup.Controls.Add(Me.Label7)
        Me.OptionsGroup.Controls.Add(Me.Label4)
        Me.OptionsGroup.Controls.Add(Me.Label8)
        Me.OptionsGroup.Controls.Add(Me.Label6)
        Me.OptionsGroup.Controls.Add(Me.Label1)
        Me.OptionsGroup.Controls.Add(Me.Co4TextBox)
        Me.OptionsGroup.Controls.Add(Me.Co2TextBox)
        Me.OptionsGroup.Controls.Add(Me.Co5TextBox)
        Me.OptionsGroup.Controls.Add(Me.Co3TextBox)
        Me.OptionsGroup.Controls.Add(Me.Co1TextBox)
        Me.OptionsGroup.Location = New System.Drawing.Point(6, 467)
        Me.OptionsGroup.Name = "edid_box"
        Me.OptionsGroup.Size = New System.Drawing.Size(194, 173)
        Me.OptionsGroup.TabIndex = 2
        Me.OptionsGroup.TabStop = False
        Me.OptionsGroup.Text = "EDID (Edit_Data)"
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(117, 81)
        Me.Label7.Name = "Label6"
        Me.Label7.Size = New System.Drawing.Size(47, 13)
        Me.Label7.TabIndex = 1
        Me.Label7.Text = "Time (s)"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(117, 39)
        Me.Label4.Name = "Label5"
        Me.Label4.Size = New System.Drawing.Size(47, 13)
        Me.Label4.TabIndex = 1
        Me.Label4.Text = "Weather"
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(21, 125)
        Me.Label8.Name = "Label4"
        Me.Label8.Size = New System.Drawing.Size(47, 13)
        Me.Label8.TabIndex = 1
        Me.Label8.Text = "Terrain"
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(21, 81)
        Me.Label6.Name = "Label3"
        Me.Label6.Size = New System.Drawing.Size(47, 13)
        Me.Label6.TabIndex = 1
        Me.Label6.Text = "Ramdisk"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(21, 39)
        Me.Label1.Name = "Label2"
        Me.Label1.Size = New System.Drawing.Size(47, 13)
        Me.Label1.TabIndex = 1
        Me.Label1.Text = "Runway"
        '
        'Co4TextBox
        '
        Me.Co4TextBox.Location = New System.Drawing.Point(120, 97)
        Me.Co4TextBox.Name = "txtTimeDelta"
        Me.Co4TextBox.Size = New System.Drawing.Size(53, 20)
        Me.Co4TextBox.TabIndex = 0
        '
        'Co2TextBox
        '
        Me.Co2TextBox.Location = New System.Drawing.Point(120, 55)
        Me.Co2TextBox.Name = "txtDateTime"
        Me.Co2TextBox.Size = New System.Drawing.Size(53, 20)
        Me.Co2TextBox.TabIndex = 0
        '
        'Co5TextBox
        '
        Me.Co5TextBox.Location = New System.Drawing.Point(24, 141)
        Me.Co5TextBox.Name = "txtStepSize"
        Me.Co5TextBox.Size = New System.Drawing.Size(149, 20)
        Me.Co5TextBox.TabIndex = 0
        '
        'Co3TextBox
        '
        Me.Co3TextBox.Location = New System.Drawing.Point(24, 97)
        Me.Co3TextBox.Name = "txtSceneHeight"
        Me.Co3TextBox.Size = New System.Drawing.Size(53, 20)
        Me.Co3TextBox.TabIndex = 0
        '
        'Co1TextBox
        '
        Me.Co1TextBox.Location = New System.Drawing.Point(24, 55)
        Me.Co1TextBox.Name = "txtLastSceneID"
        Me.Co1TextBox.Size = New System.Drawing.Size(53, 20)
        Me.Co1TextBox.TabIndex = 0
        '
        'GroupBoxFour
        '
        Me.GroupBoxFour.Controls.Add(Me.Label9)
        Me.GroupBoxFour.Controls.Add(Me.PictureBox11)
        Me.GroupBoxFour.Controls.Add(Me.HtmlViewCheckBox)
        Me.GroupBoxFour.Controls.Add(Me.ImageBoxTwo)
        Me.GroupBoxFour.Controls.Add(Me.ImageBoxThree)
        Me.GroupBoxFour.Controls.Add(Me.ImageBoxFour)
        Me.GroupBoxFour.Controls.Add(Me.ImageBoxOne)
        Me.GroupBoxFour.Controls.Add(Me.EighthOptionCheck)
        Me.GroupBoxFour.Controls.Add(Me.NinthOptionCheck)
        Me.GroupBoxFour.Controls.Add(Me.OptionCheckOne)
        Me.GroupBoxFour.Controls.Add(Me.BackupCheckBox)
        Me.GroupBoxFour.Location = New System.Drawing.Point(6, 277)
        Me.GroupBoxFour.Name = "ctin_box"
        Me.GroupBoxFour.Size = New System.Drawing.Size(194, 184)
        Me.GroupBoxFour.TabIndex = 1
        Me.GroupBoxFour.TabStop = False
        Me.GroupBoxFour.Text = "CTIN (Config_Inputs)"
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.ForeColor = System.Drawing.Color.Red
        Me.Label9.Location = New System.Drawing.Point(40, 138)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(117, 26)
        Me.Label9.TabIndex = 5
        Me.Label9.Text = "Always Active." & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Cannot change state"
        '
        'HtmlViewCheckBox
        '
        Me.HtmlViewCheckBox.AutoSize = True
        Me.HtmlViewCheckBox.Location = New System.Drawing.Point(24, 124)
        Me.HtmlViewCheckBox.Name = "chk_free_cam"
        Me.HtmlViewCheckBox.Size = New System.Drawing.Size(113, 17)
        Me.HtmlViewCheckBox.TabIndex = 3
        Me.HtmlViewCheckBox.Text = "Enable Free Cam"
        Me.HtmlViewCheckBox.UseVisualStyleBackColor = True
        '
        'EighthOptionCheck
        '
        Me.EighthOptionCheck.AutoSize = True
        Me.EighthOptionCheck.Location = New System.Drawing.Point(24, 101)
        Me.EighthOptionCheck.Name = "chk_minimap"
        Me.EighthOptionCheck.Size = New System.Drawing.Size(123, 17)
        Me.EighthOptionCheck.TabIndex = 0
        Me.EighthOptionCheck.Text = "Enable Minimap Bar"
        Me.EighthOptionCheck.UseVisualStyleBackColor = True
        '
        'NinthOptionCheck
        '
        Me.NinthOptionCheck.AutoSize = True
        Me.NinthOptionCheck.Location = New System.Drawing.Point(24, 78)
        Me.NinthOptionCheck.Name = "chk_weather_control"
        Me.NinthOptionCheck.Size = New System.Drawing.Size(114, 17)
        Me.NinthOptionCheck.TabIndex = 0
        Me.NinthOptionCheck.Text = "Enable Set Weather"
        Me.NinthOptionCheck.UseVisualStyleBackColor = True
        '
        'OptionCheckOne
        '
        Me.OptionCheckOne.AutoSize = True
        Me.OptionCheckOne.Location = New System.Drawing.Point(24, 55)
        Me.OptionCheckOne.Name = "chk_set_location"
        Me.OptionCheckOne.Size = New System.Drawing.Size(139, 17)
        Me.OptionCheckOne.TabIndex = 0
        Me.OptionCheckOne.Text = "Enable Set New Location"
        Me.OptionCheckOne.UseVisualStyleBackColor = True
        '
        'BackupCheckBox
        '
        Me.BackupCheckBox.AutoSize = True
        Me.BackupCheckBox.Location = New System.Drawing.Point(24, 32)
        Me.BackupCheckBox.Name = "chk_blue_arrow"
        Me.BackupCheckBox.Size = New System.Drawing.Size(100, 17)
        Me.BackupCheckBox.TabIndex = 0
        Me.BackupCheckBox.Text = "Enable Pointers"
        Me.BackupCheckBox.UseVisualStyleBackColor = True
        '
        'GroupBoxFive
        '
        Me.GroupBoxFive.Controls.Add(Me.AutoLoadCheckBox)
        Me.GroupBoxFive.Controls.Add(Me.OptionCCheckBox)
        Me.GroupBoxFive.Controls.Add(Me.ImageBoxNine)
        Me.GroupBoxFive.Controls.Add(Me.ImageBoxFive)
        Me.GroupBoxFive.Location = New System.Drawing.Point(6, 179)
        Me.GroupBoxFive.Name = "anmi_box"
        Me.GroupBoxFive.Size = New System.Drawing.Size(194, 92)
        Me.GroupBoxFive.TabIndex = 1
        Me.GroupBoxFive.TabStop = False
        Me.GroupBoxFive.Text = "ANMI (Animation)"
        '
        'AutoLoadCheckBox
        '
        Me.AutoLoadCheckBox.AutoSize = True
        Me.AutoLoadCheckBox.Location = New System.Drawing.Point(24, 57)
        Me.AutoLoadCheckBox.Name = "chk_motion_blur"
        Me.AutoLoadCheckBox.Size = New System.Drawing.Size(122, 17)
        Me.AutoLoadCheckBox.TabIndex = 0
        Me.AutoLoadCheckBox.Text = "Enable Motion Blur"
        Me.AutoLoadCheckBox.UseVisualStyleBackColor = True
        '
        'OptionCCheckBox
        '
        Me.OptionCCheckBox.AutoSize = True
        Me.OptionCCheckBox.Location = New System.Drawing.Point(24, 34)
        Me.OptionCCheckBox.Name = "chk_shadows"
        Me.OptionCCheckBox.Size = New System.Drawing.Size(112, 17)
        Me.OptionCCheckBox.TabIndex = 0
        Me.OptionCCheckBox.Text = "Enable Shadows"
        Me.OptionCCheckBox.UseVisualStyleBackColor = True
        '
        'GroupBoxThree
        '
        Me.GroupBoxThree.Controls.Add(Me.OptionBCheckBox)
        Me.GroupBoxThree.Controls.Add(Me.OptionACheckBox)
        Me.GroupBoxThree.Controls.Add(Me.ArgumentCheck)
        Me.GroupBoxThree.Controls.Add(Me.ImageBoxSix)
        Me.GroupBoxThree.Controls.Add(Me.ImageBoxSeven)
        Me.GroupBoxThree.Controls.Add(Me.ImageBoxEight)
        Me.GroupBoxThree.Controls.Add(Me.ArgumentTextBox)
        Me.GroupBoxThree.Location = New System.Drawing.Point(6, 29)
        Me.GroupBoxThree.Name = "scti_box"
        Me.GroupBoxThree.Size = New System.Drawing.Size(182, 144)
        Me.GroupBoxThree.TabIndex = 0
        Me.GroupBoxThree.TabStop = False
        Me.GroupBoxThree.Text = "SCTI (System_Config_Inputs)"
        '
        'OptionBCheckBox
        '
        Me.OptionBCheckBox.AutoSize = True
        Me.OptionBCheckBox.Location = New System.Drawing.Point(24, 30)
        Me.OptionBCheckBox.Name = "chk_smooth_shading"
        Me.OptionBCheckBox.Size = New System.Drawing.Size(71, 17)
        Me.OptionBCheckBox.TabIndex = 1
        Me.OptionBCheckBox.Text = "Shading"
        Me.OptionBCheckBox.UseVisualStyleBackColor = True
        '
        'OptionACheckBox
        '
        Me.OptionACheckBox.AutoSize = True
        Me.OptionACheckBox.Location = New System.Drawing.Point(24, 52)
        Me.OptionACheckBox.Name = "chk_screen_blur"
        Me.OptionACheckBox.Size = New System.Drawing.Size(90, 17)
        Me.OptionACheckBox.TabIndex = 1
        Me.OptionACheckBox.Text = "Screen Blur"
        Me.OptionACheckBox.UseVisualStyleBackColor = True
        '
        'ArgumentCheck
        '
        Me.ArgumentCheck.AutoSize = True
        Me.ArgumentCheck.Location = New System.Drawing.Point(24, 75)
        Me.ArgumentCheck.Name = "chk_quanlity"
        Me.ArgumentCheck.Size = New System.Drawing.Size(53, 17)
        Me.ArgumentCheck.TabIndex = 1
        Me.ArgumentCheck.Text = "Low"
        Me.ArgumentCheck.UseVisualStyleBackColor = True
        '
        'ArgumentTextBox
        '
        Me.ArgumentTextBox.Location = New System.Drawing.Point(24, 98)
        Me.ArgumentTextBox.Name = "txt_aa_size"
        Me.ArgumentTextBox.Size = New System.Drawing.Size(142, 20)
        Me.ArgumentTextBox.TabIndex = 0
        '
        'DebugWindowCheckBox
        '
        Me.DebugWindowCheckBox.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.DebugWindowCheckBox.AutoSize = True
        Me.DebugWindowCheckBox.Location = New System.Drawing.Point(149, 456)
        Me.DebugWindowCheckBox.Name = "chk_aa"
        Me.DebugWindowCheckBox.Size = New System.Drawing.Size(90, 17)
        Me.DebugWindowCheckBox.TabIndex = 7
        Me.DebugWindowCheckBox.Text = "Anti-Aliasing"
        Me.DebugWindowCheckBox.UseVisualStyleBackColor = True
        '
        'OutputTextBox
        '
        Me.OutputTextBox.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.OutputTextBox.BackColor = System.Drawing.Color.Black
        Me.OutputTextBox.ForeColor = System.Drawing.Color.White
        Me.OutputTextBox.Location = New System.Drawing.Point(12, 486)
        Me.OutputTextBox.Multiline = True
        Me.OutputTextBox.Name = "txt_scti_revision"
        Me.OutputTextBox.ReadOnly = True
        Me.OutputTextBox.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.OutputTextBox.Size = New System.Drawing.Size(772, 198)
        Me.OutputTextBox.TabIndex = 8
        '
        'InfoLabel
        '
        Me.InfoLabel.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.InfoLabel.AutoSize = True
        Me.InfoLabel.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.InfoLabel.Location = New System.Drawing.Point(830, 687)
        Me.InfoLabel.Name = "szcs_lbl"
        Me.InfoLabel.Size = New System.Drawing.Size(169, 13)
        Me.InfoLabel.TabIndex = 11
        Me.InfoLabel.Text = "SCTI Routine Revision Number..."
        '
        'CodeEditor
        '
        Me.CodeEditor.AllowDrop = True
        Me.CodeEditor.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CodeEditor.AutoScrollMinSize = New System.Drawing.Size(158, 15)
        Me.CodeEditor.BackBrush = Nothing
        Me.CodeEditor.CommentPrefix = "//"
        Me.CodeEditor.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.CodeEditor.DisabledColor = System.Drawing.Color.FromArgb(CType(CType(100, Byte), Integer), CType(CType(180, Byte), Integer), CType(CType(180, Byte), Integer), CType(CType(180, Byte), Integer))
        Me.CodeEditor.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!)
        Me.CodeEditor.IsReplaceMode = False
        Me.CodeEditor.LeftBracket = Global.Microsoft.VisualBasic.ChrW(40)
        Me.CodeEditor.Location = New System.Drawing.Point(12, 106)
        Me.CodeEditor.Name = "txtHexBox"
        Me.CodeEditor.Paddings = New System.Windows.Forms.Padding(0)
        Me.CodeEditor.RightBracket = Global.Microsoft.VisualBasic.ChrW(41)
        Me.CodeEditor.SelectionColor = System.Drawing.Color.FromArgb(CType(CType(50, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.CodeEditor.Size = New System.Drawing.Size(772, 335)
        Me.CodeEditor.TabIndex = 12
        Me.CodeEditor.Text = "..."
        '
        'SidebarButton
        '
        Me.SidebarButton.Anchor = System.Windows.Forms.AnchorStyles.Right
        Me.SidebarButton.BackColor = System.Drawing.SystemColors.GradientActiveCaption
        Me.SidebarButton.Cursor = System.Windows.Forms.Cursors.PanWest
        Me.SidebarButton.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.SidebarButton.Location = New System.Drawing.Point(1005, 207)
        Me.SidebarButton.Name = "Button1"
        Me.SidebarButton.Size = New System.Drawing.Size(21, 259)
        Me.SidebarButton.TabIndex = 13
        Me.SidebarButton.Text = "SB"
        Me.SidebarButton.UseVisualStyleBackColor = False
        '
        'StatusBar
        '
        Me.StatusBar.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.StatusLabelOne, Me.StatusLabel})
        Me.StatusBar.Location = New System.Drawing.Point(0, 706)
        Me.StatusBar.Name = Global.Helpers.ResourceStrings.ReadEncodedString(5414)
        Me.StatusBar.Size = New System.Drawing.Size(1026, 22)
        Me.StatusBar.TabIndex = 14
        Me.StatusBar.Text = Global.Helpers.ResourceStrings.ReadEncodedString(5414)
        '
        'StatusLabelOne
        '
        Me.StatusLabelOne.Font = New System.Drawing.Font("Lucida Console", 9.0!, System.Drawing.FontStyle.Bold)
        Me.StatusLabelOne.Name = "tlbInfo"
        Me.StatusLabelOne.Size = New System.Drawing.Size(96, 17)
        Me.StatusLabelOne.Text = "[TOOL INFO]---"
        '
        'StatusLabel
        '
        Me.StatusLabel.Font = New System.Drawing.Font("Lucida Console", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.StatusLabel.Name = "tlbFileSize"
        Me.StatusLabel.Size = New System.Drawing.Size(19, 17)
        Me.StatusLabel.Text = "..."
        '
        'MenuImageList
        '
        Me.MenuImageList.ImageStream = CType(resources.GetObject("iml_Rightarrow.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.MenuImageList.TransparentColor = System.Drawing.Color.Transparent
        Me.MenuImageList.Images.SetKeyName(0, "0.ico")
        Me.MenuImageList.Images.SetKeyName(1, "1.ico")
        Me.MenuImageList.Images.SetKeyName(2, "2.ico")
        Me.MenuImageList.Images.SetKeyName(3, "3.ico")
        Me.MenuImageList.Images.SetKeyName(4, "4.ico")
        Me.MenuImageList.Images.SetKeyName(5, "5.ico")
        Me.MenuImageList.Images.SetKeyName(6, "6.ico")
        Me.MenuImageList.Images.SetKeyName(7, "7.ico")
        '
        'PictureBox10
        '
        Me.PictureBox10.Image = CType(resources.GetObject("pic_ok.Image"), System.Drawing.Image)
        Me.PictureBox10.Location = New System.Drawing.Point(83, 19)
        Me.PictureBox10.Name = "pic_ok"
        Me.PictureBox10.Size = New System.Drawing.Size(28, 28)
        Me.PictureBox10.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PictureBox10.TabIndex = 3
        Me.PictureBox10.TabStop = False
        Me.HintTip.SetToolTip(Me.PictureBox10, "Supported mode.")
        '
        'PictureBox11
        '
        Me.PictureBox11.Image = CType(resources.GetObject("pic_shadows_off2.Image"), System.Drawing.Image)
        Me.PictureBox11.Location = New System.Drawing.Point(144, 124)
        Me.PictureBox11.Name = "pic_shadows_off2"
        Me.PictureBox11.Size = New System.Drawing.Size(16, 16)
        Me.PictureBox11.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PictureBox11.TabIndex = 4
        Me.PictureBox11.TabStop = False
        Me.HintTip.SetToolTip(Me.PictureBox11, "Unsupported mode. Activation leads to game crash!")
        '
        'ImageBoxTwo
        '
        Me.ImageBoxTwo.Image = CType(resources.GetObject("pic_motion_blur_off.Image"), System.Drawing.Image)
        Me.ImageBoxTwo.Location = New System.Drawing.Point(144, 78)
        Me.ImageBoxTwo.Name = "pic_motion_blur_off"
        Me.ImageBoxTwo.Size = New System.Drawing.Size(16, 16)
        Me.ImageBoxTwo.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.ImageBoxTwo.TabIndex = 2
        Me.ImageBoxTwo.TabStop = False
        Me.HintTip.SetToolTip(Me.ImageBoxTwo, "Unsupported mode. Activation leads to game crash!")
        '
        'ImageBoxThree
        '
        Me.ImageBoxThree.Image = CType(resources.GetObject("pic_shadows_off.Image"), System.Drawing.Image)
        Me.ImageBoxThree.Location = New System.Drawing.Point(144, 101)
        Me.ImageBoxThree.Name = "pic_shadows_off"
        Me.ImageBoxThree.Size = New System.Drawing.Size(16, 16)
        Me.ImageBoxThree.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.ImageBoxThree.TabIndex = 2
        Me.ImageBoxThree.TabStop = False
        Me.HintTip.SetToolTip(Me.ImageBoxThree, "Unsupported mode. Activation leads to game crash!")
        '
        'ImageBoxFour
        '
        Me.ImageBoxFour.Image = CType(resources.GetObject("pic_dot.Image"), System.Drawing.Image)
        Me.ImageBoxFour.Location = New System.Drawing.Point(130, 32)
        Me.ImageBoxFour.Name = "pic_dot"
        Me.ImageBoxFour.Size = New System.Drawing.Size(16, 16)
        Me.ImageBoxFour.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.ImageBoxFour.TabIndex = 2
        Me.ImageBoxFour.TabStop = False
        Me.HintTip.SetToolTip(Me.ImageBoxFour, "Rev ID is same for all modes!")
        '
        'ImageBoxOne
        '
        Me.ImageBoxOne.Image = CType(resources.GetObject("pic_half_arrow.Image"), System.Drawing.Image)
        Me.ImageBoxOne.Location = New System.Drawing.Point(169, 55)
        Me.ImageBoxOne.Name = "pic_half_arrow"
        Me.ImageBoxOne.Size = New System.Drawing.Size(16, 16)
        Me.ImageBoxOne.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.ImageBoxOne.TabIndex = 2
        Me.ImageBoxOne.TabStop = False
        Me.HintTip.SetToolTip(Me.ImageBoxOne, "Unsupported mode. Activation leads to game crash!")
        '
        'ImageBoxNine
        '
        Me.ImageBoxNine.Image = CType(resources.GetObject("pic_no.Image"), System.Drawing.Image)
        Me.ImageBoxNine.Location = New System.Drawing.Point(152, 56)
        Me.ImageBoxNine.Name = "pic_no"
        Me.ImageBoxNine.Size = New System.Drawing.Size(16, 16)
        Me.ImageBoxNine.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.ImageBoxNine.TabIndex = 2
        Me.ImageBoxNine.TabStop = False
        Me.HintTip.SetToolTip(Me.ImageBoxNine, "Unsupported. Will crash the game!")
        '
        'ImageBoxFive
        '
        Me.ImageBoxFive.Image = CType(resources.GetObject("pic_restricted.Image"), System.Drawing.Image)
        Me.ImageBoxFive.Location = New System.Drawing.Point(142, 34)
        Me.ImageBoxFive.Name = "pic_restricted"
        Me.ImageBoxFive.Size = New System.Drawing.Size(16, 16)
        Me.ImageBoxFive.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.ImageBoxFive.TabIndex = 2
        Me.ImageBoxFive.TabStop = False
        Me.HintTip.SetToolTip(Me.ImageBoxFive, "Unsupported. Will crash the game!")
        '
        'ImageBoxSix
        '
        Me.ImageBoxSix.Image = CType(resources.GetObject("pic_blur_x.Image"), System.Drawing.Image)
        Me.ImageBoxSix.Location = New System.Drawing.Point(83, 75)
        Me.ImageBoxSix.Name = "pic_blur_x"
        Me.ImageBoxSix.Size = New System.Drawing.Size(16, 16)
        Me.ImageBoxSix.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.ImageBoxSix.TabIndex = 2
        Me.ImageBoxSix.TabStop = False
        Me.HintTip.SetToolTip(Me.ImageBoxSix, "Unsupported mode. Activation leads to game crash!")
        '
        'ImageBoxSeven
        '
        Me.ImageBoxSeven.Image = CType(resources.GetObject("pic_blur_v.Image"), System.Drawing.Image)
        Me.ImageBoxSeven.Location = New System.Drawing.Point(120, 52)
        Me.ImageBoxSeven.Name = "pic_blur_v"
        Me.ImageBoxSeven.Size = New System.Drawing.Size(16, 16)
        Me.ImageBoxSeven.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.ImageBoxSeven.TabIndex = 2
        Me.ImageBoxSeven.TabStop = False
        Me.HintTip.SetToolTip(Me.ImageBoxSeven, "Unsupported mode. Activation leads to game crash!")
        '
        'ImageBoxEight
        '
        Me.ImageBoxEight.Image = CType(resources.GetObject("pic_arrow.Image"), System.Drawing.Image)
        Me.ImageBoxEight.Location = New System.Drawing.Point(101, 30)
        Me.ImageBoxEight.Name = "pic_arrow"
        Me.ImageBoxEight.Size = New System.Drawing.Size(16, 16)
        Me.ImageBoxEight.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.ImageBoxEight.TabIndex = 2
        Me.ImageBoxEight.TabStop = False
        Me.HintTip.SetToolTip(Me.ImageBoxEight, "Unsupported mode. Activation leads to game crash!")
        '
        'OutputFolderButton
        '
        Me.OutputFolderButton.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.OutputFolderButton.ImageIndex = 0
        Me.OutputFolderButton.ImageList = Me.IconImageList
        Me.OutputFolderButton.Location = New System.Drawing.Point(664, 447)
        Me.OutputFolderButton.Name = "btn_Save_dcrt"
        Me.OutputFolderButton.Size = New System.Drawing.Size(120, 33)
        Me.OutputFolderButton.TabIndex = 4
        Me.OutputFolderButton.Text = "&Save As..."
        Me.OutputFolderButton.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.OutputFolderButton.UseVisualStyleBackColor = True
        '
        'StopButton
        '
        Me.StopButton.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.StopButton.ImageIndex = 4
        Me.StopButton.ImageList = Me.IconImageList
        Me.StopButton.Location = New System.Drawing.Point(512, 447)
        Me.StopButton.Name = "btn_about"
        Me.StopButton.Size = New System.Drawing.Size(120, 33)
        Me.StopButton.TabIndex = 4
        Me.StopButton.Text = "E&xit...."
        Me.StopButton.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.StopButton.UseVisualStyleBackColor = True
        Me.StopButton.Visible = False
        '
        'BuildButton
        '
        Me.BuildButton.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.BuildButton.ImageIndex = 3
        Me.BuildButton.ImageList = Me.IconImageList
        Me.BuildButton.Location = New System.Drawing.Point(386, 447)
        Me.BuildButton.Name = "btn_help"
        Me.BuildButton.Size = New System.Drawing.Size(120, 33)
        Me.BuildButton.TabIndex = 4
        Me.BuildButton.Text = "&Convert"
        Me.BuildButton.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.BuildButton.UseVisualStyleBackColor = True
        '
        'OpenFileButton
        '
        Me.OpenFileButton.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.OpenFileButton.ImageIndex = 1
        Me.OpenFileButton.ImageList = Me.IconImageList
        Me.OpenFileButton.Location = New System.Drawing.Point(12, 447)
        Me.OpenFileButton.Name = "btn_Open"
        Me.OpenFileButton.Size = New System.Drawing.Size(120, 33)
        Me.OpenFileButton.TabIndex = 4
        Me.OpenFileButton.Text = "&Open File..."
        Me.OpenFileButton.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.OpenFileButton.UseVisualStyleBackColor = True
        '
        'CustomModeButton
        '
        Me.CustomModeButton.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.CustomModeButton.ImageIndex = 2
        Me.CustomModeButton.ImageList = Me.IconImageList
        Me.CustomModeButton.Location = New System.Drawing.Point(260, 447)
        Me.CustomModeButton.Name = "btn_custom_mode"
        Me.CustomModeButton.Size = New System.Drawing.Size(120, 33)
        Me.CustomModeButton.TabIndex = 4
        Me.CustomModeButton.Text = "Cu&stom Mode"
        Me.CustomModeButton.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.CustomModeButton.UseVisualStyleBackColor = True
        '
        'MenuEntry14
        '
        Me.MenuEntry14.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.MenuEntry15, Me.MenuEntry16, Me.SaveSeparator, Me.ExitItem, Me.DemoItem})
        Me.MenuEntry14.Image = CType(resources.GetObject("fileMenuItem.Image"), System.Drawing.Image)
        Me.MenuEntry14.Name = "fileMenuItem"
        Me.MenuEntry14.Size = New System.Drawing.Size(81, 24)
        Me.MenuEntry14.Text = "&File"
        '
        'MenuEntry15
        '
        Me.MenuEntry15.Name = "openToolStripMenuItem"
        Me.MenuEntry15.Size = New System.Drawing.Size(160, 22)
        Me.MenuEntry15.Text = "&Open BMS File"
        '
        'MenuEntry16
        '
        Me.MenuEntry16.Name = "modelToolStripMenuItem"
        Me.MenuEntry16.Size = New System.Drawing.Size(160, 22)
        Me.MenuEntry16.Text = "&New BMS File"
        '
        'SaveSeparator
        '
        Me.SaveSeparator.Name = "utilisToolStripMenuItem"
        Me.SaveSeparator.Size = New System.Drawing.Size(157, 6)
        '
        'ExitItem
        '
        Me.ExitItem.Name = "playerToolStripMenuItem"
        Me.ExitItem.Size = New System.Drawing.Size(160, 22)
        Me.ExitItem.Text = "&Exit"
        '
        'DemoItem
        '
        Me.DemoItem.Name = "undoToolStripMenuItem"
        Me.DemoItem.Size = New System.Drawing.Size(160, 22)
        Me.DemoItem.Text = "&Demo."
        '
        'MenuItemOne
        '
        Me.MenuItemOne.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.MenuItemFour, Me.MenuItemTwo, Me.MenuEntry06, Me.SeparatorTwo, Me.MenuItemTen, Me.MenuItemEleven})
        Me.MenuItemOne.Image = CType(resources.GetObject("editToolStripMenuItem.Image"), System.Drawing.Image)
        Me.MenuItemOne.Name = "editToolStripMenuItem"
        Me.MenuItemOne.Size = New System.Drawing.Size(90, 24)
        Me.MenuItemOne.Text = "&Export"
        '
        'MenuItemFour
        '
        Me.MenuItemFour.Name = "atomToolStripMenuItem"
        Me.MenuItemFour.Size = New System.Drawing.Size(138, 22)
        Me.MenuItemFour.Text = "Cu&t"
        '
        'MenuItemTwo
        '
        Me.MenuItemTwo.Name = "backupToolStripMenuItem"
        Me.MenuItemTwo.Size = New System.Drawing.Size(138, 22)
        Me.MenuItemTwo.Text = "Co&py"
        '
        'MenuEntry06
        '
        Me.MenuEntry06.Name = "saveAsToolStripMenuItem"
        Me.MenuEntry06.Size = New System.Drawing.Size(138, 22)
        Me.MenuEntry06.Text = "Past&e"
        '
        'SeparatorTwo
        '
        Me.SeparatorTwo.Name = Global.Helpers.ResourceStrings.ReadEncodedString(9275)
        Me.SeparatorTwo.Size = New System.Drawing.Size(135, 6)
        '
        'MenuItemTen
        '
        Me.MenuItemTen.Name = "saveToolStripMenuItem"
        Me.MenuItemTen.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.S), System.Windows.Forms.Keys)
        Me.MenuItemTen.Size = New System.Drawing.Size(138, 22)
        Me.MenuItemTen.Text = "S&ave"
        '
        'MenuItemEleven
        '
        Me.MenuItemEleven.Name = "folderToolStripMenuItem"
        Me.MenuItemEleven.Size = New System.Drawing.Size(138, 22)
        Me.MenuItemEleven.Text = "&Delete"
        '
        'MenuItemThree
        '
        Me.MenuItemThree.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.MenuItemSix, Me.MenuItemFive, Me.SeparatorOne2, Me.MenuItemNine})
        Me.MenuItemThree.Image = CType(resources.GetObject(Global.Helpers.ResourceStrings.ReadEncodedString(9432)), System.Drawing.Image)
        Me.MenuItemThree.Name = Global.Helpers.ResourceStrings.ReadEncodedString(9491)
        Me.MenuItemThree.Size = New System.Drawing.Size(100, 24)
        Me.MenuItemThree.Text = Global.Helpers.ResourceStrings.ReadEncodedString(9538)
        '
        'MenuItemSix
        '
        Me.MenuItemSix.Name = Global.Helpers.ResourceStrings.ReadEncodedString(9563)
        Me.MenuItemSix.Size = New System.Drawing.Size(257, 22)
        Me.MenuItemSix.Text = Global.Helpers.ResourceStrings.ReadEncodedString(9620)
        '
        'MenuItemFive
        '
        Me.MenuItemFive.Name = Global.Helpers.ResourceStrings.ReadEncodedString(9645)
        Me.MenuItemFive.Size = New System.Drawing.Size(257, 22)
        Me.MenuItemFive.Text = Global.Helpers.ResourceStrings.ReadEncodedString(9706)
        '
        'SeparatorOne2
        '
        Me.SeparatorOne2.Name = Global.Helpers.ResourceStrings.ReadEncodedString(9733)
        Me.SeparatorOne2.Size = New System.Drawing.Size(254, 6)
        '
        'MenuItemNine
        '
        Me.MenuItemNine.Name = "clearCacheToolStripMenuItem"
        Me.MenuItemNine.Size = New System.Drawing.Size(257, 22)
        Me.MenuItemNine.Text = "C&lear Cache * (Delete All cached Files)"
        '
        'MenuItemFourteen
        '
        Me.MenuItemFourteen.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.MenuItemFifteen, Me.MenuEntry05, Me.SeparatorThree2, Me.MenuEntry13})
        Me.MenuItemFourteen.Image = CType(Global.Helpers.Resources2.folder, System.Drawing.Image)
        Me.MenuItemFourteen.Name = "profilSMenuItem"
        Me.MenuItemFourteen.Size = New System.Drawing.Size(77, 24)
        Me.MenuItemFourteen.Text = "&Edit"
        '
        'MenuItemFifteen
        '
        Me.MenuItemFifteen.Name = "createToolStripMenuItem"
        Me.MenuItemFifteen.Size = New System.Drawing.Size(182, 22)
        Me.MenuItemFifteen.Text = "Create BMS Profile"
        '
        'MenuEntry05
        '
        Me.MenuEntry05.Name = "modifiereToolStripMenuItem"
        Me.MenuEntry05.Size = New System.Drawing.Size(182, 22)
        Me.MenuEntry05.Text = "Modify Active BMS Profile"
        '
        'SeparatorThree2
        '
        Me.SeparatorThree2.Name = "exporterChToolStripMenuItem"
        Me.SeparatorThree2.Size = New System.Drawing.Size(179, 6)
        '
        'MenuEntry13
        '
        Me.MenuEntry13.Name = "exporterToolStripMenuItem"
        Me.MenuEntry13.Size = New System.Drawing.Size(182, 22)
        Me.MenuEntry13.Text = "Export BMS Profile"
        '
        'MenuItemSeventeen
        '
        Me.MenuItemSeventeen.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.MenuEntry01, Me.MenuEntry04, Me.MenuEntry07, Me.SeparatorNine, Me.OpenHtmlFileItem})
        Me.MenuItemSeventeen.Image = CType(resources.GetObject("toolsToolStripMenuItem.Image"), System.Drawing.Image)
        Me.MenuItemSeventeen.Name = "toolsToolStripMenuItem"
        Me.MenuItemSeventeen.Size = New System.Drawing.Size(68, 24)
        Me.MenuItemSeventeen.Text = "&Help"
        '
        'MenuEntry01
        '
        Me.MenuEntry01.Name = "editorToolStripMenuItem"
        Me.MenuEntry01.Size = New System.Drawing.Size(205, 22)
        Me.MenuEntry01.Text = "Quick BMS profile Editor"
        '
        'MenuEntry04
        '
        Me.MenuEntry04.Name = "dcrtToolStripMenuItem"
        Me.MenuEntry04.Size = New System.Drawing.Size(205, 22)
        Me.MenuEntry04.Text = "BMS Help Guide."
        '
        'MenuEntry07
        '
        Me.MenuEntry07.Name = "aMD64ToolStripMenuItem"
        Me.MenuEntry07.Size = New System.Drawing.Size(205, 22)
        Me.MenuEntry07.Text = "How to use the Editor tool."
        '
        'SeparatorNine
        '
        Me.SeparatorNine.Name = Global.Helpers.ResourceStrings.ReadEncodedString(10689)
        Me.SeparatorNine.Size = New System.Drawing.Size(202, 6)
        '
        'OpenHtmlFileItem
        '
        Me.OpenHtmlFileItem.Name = "rEPAIRTOOLToolStripMenuItem"
        Me.OpenHtmlFileItem.Size = New System.Drawing.Size(205, 22)
        Me.OpenHtmlFileItem.Text = "Common Errors"
        '
        'MenuEntry09
        '
        Me.MenuEntry09.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.MenuEntry10, Me.MenuEntry11, Me.SeparatorThree, Me.OptionsItem})
        Me.MenuEntry09.Image = CType(resources.GetObject("helpMenuItem.Image"), System.Drawing.Image)
        Me.MenuEntry09.Name = "helpMenuItem"
        Me.MenuEntry09.Size = New System.Drawing.Size(81, 24)
        Me.MenuEntry09.Text = Global.Helpers.ResourceStrings.ReadEncodedString(4029)
        '
        'MenuEntry10
        '
        Me.MenuEntry10.Name = "rEADMEToolStripMenuItem"
        Me.MenuEntry10.Size = New System.Drawing.Size(180, 22)
        Me.MenuEntry10.Text = "READ"
        '
        'MenuEntry11
        '
        Me.MenuEntry11.Name = "uRLToolStripMenuItem"
        Me.MenuEntry11.Size = New System.Drawing.Size(180, 22)
        Me.MenuEntry11.Text = "URL"
        '
        'SeparatorThree
        '
        Me.SeparatorThree.Name = Global.Helpers.ResourceStrings.ReadEncodedString(11142)
        Me.SeparatorThree.Size = New System.Drawing.Size(177, 6)
        '
        'OptionsItem
        '
        Me.OptionsItem.Name = "aPPTODToolStripMenuItem"
        Me.OptionsItem.Size = New System.Drawing.Size(180, 22)
        Me.OptionsItem.Text = "NOTES.TXT"
        '
        'MenuItemSeven
        '
        Me.MenuItemSeven.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.MenuItemEight, Me.MenuItemSixteen, Me.QuickListItem, Me.SeparatorOne, Me.MenuItemThirteen, Me.MenuEntry02})
        Me.MenuItemSeven.Image = CType(resources.GetObject(Global.Helpers.ResourceStrings.ReadEncodedString(11269)), System.Drawing.Image)
        Me.MenuItemSeven.Name = "sCRATCHPADToolStripMenuItem"
        Me.MenuItemSeven.Size = New System.Drawing.Size(97, 24)
        Me.MenuItemSeven.Text = "&View"
        '
        'MenuItemEight
        '
        Me.MenuItemEight.Name = Global.Helpers.ResourceStrings.ReadEncodedString(11394)
        Me.MenuItemEight.Size = New System.Drawing.Size(200, 22)
        Me.MenuItemEight.Text = Global.Helpers.ResourceStrings.ReadEncodedString(11445)
        '
        'MenuItemSixteen
        '
        Me.MenuItemSixteen.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.MenuEntry03, Me.MenuEntry08, Me.SeparatorTwo2, Me.MenuEntry12})
        Me.MenuItemSixteen.Name = Global.Helpers.ResourceStrings.ReadEncodedString(11474)
        Me.MenuItemSixteen.Size = New System.Drawing.Size(200, 22)
        Me.MenuItemSixteen.Text = Global.Helpers.ResourceStrings.ReadEncodedString(11533)
        '
        'MenuEntry03
        '
        Me.MenuEntry03.Name = Global.Helpers.ResourceStrings.ReadEncodedString(11560)
        Me.MenuEntry03.Size = New System.Drawing.Size(181, 22)
        Me.MenuEntry03.Text = Global.Helpers.ResourceStrings.ReadEncodedString(11631)
        '
        'MenuEntry08
        '
        Me.MenuEntry08.Name = Global.Helpers.ResourceStrings.ReadEncodedString(11672)
        Me.MenuEntry08.Size = New System.Drawing.Size(181, 22)
        Me.MenuEntry08.Text = Global.Helpers.ResourceStrings.ReadEncodedString(11721)
        '
        'SeparatorTwo2
        '
        Me.SeparatorTwo2.Name = Global.Helpers.ResourceStrings.ReadEncodedString(11754)
        Me.SeparatorTwo2.Size = New System.Drawing.Size(178, 6)
        '
        'MenuEntry12
        '
        Me.MenuEntry12.Name = Global.Helpers.ResourceStrings.ReadEncodedString(11793)
        Me.MenuEntry12.Size = New System.Drawing.Size(181, 22)
        Me.MenuEntry12.Text = Global.Helpers.ResourceStrings.ReadEncodedString(11856)
        '
        'QuickListItem
        '
        Me.QuickListItem.Name = Global.Helpers.ResourceStrings.ReadEncodedString(11891)
        Me.QuickListItem.Size = New System.Drawing.Size(200, 22)
        Me.QuickListItem.Text = Global.Helpers.ResourceStrings.ReadEncodedString(11962)
        '
        'SeparatorOne
        '
        Me.SeparatorOne.Name = Global.Helpers.ResourceStrings.ReadEncodedString(12005)
        Me.SeparatorOne.Size = New System.Drawing.Size(197, 6)
        '
        'MenuItemThirteen
        '
        Me.MenuItemThirteen.Name = Global.Helpers.ResourceStrings.ReadEncodedString(12044)
        Me.MenuItemThirteen.Size = New System.Drawing.Size(200, 22)
        Me.MenuItemThirteen.Text = Global.Helpers.ResourceStrings.ReadEncodedString(12091)
        '
        'MenuEntry02
        '
        Me.MenuEntry02.Name = Global.Helpers.ResourceStrings.ReadEncodedString(12104)
        Me.MenuEntry02.Size = New System.Drawing.Size(200, 22)
        Me.MenuEntry02.Text = Global.Helpers.ResourceStrings.ReadEncodedString(12151)
        '
        'MenuItemTwelve
        '
        Me.MenuItemTwelve.Image = CType(resources.GetObject("aBOUTToolStripMenuItem.Image"), System.Drawing.Image)
        Me.MenuItemTwelve.Name = "aBOUTToolStripMenuItem"
        Me.MenuItemTwelve.Size = New System.Drawing.Size(72, 24)
        Me.MenuItemTwelve.Text = "&About"
        '
        'frmMain
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1026, 728)
        Me.Controls.Add(Me.StatusBar)
        Me.Controls.Add(Me.SidebarButton)
        Me.Controls.Add(Me.CodeEditor)
        Me.Controls.Add(Me.InfoLabel)
        Me.Controls.Add(Me.OutputTextBox)
        Me.Controls.Add(Me.DebugWindowCheckBox)
        Me.Controls.Add(Me.SidebarGroupBox)
        Me.Controls.Add(Me.OutputFolderButton)
        Me.Controls.Add(Me.StopButton)
        Me.Controls.Add(Me.BuildButton)
        Me.Controls.Add(Me.OpenFileButton)
        Me.Controls.Add(Me.CustomModeButton)
        Me.Controls.Add(Me.MainGroupBox)
        Me.Controls.Add(Me.MainMenuStrip)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        MyBase.MainMenuStrip = Me.MainMenuStrip
        Me.MinimumSize = New System.Drawing.Size(1023, 767)
        Me.Name = "frmMain"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Quick BMS Profile Editor"
        Me.MainGroupBox.ResumeLayout(False)
        Me.MainGroupBox.PerformLayout()
        Me.MainMenuStrip.ResumeLayout(False)
        Me.MainMenuStrip.PerformLayout()
        Me.SidebarGroupBox.ResumeLayout(False)
        Me.OptionsGroup.ResumeLayout(False)
        Me.OptionsGroup.PerformLayout()
        Me.GroupBoxFour.ResumeLayout(False)
        Me.GroupBoxFour.PerformLayout()
        Me.GroupBoxFive.ResumeLayout(False)
        Me.GroupBoxFive.PerformLayout()
        Me.GroupBoxThree.ResumeLayout(False)
        Me.GroupBoxThree.PerformLayout()
        Me.StatusBar.ResumeLayout(False)
        Me.StatusBar.PerformLayout()
        CType(Me.PictureBox10, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox11, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ImageBoxTwo, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ImageBoxThree, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ImageBoxFour, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ImageBoxOne, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ImageBoxNine, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ImageBoxFive, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ImageBoxSix, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ImageBoxSeven, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ImageBoxEight, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
End Class
End Namespace
