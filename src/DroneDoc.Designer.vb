Partial Class DroneDoc
    Inherits System.Windows.Forms.Form

    'Hinweis: Die folgende Prozedur ist für den Windows Form-Designer erforderlich.
    'Das Bearbeiten ist mit dem Windows Form-Designer möglich.  
    'Das Bearbeiten mit dem Code-Editor ist nicht möglich.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(DroneDoc))
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.PictureBox3 = New System.Windows.Forms.PictureBox()
        Me.Label43 = New System.Windows.Forms.Label()
        Me.Button6 = New System.Windows.Forms.Button()
        Me.WarningBTN = New System.Windows.Forms.Button()
        Me.UpdateBTN = New System.Windows.Forms.Button()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.Button4 = New System.Windows.Forms.Button()
        Me.Activation_LBL = New System.Windows.Forms.Label()
        Me.Button3 = New System.Windows.Forms.Button()
        Me.PictureBox2 = New System.Windows.Forms.PictureBox()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.Button2 = New System.Windows.Forms.Button()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.Button5 = New System.Windows.Forms.Button()
        Me.Settings = New System.Windows.Forms.Panel()
        Me.Label41 = New System.Windows.Forms.Label()
        Me.Label40 = New System.Windows.Forms.Label()
        Me.Label39 = New System.Windows.Forms.Label()
        Me.Panel9 = New System.Windows.Forms.Panel()
        Me.Label38 = New System.Windows.Forms.Label()
        Me.INUTFPS_SET = New System.Windows.Forms.ComboBox()
        Me.ComboBox1 = New System.Windows.Forms.ComboBox()
        Me.Label35 = New System.Windows.Forms.Label()
        Me.Label34 = New System.Windows.Forms.Label()
        Me.Label28 = New System.Windows.Forms.Label()
        Me.Label22 = New System.Windows.Forms.Label()
        Me.Panel4 = New System.Windows.Forms.Panel()
        Me.P2I_LBL = New System.Windows.Forms.Label()
        Me.P2I_CB = New System.Windows.Forms.ComboBox()
        Me.Label21 = New System.Windows.Forms.Label()
        Me.OutPath_BTN = New System.Windows.Forms.Button()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.OutPath_TB = New System.Windows.Forms.TextBox()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.Label24 = New System.Windows.Forms.Label()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.OutFPS_PNL = New System.Windows.Forms.Panel()
        Me.OUT_FPS_LBL = New System.Windows.Forms.Label()
        Me.ColorDepth_PNL = New System.Windows.Forms.Panel()
        Me.ColorDepth_LBL = New System.Windows.Forms.Label()
        Me.Codec_PNL = New System.Windows.Forms.Panel()
        Me.Codec_LBL = New System.Windows.Forms.Label()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.OUT_FPS = New System.Windows.Forms.ComboBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.ColorDepth_CB = New System.Windows.Forms.ComboBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.CodecCB = New System.Windows.Forms.ComboBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.START_BTN = New System.Windows.Forms.Button()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.Label12 = New System.Windows.Forms.Label()
        Me.Label25 = New System.Windows.Forms.Label()
        Me.Label31 = New System.Windows.Forms.Label()
        Me.FilenameSuffix = New System.Windows.Forms.TextBox()
        Me.Label36 = New System.Windows.Forms.Label()
        Me.WF_Status_TXT = New System.Windows.Forms.Label()
        Me.FileList = New System.Windows.Forms.ListView()
        Me.FileName = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.FullDirectory = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.StartTC = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.TCSource = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.VideoWidth = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.VideoHeight = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.PFS1000 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.VideoDuration = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ProgressiveInterlaced = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.FPS_Mode_Display = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.VideoBitDepth = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.VideoAdjustments = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.VideoStatus = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.OutputFilePath = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.FramesCount = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.FSW_OutDir = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.FSW_Filename = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.FinishedAt = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.Panel3 = New System.Windows.Forms.Panel()
        Me.Label42 = New System.Windows.Forms.Label()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.OFD1 = New System.Windows.Forms.OpenFileDialog()
        Me.ReadAudioTC_LB = New System.Windows.Forms.ListBox()
        Me.NewInFiles = New System.Windows.Forms.ListBox()
        Me.LB_GetInfos = New System.Windows.Forms.ListBox()
        Me.LoadingBar_PNL = New System.Windows.Forms.Panel()
        Me.Loading_PB = New System.Windows.Forms.Label()
        Me.Video2PNG_R = New System.Windows.Forms.ListBox()
        Me.LicTimer = New System.Windows.Forms.Timer(Me.components)
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.RenderListPNL = New System.Windows.Forms.Panel()
        Me.FBD1 = New System.Windows.Forms.FolderBrowserDialog()
        Me.MAIN_PNL = New System.Windows.Forms.Panel()
        Me.Converter = New System.Windows.Forms.Panel()
        Me.Panel10 = New System.Windows.Forms.Panel()
        Me.Label48 = New System.Windows.Forms.Label()
        Me.WFRF_LBL = New System.Windows.Forms.Label()
        Me.Label46 = New System.Windows.Forms.Label()
        Me.Label44 = New System.Windows.Forms.Label()
        Me.RQ_Error_Count = New System.Windows.Forms.Label()
        Me.RQ_Total_Count = New System.Windows.Forms.Label()
        Me.RQ_Waiting_Count = New System.Windows.Forms.Label()
        Me.RQ_Done_Count = New System.Windows.Forms.Label()
        Me.ScrollDuringRender = New System.Windows.Forms.CheckBox()
        Me.CMDTEST_GetInfos = New System.Windows.Forms.ListBox()
        Me.Settings_Global_PNL = New System.Windows.Forms.Panel()
        Me.Label29 = New System.Windows.Forms.Label()
        Me.Panel8 = New System.Windows.Forms.Panel()
        Me.Label30 = New System.Windows.Forms.Label()
        Me.DeleteOPATOM = New System.Windows.Forms.CheckBox()
        Me.Panel7 = New System.Windows.Forms.Panel()
        Me.TapeNameTXT = New System.Windows.Forms.TextBox()
        Me.Label37 = New System.Windows.Forms.Label()
        Me.TapeNameCB = New System.Windows.Forms.CheckBox()
        Me.Label33 = New System.Windows.Forms.Label()
        Me.Panel6 = New System.Windows.Forms.Panel()
        Me.ProjectNameTXT = New System.Windows.Forms.TextBox()
        Me.Label32 = New System.Windows.Forms.Label()
        Me.ProjectNameCB = New System.Windows.Forms.CheckBox()
        Me.Panel5 = New System.Windows.Forms.Panel()
        Me.Label27 = New System.Windows.Forms.Label()
        Me.Label26 = New System.Windows.Forms.Label()
        Me.Label23 = New System.Windows.Forms.Label()
        Me.PersnalFileSuffixCB = New System.Windows.Forms.CheckBox()
        Me.Label20 = New System.Windows.Forms.Label()
        Me.Timer2 = New System.Windows.Forms.Timer(Me.components)
        Me.Panel1.SuspendLayout()
        CType(Me.PictureBox3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Settings.SuspendLayout()
        Me.Panel9.SuspendLayout()
        Me.Panel4.SuspendLayout()
        Me.Panel2.SuspendLayout()
        Me.OutFPS_PNL.SuspendLayout()
        Me.ColorDepth_PNL.SuspendLayout()
        Me.Codec_PNL.SuspendLayout()
        Me.Panel3.SuspendLayout()
        Me.LoadingBar_PNL.SuspendLayout()
        Me.RenderListPNL.SuspendLayout()
        Me.MAIN_PNL.SuspendLayout()
        Me.Converter.SuspendLayout()
        Me.Panel10.SuspendLayout()
        Me.Settings_Global_PNL.SuspendLayout()
        Me.Panel8.SuspendLayout()
        Me.Panel7.SuspendLayout()
        Me.Panel6.SuspendLayout()
        Me.Panel5.SuspendLayout()
        Me.SuspendLayout()
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.Color.WhiteSmoke
        Me.Panel1.Controls.Add(Me.PictureBox3)
        Me.Panel1.Controls.Add(Me.Label43)
        Me.Panel1.Controls.Add(Me.Button6)
        Me.Panel1.Controls.Add(Me.WarningBTN)
        Me.Panel1.Controls.Add(Me.UpdateBTN)
        Me.Panel1.Controls.Add(Me.Label14)
        Me.Panel1.Controls.Add(Me.Label13)
        Me.Panel1.Controls.Add(Me.Button4)
        Me.Panel1.Controls.Add(Me.Activation_LBL)
        Me.Panel1.Controls.Add(Me.Button3)
        Me.Panel1.Controls.Add(Me.PictureBox2)
        Me.Panel1.Controls.Add(Me.Button1)
        Me.Panel1.Controls.Add(Me.Button2)
        Me.Panel1.Controls.Add(Me.PictureBox1)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel1.Location = New System.Drawing.Point(0, 0)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(1241, 123)
        Me.Panel1.TabIndex = 1
        '
        'PictureBox3
        '
        Me.PictureBox3.Image = My.Resources.Resources.ico_wf_set
        Me.PictureBox3.Location = New System.Drawing.Point(184, 76)
        Me.PictureBox3.Name = "PictureBox3"
        Me.PictureBox3.Size = New System.Drawing.Size(30, 30)
        Me.PictureBox3.TabIndex = 28
        Me.PictureBox3.TabStop = False
        Me.PictureBox3.Visible = False
        '
        'Label43
        '
        Me.Label43.AutoSize = True
        Me.Label43.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.Label43.ForeColor = System.Drawing.Color.DimGray
        Me.Label43.Location = New System.Drawing.Point(219, 85)
        Me.Label43.Name = "Label43"
        Me.Label43.Size = New System.Drawing.Size(143, 15)
        Me.Label43.TabIndex = 27
        Me.Label43.Text = "WATCH FOLDER IS SET UP"
        Me.ToolTip1.SetToolTip(Me.Label43, "WATCH FOLDER IS SET UP")
        Me.Label43.Visible = False
        '
        'Button6
        '
        Me.Button6.FlatAppearance.BorderSize = 0
        Me.Button6.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button6.Image = My.Resources.Resources.ico_watchfolder
        Me.Button6.Location = New System.Drawing.Point(178, 37)
        Me.Button6.Name = "Button6"
        Me.Button6.Size = New System.Drawing.Size(41, 41)
        Me.Button6.TabIndex = 25
        Me.ToolTip1.SetToolTip(Me.Button6, "Configure a Watch Folder")
        Me.Button6.UseVisualStyleBackColor = False
        '
        'WarningBTN
        '
        Me.WarningBTN.FlatAppearance.BorderSize = 0
        Me.WarningBTN.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.WarningBTN.Image = My.Resources.Resources.ico_warning
        Me.WarningBTN.Location = New System.Drawing.Point(225, 37)
        Me.WarningBTN.Name = "WarningBTN"
        Me.WarningBTN.Size = New System.Drawing.Size(40, 41)
        Me.WarningBTN.TabIndex = 24
        Me.ToolTip1.SetToolTip(Me.WarningBTN, "Windows Command Prompt error." & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Maybe your admin has deactivated" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "the use of cmd.exe or the execution" &
        Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "of BAT files.")
        Me.WarningBTN.UseVisualStyleBackColor = True
        Me.WarningBTN.Visible = False
        '
        'UpdateBTN
        '
        Me.UpdateBTN.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.UpdateBTN.FlatAppearance.BorderSize = 0
        Me.UpdateBTN.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.UpdateBTN.Image = My.Resources.Resources.ico_update
        Me.UpdateBTN.Location = New System.Drawing.Point(356, 37)
        Me.UpdateBTN.Name = "UpdateBTN"
        Me.UpdateBTN.Size = New System.Drawing.Size(40, 41)
        Me.UpdateBTN.TabIndex = 23
        Me.ToolTip1.SetToolTip(Me.UpdateBTN, "Update DroneDoc Pro")
        Me.UpdateBTN.UseVisualStyleBackColor = True
        Me.UpdateBTN.Visible = False
        '
        'Label14
        '
        Me.Label14.BackColor = System.Drawing.Color.LightGray
        Me.Label14.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Label14.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label14.ForeColor = System.Drawing.Color.DimGray
        Me.Label14.Location = New System.Drawing.Point(0, 121)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(1241, 1)
        Me.Label14.TabIndex = 22
        '
        'Label13
        '
        Me.Label13.BackColor = System.Drawing.Color.White
        Me.Label13.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Label13.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label13.ForeColor = System.Drawing.Color.DimGray
        Me.Label13.Location = New System.Drawing.Point(0, 122)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(1241, 1)
        Me.Label13.TabIndex = 21
        '
        'Button4
        '
        Me.Button4.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Button4.FlatAppearance.BorderSize = 0
        Me.Button4.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button4.Image = My.Resources.Resources.ico_help
        Me.Button4.Location = New System.Drawing.Point(1111, 37)
        Me.Button4.Name = "Button4"
        Me.Button4.Size = New System.Drawing.Size(40, 41)
        Me.Button4.TabIndex = 20
        Me.ToolTip1.SetToolTip(Me.Button4, "About DroneDoc Pro")
        Me.Button4.UseVisualStyleBackColor = True
        '
        'Activation_LBL
        '
        Me.Activation_LBL.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Activation_LBL.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Activation_LBL.ForeColor = System.Drawing.Color.FromArgb(CType(CType(96, Byte), Integer), CType(CType(96, Byte), Integer), CType(CType(96, Byte), Integer))
        Me.Activation_LBL.Location = New System.Drawing.Point(867, 37)
        Me.Activation_LBL.Name = "Activation_LBL"
        Me.Activation_LBL.Size = New System.Drawing.Size(192, 41)
        Me.Activation_LBL.TabIndex = 19
        Me.Activation_LBL.Text = "DEMO VERSION" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "(watermarked / no LTC output)"
        Me.Activation_LBL.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Button3
        '
        Me.Button3.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Button3.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Button3.FlatAppearance.BorderSize = 0
        Me.Button3.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button3.Image = My.Resources.Resources.ico_lic_demo
        Me.Button3.Location = New System.Drawing.Point(1065, 37)
        Me.Button3.Name = "Button3"
        Me.Button3.Size = New System.Drawing.Size(40, 41)
        Me.Button3.TabIndex = 18
        Me.ToolTip1.SetToolTip(Me.Button3, "Online activation...")
        Me.Button3.UseVisualStyleBackColor = True
        '
        'PictureBox2
        '
        Me.PictureBox2.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.PictureBox2.BackgroundImage = My.Resources.Resources.ico_subline
        Me.PictureBox2.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.PictureBox2.Location = New System.Drawing.Point(493, 72)
        Me.PictureBox2.Name = "PictureBox2"
        Me.PictureBox2.Size = New System.Drawing.Size(247, 30)
        Me.PictureBox2.TabIndex = 17
        Me.PictureBox2.TabStop = False
        '
        'Button1
        '
        Me.Button1.FlatAppearance.BorderSize = 0
        Me.Button1.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button1.Image = My.Resources.Resources.ico_add
        Me.Button1.Location = New System.Drawing.Point(69, 37)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(41, 41)
        Me.Button1.TabIndex = 14
        Me.ToolTip1.SetToolTip(Me.Button1, "Add File(s) to queue or drop media file to the list below.")
        Me.Button1.UseVisualStyleBackColor = False
        '
        'Button2
        '
        Me.Button2.FlatAppearance.BorderSize = 0
        Me.Button2.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button2.Image = My.Resources.Resources.ico_del
        Me.Button2.Location = New System.Drawing.Point(116, 37)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(40, 41)
        Me.Button2.TabIndex = 15
        Me.ToolTip1.SetToolTip(Me.Button2, "Remove selected file(s) from queue")
        Me.Button2.UseVisualStyleBackColor = True
        '
        'PictureBox1
        '
        Me.PictureBox1.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.PictureBox1.BackgroundImage = My.Resources.Resources.DroneDoc_Logo
        Me.PictureBox1.Location = New System.Drawing.Point(425, 18)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(390, 60)
        Me.PictureBox1.TabIndex = 1
        Me.PictureBox1.TabStop = False
        '
        'Button5
        '
        Me.Button5.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.Button5.FlatAppearance.BorderSize = 0
        Me.Button5.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button5.Image = My.Resources.Resources.ico_menue
        Me.Button5.Location = New System.Drawing.Point(1060, 118)
        Me.Button5.Name = "Button5"
        Me.Button5.Size = New System.Drawing.Size(41, 41)
        Me.Button5.TabIndex = 24
        Me.ToolTip1.SetToolTip(Me.Button5, "Toggle Render Queue / Settings ")
        Me.Button5.UseVisualStyleBackColor = False
        '
        'Settings
        '
        Me.Settings.BackColor = System.Drawing.Color.WhiteSmoke
        Me.Settings.Controls.Add(Me.Label41)
        Me.Settings.Controls.Add(Me.Label40)
        Me.Settings.Controls.Add(Me.Label39)
        Me.Settings.Controls.Add(Me.Panel9)
        Me.Settings.Controls.Add(Me.ComboBox1)
        Me.Settings.Controls.Add(Me.Label35)
        Me.Settings.Controls.Add(Me.Label34)
        Me.Settings.Controls.Add(Me.Label28)
        Me.Settings.Controls.Add(Me.Button5)
        Me.Settings.Controls.Add(Me.Label22)
        Me.Settings.Controls.Add(Me.Panel4)
        Me.Settings.Controls.Add(Me.P2I_CB)
        Me.Settings.Controls.Add(Me.Label21)
        Me.Settings.Controls.Add(Me.OutPath_BTN)
        Me.Settings.Controls.Add(Me.Panel2)
        Me.Settings.Controls.Add(Me.Label16)
        Me.Settings.Controls.Add(Me.Label17)
        Me.Settings.Controls.Add(Me.Label24)
        Me.Settings.Controls.Add(Me.Label18)
        Me.Settings.Controls.Add(Me.OutFPS_PNL)
        Me.Settings.Controls.Add(Me.ColorDepth_PNL)
        Me.Settings.Controls.Add(Me.Codec_PNL)
        Me.Settings.Controls.Add(Me.Label15)
        Me.Settings.Controls.Add(Me.Label4)
        Me.Settings.Controls.Add(Me.OUT_FPS)
        Me.Settings.Controls.Add(Me.Label1)
        Me.Settings.Controls.Add(Me.ColorDepth_CB)
        Me.Settings.Controls.Add(Me.Label5)
        Me.Settings.Controls.Add(Me.CodecCB)
        Me.Settings.Controls.Add(Me.Label2)
        Me.Settings.Dock = System.Windows.Forms.DockStyle.Top
        Me.Settings.Location = New System.Drawing.Point(0, 123)
        Me.Settings.Name = "Settings"
        Me.Settings.Size = New System.Drawing.Size(1241, 179)
        Me.Settings.TabIndex = 17
        '
        'Label41
        '
        Me.Label41.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.Label41.AutoSize = True
        Me.Label41.Cursor = System.Windows.Forms.Cursors.Help
        Me.Label41.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.Label41.ForeColor = System.Drawing.Color.DimGray
        Me.Label41.Location = New System.Drawing.Point(960, 78)
        Me.Label41.Name = "Label41"
        Me.Label41.Size = New System.Drawing.Size(34, 15)
        Me.Label41.TabIndex = 63
        Me.Label41.Text = "1080i"
        Me.ToolTip1.SetToolTip(Me.Label41, resources.GetString("Label41.ToolTip"))
        '
        'Label40
        '
        Me.Label40.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.Label40.AutoSize = True
        Me.Label40.Cursor = System.Windows.Forms.Cursors.Help
        Me.Label40.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.Label40.ForeColor = System.Drawing.Color.DimGray
        Me.Label40.Location = New System.Drawing.Point(902, 86)
        Me.Label40.Name = "Label40"
        Me.Label40.Size = New System.Drawing.Size(43, 15)
        Me.Label40.TabIndex = 62
        Me.Label40.Text = "-1600p"
        Me.ToolTip1.SetToolTip(Me.Label40, resources.GetString("Label40.ToolTip"))
        '
        'Label39
        '
        Me.Label39.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.Label39.AutoSize = True
        Me.Label39.Cursor = System.Windows.Forms.Cursors.Help
        Me.Label39.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.Label39.ForeColor = System.Drawing.Color.DimGray
        Me.Label39.Location = New System.Drawing.Point(563, 22)
        Me.Label39.Name = "Label39"
        Me.Label39.Size = New System.Drawing.Size(15, 15)
        Me.Label39.TabIndex = 61
        Me.Label39.Text = "="
        Me.ToolTip1.SetToolTip(Me.Label39, resources.GetString("Label39.ToolTip"))
        '
        'Panel9
        '
        Me.Panel9.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.Panel9.BackColor = System.Drawing.Color.WhiteSmoke
        Me.Panel9.BackgroundImage = My.Resources.Resources.dropdown_bg
        Me.Panel9.Controls.Add(Me.Label38)
        Me.Panel9.Controls.Add(Me.INUTFPS_SET)
        Me.Panel9.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.Panel9.Location = New System.Drawing.Point(163, 9)
        Me.Panel9.Name = "Panel9"
        Me.Panel9.Size = New System.Drawing.Size(390, 38)
        Me.Panel9.TabIndex = 60
        '
        'Label38
        '
        Me.Label38.BackColor = System.Drawing.Color.Transparent
        Me.Label38.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Label38.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Label38.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.Label38.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label38.Image = My.Resources.Resources.ico_small_arrow_down
        Me.Label38.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Label38.Location = New System.Drawing.Point(0, 0)
        Me.Label38.Name = "Label38"
        Me.Label38.Size = New System.Drawing.Size(390, 38)
        Me.Label38.TabIndex = 19
        Me.Label38.Text = "<SELECT>"
        Me.Label38.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.ToolTip1.SetToolTip(Me.Label38, resources.GetString("Label38.ToolTip"))
        '
        'INUTFPS_SET
        '
        Me.INUTFPS_SET.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.INUTFPS_SET.BackColor = System.Drawing.Color.WhiteSmoke
        Me.INUTFPS_SET.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.INUTFPS_SET.DropDownWidth = 450
        Me.INUTFPS_SET.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.INUTFPS_SET.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.INUTFPS_SET.ForeColor = System.Drawing.Color.DimGray
        Me.INUTFPS_SET.FormattingEnabled = True
        Me.INUTFPS_SET.Items.AddRange(New Object() {"READ FROM FILE", "SET TO OUT FPS IF NEEDED (CHANGES VIDEO SPEED, BEST MOTION)"})
        Me.INUTFPS_SET.Location = New System.Drawing.Point(0, 13)
        Me.INUTFPS_SET.Name = "INUTFPS_SET"
        Me.INUTFPS_SET.Size = New System.Drawing.Size(387, 23)
        Me.INUTFPS_SET.TabIndex = 61
        '
        'ComboBox1
        '
        Me.ComboBox1.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.ComboBox1.BackColor = System.Drawing.Color.WhiteSmoke
        Me.ComboBox1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox1.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.ComboBox1.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.ComboBox1.ForeColor = System.Drawing.Color.DimGray
        Me.ComboBox1.FormattingEnabled = True
        Me.ComboBox1.Items.AddRange(New Object() {"MOV DNxHD 120 - 8-bit", "MOV DNxHD 185X - 10-bit", "MOV ProRes 422 - 10-bit", "MOV ProRes 444 - 10-bit", "", "MXF OP-1a XDCAM HD - 8-bit", "MXF OP-1a DNxHD 120 - 8-bit", "MXF OP-1a DNxHD 185X - 10-bit", "", "MXF OP-Atom XDCAM HD - 8-bit", "MXF OP-Atom DNxHD 120 - 8-bit", "MXF OP-Atom DNxHD 185X - 10-bit"})
        Me.ComboBox1.Location = New System.Drawing.Point(163, 17)
        Me.ComboBox1.Name = "ComboBox1"
        Me.ComboBox1.Size = New System.Drawing.Size(390, 23)
        Me.ComboBox1.TabIndex = 59
        '
        'Label35
        '
        Me.Label35.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label35.BackColor = System.Drawing.Color.LightGray
        Me.Label35.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label35.ForeColor = System.Drawing.Color.DimGray
        Me.Label35.Location = New System.Drawing.Point(0, 57)
        Me.Label35.Name = "Label35"
        Me.Label35.Size = New System.Drawing.Size(1241, 1)
        Me.Label35.TabIndex = 58
        '
        'Label34
        '
        Me.Label34.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.Label34.AutoSize = True
        Me.Label34.Cursor = System.Windows.Forms.Cursors.Help
        Me.Label34.Font = New System.Drawing.Font("Segoe UI Semibold", 9.0!, System.Drawing.FontStyle.Bold)
        Me.Label34.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label34.Location = New System.Drawing.Point(76, 21)
        Me.Label34.Name = "Label34"
        Me.Label34.Size = New System.Drawing.Size(77, 15)
        Me.Label34.TabIndex = 57
        Me.Label34.Text = "SOURCE FPS:"
        Me.ToolTip1.SetToolTip(Me.Label34, "The whole queue will be rendered with these settings." & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Please use settings that are exactly (or very close)" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "to your production delivery format" &
        " / project format.")
        '
        'Label28
        '
        Me.Label28.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label28.BackColor = System.Drawing.Color.LightGray
        Me.Label28.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label28.ForeColor = System.Drawing.Color.DimGray
        Me.Label28.Location = New System.Drawing.Point(0, 163)
        Me.Label28.Name = "Label28"
        Me.Label28.Size = New System.Drawing.Size(1241, 1)
        Me.Label28.TabIndex = 56
        '
        'Label22
        '
        Me.Label22.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.Label22.AutoSize = True
        Me.Label22.Cursor = System.Windows.Forms.Cursors.Help
        Me.Label22.Font = New System.Drawing.Font("Arial", 9.0!)
        Me.Label22.ForeColor = System.Drawing.Color.DimGray
        Me.Label22.Location = New System.Drawing.Point(941, 78)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(19, 15)
        Me.Label22.TabIndex = 55
        Me.Label22.Text = "►"
        Me.ToolTip1.SetToolTip(Me.Label22, resources.GetString("Label22.ToolTip"))
        '
        'Panel4
        '
        Me.Panel4.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.Panel4.BackColor = System.Drawing.Color.WhiteSmoke
        Me.Panel4.BackgroundImage = My.Resources.Resources.dropdown_bg
        Me.Panel4.Controls.Add(Me.P2I_LBL)
        Me.Panel4.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.Panel4.Location = New System.Drawing.Point(994, 66)
        Me.Panel4.Name = "Panel4"
        Me.Panel4.Size = New System.Drawing.Size(107, 38)
        Me.Panel4.TabIndex = 54
        '
        'P2I_LBL
        '
        Me.P2I_LBL.BackColor = System.Drawing.Color.Transparent
        Me.P2I_LBL.Cursor = System.Windows.Forms.Cursors.Hand
        Me.P2I_LBL.Dock = System.Windows.Forms.DockStyle.Fill
        Me.P2I_LBL.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.P2I_LBL.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.P2I_LBL.Image = My.Resources.Resources.ico_small_arrow_down
        Me.P2I_LBL.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.P2I_LBL.Location = New System.Drawing.Point(0, 0)
        Me.P2I_LBL.Name = "P2I_LBL"
        Me.P2I_LBL.Size = New System.Drawing.Size(107, 38)
        Me.P2I_LBL.TabIndex = 21
        Me.P2I_LBL.Text = "<SELECT>"
        Me.P2I_LBL.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.ToolTip1.SetToolTip(Me.P2I_LBL, resources.GetString("P2I_LBL.ToolTip"))
        '
        'P2I_CB
        '
        Me.P2I_CB.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.P2I_CB.BackColor = System.Drawing.Color.WhiteSmoke
        Me.P2I_CB.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.P2I_CB.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.P2I_CB.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.P2I_CB.ForeColor = System.Drawing.Color.DimGray
        Me.P2I_CB.FormattingEnabled = True
        Me.P2I_CB.Items.AddRange(New Object() {"STD. (fast)", "BLEND (med.)", "VIRT.UHD(slow)"})
        Me.P2I_CB.Location = New System.Drawing.Point(995, 72)
        Me.P2I_CB.Name = "P2I_CB"
        Me.P2I_CB.Size = New System.Drawing.Size(106, 23)
        Me.P2I_CB.TabIndex = 52
        '
        'Label21
        '
        Me.Label21.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.Label21.AutoSize = True
        Me.Label21.Cursor = System.Windows.Forms.Cursors.Help
        Me.Label21.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.Label21.ForeColor = System.Drawing.Color.DimGray
        Me.Label21.Location = New System.Drawing.Point(906, 72)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(38, 15)
        Me.Label21.TabIndex = 53
        Me.Label21.Text = "1080p"
        Me.ToolTip1.SetToolTip(Me.Label21, resources.GetString("Label21.ToolTip"))
        '
        'OutPath_BTN
        '
        Me.OutPath_BTN.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.OutPath_BTN.FlatAppearance.BorderSize = 0
        Me.OutPath_BTN.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.OutPath_BTN.Image = My.Resources.Resources.ico_select_folder
        Me.OutPath_BTN.Location = New System.Drawing.Point(1008, 118)
        Me.OutPath_BTN.Name = "OutPath_BTN"
        Me.OutPath_BTN.Size = New System.Drawing.Size(40, 41)
        Me.OutPath_BTN.TabIndex = 51
        Me.ToolTip1.SetToolTip(Me.OutPath_BTN, "Set an Output Directory")
        Me.OutPath_BTN.UseVisualStyleBackColor = True
        '
        'Panel2
        '
        Me.Panel2.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.Panel2.BackColor = System.Drawing.Color.WhiteSmoke
        Me.Panel2.BackgroundImage = My.Resources.Resources.dropdown_bg
        Me.Panel2.Controls.Add(Me.OutPath_TB)
        Me.Panel2.Location = New System.Drawing.Point(209, 119)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(785, 38)
        Me.Panel2.TabIndex = 50
        '
        'OutPath_TB
        '
        Me.OutPath_TB.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.OutPath_TB.Font = New System.Drawing.Font("Segoe UI Semibold", 10.0!, System.Drawing.FontStyle.Bold)
        Me.OutPath_TB.Location = New System.Drawing.Point(11, 10)
        Me.OutPath_TB.MaxLength = 200
        Me.OutPath_TB.Name = "OutPath_TB"
        Me.OutPath_TB.Size = New System.Drawing.Size(762, 18)
        Me.OutPath_TB.TabIndex = 0
        '
        'Label16
        '
        Me.Label16.BackColor = System.Drawing.Color.White
        Me.Label16.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Label16.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label16.ForeColor = System.Drawing.Color.DimGray
        Me.Label16.Location = New System.Drawing.Point(0, 177)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(1241, 1)
        Me.Label16.TabIndex = 48
        '
        'Label17
        '
        Me.Label17.BackColor = System.Drawing.Color.LightGray
        Me.Label17.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Label17.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label17.ForeColor = System.Drawing.Color.DimGray
        Me.Label17.Location = New System.Drawing.Point(0, 178)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(1241, 1)
        Me.Label17.TabIndex = 47
        '
        'Label24
        '
        Me.Label24.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.Label24.AutoSize = True
        Me.Label24.Cursor = System.Windows.Forms.Cursors.Help
        Me.Label24.Font = New System.Drawing.Font("Segoe UI Semibold", 9.0!, System.Drawing.FontStyle.Bold)
        Me.Label24.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label24.Location = New System.Drawing.Point(76, 131)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(88, 15)
        Me.Label24.TabIndex = 46
        Me.Label24.Text = "OUTPUT PATH:"
        Me.ToolTip1.SetToolTip(Me.Label24, "The whole queue will be rendered with these settings." & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Please use settings that are exactly (or very close)" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "to your production delivery format" &
        " / project format.")
        '
        'Label18
        '
        Me.Label18.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label18.BackColor = System.Drawing.Color.White
        Me.Label18.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label18.ForeColor = System.Drawing.Color.DimGray
        Me.Label18.Location = New System.Drawing.Point(0, 110)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(1241, 1)
        Me.Label18.TabIndex = 36
        '
        'OutFPS_PNL
        '
        Me.OutFPS_PNL.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.OutFPS_PNL.BackColor = System.Drawing.Color.WhiteSmoke
        Me.OutFPS_PNL.BackgroundImage = My.Resources.Resources.dropdown_bg
        Me.OutFPS_PNL.Controls.Add(Me.OUT_FPS_LBL)
        Me.OutFPS_PNL.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.OutFPS_PNL.Location = New System.Drawing.Point(824, 66)
        Me.OutFPS_PNL.Name = "OutFPS_PNL"
        Me.OutFPS_PNL.Size = New System.Drawing.Size(71, 38)
        Me.OutFPS_PNL.TabIndex = 35
        '
        'OUT_FPS_LBL
        '
        Me.OUT_FPS_LBL.BackColor = System.Drawing.Color.Transparent
        Me.OUT_FPS_LBL.Cursor = System.Windows.Forms.Cursors.Hand
        Me.OUT_FPS_LBL.Dock = System.Windows.Forms.DockStyle.Fill
        Me.OUT_FPS_LBL.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.OUT_FPS_LBL.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.OUT_FPS_LBL.Image = My.Resources.Resources.ico_small_arrow_down
        Me.OUT_FPS_LBL.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.OUT_FPS_LBL.Location = New System.Drawing.Point(0, 0)
        Me.OUT_FPS_LBL.Name = "OUT_FPS_LBL"
        Me.OUT_FPS_LBL.Size = New System.Drawing.Size(71, 38)
        Me.OUT_FPS_LBL.TabIndex = 21
        Me.OUT_FPS_LBL.Text = "<SELECT>"
        Me.OUT_FPS_LBL.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.ToolTip1.SetToolTip(Me.OUT_FPS_LBL, "25i (also 50i):" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "= 50 fields" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "29.97i (also 59.94i)" & Global.Microsoft.VisualBasic.ChrW(13) &
        Global.Microsoft.VisualBasic.ChrW(10) & "= 60 fields (DF)" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "30i (also 60i)" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "= 60 fields (NDF)" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10))
        '
        'ColorDepth_PNL
        '
        Me.ColorDepth_PNL.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.ColorDepth_PNL.BackColor = System.Drawing.Color.WhiteSmoke
        Me.ColorDepth_PNL.BackgroundImage = My.Resources.Resources.dropdown_bg
        Me.ColorDepth_PNL.Controls.Add(Me.ColorDepth_LBL)
        Me.ColorDepth_PNL.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.ColorDepth_PNL.Location = New System.Drawing.Point(561, 66)
        Me.ColorDepth_PNL.Name = "ColorDepth_PNL"
        Me.ColorDepth_PNL.Size = New System.Drawing.Size(192, 38)
        Me.ColorDepth_PNL.TabIndex = 34
        '
        'ColorDepth_LBL
        '
        Me.ColorDepth_LBL.BackColor = System.Drawing.Color.Transparent
        Me.ColorDepth_LBL.Cursor = System.Windows.Forms.Cursors.Hand
        Me.ColorDepth_LBL.Dock = System.Windows.Forms.DockStyle.Fill
        Me.ColorDepth_LBL.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.ColorDepth_LBL.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.ColorDepth_LBL.Image = My.Resources.Resources.ico_small_arrow_down
        Me.ColorDepth_LBL.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ColorDepth_LBL.Location = New System.Drawing.Point(0, 0)
        Me.ColorDepth_LBL.Name = "ColorDepth_LBL"
        Me.ColorDepth_LBL.Size = New System.Drawing.Size(192, 38)
        Me.ColorDepth_LBL.TabIndex = 24
        Me.ColorDepth_LBL.Text = "<SELECT>"
        Me.ColorDepth_LBL.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.ToolTip1.SetToolTip(Me.ColorDepth_LBL, resources.GetString("ColorDepth_LBL.ToolTip"))
        '
        'Codec_PNL
        '
        Me.Codec_PNL.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.Codec_PNL.BackColor = System.Drawing.Color.WhiteSmoke
        Me.Codec_PNL.BackgroundImage = My.Resources.Resources.dropdown_bg
        Me.Codec_PNL.Controls.Add(Me.Codec_LBL)
        Me.Codec_PNL.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.Codec_PNL.Location = New System.Drawing.Point(209, 66)
        Me.Codec_PNL.Name = "Codec_PNL"
        Me.Codec_PNL.Size = New System.Drawing.Size(229, 38)
        Me.Codec_PNL.TabIndex = 33
        '
        'Codec_LBL
        '
        Me.Codec_LBL.BackColor = System.Drawing.Color.Transparent
        Me.Codec_LBL.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Codec_LBL.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Codec_LBL.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.Codec_LBL.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Codec_LBL.Image = My.Resources.Resources.ico_small_arrow_down
        Me.Codec_LBL.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Codec_LBL.Location = New System.Drawing.Point(0, 0)
        Me.Codec_LBL.Name = "Codec_LBL"
        Me.Codec_LBL.Size = New System.Drawing.Size(229, 38)
        Me.Codec_LBL.TabIndex = 19
        Me.Codec_LBL.Text = "<SELECT>"
        Me.Codec_LBL.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.ToolTip1.SetToolTip(Me.Codec_LBL, "Your encoding options are:" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "- MOV, Quicktime" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "- MXF OP-1a" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "- MXF OP-Atom")
        '
        'Label15
        '
        Me.Label15.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label15.BackColor = System.Drawing.Color.LightGray
        Me.Label15.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label15.ForeColor = System.Drawing.Color.DimGray
        Me.Label15.Location = New System.Drawing.Point(0, 111)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(1241, 1)
        Me.Label15.TabIndex = 26
        '
        'Label4
        '
        Me.Label4.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.Label4.AutoSize = True
        Me.Label4.Cursor = System.Windows.Forms.Cursors.Help
        Me.Label4.Font = New System.Drawing.Font("Segoe UI Semibold", 9.0!, System.Drawing.FontStyle.Bold)
        Me.Label4.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label4.Location = New System.Drawing.Point(76, 78)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(63, 15)
        Me.Label4.TabIndex = 20
        Me.Label4.Text = "DELIVERY:"
        Me.ToolTip1.SetToolTip(Me.Label4, "The whole queue will be rendered with these settings." & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Please use settings that are exactly (or very close)" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "to your production delivery format" &
        " / project format.")
        '
        'OUT_FPS
        '
        Me.OUT_FPS.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.OUT_FPS.BackColor = System.Drawing.Color.WhiteSmoke
        Me.OUT_FPS.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.OUT_FPS.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.OUT_FPS.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.OUT_FPS.ForeColor = System.Drawing.Color.DimGray
        Me.OUT_FPS.FormattingEnabled = True
        Me.OUT_FPS.Items.AddRange(New Object() {"25i", "29.97i", "30i", "--------", "23.976p", "24p", "25p", "29.97p", "30p", "47.952p", "48p", "50p", "59.94p", "60p"})
        Me.OUT_FPS.Location = New System.Drawing.Point(825, 72)
        Me.OUT_FPS.Name = "OUT_FPS"
        Me.OUT_FPS.Size = New System.Drawing.Size(59, 23)
        Me.OUT_FPS.TabIndex = 18
        '
        'Label1
        '
        Me.Label1.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.Label1.AutoSize = True
        Me.Label1.Cursor = System.Windows.Forms.Cursors.Help
        Me.Label1.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.Label1.ForeColor = System.Drawing.Color.DimGray
        Me.Label1.Location = New System.Drawing.Point(765, 78)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(52, 15)
        Me.Label1.TabIndex = 18
        Me.Label1.Text = "OUT FPS"
        Me.ToolTip1.SetToolTip(Me.Label1, "25i (also 50i):" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "= 50 fields" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "29.97i (also 59.94i)" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "= 60 fields (DF" &
        ")" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "30i (also 60i)" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "= 60 fields (NDF)")
        '
        'ColorDepth_CB
        '
        Me.ColorDepth_CB.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.ColorDepth_CB.BackColor = System.Drawing.Color.WhiteSmoke
        Me.ColorDepth_CB.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ColorDepth_CB.DropDownWidth = 260
        Me.ColorDepth_CB.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.ColorDepth_CB.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.ColorDepth_CB.ForeColor = System.Drawing.Color.DimGray
        Me.ColorDepth_CB.FormattingEnabled = True
        Me.ColorDepth_CB.Items.AddRange(New Object() {"Auto-select High Depth Codec", "Force selected Codec Preset"})
        Me.ColorDepth_CB.Location = New System.Drawing.Point(561, 74)
        Me.ColorDepth_CB.Name = "ColorDepth_CB"
        Me.ColorDepth_CB.Size = New System.Drawing.Size(189, 23)
        Me.ColorDepth_CB.TabIndex = 22
        '
        'Label5
        '
        Me.Label5.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.Label5.AutoSize = True
        Me.Label5.Cursor = System.Windows.Forms.Cursors.Help
        Me.Label5.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.Label5.ForeColor = System.Drawing.Color.DimGray
        Me.Label5.Location = New System.Drawing.Point(462, 78)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(91, 15)
        Me.Label5.TabIndex = 23
        Me.Label5.Text = "10/12 BIT INPUT"
        Me.ToolTip1.SetToolTip(Me.Label5, resources.GetString("Label5.ToolTip"))
        '
        'CodecCB
        '
        Me.CodecCB.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.CodecCB.BackColor = System.Drawing.Color.WhiteSmoke
        Me.CodecCB.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CodecCB.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.CodecCB.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.CodecCB.ForeColor = System.Drawing.Color.DimGray
        Me.CodecCB.FormattingEnabled = True
        Me.CodecCB.Items.AddRange(New Object() {"MOV DNxHD 120 - 8-bit", "MOV DNxHD 185X - 10-bit", "MOV ProRes 422 - 10-bit", "MOV ProRes 444 - 10-bit", "", "MXF OP-1a XDCAM HD - 8-bit", "MXF OP-1a DNxHD 120 - 8-bit", "MXF OP-1a DNxHD 185X - 10-bit", "", "MXF OP-Atom XDCAM HD - 8-bit", "MXF OP-At" &
                "om DNxHD 120 - 8-bit", "MXF OP-Atom DNxHD 185X - 10-bit", "", "MXF OP-1a ARD-ZDF-HDF 02a"})
        Me.CodecCB.Location = New System.Drawing.Point(209, 74)
        Me.CodecCB.Name = "CodecCB"
        Me.CodecCB.Size = New System.Drawing.Size(229, 23)
        Me.CodecCB.TabIndex = 6
        '
        'Label2
        '
        Me.Label2.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.Label2.ForeColor = System.Drawing.Color.DimGray
        Me.Label2.Location = New System.Drawing.Point(160, 78)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(46, 15)
        Me.Label2.TabIndex = 5
        Me.Label2.Text = "CODEC"
        Me.ToolTip1.SetToolTip(Me.Label2, "Your encoding options are:" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "- MOV, Quicktime" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "- MXF OP-1a" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "- MXF OP-Atom")
        '
        'START_BTN
        '
        Me.START_BTN.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.START_BTN.BackColor = System.Drawing.Color.WhiteSmoke
        Me.START_BTN.FlatAppearance.BorderSize = 0
        Me.START_BTN.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.START_BTN.Image = My.Resources.Resources.ico_start
        Me.START_BTN.Location = New System.Drawing.Point(1100, 186)
        Me.START_BTN.Name = "START_BTN"
        Me.START_BTN.Size = New System.Drawing.Size(50, 94)
        Me.START_BTN.TabIndex = 20
        Me.ToolTip1.SetToolTip(Me.START_BTN, "Start Conversion")
        Me.START_BTN.UseVisualStyleBackColor = False
        '
        'ToolTip1
        '
        Me.ToolTip1.AutoPopDelay = 30000
        Me.ToolTip1.InitialDelay = 500
        Me.ToolTip1.ReshowDelay = 100
        '
        'Label12
        '
        Me.Label12.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label12.AutoSize = True
        Me.Label12.Cursor = System.Windows.Forms.Cursors.Help
        Me.Label12.Font = New System.Drawing.Font("Segoe UI Semibold", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label12.ForeColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.Label12.Location = New System.Drawing.Point(260, 7)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(67, 17)
        Me.Label12.TabIndex = 31
        Me.Label12.Text = "TC Source"
        Me.ToolTip1.SetToolTip(Me.Label12, "The TC-Source column tells you where the Timecode comes from:" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "FILE:" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "The Timeco" &
        "de value was detected in clip metadata" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "AUDIO:" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "An LTC Timecode " &
        "was detected (preferred usage)")
        '
        'Label25
        '
        Me.Label25.AutoSize = True
        Me.Label25.Font = New System.Drawing.Font("Segoe UI", 11.25!)
        Me.Label25.ForeColor = System.Drawing.Color.White
        Me.Label25.Location = New System.Drawing.Point(351, 15)
        Me.Label25.Name = "Label25"
        Me.Label25.Size = New System.Drawing.Size(16, 20)
        Me.Label25.TabIndex = 37
        Me.Label25.Text = "?"
        Me.ToolTip1.SetToolTip(Me.Label25, resources.GetString("Label25.ToolTip"))
        '
        'Label31
        '
        Me.Label31.AutoSize = True
        Me.Label31.Font = New System.Drawing.Font("Segoe UI", 11.25!)
        Me.Label31.ForeColor = System.Drawing.Color.White
        Me.Label31.Location = New System.Drawing.Point(351, 15)
        Me.Label31.Name = "Label31"
        Me.Label31.Size = New System.Drawing.Size(16, 20)
        Me.Label31.TabIndex = 37
        Me.Label31.Text = "?"
        Me.ToolTip1.SetToolTip(Me.Label31, "Set the ""Project Name"" for OP-ATOM that will be visible for AVID")
        '
        'FilenameSuffix
        '
        Me.FilenameSuffix.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(74, Byte), Integer))
        Me.FilenameSuffix.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.FilenameSuffix.Enabled = False
        Me.FilenameSuffix.Font = New System.Drawing.Font("Segoe UI", 11.25!)
        Me.FilenameSuffix.ForeColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.FilenameSuffix.Location = New System.Drawing.Point(141, 45)
        Me.FilenameSuffix.Name = "FilenameSuffix"
        Me.FilenameSuffix.Size = New System.Drawing.Size(156, 20)
        Me.FilenameSuffix.TabIndex = 36
        Me.ToolTip1.SetToolTip(Me.FilenameSuffix, "Type Example:" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "DNxHD_1080i50" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Result:" & Global.Microsoft.VisualBasic.ChrW(13) &
        Global.Microsoft.VisualBasic.ChrW(10) & "Filename_DNxHD_1080i50.extension")
        '
        'Label36
        '
        Me.Label36.AutoSize = True
        Me.Label36.Font = New System.Drawing.Font("Segoe UI", 11.25!)
        Me.Label36.ForeColor = System.Drawing.Color.White
        Me.Label36.Location = New System.Drawing.Point(351, 15)
        Me.Label36.Name = "Label36"
        Me.Label36.Size = New System.Drawing.Size(16, 20)
        Me.Label36.TabIndex = 37
        Me.Label36.Text = "?"
        Me.ToolTip1.SetToolTip(Me.Label36, "Set the ""Tape Name"" for OP-ATOM that will be visible for AVID")
        '
        'WF_Status_TXT
        '
        Me.WF_Status_TXT.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.WF_Status_TXT.AutoSize = True
        Me.WF_Status_TXT.Cursor = System.Windows.Forms.Cursors.Help
        Me.WF_Status_TXT.Font = New System.Drawing.Font("Segoe UI", 11.25!)
        Me.WF_Status_TXT.ForeColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.WF_Status_TXT.Location = New System.Drawing.Point(917, 24)
        Me.WF_Status_TXT.Name = "WF_Status_TXT"
        Me.WF_Status_TXT.Size = New System.Drawing.Size(179, 20)
        Me.WF_Status_TXT.TabIndex = 60
        Me.WF_Status_TXT.Text = "SCROLL DURING RENDER"
        Me.ToolTip1.SetToolTip(Me.WF_Status_TXT, "activates or deactivates the watchfolder")
        '
        'FileList
        '
        Me.FileList.AllowDrop = True
        Me.FileList.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.FileList.BackColor = System.Drawing.Color.FromArgb(CType(CType(60, Byte), Integer), CType(CType(60, Byte), Integer), CType(CType(68, Byte), Integer))
        Me.FileList.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.FileList.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.FileName, Me.FullDirectory, Me.StartTC, Me.TCSource, Me.VideoWidth, Me.VideoHeight, Me.PFS1000, Me.VideoDuration, Me.ProgressiveInterlaced, Me.FPS_Mode_Display, Me.VideoBitDepth, Me.VideoAdjustments, Me.VideoStatus, Me.OutputFilePath, Me.FramesCount, Me.FSW_OutDir, Me.FSW_Filename, Me.FinishedAt})
        Me.FileList.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FileList.ForeColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.FileList.FullRowSelect = True
        Me.FileList.HeaderStyle = System.Windows.Forms.ColumnHeaderStyle.None
        Me.FileList.HideSelection = False
        Me.FileList.Location = New System.Drawing.Point(72, 39)
        Me.FileList.Name = "FileList"
        Me.FileList.ShowItemToolTips = True
        Me.FileList.Size = New System.Drawing.Size(1087, 315)
        Me.FileList.TabIndex = 18
        Me.FileList.UseCompatibleStateImageBehavior = False
        Me.FileList.View = System.Windows.Forms.View.Details
        '
        'FileName
        '
        Me.FileName.Text = "File Name"
        Me.FileName.Width = 160
        '
        'FullDirectory
        '
        Me.FullDirectory.Text = "Directory"
        Me.FullDirectory.Width = 1
        '
        'StartTC
        '
        Me.StartTC.Text = "Start-TC"
        Me.StartTC.Width = 95
        '
        'TCSource
        '
        Me.TCSource.Text = "TC Source"
        Me.TCSource.Width = 80
        '
        'VideoWidth
        '
        Me.VideoWidth.Text = "Width"
        Me.VideoWidth.Width = 0
        '
        'VideoHeight
        '
        Me.VideoHeight.Text = "Height"
        Me.VideoHeight.Width = 0
        '
        'PFS1000
        '
        Me.PFS1000.Text = "FPS"
        Me.PFS1000.Width = 70
        '
        'VideoDuration
        '
        Me.VideoDuration.Text = "Clip DUR"
        Me.VideoDuration.Width = 0
        '
        'ProgressiveInterlaced
        '
        Me.ProgressiveInterlaced.Text = "P/I Mode"
        Me.ProgressiveInterlaced.Width = 0
        '
        'FPS_Mode_Display
        '
        Me.FPS_Mode_Display.Text = "Frame + Mode"
        Me.FPS_Mode_Display.Width = 100
        '
        'VideoBitDepth
        '
        Me.VideoBitDepth.Text = "Bit Depth"
        Me.VideoBitDepth.Width = 70
        '
        'VideoAdjustments
        '
        Me.VideoAdjustments.Text = "Adjustments"
        Me.VideoAdjustments.Width = 250
        '
        'VideoStatus
        '
        Me.VideoStatus.Text = "Status"
        Me.VideoStatus.Width = 115
        '
        'OutputFilePath
        '
        Me.OutputFilePath.Text = "OutputFilePath"
        Me.OutputFilePath.Width = 0
        '
        'FramesCount
        '
        Me.FramesCount.Text = "FramesCount"
        Me.FramesCount.Width = 0
        '
        'FSW_OutDir
        '
        Me.FSW_OutDir.Width = 0
        '
        'FSW_Filename
        '
        Me.FSW_Filename.Width = 0
        '
        'FinishedAt
        '
        Me.FinishedAt.Width = 105
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Font = New System.Drawing.Font("Segoe UI Semibold", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.ForeColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.Label6.Location = New System.Drawing.Point(2, 7)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(68, 17)
        Me.Label6.TabIndex = 25
        Me.Label6.Text = "File Name"
        '
        'Label7
        '
        Me.Label7.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label7.AutoSize = True
        Me.Label7.Font = New System.Drawing.Font("Segoe UI Semibold", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.ForeColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.Label7.Location = New System.Drawing.Point(407, 7)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(72, 17)
        Me.Label7.TabIndex = 26
        Me.Label7.Text = "Resolution"
        '
        'Label8
        '
        Me.Label8.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label8.AutoSize = True
        Me.Label8.Font = New System.Drawing.Font("Segoe UI Semibold", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.ForeColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.Label8.Location = New System.Drawing.Point(338, 7)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(30, 17)
        Me.Label8.TabIndex = 27
        Me.Label8.Text = "FPS"
        '
        'Label9
        '
        Me.Label9.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label9.AutoSize = True
        Me.Label9.Font = New System.Drawing.Font("Segoe UI Semibold", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.ForeColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.Label9.Location = New System.Drawing.Point(577, 7)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(85, 17)
        Me.Label9.TabIndex = 28
        Me.Label9.Text = "Adjustments"
        '
        'Label10
        '
        Me.Label10.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label10.AutoSize = True
        Me.Label10.Font = New System.Drawing.Font("Segoe UI Semibold", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label10.ForeColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.Label10.Location = New System.Drawing.Point(828, 7)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(46, 17)
        Me.Label10.TabIndex = 29
        Me.Label10.Text = "Status"
        '
        'Label11
        '
        Me.Label11.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label11.AutoSize = True
        Me.Label11.Font = New System.Drawing.Font("Segoe UI Semibold", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label11.ForeColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.Label11.Location = New System.Drawing.Point(165, 7)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(55, 17)
        Me.Label11.TabIndex = 30
        Me.Label11.Text = "Start-TC"
        '
        'Panel3
        '
        Me.Panel3.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Panel3.BackColor = System.Drawing.Color.FromArgb(CType(CType(60, Byte), Integer), CType(CType(60, Byte), Integer), CType(CType(68, Byte), Integer))
        Me.Panel3.Controls.Add(Me.Label42)
        Me.Panel3.Controls.Add(Me.Label11)
        Me.Panel3.Controls.Add(Me.Label19)
        Me.Panel3.Controls.Add(Me.Label6)
        Me.Panel3.Controls.Add(Me.Label12)
        Me.Panel3.Controls.Add(Me.Label7)
        Me.Panel3.Controls.Add(Me.Label8)
        Me.Panel3.Controls.Add(Me.Label10)
        Me.Panel3.Controls.Add(Me.Label9)
        Me.Panel3.Location = New System.Drawing.Point(72, 3)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Size = New System.Drawing.Size(1086, 33)
        Me.Panel3.TabIndex = 32
        '
        'Label42
        '
        Me.Label42.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label42.AutoSize = True
        Me.Label42.Font = New System.Drawing.Font("Segoe UI Semibold", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label42.ForeColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.Label42.Location = New System.Drawing.Point(945, 7)
        Me.Label42.Name = "Label42"
        Me.Label42.Size = New System.Drawing.Size(76, 17)
        Me.Label42.TabIndex = 33
        Me.Label42.Text = "Finished At"
        '
        'Label19
        '
        Me.Label19.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label19.AutoSize = True
        Me.Label19.Font = New System.Drawing.Font("Segoe UI Semibold", 9.75!, System.Drawing.FontStyle.Bold)
        Me.Label19.ForeColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.Label19.Location = New System.Drawing.Point(506, 7)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(65, 17)
        Me.Label19.TabIndex = 32
        Me.Label19.Text = "Bit Depth"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Segoe UI", 11.25!)
        Me.Label3.ForeColor = System.Drawing.Color.White
        Me.Label3.Location = New System.Drawing.Point(74, 24)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(116, 20)
        Me.Label3.TabIndex = 33
        Me.Label3.Text = "RENDER QUEUE"
        '
        'OFD1
        '
        Me.OFD1.Filter = "Video Files|*.mp4;*.mov;*.mxf;*.avi;*.mkv;*.mts;*.m2v;*.mpg;*.h264"
        Me.OFD1.Multiselect = True
        '
        'ReadAudioTC_LB
        '
        Me.ReadAudioTC_LB.FormattingEnabled = True
        Me.ReadAudioTC_LB.HorizontalScrollbar = True
        Me.ReadAudioTC_LB.Location = New System.Drawing.Point(951, 4)
        Me.ReadAudioTC_LB.Name = "ReadAudioTC_LB"
        Me.ReadAudioTC_LB.ScrollAlwaysVisible = True
        Me.ReadAudioTC_LB.Size = New System.Drawing.Size(112, 43)
        Me.ReadAudioTC_LB.TabIndex = 37
        Me.ReadAudioTC_LB.Visible = False
        '
        'NewInFiles
        '
        Me.NewInFiles.FormattingEnabled = True
        Me.NewInFiles.HorizontalScrollbar = True
        Me.NewInFiles.Location = New System.Drawing.Point(745, 4)
        Me.NewInFiles.Name = "NewInFiles"
        Me.NewInFiles.ScrollAlwaysVisible = True
        Me.NewInFiles.Size = New System.Drawing.Size(107, 43)
        Me.NewInFiles.TabIndex = 36
        Me.NewInFiles.Visible = False
        '
        'LB_GetInfos
        '
        Me.LB_GetInfos.FormattingEnabled = True
        Me.LB_GetInfos.HorizontalScrollbar = True
        Me.LB_GetInfos.Location = New System.Drawing.Point(858, 4)
        Me.LB_GetInfos.Name = "LB_GetInfos"
        Me.LB_GetInfos.ScrollAlwaysVisible = True
        Me.LB_GetInfos.Size = New System.Drawing.Size(87, 43)
        Me.LB_GetInfos.TabIndex = 35
        Me.LB_GetInfos.Visible = False
        '
        'LoadingBar_PNL
        '
        Me.LoadingBar_PNL.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(74, Byte), Integer))
        Me.LoadingBar_PNL.Controls.Add(Me.Loading_PB)
        Me.LoadingBar_PNL.Dock = System.Windows.Forms.DockStyle.Top
        Me.LoadingBar_PNL.Location = New System.Drawing.Point(0, 302)
        Me.LoadingBar_PNL.Name = "LoadingBar_PNL"
        Me.LoadingBar_PNL.Size = New System.Drawing.Size(1241, 4)
        Me.LoadingBar_PNL.TabIndex = 38
        '
        'Loading_PB
        '
        Me.Loading_PB.BackColor = System.Drawing.Color.White
        Me.Loading_PB.Dock = System.Windows.Forms.DockStyle.Left
        Me.Loading_PB.Location = New System.Drawing.Point(0, 0)
        Me.Loading_PB.Name = "Loading_PB"
        Me.Loading_PB.Size = New System.Drawing.Size(0, 4)
        Me.Loading_PB.TabIndex = 0
        '
        'Video2PNG_R
        '
        Me.Video2PNG_R.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Video2PNG_R.FormattingEnabled = True
        Me.Video2PNG_R.Location = New System.Drawing.Point(1069, 4)
        Me.Video2PNG_R.Name = "Video2PNG_R"
        Me.Video2PNG_R.ScrollAlwaysVisible = True
        Me.Video2PNG_R.Size = New System.Drawing.Size(126, 39)
        Me.Video2PNG_R.TabIndex = 39
        Me.Video2PNG_R.Visible = False
        '
        'LicTimer
        '
        Me.LicTimer.Interval = 500
        '
        'RenderListPNL
        '
        Me.RenderListPNL.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.RenderListPNL.BackColor = System.Drawing.Color.FromArgb(CType(CType(60, Byte), Integer), CType(CType(60, Byte), Integer), CType(CType(68, Byte), Integer))
        Me.RenderListPNL.Controls.Add(Me.Panel3)
        Me.RenderListPNL.Controls.Add(Me.FileList)
        Me.RenderListPNL.Location = New System.Drawing.Point(0, 51)
        Me.RenderListPNL.Name = "RenderListPNL"
        Me.RenderListPNL.Size = New System.Drawing.Size(1249, 366)
        Me.RenderListPNL.TabIndex = 40
        '
        'MAIN_PNL
        '
        Me.MAIN_PNL.Controls.Add(Me.Converter)
        Me.MAIN_PNL.Controls.Add(Me.Settings_Global_PNL)
        Me.MAIN_PNL.Dock = System.Windows.Forms.DockStyle.Fill
        Me.MAIN_PNL.Location = New System.Drawing.Point(0, 306)
        Me.MAIN_PNL.Name = "MAIN_PNL"
        Me.MAIN_PNL.Size = New System.Drawing.Size(1241, 420)
        Me.MAIN_PNL.TabIndex = 42
        '
        'Converter
        '
        Me.Converter.Controls.Add(Me.Panel10)
        Me.Converter.Controls.Add(Me.WF_Status_TXT)
        Me.Converter.Controls.Add(Me.ScrollDuringRender)
        Me.Converter.Controls.Add(Me.CMDTEST_GetInfos)
        Me.Converter.Controls.Add(Me.Video2PNG_R)
        Me.Converter.Controls.Add(Me.RenderListPNL)
        Me.Converter.Controls.Add(Me.LB_GetInfos)
        Me.Converter.Controls.Add(Me.ReadAudioTC_LB)
        Me.Converter.Controls.Add(Me.NewInFiles)
        Me.Converter.Controls.Add(Me.Label3)
        Me.Converter.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Converter.Location = New System.Drawing.Point(0, 0)
        Me.Converter.Name = "Converter"
        Me.Converter.Size = New System.Drawing.Size(1241, 420)
        Me.Converter.TabIndex = 43
        '
        'Panel10
        '
        Me.Panel10.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.Panel10.Controls.Add(Me.Label48)
        Me.Panel10.Controls.Add(Me.WFRF_LBL)
        Me.Panel10.Controls.Add(Me.Label46)
        Me.Panel10.Controls.Add(Me.Label44)
        Me.Panel10.Controls.Add(Me.RQ_Error_Count)
        Me.Panel10.Controls.Add(Me.RQ_Total_Count)
        Me.Panel10.Controls.Add(Me.RQ_Waiting_Count)
        Me.Panel10.Controls.Add(Me.RQ_Done_Count)
        Me.Panel10.Location = New System.Drawing.Point(396, 4)
        Me.Panel10.Name = "Panel10"
        Me.Panel10.Size = New System.Drawing.Size(426, 44)
        Me.Panel10.TabIndex = 67
        '
        'Label48
        '
        Me.Label48.AutoSize = True
        Me.Label48.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label48.ForeColor = System.Drawing.Color.White
        Me.Label48.Location = New System.Drawing.Point(331, 0)
        Me.Label48.Name = "Label48"
        Me.Label48.Size = New System.Drawing.Size(32, 13)
        Me.Label48.TabIndex = 65
        Me.Label48.Text = "Error"
        '
        'WFRF_LBL
        '
        Me.WFRF_LBL.AutoSize = True
        Me.WFRF_LBL.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.WFRF_LBL.ForeColor = System.Drawing.Color.White
        Me.WFRF_LBL.Location = New System.Drawing.Point(16, 0)
        Me.WFRF_LBL.Name = "WFRF_LBL"
        Me.WFRF_LBL.Size = New System.Drawing.Size(32, 13)
        Me.WFRF_LBL.TabIndex = 34
        Me.WFRF_LBL.Text = "Total"
        '
        'Label46
        '
        Me.Label46.AutoSize = True
        Me.Label46.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label46.ForeColor = System.Drawing.Color.White
        Me.Label46.Location = New System.Drawing.Point(226, 0)
        Me.Label46.Name = "Label46"
        Me.Label46.Size = New System.Drawing.Size(35, 13)
        Me.Label46.TabIndex = 63
        Me.Label46.Text = "Done"
        '
        'Label44
        '
        Me.Label44.AutoSize = True
        Me.Label44.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label44.ForeColor = System.Drawing.Color.White
        Me.Label44.Location = New System.Drawing.Point(121, 0)
        Me.Label44.Name = "Label44"
        Me.Label44.Size = New System.Drawing.Size(48, 13)
        Me.Label44.TabIndex = 61
        Me.Label44.Text = "Waiting"
        '
        'RQ_Error_Count
        '
        Me.RQ_Error_Count.AutoSize = True
        Me.RQ_Error_Count.Font = New System.Drawing.Font("Segoe UI", 24.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RQ_Error_Count.ForeColor = System.Drawing.Color.White
        Me.RQ_Error_Count.Location = New System.Drawing.Point(326, 4)
        Me.RQ_Error_Count.Name = "RQ_Error_Count"
        Me.RQ_Error_Count.Size = New System.Drawing.Size(37, 45)
        Me.RQ_Error_Count.TabIndex = 66
        Me.RQ_Error_Count.Text = "0"
        '
        'RQ_Total_Count
        '
        Me.RQ_Total_Count.AutoSize = True
        Me.RQ_Total_Count.Font = New System.Drawing.Font("Segoe UI", 24.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RQ_Total_Count.ForeColor = System.Drawing.Color.White
        Me.RQ_Total_Count.Location = New System.Drawing.Point(11, 4)
        Me.RQ_Total_Count.Name = "RQ_Total_Count"
        Me.RQ_Total_Count.Size = New System.Drawing.Size(37, 45)
        Me.RQ_Total_Count.TabIndex = 42
        Me.RQ_Total_Count.Text = "0"
        '
        'RQ_Waiting_Count
        '
        Me.RQ_Waiting_Count.AutoSize = True
        Me.RQ_Waiting_Count.Font = New System.Drawing.Font("Segoe UI", 24.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RQ_Waiting_Count.ForeColor = System.Drawing.Color.White
        Me.RQ_Waiting_Count.Location = New System.Drawing.Point(116, 4)
        Me.RQ_Waiting_Count.Name = "RQ_Waiting_Count"
        Me.RQ_Waiting_Count.Size = New System.Drawing.Size(37, 45)
        Me.RQ_Waiting_Count.TabIndex = 62
        Me.RQ_Waiting_Count.Text = "0"
        '
        'RQ_Done_Count
        '
        Me.RQ_Done_Count.AutoSize = True
        Me.RQ_Done_Count.Font = New System.Drawing.Font("Segoe UI", 24.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RQ_Done_Count.ForeColor = System.Drawing.Color.White
        Me.RQ_Done_Count.Location = New System.Drawing.Point(221, 4)
        Me.RQ_Done_Count.Name = "RQ_Done_Count"
        Me.RQ_Done_Count.Size = New System.Drawing.Size(37, 45)
        Me.RQ_Done_Count.TabIndex = 64
        Me.RQ_Done_Count.Text = "0"
        '
        'ScrollDuringRender
        '
        Me.ScrollDuringRender.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ScrollDuringRender.Appearance = System.Windows.Forms.Appearance.Button
        Me.ScrollDuringRender.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(74, Byte), Integer))
        Me.ScrollDuringRender.FlatAppearance.BorderSize = 0
        Me.ScrollDuringRender.FlatAppearance.CheckedBackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(74, Byte), Integer))
        Me.ScrollDuringRender.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(74, Byte), Integer))
        Me.ScrollDuringRender.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(74, Byte), Integer))
        Me.ScrollDuringRender.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.ScrollDuringRender.Image = My.Resources.Resources.ico_OFF
        Me.ScrollDuringRender.Location = New System.Drawing.Point(1102, 21)
        Me.ScrollDuringRender.Name = "ScrollDuringRender"
        Me.ScrollDuringRender.Size = New System.Drawing.Size(48, 25)
        Me.ScrollDuringRender.TabIndex = 59
        Me.ScrollDuringRender.UseVisualStyleBackColor = True
        '
        'CMDTEST_GetInfos
        '
        Me.CMDTEST_GetInfos.FormattingEnabled = True
        Me.CMDTEST_GetInfos.HorizontalScrollbar = True
        Me.CMDTEST_GetInfos.Location = New System.Drawing.Point(632, 3)
        Me.CMDTEST_GetInfos.Name = "CMDTEST_GetInfos"
        Me.CMDTEST_GetInfos.ScrollAlwaysVisible = True
        Me.CMDTEST_GetInfos.Size = New System.Drawing.Size(107, 43)
        Me.CMDTEST_GetInfos.TabIndex = 41
        Me.CMDTEST_GetInfos.Visible = False
        '
        'Settings_Global_PNL
        '
        Me.Settings_Global_PNL.Controls.Add(Me.Label29)
        Me.Settings_Global_PNL.Controls.Add(Me.Panel8)
        Me.Settings_Global_PNL.Controls.Add(Me.Panel7)
        Me.Settings_Global_PNL.Controls.Add(Me.Label33)
        Me.Settings_Global_PNL.Controls.Add(Me.Panel6)
        Me.Settings_Global_PNL.Controls.Add(Me.Panel5)
        Me.Settings_Global_PNL.Controls.Add(Me.Label20)
        Me.Settings_Global_PNL.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Settings_Global_PNL.Location = New System.Drawing.Point(0, 0)
        Me.Settings_Global_PNL.Name = "Settings_Global_PNL"
        Me.Settings_Global_PNL.Size = New System.Drawing.Size(1241, 420)
        Me.Settings_Global_PNL.TabIndex = 44
        '
        'Label29
        '
        Me.Label29.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.Label29.AutoSize = True
        Me.Label29.Font = New System.Drawing.Font("Segoe UI", 11.25!)
        Me.Label29.ForeColor = System.Drawing.Color.White
        Me.Label29.Location = New System.Drawing.Point(982, 31)
        Me.Label29.Name = "Label29"
        Me.Label29.Size = New System.Drawing.Size(119, 20)
        Me.Label29.TabIndex = 44
        Me.Label29.Text = "BACK TO QUEUE"
        '
        'Panel8
        '
        Me.Panel8.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.Panel8.BackColor = System.Drawing.Color.FromArgb(CType(CType(58, Byte), Integer), CType(CType(58, Byte), Integer), CType(CType(66, Byte), Integer))
        Me.Panel8.Controls.Add(Me.Label30)
        Me.Panel8.Controls.Add(Me.DeleteOPATOM)
        Me.Panel8.Location = New System.Drawing.Point(201, 315)
        Me.Panel8.Name = "Panel8"
        Me.Panel8.Size = New System.Drawing.Size(793, 50)
        Me.Panel8.TabIndex = 43
        '
        'Label30
        '
        Me.Label30.AutoSize = True
        Me.Label30.Font = New System.Drawing.Font("Segoe UI", 11.25!)
        Me.Label30.ForeColor = System.Drawing.Color.White
        Me.Label30.Location = New System.Drawing.Point(66, 15)
        Me.Label30.Name = "Label30"
        Me.Label30.Size = New System.Drawing.Size(608, 20)
        Me.Label30.TabIndex = 35
        Me.Label30.Text = "Delete temporary MXF OP-1a files after creating final OP-Atom / ARD-ZDF-HDF02a OP-" &
    "1a"
        '
        'DeleteOPATOM
        '
        Me.DeleteOPATOM.Appearance = System.Windows.Forms.Appearance.Button
        Me.DeleteOPATOM.AutoSize = True
        Me.DeleteOPATOM.Checked = True
        Me.DeleteOPATOM.CheckState = System.Windows.Forms.CheckState.Checked
        Me.DeleteOPATOM.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(58, Byte), Integer), CType(CType(58, Byte), Integer), CType(CType(66, Byte), Integer))
        Me.DeleteOPATOM.FlatAppearance.BorderSize = 0
        Me.DeleteOPATOM.FlatAppearance.CheckedBackColor = System.Drawing.Color.FromArgb(CType(CType(58, Byte), Integer), CType(CType(58, Byte), Integer), CType(CType(66, Byte), Integer))
        Me.DeleteOPATOM.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(58, Byte), Integer), CType(CType(58, Byte), Integer), CType(CType(66, Byte), Integer))
        Me.DeleteOPATOM.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(58, Byte), Integer), CType(CType(58, Byte), Integer), CType(CType(66, Byte), Integer))
        Me.DeleteOPATOM.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.DeleteOPATOM.Image = My.Resources.Resources.ico_ON
        Me.DeleteOPATOM.Location = New System.Drawing.Point(10, 0)
        Me.DeleteOPATOM.Name = "DeleteOPATOM"
        Me.DeleteOPATOM.Size = New System.Drawing.Size(48, 48)
        Me.DeleteOPATOM.TabIndex = 41
        Me.DeleteOPATOM.UseVisualStyleBackColor = True
        '
        'Panel7
        '
        Me.Panel7.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.Panel7.BackColor = System.Drawing.Color.FromArgb(CType(CType(58, Byte), Integer), CType(CType(58, Byte), Integer), CType(CType(66, Byte), Integer))
        Me.Panel7.Controls.Add(Me.Label36)
        Me.Panel7.Controls.Add(Me.TapeNameTXT)
        Me.Panel7.Controls.Add(Me.Label37)
        Me.Panel7.Controls.Add(Me.TapeNameCB)
        Me.Panel7.Location = New System.Drawing.Point(605, 230)
        Me.Panel7.Name = "Panel7"
        Me.Panel7.Size = New System.Drawing.Size(389, 79)
        Me.Panel7.TabIndex = 42
        '
        'TapeNameTXT
        '
        Me.TapeNameTXT.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(74, Byte), Integer))
        Me.TapeNameTXT.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.TapeNameTXT.Enabled = False
        Me.TapeNameTXT.Font = New System.Drawing.Font("Segoe UI", 11.25!)
        Me.TapeNameTXT.ForeColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.TapeNameTXT.Location = New System.Drawing.Point(70, 45)
        Me.TapeNameTXT.Name = "TapeNameTXT"
        Me.TapeNameTXT.Size = New System.Drawing.Size(296, 20)
        Me.TapeNameTXT.TabIndex = 36
        '
        'Label37
        '
        Me.Label37.AutoSize = True
        Me.Label37.Font = New System.Drawing.Font("Segoe UI", 11.25!)
        Me.Label37.ForeColor = System.Drawing.Color.White
        Me.Label37.Location = New System.Drawing.Point(66, 15)
        Me.Label37.Name = "Label37"
        Me.Label37.Size = New System.Drawing.Size(84, 20)
        Me.Label37.TabIndex = 35
        Me.Label37.Text = "Tape Name"
        '
        'TapeNameCB
        '
        Me.TapeNameCB.Appearance = System.Windows.Forms.Appearance.Button
        Me.TapeNameCB.AutoSize = True
        Me.TapeNameCB.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(58, Byte), Integer), CType(CType(58, Byte), Integer), CType(CType(66, Byte), Integer))
        Me.TapeNameCB.FlatAppearance.BorderSize = 0
        Me.TapeNameCB.FlatAppearance.CheckedBackColor = System.Drawing.Color.FromArgb(CType(CType(58, Byte), Integer), CType(CType(58, Byte), Integer), CType(CType(66, Byte), Integer))
        Me.TapeNameCB.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(58, Byte), Integer), CType(CType(58, Byte), Integer), CType(CType(66, Byte), Integer))
        Me.TapeNameCB.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(58, Byte), Integer), CType(CType(58, Byte), Integer), CType(CType(66, Byte), Integer))
        Me.TapeNameCB.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.TapeNameCB.Image = My.Resources.Resources.ico_OFF
        Me.TapeNameCB.Location = New System.Drawing.Point(10, 0)
        Me.TapeNameCB.Name = "TapeNameCB"
        Me.TapeNameCB.Size = New System.Drawing.Size(48, 48)
        Me.TapeNameCB.TabIndex = 41
        Me.TapeNameCB.UseVisualStyleBackColor = True
        '
        'Label33
        '
        Me.Label33.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.Label33.AutoSize = True
        Me.Label33.Font = New System.Drawing.Font("Segoe UI", 11.25!)
        Me.Label33.ForeColor = System.Drawing.Color.White
        Me.Label33.Location = New System.Drawing.Point(216, 188)
        Me.Label33.Name = "Label33"
        Me.Label33.Size = New System.Drawing.Size(468, 20)
        Me.Label33.TabIndex = 38
        Me.Label33.Text = "OP-ATOM AND OP-1A ARD-ZDF-HDF02a SETTINGS (WHOLE QUEUE)"
        '
        'Panel6
        '
        Me.Panel6.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.Panel6.BackColor = System.Drawing.Color.FromArgb(CType(CType(58, Byte), Integer), CType(CType(58, Byte), Integer), CType(CType(66, Byte), Integer))
        Me.Panel6.Controls.Add(Me.Label31)
        Me.Panel6.Controls.Add(Me.ProjectNameTXT)
        Me.Panel6.Controls.Add(Me.Label32)
        Me.Panel6.Controls.Add(Me.ProjectNameCB)
        Me.Panel6.Location = New System.Drawing.Point(201, 230)
        Me.Panel6.Name = "Panel6"
        Me.Panel6.Size = New System.Drawing.Size(389, 79)
        Me.Panel6.TabIndex = 37
        '
        'ProjectNameTXT
        '
        Me.ProjectNameTXT.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(74, Byte), Integer))
        Me.ProjectNameTXT.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.ProjectNameTXT.Enabled = False
        Me.ProjectNameTXT.Font = New System.Drawing.Font("Segoe UI", 11.25!)
        Me.ProjectNameTXT.ForeColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.ProjectNameTXT.Location = New System.Drawing.Point(70, 45)
        Me.ProjectNameTXT.Name = "ProjectNameTXT"
        Me.ProjectNameTXT.Size = New System.Drawing.Size(302, 20)
        Me.ProjectNameTXT.TabIndex = 36
        '
        'Label32
        '
        Me.Label32.AutoSize = True
        Me.Label32.Font = New System.Drawing.Font("Segoe UI", 11.25!)
        Me.Label32.ForeColor = System.Drawing.Color.White
        Me.Label32.Location = New System.Drawing.Point(66, 15)
        Me.Label32.Name = "Label32"
        Me.Label32.Size = New System.Drawing.Size(99, 20)
        Me.Label32.TabIndex = 35
        Me.Label32.Text = "Project Name"
        '
        'ProjectNameCB
        '
        Me.ProjectNameCB.Appearance = System.Windows.Forms.Appearance.Button
        Me.ProjectNameCB.AutoSize = True
        Me.ProjectNameCB.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(58, Byte), Integer), CType(CType(58, Byte), Integer), CType(CType(66, Byte), Integer))
        Me.ProjectNameCB.FlatAppearance.BorderSize = 0
        Me.ProjectNameCB.FlatAppearance.CheckedBackColor = System.Drawing.Color.FromArgb(CType(CType(58, Byte), Integer), CType(CType(58, Byte), Integer), CType(CType(66, Byte), Integer))
        Me.ProjectNameCB.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(58, Byte), Integer), CType(CType(58, Byte), Integer), CType(CType(66, Byte), Integer))
        Me.ProjectNameCB.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(58, Byte), Integer), CType(CType(58, Byte), Integer), CType(CType(66, Byte), Integer))
        Me.ProjectNameCB.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.ProjectNameCB.Image = My.Resources.Resources.ico_OFF
        Me.ProjectNameCB.Location = New System.Drawing.Point(10, 0)
        Me.ProjectNameCB.Name = "ProjectNameCB"
        Me.ProjectNameCB.Size = New System.Drawing.Size(48, 48)
        Me.ProjectNameCB.TabIndex = 41
        Me.ProjectNameCB.UseVisualStyleBackColor = True
        '
        'Panel5
        '
        Me.Panel5.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.Panel5.BackColor = System.Drawing.Color.FromArgb(CType(CType(58, Byte), Integer), CType(CType(58, Byte), Integer), CType(CType(66, Byte), Integer))
        Me.Panel5.Controls.Add(Me.Label27)
        Me.Panel5.Controls.Add(Me.Label26)
        Me.Panel5.Controls.Add(Me.Label25)
        Me.Panel5.Controls.Add(Me.FilenameSuffix)
        Me.Panel5.Controls.Add(Me.Label23)
        Me.Panel5.Controls.Add(Me.PersnalFileSuffixCB)
        Me.Panel5.Location = New System.Drawing.Point(201, 68)
        Me.Panel5.Name = "Panel5"
        Me.Panel5.Size = New System.Drawing.Size(389, 79)
        Me.Panel5.TabIndex = 36
        '
        'Label27
        '
        Me.Label27.AutoSize = True
        Me.Label27.Font = New System.Drawing.Font("Segoe UI", 11.25!)
        Me.Label27.ForeColor = System.Drawing.Color.Silver
        Me.Label27.Location = New System.Drawing.Point(297, 45)
        Me.Label27.Name = "Label27"
        Me.Label27.Size = New System.Drawing.Size(75, 20)
        Me.Label27.TabIndex = 39
        Me.Label27.Text = ".extension"
        '
        'Label26
        '
        Me.Label26.AutoSize = True
        Me.Label26.Font = New System.Drawing.Font("Segoe UI", 11.25!)
        Me.Label26.ForeColor = System.Drawing.Color.Silver
        Me.Label26.Location = New System.Drawing.Point(66, 45)
        Me.Label26.Name = "Label26"
        Me.Label26.Size = New System.Drawing.Size(75, 20)
        Me.Label26.TabIndex = 38
        Me.Label26.Text = "Filename_"
        '
        'Label23
        '
        Me.Label23.AutoSize = True
        Me.Label23.Font = New System.Drawing.Font("Segoe UI", 11.25!)
        Me.Label23.ForeColor = System.Drawing.Color.White
        Me.Label23.Location = New System.Drawing.Point(66, 15)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(169, 20)
        Me.Label23.TabIndex = 35
        Me.Label23.Text = "Personal Filename Suffix"
        '
        'PersnalFileSuffixCB
        '
        Me.PersnalFileSuffixCB.Appearance = System.Windows.Forms.Appearance.Button
        Me.PersnalFileSuffixCB.AutoSize = True
        Me.PersnalFileSuffixCB.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(58, Byte), Integer), CType(CType(58, Byte), Integer), CType(CType(66, Byte), Integer))
        Me.PersnalFileSuffixCB.FlatAppearance.BorderSize = 0
        Me.PersnalFileSuffixCB.FlatAppearance.CheckedBackColor = System.Drawing.Color.FromArgb(CType(CType(58, Byte), Integer), CType(CType(58, Byte), Integer), CType(CType(66, Byte), Integer))
        Me.PersnalFileSuffixCB.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(58, Byte), Integer), CType(CType(58, Byte), Integer), CType(CType(66, Byte), Integer))
        Me.PersnalFileSuffixCB.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(58, Byte), Integer), CType(CType(58, Byte), Integer), CType(CType(66, Byte), Integer))
        Me.PersnalFileSuffixCB.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.PersnalFileSuffixCB.Image = My.Resources.Resources.ico_OFF
        Me.PersnalFileSuffixCB.Location = New System.Drawing.Point(10, 0)
        Me.PersnalFileSuffixCB.Name = "PersnalFileSuffixCB"
        Me.PersnalFileSuffixCB.Size = New System.Drawing.Size(48, 48)
        Me.PersnalFileSuffixCB.TabIndex = 41
        Me.PersnalFileSuffixCB.UseVisualStyleBackColor = True
        '
        'Label20
        '
        Me.Label20.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.Label20.AutoSize = True
        Me.Label20.Font = New System.Drawing.Font("Segoe UI", 11.25!)
        Me.Label20.ForeColor = System.Drawing.Color.White
        Me.Label20.Location = New System.Drawing.Point(216, 31)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(301, 20)
        Me.Label20.TabIndex = 34
        Me.Label20.Text = "RENDER QUEUE SETTINGS (WHOLE QUEUE)"
        '
        'Timer2
        '
        Me.Timer2.Interval = 500
        '
        'DroneDoc
        '
        Me.AllowDrop = True
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(74, Byte), Integer))
        Me.ClientSize = New System.Drawing.Size(1241, 726)
        Me.Controls.Add(Me.MAIN_PNL)
        Me.Controls.Add(Me.START_BTN)
        Me.Controls.Add(Me.LoadingBar_PNL)
        Me.Controls.Add(Me.Settings)
        Me.Controls.Add(Me.Panel1)
        Me.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.KeyPreview = True
        Me.MinimumSize = New System.Drawing.Size(1249, 726)
        Me.Name = "DroneDoc"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "DroneDoc Pro® // Render Queue"
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        CType(Me.PictureBox3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Settings.ResumeLayout(False)
        Me.Settings.PerformLayout()
        Me.Panel9.ResumeLayout(False)
        Me.Panel4.ResumeLayout(False)
        Me.Panel2.ResumeLayout(False)
        Me.Panel2.PerformLayout()
        Me.OutFPS_PNL.ResumeLayout(False)
        Me.ColorDepth_PNL.ResumeLayout(False)
        Me.Codec_PNL.ResumeLayout(False)
        Me.Panel3.ResumeLayout(False)
        Me.Panel3.PerformLayout()
        Me.LoadingBar_PNL.ResumeLayout(False)
        Me.RenderListPNL.ResumeLayout(False)
        Me.MAIN_PNL.ResumeLayout(False)
        Me.Converter.ResumeLayout(False)
        Me.Converter.PerformLayout()
        Me.Panel10.ResumeLayout(False)
        Me.Panel10.PerformLayout()
        Me.Settings_Global_PNL.ResumeLayout(False)
        Me.Settings_Global_PNL.PerformLayout()
        Me.Panel8.ResumeLayout(False)
        Me.Panel8.PerformLayout()
        Me.Panel7.ResumeLayout(False)
        Me.Panel7.PerformLayout()
        Me.Panel6.ResumeLayout(False)
        Me.Panel6.PerformLayout()
        Me.Panel5.ResumeLayout(False)
        Me.Panel5.PerformLayout()
        Me.ResumeLayout(False)

    End Sub

End Class
