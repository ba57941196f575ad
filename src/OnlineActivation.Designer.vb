Partial Class OnlineActivation
    Inherits System.Windows.Forms.Form

    'HINWEIS: Die folgende Prozedur wird vom Windows Form-Designer benötigt.
    'Das Bearbeiten ist mit dem Windows Form-Designer möglich.  
    'Das Bearbeiten mit dem Code-Editor ist nicht möglich.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(OnlineActivation))
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.Label27 = New System.Windows.Forms.Label()
        Me.Label29 = New System.Windows.Forms.Label()
        Me.TMP_Activations_LV = New System.Windows.Forms.ListView()
        Me.ColumnHeader3 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader4 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader5 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader6 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader7 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader8 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ImageList1 = New System.Windows.Forms.ImageList(Me.components)
        Me.PictureBox2 = New System.Windows.Forms.PictureBox()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.MAIN = New System.Windows.Forms.Panel()
        Me.Deactivation = New System.Windows.Forms.Panel()
        Me.PCsInUnse_LBL = New System.Windows.Forms.Label()
        Me.Label37 = New System.Windows.Forms.Label()
        Me.Label21 = New System.Windows.Forms.Label()
        Me.OtherMachinesLV = New System.Windows.Forms.ListView()
        Me.ColumnHeader1 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader2 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.Label20 = New System.Windows.Forms.Label()
        Me.Panel8 = New System.Windows.Forms.Panel()
        Me.ThisMachineStatus = New System.Windows.Forms.Label()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.Button4 = New System.Windows.Forms.Button()
        Me.ThisMachineNextCheckDate = New System.Windows.Forms.Label()
        Me.ThisPCName = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Act_MePCIcon = New System.Windows.Forms.PictureBox()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.Login = New System.Windows.Forms.Panel()
        Me.OffLicRequest = New System.Windows.Forms.Label()
        Me.Label38 = New System.Windows.Forms.Label()
        Me.SetNewPassword_BTN = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.SignIn_MailAdress = New System.Windows.Forms.TextBox()
        Me.ForgotPassword_BTN = New System.Windows.Forms.Label()
        Me.Panel3 = New System.Windows.Forms.Panel()
        Me.PW = New System.Windows.Forms.TextBox()
        Me.LoginBTN = New System.Windows.Forms.Button()
        Me.PermanentLic = New System.Windows.Forms.Panel()
        Me.permanent_is_activated = New System.Windows.Forms.Panel()
        Me.Label40 = New System.Windows.Forms.Label()
        Me.Label43 = New System.Windows.Forms.Label()
        Me.Label45 = New System.Windows.Forms.Label()
        Me.Panel16 = New System.Windows.Forms.Panel()
        Me.Permanent_Serial = New System.Windows.Forms.TextBox()
        Me.Button2 = New System.Windows.Forms.Button()
        Me.FirstActiv_S1 = New System.Windows.Forms.Panel()
        Me.ActP1_Error = New System.Windows.Forms.Label()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.Panel9 = New System.Windows.Forms.Panel()
        Me.FistAct_Mail = New System.Windows.Forms.TextBox()
        Me.Panel10 = New System.Windows.Forms.Panel()
        Me.FirstAct_Serial = New System.Windows.Forms.TextBox()
        Me.FirstAct_NextBTN = New System.Windows.Forms.Button()
        Me.SERIALS = New System.Windows.Forms.Panel()
        Me.SerialAddNow_BTN = New System.Windows.Forms.Button()
        Me.Label31 = New System.Windows.Forms.Label()
        Me.Panel14 = New System.Windows.Forms.Panel()
        Me.SerialAdd = New System.Windows.Forms.TextBox()
        Me.Label22 = New System.Windows.Forms.Label()
        Me.SerialLV = New System.Windows.Forms.ListView()
        Me.ColumnHeader9 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader10 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ImageList2 = New System.Windows.Forms.ImageList(Me.components)
        Me.Label26 = New System.Windows.Forms.Label()
        Me.Panel13 = New System.Windows.Forms.Panel()
        Me.DowgradeIn = New System.Windows.Forms.Label()
        Me.Label28 = New System.Windows.Forms.Label()
        Me.ValidUntil = New System.Windows.Forms.Label()
        Me.Label32 = New System.Windows.Forms.Label()
        Me.Label33 = New System.Windows.Forms.Label()
        Me.IAMOFFLINE = New System.Windows.Forms.Panel()
        Me.OffLicRequest2 = New System.Windows.Forms.Label()
        Me.PictureBox3 = New System.Windows.Forms.PictureBox()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.NewPassword = New System.Windows.Forms.Panel()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Button3 = New System.Windows.Forms.Button()
        Me.Panel4 = New System.Windows.Forms.Panel()
        Me.TextBox5 = New System.Windows.Forms.TextBox()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.Panel5 = New System.Windows.Forms.Panel()
        Me.TextBox3 = New System.Windows.Forms.TextBox()
        Me.Panel6 = New System.Windows.Forms.Panel()
        Me.TextBox4 = New System.Windows.Forms.TextBox()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.FirstActiv_S2 = New System.Windows.Forms.Panel()
        Me.Label39 = New System.Windows.Forms.Label()
        Me.Panel7 = New System.Windows.Forms.Panel()
        Me.OriginOfKnowAboutIt = New System.Windows.Forms.Label()
        Me.FindUs_CB = New System.Windows.Forms.ComboBox()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.Act_CancelBTN = New System.Windows.Forms.Button()
        Me.ActP2_Error = New System.Windows.Forms.Label()
        Me.Label23 = New System.Windows.Forms.Label()
        Me.Label24 = New System.Windows.Forms.Label()
        Me.Label25 = New System.Windows.Forms.Label()
        Me.Panel11 = New System.Windows.Forms.Panel()
        Me.Act_PW1 = New System.Windows.Forms.TextBox()
        Me.Panel12 = New System.Windows.Forms.Panel()
        Me.Act_PW2 = New System.Windows.Forms.TextBox()
        Me.Act_ConfirmBTN = New System.Windows.Forms.Button()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.TopBar = New System.Windows.Forms.Panel()
        Me.SignedIn_SettingsPNL = New System.Windows.Forms.Panel()
        Me.RadioButton1 = New System.Windows.Forms.RadioButton()
        Me.Label35 = New System.Windows.Forms.Label()
        Me.Label36 = New System.Windows.Forms.Label()
        Me.LOGIN__ActivateFirst_BTN = New System.Windows.Forms.RadioButton()
        Me.LOGIN__SignIn = New System.Windows.Forms.RadioButton()
        Me.Activated_Options = New System.Windows.Forms.Panel()
        Me.Label30 = New System.Windows.Forms.Label()
        Me.Label34 = New System.Windows.Forms.Label()
        Me.Activations_RB = New System.Windows.Forms.RadioButton()
        Me.StatusAndLicenses_RB = New System.Windows.Forms.RadioButton()
        Me.Timer2 = New System.Windows.Forms.Timer(Me.components)
        Me.Panel1.SuspendLayout()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.MAIN.SuspendLayout()
        Me.Deactivation.SuspendLayout()
        Me.Panel8.SuspendLayout()
        CType(Me.Act_MePCIcon, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Login.SuspendLayout()
        Me.Panel2.SuspendLayout()
        Me.Panel3.SuspendLayout()
        Me.PermanentLic.SuspendLayout()
        Me.permanent_is_activated.SuspendLayout()
        Me.Panel16.SuspendLayout()
        Me.FirstActiv_S1.SuspendLayout()
        Me.Panel9.SuspendLayout()
        Me.Panel10.SuspendLayout()
        Me.SERIALS.SuspendLayout()
        Me.Panel14.SuspendLayout()
        Me.Panel13.SuspendLayout()
        Me.IAMOFFLINE.SuspendLayout()
        CType(Me.PictureBox3, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.NewPassword.SuspendLayout()
        Me.Panel4.SuspendLayout()
        Me.Panel5.SuspendLayout()
        Me.Panel6.SuspendLayout()
        Me.FirstActiv_S2.SuspendLayout()
        Me.Panel7.SuspendLayout()
        Me.Panel11.SuspendLayout()
        Me.Panel12.SuspendLayout()
        Me.TopBar.SuspendLayout()
        Me.SignedIn_SettingsPNL.SuspendLayout()
        Me.Activated_Options.SuspendLayout()
        Me.SuspendLayout()
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.Color.WhiteSmoke
        Me.Panel1.Controls.Add(Me.Label27)
        Me.Panel1.Controls.Add(Me.Label29)
        Me.Panel1.Controls.Add(Me.TMP_Activations_LV)
        Me.Panel1.Controls.Add(Me.PictureBox2)
        Me.Panel1.Controls.Add(Me.PictureBox1)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel1.Location = New System.Drawing.Point(0, 0)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(588, 104)
        Me.Panel1.TabIndex = 2
        '
        'Label27
        '
        Me.Label27.BackColor = System.Drawing.Color.LightGray
        Me.Label27.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Label27.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label27.ForeColor = System.Drawing.Color.DimGray
        Me.Label27.Location = New System.Drawing.Point(0, 102)
        Me.Label27.Name = "Label27"
        Me.Label27.Size = New System.Drawing.Size(588, 1)
        Me.Label27.TabIndex = 45
        '
        'Label29
        '
        Me.Label29.BackColor = System.Drawing.Color.White
        Me.Label29.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Label29.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label29.ForeColor = System.Drawing.Color.DimGray
        Me.Label29.Location = New System.Drawing.Point(0, 103)
        Me.Label29.Name = "Label29"
        Me.Label29.Size = New System.Drawing.Size(588, 1)
        Me.Label29.TabIndex = 44
        '
        'TMP_Activations_LV
        '
        Me.TMP_Activations_LV.BackColor = System.Drawing.Color.WhiteSmoke
        Me.TMP_Activations_LV.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.TMP_Activations_LV.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ColumnHeader3, Me.ColumnHeader4, Me.ColumnHeader5, Me.ColumnHeader6, Me.ColumnHeader7, Me.ColumnHeader8})
        Me.TMP_Activations_LV.ForeColor = System.Drawing.Color.LightSteelBlue
        Me.TMP_Activations_LV.HeaderStyle = System.Windows.Forms.ColumnHeaderStyle.Nonclickable
        Me.TMP_Activations_LV.HideSelection = False
        Me.TMP_Activations_LV.Location = New System.Drawing.Point(522, 12)
        Me.TMP_Activations_LV.Name = "TMP_Activations_LV"
        Me.TMP_Activations_LV.Size = New System.Drawing.Size(63, 65)
        Me.TMP_Activations_LV.SmallImageList = Me.ImageList1
        Me.TMP_Activations_LV.TabIndex = 43
        Me.TMP_Activations_LV.UseCompatibleStateImageBehavior = False
        Me.TMP_Activations_LV.View = System.Windows.Forms.View.Details
        Me.TMP_Activations_LV.Visible = False
        '
        'ColumnHeader3
        '
        Me.ColumnHeader3.Text = "PC-NAME"
        Me.ColumnHeader3.Width = 70
        '
        'ColumnHeader4
        '
        Me.ColumnHeader4.Text = "ACTIVATION TIME"
        Me.ColumnHeader4.Width = 70
        '
        'ColumnHeader5
        '
        Me.ColumnHeader5.Width = 70
        '
        'ColumnHeader6
        '
        Me.ColumnHeader6.Width = 70
        '
        'ColumnHeader7
        '
        Me.ColumnHeader7.Width = 70
        '
        'ColumnHeader8
        '
        Me.ColumnHeader8.Width = 70
        '
        'ImageList1
        '
        Me.ImageList1.ImageStream = CType(resources.GetObject("ImageList1.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.ImageList1.TransparentColor = System.Drawing.Color.Transparent
        Me.ImageList1.Images.SetKeyName(0, "ico_pc_active_other.png")
        '
        'PictureBox2
        '
        Me.PictureBox2.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.PictureBox2.BackgroundImage = My.Resources.Resources.ico_onlineactivation_subline
        Me.PictureBox2.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.PictureBox2.Location = New System.Drawing.Point(168, 66)
        Me.PictureBox2.Name = "PictureBox2"
        Me.PictureBox2.Size = New System.Drawing.Size(205, 26)
        Me.PictureBox2.TabIndex = 17
        Me.PictureBox2.TabStop = False
        '
        'PictureBox1
        '
        Me.PictureBox1.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.PictureBox1.BackgroundImage = My.Resources.Resources.DroneDoc_Logo
        Me.PictureBox1.Location = New System.Drawing.Point(99, 17)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(390, 60)
        Me.PictureBox1.TabIndex = 1
        Me.PictureBox1.TabStop = False
        '
        'MAIN
        '
        Me.MAIN.BackColor = System.Drawing.Color.FromArgb(CType(CType(56, Byte), Integer), CType(CType(56, Byte), Integer), CType(CType(60, Byte), Integer))
        Me.MAIN.Controls.Add(Me.FirstActiv_S1)
        Me.MAIN.Controls.Add(Me.Deactivation)
        Me.MAIN.Controls.Add(Me.Login)
        Me.MAIN.Controls.Add(Me.PermanentLic)
        Me.MAIN.Controls.Add(Me.SERIALS)
        Me.MAIN.Controls.Add(Me.IAMOFFLINE)
        Me.MAIN.Controls.Add(Me.NewPassword)
        Me.MAIN.Controls.Add(Me.FirstActiv_S2)
        Me.MAIN.Dock = System.Windows.Forms.DockStyle.Fill
        Me.MAIN.ForeColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.MAIN.Location = New System.Drawing.Point(0, 149)
        Me.MAIN.Name = "MAIN"
        Me.MAIN.Size = New System.Drawing.Size(588, 349)
        Me.MAIN.TabIndex = 32
        '
        'Deactivation
        '
        Me.Deactivation.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(74, Byte), Integer))
        Me.Deactivation.Controls.Add(Me.PCsInUnse_LBL)
        Me.Deactivation.Controls.Add(Me.Label37)
        Me.Deactivation.Controls.Add(Me.Label21)
        Me.Deactivation.Controls.Add(Me.OtherMachinesLV)
        Me.Deactivation.Controls.Add(Me.Label20)
        Me.Deactivation.Controls.Add(Me.Panel8)
        Me.Deactivation.Controls.Add(Me.Label18)
        Me.Deactivation.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Deactivation.Location = New System.Drawing.Point(0, 0)
        Me.Deactivation.Name = "Deactivation"
        Me.Deactivation.Size = New System.Drawing.Size(588, 349)
        Me.Deactivation.TabIndex = 34
        Me.Deactivation.Visible = False
        '
        'PCsInUnse_LBL
        '
        Me.PCsInUnse_LBL.Font = New System.Drawing.Font("Segoe UI", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.PCsInUnse_LBL.ForeColor = System.Drawing.Color.White
        Me.PCsInUnse_LBL.Location = New System.Drawing.Point(475, 19)
        Me.PCsInUnse_LBL.Name = "PCsInUnse_LBL"
        Me.PCsInUnse_LBL.Size = New System.Drawing.Size(72, 25)
        Me.PCsInUnse_LBL.TabIndex = 43
        Me.PCsInUnse_LBL.Text = "-/-"
        Me.PCsInUnse_LBL.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label37
        '
        Me.Label37.AutoSize = True
        Me.Label37.Font = New System.Drawing.Font("Segoe UI", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label37.ForeColor = System.Drawing.Color.White
        Me.Label37.Location = New System.Drawing.Point(360, 19)
        Me.Label37.Name = "Label37"
        Me.Label37.Size = New System.Drawing.Size(109, 25)
        Me.Label37.TabIndex = 42
        Me.Label37.Text = "PCs IN USE:"
        '
        'Label21
        '
        Me.Label21.AutoSize = True
        Me.Label21.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label21.ForeColor = System.Drawing.Color.White
        Me.Label21.Location = New System.Drawing.Point(377, 208)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(95, 20)
        Me.Label21.TabIndex = 41
        Me.Label21.Text = "NEXT CHECK"
        '
        'OtherMachinesLV
        '
        Me.OtherMachinesLV.BackColor = System.Drawing.Color.FromArgb(CType(CType(56, Byte), Integer), CType(CType(56, Byte), Integer), CType(CType(60, Byte), Integer))
        Me.OtherMachinesLV.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.OtherMachinesLV.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ColumnHeader1, Me.ColumnHeader2})
        Me.OtherMachinesLV.ForeColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.OtherMachinesLV.HeaderStyle = System.Windows.Forms.ColumnHeaderStyle.None
        Me.OtherMachinesLV.HideSelection = False
        Me.OtherMachinesLV.Location = New System.Drawing.Point(51, 237)
        Me.OtherMachinesLV.Name = "OtherMachinesLV"
        Me.OtherMachinesLV.Size = New System.Drawing.Size(495, 92)
        Me.OtherMachinesLV.SmallImageList = Me.ImageList1
        Me.OtherMachinesLV.TabIndex = 40
        Me.OtherMachinesLV.UseCompatibleStateImageBehavior = False
        Me.OtherMachinesLV.View = System.Windows.Forms.View.Details
        '
        'ColumnHeader1
        '
        Me.ColumnHeader1.Text = "PC-NAME"
        Me.ColumnHeader1.Width = 320
        '
        'ColumnHeader2
        '
        Me.ColumnHeader2.Text = "ACTIVATION TIME"
        Me.ColumnHeader2.Width = 150
        '
        'Label20
        '
        Me.Label20.AutoSize = True
        Me.Label20.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label20.ForeColor = System.Drawing.Color.White
        Me.Label20.Location = New System.Drawing.Point(48, 209)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(133, 20)
        Me.Label20.TabIndex = 39
        Me.Label20.Text = "OTHER MACHINES"
        '
        'Panel8
        '
        Me.Panel8.BackColor = System.Drawing.Color.FromArgb(CType(CType(56, Byte), Integer), CType(CType(56, Byte), Integer), CType(CType(60, Byte), Integer))
        Me.Panel8.Controls.Add(Me.ThisMachineStatus)
        Me.Panel8.Controls.Add(Me.Label19)
        Me.Panel8.Controls.Add(Me.Button4)
        Me.Panel8.Controls.Add(Me.ThisMachineNextCheckDate)
        Me.Panel8.Controls.Add(Me.ThisPCName)
        Me.Panel8.Controls.Add(Me.Label5)
        Me.Panel8.Controls.Add(Me.Label2)
        Me.Panel8.Controls.Add(Me.Act_MePCIcon)
        Me.Panel8.Location = New System.Drawing.Point(51, 53)
        Me.Panel8.Name = "Panel8"
        Me.Panel8.Size = New System.Drawing.Size(496, 127)
        Me.Panel8.TabIndex = 38
        '
        'ThisMachineStatus
        '
        Me.ThisMachineStatus.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ThisMachineStatus.ForeColor = System.Drawing.Color.White
        Me.ThisMachineStatus.Location = New System.Drawing.Point(241, 35)
        Me.ThisMachineStatus.Name = "ThisMachineStatus"
        Me.ThisMachineStatus.Size = New System.Drawing.Size(247, 20)
        Me.ThisMachineStatus.TabIndex = 45
        Me.ThisMachineStatus.Text = "SOFTWARE IS ACTIVATED"
        '
        'Label19
        '
        Me.Label19.AutoSize = True
        Me.Label19.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label19.ForeColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.Label19.Location = New System.Drawing.Point(136, 35)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(50, 15)
        Me.Label19.TabIndex = 44
        Me.Label19.Text = "STATUS"
        '
        'Button4
        '
        Me.Button4.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(74, Byte), Integer))
        Me.Button4.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.Button4.FlatAppearance.BorderSize = 0
        Me.Button4.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button4.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button4.ForeColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.Button4.Location = New System.Drawing.Point(140, 76)
        Me.Button4.Name = "Button4"
        Me.Button4.Size = New System.Drawing.Size(336, 35)
        Me.Button4.TabIndex = 43
        Me.Button4.Text = "DEACTIVATE THIS MACHINE NOW"
        Me.Button4.UseVisualStyleBackColor = False
        '
        'ThisMachineNextCheckDate
        '
        Me.ThisMachineNextCheckDate.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ThisMachineNextCheckDate.ForeColor = System.Drawing.Color.White
        Me.ThisMachineNextCheckDate.Location = New System.Drawing.Point(241, 52)
        Me.ThisMachineNextCheckDate.Name = "ThisMachineNextCheckDate"
        Me.ThisMachineNextCheckDate.Size = New System.Drawing.Size(247, 20)
        Me.ThisMachineNextCheckDate.TabIndex = 41
        Me.ThisMachineNextCheckDate.Text = "dd.MM.yyyy HH:mm:ss"
        '
        'ThisPCName
        '
        Me.ThisPCName.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ThisPCName.ForeColor = System.Drawing.Color.White
        Me.ThisPCName.Location = New System.Drawing.Point(241, 18)
        Me.ThisPCName.Name = "ThisPCName"
        Me.ThisPCName.Size = New System.Drawing.Size(194, 20)
        Me.ThisPCName.TabIndex = 40
        Me.ThisPCName.Text = "MACHINE-PC-NAME"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.ForeColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.Label5.Location = New System.Drawing.Point(136, 52)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(77, 15)
        Me.Label5.TabIndex = 39
        Me.Label5.Text = "NEXT CHECK"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.ForeColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.Label2.Location = New System.Drawing.Point(136, 18)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(60, 15)
        Me.Label2.TabIndex = 38
        Me.Label2.Text = "PC-NAME"
        '
        'Act_MePCIcon
        '
        Me.Act_MePCIcon.Image = My.Resources.Resources.ico_pc_active
        Me.Act_MePCIcon.Location = New System.Drawing.Point(9, 18)
        Me.Act_MePCIcon.Name = "Act_MePCIcon"
        Me.Act_MePCIcon.Size = New System.Drawing.Size(104, 92)
        Me.Act_MePCIcon.TabIndex = 37
        Me.Act_MePCIcon.TabStop = False
        '
        'Label18
        '
        Me.Label18.AutoSize = True
        Me.Label18.Font = New System.Drawing.Font("Segoe UI", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label18.ForeColor = System.Drawing.Color.White
        Me.Label18.Location = New System.Drawing.Point(47, 19)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(126, 25)
        Me.Label18.TabIndex = 36
        Me.Label18.Text = "ACTIVATIONS"
        '
        'Login
        '
        Me.Login.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(74, Byte), Integer))
        Me.Login.Controls.Add(Me.OffLicRequest)
        Me.Login.Controls.Add(Me.Label38)
        Me.Login.Controls.Add(Me.SetNewPassword_BTN)
        Me.Login.Controls.Add(Me.Label4)
        Me.Login.Controls.Add(Me.Label1)
        Me.Login.Controls.Add(Me.Label13)
        Me.Login.Controls.Add(Me.Panel2)
        Me.Login.Controls.Add(Me.ForgotPassword_BTN)
        Me.Login.Controls.Add(Me.Panel3)
        Me.Login.Controls.Add(Me.LoginBTN)
        Me.Login.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Login.Location = New System.Drawing.Point(0, 0)
        Me.Login.Name = "Login"
        Me.Login.Size = New System.Drawing.Size(588, 349)
        Me.Login.TabIndex = 31
        '
        'OffLicRequest
        '
        Me.OffLicRequest.AutoSize = True
        Me.OffLicRequest.Cursor = System.Windows.Forms.Cursors.Help
        Me.OffLicRequest.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Underline, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.OffLicRequest.ForeColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.OffLicRequest.Location = New System.Drawing.Point(56, 281)
        Me.OffLicRequest.Name = "OffLicRequest"
        Me.OffLicRequest.Size = New System.Drawing.Size(409, 20)
        Me.OffLicRequest.TabIndex = 43
        Me.OffLicRequest.Text = "Problems with signing in? Make an ""Offline Licence Request"""
        Me.ToolTip1.SetToolTip(Me.OffLicRequest, "Problems with signing in? Make an ""Offline Licence Request""")
        '
        'Label38
        '
        Me.Label38.AutoSize = True
        Me.Label38.Font = New System.Drawing.Font("Segoe UI", 11.25!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label38.ForeColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.Label38.Location = New System.Drawing.Point(181, 161)
        Me.Label38.Name = "Label38"
        Me.Label38.Size = New System.Drawing.Size(16, 20)
        Me.Label38.TabIndex = 42
        Me.Label38.Text = "?"
        Me.ToolTip1.SetToolTip(Me.Label38, "The DDP Password is the password" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "you entered twice during the first activation." & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Note: The Serial is NOT your DDP Password!")
        '
        'SetNewPassword_BTN
        '
        Me.SetNewPassword_BTN.AutoSize = True
        Me.SetNewPassword_BTN.Cursor = System.Windows.Forms.Cursors.Help
        Me.SetNewPassword_BTN.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Underline, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SetNewPassword_BTN.ForeColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.SetNewPassword_BTN.Location = New System.Drawing.Point(396, 233)
        Me.SetNewPassword_BTN.Name = "SetNewPassword_BTN"
        Me.SetNewPassword_BTN.Size = New System.Drawing.Size(126, 20)
        Me.SetNewPassword_BTN.TabIndex = 38
        Me.SetNewPassword_BTN.Text = "set new password"
        Me.ToolTip1.SetToolTip(Me.SetNewPassword_BTN, "enter the old password and create a new password for your account..." & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "This also will deactivate all activated users.")
        Me.SetNewPassword_BTN.Visible = False
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("Segoe UI Semibold", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.ForeColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.Label4.Location = New System.Drawing.Point(52, 116)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(127, 20)
        Me.Label4.TabIndex = 30
        Me.Label4.Text = "E-MAIL ADDRESS"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Segoe UI Semibold", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.Label1.Location = New System.Drawing.Point(52, 161)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(123, 20)
        Me.Label1.TabIndex = 31
        Me.Label1.Text = "DDP PASSWORD"
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Font = New System.Drawing.Font("Segoe UI", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label13.ForeColor = System.Drawing.Color.White
        Me.Label13.Location = New System.Drawing.Point(51, 65)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(224, 25)
        Me.Label13.TabIndex = 41
        Me.Label13.Text = "ACTIVATE THIS MACHINE"
        '
        'Panel2
        '
        Me.Panel2.BackColor = System.Drawing.Color.FromArgb(CType(CType(56, Byte), Integer), CType(CType(56, Byte), Integer), CType(CType(60, Byte), Integer))
        Me.Panel2.Controls.Add(Me.SignIn_MailAdress)
        Me.Panel2.Location = New System.Drawing.Point(208, 106)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(319, 39)
        Me.Panel2.TabIndex = 32
        '
        'SignIn_MailAdress
        '
        Me.SignIn_MailAdress.BackColor = System.Drawing.Color.FromArgb(CType(CType(56, Byte), Integer), CType(CType(56, Byte), Integer), CType(CType(60, Byte), Integer))
        Me.SignIn_MailAdress.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.SignIn_MailAdress.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SignIn_MailAdress.ForeColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.SignIn_MailAdress.Location = New System.Drawing.Point(6, 10)
        Me.SignIn_MailAdress.Name = "SignIn_MailAdress"
        Me.SignIn_MailAdress.Size = New System.Drawing.Size(310, 20)
        Me.SignIn_MailAdress.TabIndex = 24
        '
        'ForgotPassword_BTN
        '
        Me.ForgotPassword_BTN.AutoSize = True
        Me.ForgotPassword_BTN.Cursor = System.Windows.Forms.Cursors.Help
        Me.ForgotPassword_BTN.Enabled = False
        Me.ForgotPassword_BTN.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Underline, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ForgotPassword_BTN.ForeColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.ForgotPassword_BTN.Location = New System.Drawing.Point(406, 205)
        Me.ForgotPassword_BTN.Name = "ForgotPassword_BTN"
        Me.ForgotPassword_BTN.Size = New System.Drawing.Size(118, 20)
        Me.ForgotPassword_BTN.TabIndex = 37
        Me.ForgotPassword_BTN.Text = "forgot password"
        Me.ToolTip1.SetToolTip(Me.ForgotPassword_BTN, "Click here to get a clue.")
        Me.ForgotPassword_BTN.Visible = False
        '
        'Panel3
        '
        Me.Panel3.BackColor = System.Drawing.Color.FromArgb(CType(CType(56, Byte), Integer), CType(CType(56, Byte), Integer), CType(CType(60, Byte), Integer))
        Me.Panel3.Controls.Add(Me.PW)
        Me.Panel3.Location = New System.Drawing.Point(208, 151)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Size = New System.Drawing.Size(319, 39)
        Me.Panel3.TabIndex = 33
        '
        'PW
        '
        Me.PW.BackColor = System.Drawing.Color.FromArgb(CType(CType(56, Byte), Integer), CType(CType(56, Byte), Integer), CType(CType(60, Byte), Integer))
        Me.PW.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.PW.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.PW.ForeColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.PW.Location = New System.Drawing.Point(6, 10)
        Me.PW.Name = "PW"
        Me.PW.PasswordChar = Global.Microsoft.VisualBasic.ChrW(42)
        Me.PW.Size = New System.Drawing.Size(310, 20)
        Me.PW.TabIndex = 24
        '
        'LoginBTN
        '
        Me.LoginBTN.BackColor = System.Drawing.Color.FromArgb(CType(CType(56, Byte), Integer), CType(CType(56, Byte), Integer), CType(CType(60, Byte), Integer))
        Me.LoginBTN.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.LoginBTN.FlatAppearance.BorderSize = 0
        Me.LoginBTN.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.LoginBTN.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LoginBTN.ForeColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.LoginBTN.Location = New System.Drawing.Point(208, 197)
        Me.LoginBTN.Name = "LoginBTN"
        Me.LoginBTN.Size = New System.Drawing.Size(165, 36)
        Me.LoginBTN.TabIndex = 35
        Me.LoginBTN.Text = "ACTIVATE"
        Me.LoginBTN.UseVisualStyleBackColor = False
        '
        'PermanentLic
        '
        Me.PermanentLic.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(74, Byte), Integer))
        Me.PermanentLic.Controls.Add(Me.permanent_is_activated)
        Me.PermanentLic.Controls.Add(Me.Label43)
        Me.PermanentLic.Controls.Add(Me.Label45)
        Me.PermanentLic.Controls.Add(Me.Panel16)
        Me.PermanentLic.Controls.Add(Me.Button2)
        Me.PermanentLic.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PermanentLic.Location = New System.Drawing.Point(0, 0)
        Me.PermanentLic.Name = "PermanentLic"
        Me.PermanentLic.Size = New System.Drawing.Size(588, 349)
        Me.PermanentLic.TabIndex = 39
        '
        'permanent_is_activated
        '
        Me.permanent_is_activated.Controls.Add(Me.Label40)
        Me.permanent_is_activated.Location = New System.Drawing.Point(50, 217)
        Me.permanent_is_activated.Name = "permanent_is_activated"
        Me.permanent_is_activated.Size = New System.Drawing.Size(496, 70)
        Me.permanent_is_activated.TabIndex = 43
        Me.permanent_is_activated.Visible = False
        '
        'Label40
        '
        Me.Label40.AutoSize = True
        Me.Label40.Font = New System.Drawing.Font("Segoe UI Semibold", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label40.ForeColor = System.Drawing.Color.Lime
        Me.Label40.Location = New System.Drawing.Point(8, 14)
        Me.Label40.Name = "Label40"
        Me.Label40.Size = New System.Drawing.Size(292, 20)
        Me.Label40.TabIndex = 42
        Me.Label40.Text = "CONGRATULATIONS, YOU'RE ACTIVATED!"
        '
        'Label43
        '
        Me.Label43.AutoSize = True
        Me.Label43.Font = New System.Drawing.Font("Segoe UI Semibold", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label43.ForeColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.Label43.Location = New System.Drawing.Point(52, 112)
        Me.Label43.Name = "Label43"
        Me.Label43.Size = New System.Drawing.Size(122, 20)
        Me.Label43.TabIndex = 30
        Me.Label43.Text = "SERIAL NUMBER"
        '
        'Label45
        '
        Me.Label45.AutoSize = True
        Me.Label45.Font = New System.Drawing.Font("Segoe UI", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label45.ForeColor = System.Drawing.Color.White
        Me.Label45.Location = New System.Drawing.Point(54, 66)
        Me.Label45.Name = "Label45"
        Me.Label45.Size = New System.Drawing.Size(305, 25)
        Me.Label45.TabIndex = 41
        Me.Label45.Text = "PERMANENT LICENSE ACTIVATION"
        '
        'Panel16
        '
        Me.Panel16.BackColor = System.Drawing.Color.FromArgb(CType(CType(56, Byte), Integer), CType(CType(56, Byte), Integer), CType(CType(60, Byte), Integer))
        Me.Panel16.Controls.Add(Me.Permanent_Serial)
        Me.Panel16.Location = New System.Drawing.Point(208, 102)
        Me.Panel16.Name = "Panel16"
        Me.Panel16.Size = New System.Drawing.Size(319, 39)
        Me.Panel16.TabIndex = 32
        '
        'Permanent_Serial
        '
        Me.Permanent_Serial.BackColor = System.Drawing.Color.FromArgb(CType(CType(56, Byte), Integer), CType(CType(56, Byte), Integer), CType(CType(60, Byte), Integer))
        Me.Permanent_Serial.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Permanent_Serial.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Permanent_Serial.ForeColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.Permanent_Serial.Location = New System.Drawing.Point(6, 10)
        Me.Permanent_Serial.Name = "Permanent_Serial"
        Me.Permanent_Serial.Size = New System.Drawing.Size(310, 20)
        Me.Permanent_Serial.TabIndex = 24
        '
        'Button2
        '
        Me.Button2.BackColor = System.Drawing.Color.FromArgb(CType(CType(56, Byte), Integer), CType(CType(56, Byte), Integer), CType(CType(60, Byte), Integer))
        Me.Button2.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.Button2.FlatAppearance.BorderSize = 0
        Me.Button2.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button2.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button2.ForeColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.Button2.Location = New System.Drawing.Point(208, 146)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(165, 36)
        Me.Button2.TabIndex = 35
        Me.Button2.Text = "ACTIVATE"
        Me.Button2.UseVisualStyleBackColor = False
        '
        'FirstActiv_S1
        '
        Me.FirstActiv_S1.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(74, Byte), Integer))
        Me.FirstActiv_S1.Controls.Add(Me.ActP1_Error)
        Me.FirstActiv_S1.Controls.Add(Me.Label14)
        Me.FirstActiv_S1.Controls.Add(Me.Label15)
        Me.FirstActiv_S1.Controls.Add(Me.Label16)
        Me.FirstActiv_S1.Controls.Add(Me.Panel9)
        Me.FirstActiv_S1.Controls.Add(Me.Panel10)
        Me.FirstActiv_S1.Controls.Add(Me.FirstAct_NextBTN)
        Me.FirstActiv_S1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.FirstActiv_S1.Location = New System.Drawing.Point(0, 0)
        Me.FirstActiv_S1.Name = "FirstActiv_S1"
        Me.FirstActiv_S1.Size = New System.Drawing.Size(588, 349)
        Me.FirstActiv_S1.TabIndex = 36
        Me.FirstActiv_S1.Visible = False
        '
        'ActP1_Error
        '
        Me.ActP1_Error.AutoSize = True
        Me.ActP1_Error.Font = New System.Drawing.Font("Segoe UI Semibold", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ActP1_Error.ForeColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.ActP1_Error.Location = New System.Drawing.Point(204, 256)
        Me.ActP1_Error.Name = "ActP1_Error"
        Me.ActP1_Error.Size = New System.Drawing.Size(321, 40)
        Me.ActP1_Error.TabIndex = 44
        Me.ActP1_Error.Text = "ERROR: THIS ACCOUNT IS ALREADY VERIFIED." & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "PLEASE USE THE ""SIGN IN"" FORM."
        Me.ActP1_Error.Visible = False
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Font = New System.Drawing.Font("Segoe UI Semibold", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label14.ForeColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.Label14.Location = New System.Drawing.Point(52, 120)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(127, 20)
        Me.Label14.TabIndex = 30
        Me.Label14.Text = "E-MAIL ADDRESS"
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.Cursor = System.Windows.Forms.Cursors.Help
        Me.Label15.Font = New System.Drawing.Font("Segoe UI Semibold", 11.25!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label15.ForeColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.Label15.Location = New System.Drawing.Point(52, 165)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(122, 20)
        Me.Label15.TabIndex = 31
        Me.Label15.Text = "SERIAL NUMBER"
        Me.ToolTip1.SetToolTip(Me.Label15, "You can find the serial in your" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "DroneDoc webshop account" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "under ""Bestellungen""." & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "It is equal which one of them" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "you will enter here.")
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.Font = New System.Drawing.Font("Segoe UI", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label16.ForeColor = System.Drawing.Color.White
        Me.Label16.Location = New System.Drawing.Point(51, 52)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(389, 25)
        Me.Label16.TabIndex = 41
        Me.Label16.Text = "ACCOUNT VERIFICATION  -  enter credentials"
        '
        'Panel9
        '
        Me.Panel9.BackColor = System.Drawing.Color.FromArgb(CType(CType(56, Byte), Integer), CType(CType(56, Byte), Integer), CType(CType(60, Byte), Integer))
        Me.Panel9.Controls.Add(Me.FistAct_Mail)
        Me.Panel9.Location = New System.Drawing.Point(208, 110)
        Me.Panel9.Name = "Panel9"
        Me.Panel9.Size = New System.Drawing.Size(319, 39)
        Me.Panel9.TabIndex = 32
        '
        'FistAct_Mail
        '
        Me.FistAct_Mail.BackColor = System.Drawing.Color.FromArgb(CType(CType(56, Byte), Integer), CType(CType(56, Byte), Integer), CType(CType(60, Byte), Integer))
        Me.FistAct_Mail.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.FistAct_Mail.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FistAct_Mail.ForeColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.FistAct_Mail.Location = New System.Drawing.Point(6, 10)
        Me.FistAct_Mail.Name = "FistAct_Mail"
        Me.FistAct_Mail.Size = New System.Drawing.Size(310, 20)
        Me.FistAct_Mail.TabIndex = 24
        '
        'Panel10
        '
        Me.Panel10.BackColor = System.Drawing.Color.FromArgb(CType(CType(56, Byte), Integer), CType(CType(56, Byte), Integer), CType(CType(60, Byte), Integer))
        Me.Panel10.Controls.Add(Me.FirstAct_Serial)
        Me.Panel10.Location = New System.Drawing.Point(208, 155)
        Me.Panel10.Name = "Panel10"
        Me.Panel10.Size = New System.Drawing.Size(319, 39)
        Me.Panel10.TabIndex = 33
        '
        'FirstAct_Serial
        '
        Me.FirstAct_Serial.BackColor = System.Drawing.Color.FromArgb(CType(CType(56, Byte), Integer), CType(CType(56, Byte), Integer), CType(CType(60, Byte), Integer))
        Me.FirstAct_Serial.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.FirstAct_Serial.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FirstAct_Serial.ForeColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.FirstAct_Serial.Location = New System.Drawing.Point(6, 10)
        Me.FirstAct_Serial.Name = "FirstAct_Serial"
        Me.FirstAct_Serial.Size = New System.Drawing.Size(310, 20)
        Me.FirstAct_Serial.TabIndex = 24
        '
        'FirstAct_NextBTN
        '
        Me.FirstAct_NextBTN.BackColor = System.Drawing.Color.FromArgb(CType(CType(56, Byte), Integer), CType(CType(56, Byte), Integer), CType(CType(60, Byte), Integer))
        Me.FirstAct_NextBTN.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.FirstAct_NextBTN.FlatAppearance.BorderSize = 0
        Me.FirstAct_NextBTN.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.FirstAct_NextBTN.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FirstAct_NextBTN.ForeColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.FirstAct_NextBTN.Location = New System.Drawing.Point(208, 201)
        Me.FirstAct_NextBTN.Name = "FirstAct_NextBTN"
        Me.FirstAct_NextBTN.Size = New System.Drawing.Size(165, 36)
        Me.FirstAct_NextBTN.TabIndex = 35
        Me.FirstAct_NextBTN.Text = "NEXT >"
        Me.FirstAct_NextBTN.UseVisualStyleBackColor = False
        '
        'SERIALS
        '
        Me.SERIALS.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(74, Byte), Integer))
        Me.SERIALS.Controls.Add(Me.SerialAddNow_BTN)
        Me.SERIALS.Controls.Add(Me.Label31)
        Me.SERIALS.Controls.Add(Me.Panel14)
        Me.SERIALS.Controls.Add(Me.Label22)
        Me.SERIALS.Controls.Add(Me.SerialLV)
        Me.SERIALS.Controls.Add(Me.Label26)
        Me.SERIALS.Controls.Add(Me.Panel13)
        Me.SERIALS.Controls.Add(Me.Label33)
        Me.SERIALS.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SERIALS.Location = New System.Drawing.Point(0, 0)
        Me.SERIALS.Name = "SERIALS"
        Me.SERIALS.Size = New System.Drawing.Size(588, 349)
        Me.SERIALS.TabIndex = 38
        Me.SERIALS.Visible = False
        '
        'SerialAddNow_BTN
        '
        Me.SerialAddNow_BTN.BackColor = System.Drawing.Color.FromArgb(CType(CType(56, Byte), Integer), CType(CType(56, Byte), Integer), CType(CType(60, Byte), Integer))
        Me.SerialAddNow_BTN.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.SerialAddNow_BTN.FlatAppearance.BorderSize = 0
        Me.SerialAddNow_BTN.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.SerialAddNow_BTN.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SerialAddNow_BTN.ForeColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.SerialAddNow_BTN.Location = New System.Drawing.Point(430, 150)
        Me.SerialAddNow_BTN.Name = "SerialAddNow_BTN"
        Me.SerialAddNow_BTN.Size = New System.Drawing.Size(118, 39)
        Me.SerialAddNow_BTN.TabIndex = 46
        Me.SerialAddNow_BTN.Text = "ADD NOW"
        Me.SerialAddNow_BTN.UseVisualStyleBackColor = False
        '
        'Label31
        '
        Me.Label31.AutoSize = True
        Me.Label31.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label31.ForeColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.Label31.Location = New System.Drawing.Point(49, 163)
        Me.Label31.Name = "Label31"
        Me.Label31.Size = New System.Drawing.Size(75, 15)
        Me.Label31.TabIndex = 38
        Me.Label31.Text = "ADD SERIAL"
        '
        'Panel14
        '
        Me.Panel14.BackColor = System.Drawing.Color.FromArgb(CType(CType(56, Byte), Integer), CType(CType(56, Byte), Integer), CType(CType(60, Byte), Integer))
        Me.Panel14.Controls.Add(Me.SerialAdd)
        Me.Panel14.Location = New System.Drawing.Point(130, 150)
        Me.Panel14.Name = "Panel14"
        Me.Panel14.Size = New System.Drawing.Size(294, 39)
        Me.Panel14.TabIndex = 39
        '
        'SerialAdd
        '
        Me.SerialAdd.BackColor = System.Drawing.Color.FromArgb(CType(CType(56, Byte), Integer), CType(CType(56, Byte), Integer), CType(CType(60, Byte), Integer))
        Me.SerialAdd.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.SerialAdd.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SerialAdd.ForeColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.SerialAdd.Location = New System.Drawing.Point(6, 10)
        Me.SerialAdd.Name = "SerialAdd"
        Me.SerialAdd.Size = New System.Drawing.Size(285, 20)
        Me.SerialAdd.TabIndex = 24
        '
        'Label22
        '
        Me.Label22.AutoSize = True
        Me.Label22.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label22.ForeColor = System.Drawing.Color.White
        Me.Label22.Location = New System.Drawing.Point(368, 209)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(105, 20)
        Me.Label22.TabIndex = 41
        Me.Label22.Text = "ACTIVATED AT"
        '
        'SerialLV
        '
        Me.SerialLV.BackColor = System.Drawing.Color.FromArgb(CType(CType(56, Byte), Integer), CType(CType(56, Byte), Integer), CType(CType(60, Byte), Integer))
        Me.SerialLV.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.SerialLV.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ColumnHeader9, Me.ColumnHeader10})
        Me.SerialLV.ForeColor = System.Drawing.Color.LightSteelBlue
        Me.SerialLV.HeaderStyle = System.Windows.Forms.ColumnHeaderStyle.None
        Me.SerialLV.HideSelection = False
        Me.SerialLV.Location = New System.Drawing.Point(51, 237)
        Me.SerialLV.Name = "SerialLV"
        Me.SerialLV.Size = New System.Drawing.Size(495, 92)
        Me.SerialLV.SmallImageList = Me.ImageList2
        Me.SerialLV.TabIndex = 40
        Me.SerialLV.UseCompatibleStateImageBehavior = False
        Me.SerialLV.View = System.Windows.Forms.View.Details
        '
        'ColumnHeader9
        '
        Me.ColumnHeader9.Text = "PC-NAME"
        Me.ColumnHeader9.Width = 320
        '
        'ColumnHeader10
        '
        Me.ColumnHeader10.Text = "ACTIVATION TIME"
        Me.ColumnHeader10.Width = 150
        '
        'ImageList2
        '
        Me.ImageList2.ImageStream = CType(resources.GetObject("ImageList2.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.ImageList2.TransparentColor = System.Drawing.Color.Transparent
        Me.ImageList2.Images.SetKeyName(0, "ico_key_used.png")
        '
        'Label26
        '
        Me.Label26.AutoSize = True
        Me.Label26.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label26.ForeColor = System.Drawing.Color.White
        Me.Label26.Location = New System.Drawing.Point(48, 209)
        Me.Label26.Name = "Label26"
        Me.Label26.Size = New System.Drawing.Size(104, 20)
        Me.Label26.TabIndex = 39
        Me.Label26.Text = "USED SERIALS"
        '
        'Panel13
        '
        Me.Panel13.BackColor = System.Drawing.Color.FromArgb(CType(CType(56, Byte), Integer), CType(CType(56, Byte), Integer), CType(CType(60, Byte), Integer))
        Me.Panel13.Controls.Add(Me.DowgradeIn)
        Me.Panel13.Controls.Add(Me.Label28)
        Me.Panel13.Controls.Add(Me.ValidUntil)
        Me.Panel13.Controls.Add(Me.Label32)
        Me.Panel13.Location = New System.Drawing.Point(51, 53)
        Me.Panel13.Name = "Panel13"
        Me.Panel13.Size = New System.Drawing.Size(496, 87)
        Me.Panel13.TabIndex = 38
        '
        'DowgradeIn
        '
        Me.DowgradeIn.BackColor = System.Drawing.Color.FromArgb(CType(CType(56, Byte), Integer), CType(CType(56, Byte), Integer), CType(CType(60, Byte), Integer))
        Me.DowgradeIn.Font = New System.Drawing.Font("Segoe UI", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DowgradeIn.ForeColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.DowgradeIn.Location = New System.Drawing.Point(145, 43)
        Me.DowgradeIn.Name = "DowgradeIn"
        Me.DowgradeIn.Size = New System.Drawing.Size(324, 30)
        Me.DowgradeIn.TabIndex = 42
        Me.DowgradeIn.Text = "---"
        '
        'Label28
        '
        Me.Label28.AutoSize = True
        Me.Label28.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label28.ForeColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.Label28.Location = New System.Drawing.Point(18, 51)
        Me.Label28.Name = "Label28"
        Me.Label28.Size = New System.Drawing.Size(102, 15)
        Me.Label28.TabIndex = 41
        Me.Label28.Text = "DOWNGRADE IN"
        '
        'ValidUntil
        '
        Me.ValidUntil.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ValidUntil.ForeColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.ValidUntil.Location = New System.Drawing.Point(145, 20)
        Me.ValidUntil.Name = "ValidUntil"
        Me.ValidUntil.Size = New System.Drawing.Size(301, 15)
        Me.ValidUntil.TabIndex = 40
        Me.ValidUntil.Text = "---"
        '
        'Label32
        '
        Me.Label32.AutoSize = True
        Me.Label32.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label32.ForeColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.Label32.Location = New System.Drawing.Point(18, 20)
        Me.Label32.Name = "Label32"
        Me.Label32.Size = New System.Drawing.Size(79, 15)
        Me.Label32.TabIndex = 38
        Me.Label32.Text = "VALID UNTIL"
        '
        'Label33
        '
        Me.Label33.AutoSize = True
        Me.Label33.Font = New System.Drawing.Font("Segoe UI", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label33.ForeColor = System.Drawing.Color.White
        Me.Label33.Location = New System.Drawing.Point(45, 19)
        Me.Label33.Name = "Label33"
        Me.Label33.Size = New System.Drawing.Size(203, 25)
        Me.Label33.TabIndex = 36
        Me.Label33.Text = "YOUR LICENSE STATUS"
        '
        'IAMOFFLINE
        '
        Me.IAMOFFLINE.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(74, Byte), Integer))
        Me.IAMOFFLINE.Controls.Add(Me.OffLicRequest2)
        Me.IAMOFFLINE.Controls.Add(Me.PictureBox3)
        Me.IAMOFFLINE.Controls.Add(Me.Label17)
        Me.IAMOFFLINE.Dock = System.Windows.Forms.DockStyle.Fill
        Me.IAMOFFLINE.Location = New System.Drawing.Point(0, 0)
        Me.IAMOFFLINE.Name = "IAMOFFLINE"
        Me.IAMOFFLINE.Size = New System.Drawing.Size(588, 349)
        Me.IAMOFFLINE.TabIndex = 35
        Me.IAMOFFLINE.Visible = False
        '
        'OffLicRequest2
        '
        Me.OffLicRequest2.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.OffLicRequest2.AutoSize = True
        Me.OffLicRequest2.Cursor = System.Windows.Forms.Cursors.Help
        Me.OffLicRequest2.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Underline, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.OffLicRequest2.ForeColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.OffLicRequest2.Location = New System.Drawing.Point(56, 281)
        Me.OffLicRequest2.Name = "OffLicRequest2"
        Me.OffLicRequest2.Size = New System.Drawing.Size(408, 20)
        Me.OffLicRequest2.TabIndex = 44
        Me.OffLicRequest2.Text = "Problems with signing in? Make an ""Offline License Request"""
        Me.ToolTip1.SetToolTip(Me.OffLicRequest2, "Problems with signing in? Make an ""Offline License Request""")
        '
        'PictureBox3
        '
        Me.PictureBox3.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.PictureBox3.Image = My.Resources.Resources.ico_disconnected_big
        Me.PictureBox3.Location = New System.Drawing.Point(6, 60)
        Me.PictureBox3.Name = "PictureBox3"
        Me.PictureBox3.Size = New System.Drawing.Size(576, 164)
        Me.PictureBox3.SizeMode = System.Windows.Forms.PictureBoxSizeMode.CenterImage
        Me.PictureBox3.TabIndex = 42
        Me.PictureBox3.TabStop = False
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.Font = New System.Drawing.Font("Segoe UI", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label17.ForeColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.Label17.Location = New System.Drawing.Point(202, 241)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(200, 25)
        Me.Label17.TabIndex = 41
        Me.Label17.Text = "YOU ARE NOT ONLINE"
        '
        'NewPassword
        '
        Me.NewPassword.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(74, Byte), Integer))
        Me.NewPassword.Controls.Add(Me.Label3)
        Me.NewPassword.Controls.Add(Me.Label7)
        Me.NewPassword.Controls.Add(Me.Label6)
        Me.NewPassword.Controls.Add(Me.Button3)
        Me.NewPassword.Controls.Add(Me.Panel4)
        Me.NewPassword.Controls.Add(Me.Label11)
        Me.NewPassword.Controls.Add(Me.Label8)
        Me.NewPassword.Controls.Add(Me.Button1)
        Me.NewPassword.Controls.Add(Me.Panel5)
        Me.NewPassword.Controls.Add(Me.Panel6)
        Me.NewPassword.Controls.Add(Me.Label9)
        Me.NewPassword.Controls.Add(Me.Label10)
        Me.NewPassword.Dock = System.Windows.Forms.DockStyle.Fill
        Me.NewPassword.Location = New System.Drawing.Point(0, 0)
        Me.NewPassword.Name = "NewPassword"
        Me.NewPassword.Size = New System.Drawing.Size(588, 349)
        Me.NewPassword.TabIndex = 32
        Me.NewPassword.Visible = False
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Segoe UI", 11.25!)
        Me.Label3.ForeColor = System.Drawing.Color.Gray
        Me.Label3.Location = New System.Drawing.Point(210, 297)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(350, 20)
        Me.Label3.TabIndex = 44
        Me.Label3.Text = "All active activations will be automatically updated."
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Font = New System.Drawing.Font("Segoe UI", 11.25!)
        Me.Label7.ForeColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.Label7.Location = New System.Drawing.Point(47, 261)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(71, 20)
        Me.Label7.TabIndex = 43
        Me.Label7.Text = "*required"
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Font = New System.Drawing.Font("Segoe UI", 11.25!)
        Me.Label6.ForeColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.Label6.Location = New System.Drawing.Point(210, 251)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(337, 40)
        Me.Label6.TabIndex = 42
        Me.Label6.Text = "min. 8 characters including" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Upper and lower case and special chars @§$%&()_-"
        '
        'Button3
        '
        Me.Button3.BackColor = System.Drawing.Color.FromArgb(CType(CType(56, Byte), Integer), CType(CType(56, Byte), Integer), CType(CType(60, Byte), Integer))
        Me.Button3.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.Button3.FlatAppearance.BorderSize = 0
        Me.Button3.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button3.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button3.ForeColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.Button3.Location = New System.Drawing.Point(379, 196)
        Me.Button3.Name = "Button3"
        Me.Button3.Size = New System.Drawing.Size(163, 36)
        Me.Button3.TabIndex = 41
        Me.Button3.Text = "CANCEL"
        Me.Button3.UseVisualStyleBackColor = False
        '
        'Panel4
        '
        Me.Panel4.BackColor = System.Drawing.Color.FromArgb(CType(CType(40, Byte), Integer), CType(CType(40, Byte), Integer), CType(CType(45, Byte), Integer))
        Me.Panel4.Controls.Add(Me.TextBox5)
        Me.Panel4.Location = New System.Drawing.Point(208, 61)
        Me.Panel4.Name = "Panel4"
        Me.Panel4.Size = New System.Drawing.Size(334, 39)
        Me.Panel4.TabIndex = 40
        '
        'TextBox5
        '
        Me.TextBox5.BackColor = System.Drawing.Color.FromArgb(CType(CType(40, Byte), Integer), CType(CType(40, Byte), Integer), CType(CType(45, Byte), Integer))
        Me.TextBox5.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.TextBox5.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox5.ForeColor = System.Drawing.Color.Silver
        Me.TextBox5.Location = New System.Drawing.Point(6, 10)
        Me.TextBox5.Name = "TextBox5"
        Me.TextBox5.ReadOnly = True
        Me.TextBox5.Size = New System.Drawing.Size(325, 20)
        Me.TextBox5.TabIndex = 24
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Font = New System.Drawing.Font("Segoe UI Semibold", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label11.ForeColor = System.Drawing.Color.FromArgb(CType(CType(100, Byte), Integer), CType(CType(100, Byte), Integer), CType(CType(100, Byte), Integer))
        Me.Label11.Location = New System.Drawing.Point(47, 71)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(134, 20)
        Me.Label11.TabIndex = 39
        Me.Label11.Text = "E-MAIL ADDRESS*"
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Font = New System.Drawing.Font("Segoe UI", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.ForeColor = System.Drawing.Color.White
        Me.Label8.Location = New System.Drawing.Point(46, 15)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(209, 25)
        Me.Label8.TabIndex = 36
        Me.Label8.Text = "SET A NEW PASSWORD"
        '
        'Button1
        '
        Me.Button1.BackColor = System.Drawing.Color.FromArgb(CType(CType(56, Byte), Integer), CType(CType(56, Byte), Integer), CType(CType(60, Byte), Integer))
        Me.Button1.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.Button1.FlatAppearance.BorderSize = 0
        Me.Button1.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button1.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.Button1.Location = New System.Drawing.Point(208, 196)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(165, 36)
        Me.Button1.TabIndex = 35
        Me.Button1.Text = "SET PASSWORD"
        Me.Button1.UseVisualStyleBackColor = False
        '
        'Panel5
        '
        Me.Panel5.BackColor = System.Drawing.Color.FromArgb(CType(CType(56, Byte), Integer), CType(CType(56, Byte), Integer), CType(CType(60, Byte), Integer))
        Me.Panel5.Controls.Add(Me.TextBox3)
        Me.Panel5.Location = New System.Drawing.Point(208, 151)
        Me.Panel5.Name = "Panel5"
        Me.Panel5.Size = New System.Drawing.Size(334, 39)
        Me.Panel5.TabIndex = 33
        '
        'TextBox3
        '
        Me.TextBox3.BackColor = System.Drawing.Color.FromArgb(CType(CType(56, Byte), Integer), CType(CType(56, Byte), Integer), CType(CType(60, Byte), Integer))
        Me.TextBox3.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.TextBox3.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox3.ForeColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.TextBox3.Location = New System.Drawing.Point(6, 10)
        Me.TextBox3.Name = "TextBox3"
        Me.TextBox3.Size = New System.Drawing.Size(325, 20)
        Me.TextBox3.TabIndex = 24
        '
        'Panel6
        '
        Me.Panel6.BackColor = System.Drawing.Color.FromArgb(CType(CType(56, Byte), Integer), CType(CType(56, Byte), Integer), CType(CType(60, Byte), Integer))
        Me.Panel6.Controls.Add(Me.TextBox4)
        Me.Panel6.Location = New System.Drawing.Point(208, 106)
        Me.Panel6.Name = "Panel6"
        Me.Panel6.Size = New System.Drawing.Size(334, 39)
        Me.Panel6.TabIndex = 32
        '
        'TextBox4
        '
        Me.TextBox4.BackColor = System.Drawing.Color.FromArgb(CType(CType(56, Byte), Integer), CType(CType(56, Byte), Integer), CType(CType(60, Byte), Integer))
        Me.TextBox4.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.TextBox4.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox4.ForeColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.TextBox4.Location = New System.Drawing.Point(6, 10)
        Me.TextBox4.Name = "TextBox4"
        Me.TextBox4.Size = New System.Drawing.Size(325, 20)
        Me.TextBox4.TabIndex = 24
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Font = New System.Drawing.Font("Segoe UI Semibold", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.ForeColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.Label9.Location = New System.Drawing.Point(47, 161)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(133, 20)
        Me.Label9.TabIndex = 31
        Me.Label9.Text = "NEW PASSWORD*"
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Font = New System.Drawing.Font("Segoe UI Semibold", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label10.ForeColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.Label10.Location = New System.Drawing.Point(47, 116)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(128, 20)
        Me.Label10.TabIndex = 30
        Me.Label10.Text = "OLD PASSWORD*"
        '
        'FirstActiv_S2
        '
        Me.FirstActiv_S2.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(74, Byte), Integer))
        Me.FirstActiv_S2.Controls.Add(Me.Label39)
        Me.FirstActiv_S2.Controls.Add(Me.Panel7)
        Me.FirstActiv_S2.Controls.Add(Me.Label12)
        Me.FirstActiv_S2.Controls.Add(Me.Act_CancelBTN)
        Me.FirstActiv_S2.Controls.Add(Me.ActP2_Error)
        Me.FirstActiv_S2.Controls.Add(Me.Label23)
        Me.FirstActiv_S2.Controls.Add(Me.Label24)
        Me.FirstActiv_S2.Controls.Add(Me.Label25)
        Me.FirstActiv_S2.Controls.Add(Me.Panel11)
        Me.FirstActiv_S2.Controls.Add(Me.Panel12)
        Me.FirstActiv_S2.Controls.Add(Me.Act_ConfirmBTN)
        Me.FirstActiv_S2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.FirstActiv_S2.Location = New System.Drawing.Point(0, 0)
        Me.FirstActiv_S2.Name = "FirstActiv_S2"
        Me.FirstActiv_S2.Size = New System.Drawing.Size(588, 349)
        Me.FirstActiv_S2.TabIndex = 37
        Me.FirstActiv_S2.Visible = False
        '
        'Label39
        '
        Me.Label39.AutoSize = True
        Me.Label39.Cursor = System.Windows.Forms.Cursors.Help
        Me.Label39.Font = New System.Drawing.Font("Segoe UI Semibold", 11.25!, System.Drawing.FontStyle.Bold)
        Me.Label39.ForeColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.Label39.Location = New System.Drawing.Point(52, 196)
        Me.Label39.Name = "Label39"
        Me.Label39.Size = New System.Drawing.Size(135, 40)
        Me.Label39.TabIndex = 47
        Me.Label39.Text = "HOW DID YOU" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "KNOW ABOUT US:"
        Me.ToolTip1.SetToolTip(Me.Label39, "You can find the serial in your" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "DroneDoc webshop account" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "under ""Bestellungen""." & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "It is equal which one of them" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "you will enter here.")
        '
        'Panel7
        '
        Me.Panel7.BackColor = System.Drawing.Color.FromArgb(CType(CType(56, Byte), Integer), CType(CType(56, Byte), Integer), CType(CType(60, Byte), Integer))
        Me.Panel7.Controls.Add(Me.OriginOfKnowAboutIt)
        Me.Panel7.Controls.Add(Me.FindUs_CB)
        Me.Panel7.Location = New System.Drawing.Point(208, 197)
        Me.Panel7.Name = "Panel7"
        Me.Panel7.Size = New System.Drawing.Size(319, 39)
        Me.Panel7.TabIndex = 48
        '
        'OriginOfKnowAboutIt
        '
        Me.OriginOfKnowAboutIt.Cursor = System.Windows.Forms.Cursors.Help
        Me.OriginOfKnowAboutIt.Dock = System.Windows.Forms.DockStyle.Fill
        Me.OriginOfKnowAboutIt.Font = New System.Drawing.Font("Segoe UI", 11.25!)
        Me.OriginOfKnowAboutIt.ForeColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.OriginOfKnowAboutIt.Image = My.Resources.Resources.ico_small_arrow_down
        Me.OriginOfKnowAboutIt.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.OriginOfKnowAboutIt.Location = New System.Drawing.Point(0, 0)
        Me.OriginOfKnowAboutIt.Name = "OriginOfKnowAboutIt"
        Me.OriginOfKnowAboutIt.Size = New System.Drawing.Size(319, 39)
        Me.OriginOfKnowAboutIt.TabIndex = 48
        Me.OriginOfKnowAboutIt.Text = "{SELCET SOMETHING}"
        Me.OriginOfKnowAboutIt.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.ToolTip1.SetToolTip(Me.OriginOfKnowAboutIt, "Tell us how you did know about us...")
        '
        'FindUs_CB
        '
        Me.FindUs_CB.FormattingEnabled = True
        Me.FindUs_CB.Items.AddRange(New Object() {"Web Search", "Web Forum", "Friend told me", "Facbook", "Twitter", "E-Mail", "Flyer"})
        Me.FindUs_CB.Location = New System.Drawing.Point(3, 18)
        Me.FindUs_CB.Name = "FindUs_CB"
        Me.FindUs_CB.Size = New System.Drawing.Size(313, 21)
        Me.FindUs_CB.TabIndex = 25
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Font = New System.Drawing.Font("Segoe UI Semibold", 11.25!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label12.ForeColor = System.Drawing.Color.Gray
        Me.Label12.Location = New System.Drawing.Point(52, 143)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(115, 20)
        Me.Label12.TabIndex = 46
        Me.Label12.Text = "8-30 characters"
        '
        'Act_CancelBTN
        '
        Me.Act_CancelBTN.BackColor = System.Drawing.Color.FromArgb(CType(CType(56, Byte), Integer), CType(CType(56, Byte), Integer), CType(CType(60, Byte), Integer))
        Me.Act_CancelBTN.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.Act_CancelBTN.FlatAppearance.BorderSize = 0
        Me.Act_CancelBTN.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Act_CancelBTN.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Act_CancelBTN.ForeColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.Act_CancelBTN.Location = New System.Drawing.Point(379, 242)
        Me.Act_CancelBTN.Name = "Act_CancelBTN"
        Me.Act_CancelBTN.Size = New System.Drawing.Size(148, 36)
        Me.Act_CancelBTN.TabIndex = 45
        Me.Act_CancelBTN.Text = "CANCEL"
        Me.Act_CancelBTN.UseVisualStyleBackColor = False
        '
        'ActP2_Error
        '
        Me.ActP2_Error.AutoSize = True
        Me.ActP2_Error.Font = New System.Drawing.Font("Segoe UI Semibold", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ActP2_Error.ForeColor = System.Drawing.Color.Red
        Me.ActP2_Error.Location = New System.Drawing.Point(204, 284)
        Me.ActP2_Error.Name = "ActP2_Error"
        Me.ActP2_Error.Size = New System.Drawing.Size(321, 40)
        Me.ActP2_Error.TabIndex = 44
        Me.ActP2_Error.Text = "ERROR: THIS ACCOUNT IS ALREADY VERIFIED." & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "PLEASE USE THE ""SIGN IN"" FORM."
        Me.ActP2_Error.Visible = False
        '
        'Label23
        '
        Me.Label23.AutoSize = True
        Me.Label23.Font = New System.Drawing.Font("Segoe UI Semibold", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label23.ForeColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.Label23.Location = New System.Drawing.Point(52, 120)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(88, 20)
        Me.Label23.TabIndex = 30
        Me.Label23.Text = "PASSWORD"
        '
        'Label24
        '
        Me.Label24.AutoSize = True
        Me.Label24.Cursor = System.Windows.Forms.Cursors.Help
        Me.Label24.Font = New System.Drawing.Font("Segoe UI Semibold", 11.25!, System.Drawing.FontStyle.Bold)
        Me.Label24.ForeColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.Label24.Location = New System.Drawing.Point(52, 165)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(131, 20)
        Me.Label24.TabIndex = 31
        Me.Label24.Text = "CONFIRM PASSW."
        Me.ToolTip1.SetToolTip(Me.Label24, "You can find the serial in your" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "DroneDoc webshop account" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "under ""Bestellungen""." & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "It is equal which one of them" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "you will enter here.")
        '
        'Label25
        '
        Me.Label25.AutoSize = True
        Me.Label25.Font = New System.Drawing.Font("Segoe UI", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label25.ForeColor = System.Drawing.Color.White
        Me.Label25.Location = New System.Drawing.Point(51, 52)
        Me.Label25.Name = "Label25"
        Me.Label25.Size = New System.Drawing.Size(475, 25)
        Me.Label25.TabIndex = 41
        Me.Label25.Text = "ACCOUNT VERIFICATION  -  set a DDP sign in password"
        '
        'Panel11
        '
        Me.Panel11.BackColor = System.Drawing.Color.FromArgb(CType(CType(56, Byte), Integer), CType(CType(56, Byte), Integer), CType(CType(60, Byte), Integer))
        Me.Panel11.Controls.Add(Me.Act_PW1)
        Me.Panel11.Location = New System.Drawing.Point(208, 110)
        Me.Panel11.Name = "Panel11"
        Me.Panel11.Size = New System.Drawing.Size(319, 39)
        Me.Panel11.TabIndex = 32
        '
        'Act_PW1
        '
        Me.Act_PW1.BackColor = System.Drawing.Color.FromArgb(CType(CType(56, Byte), Integer), CType(CType(56, Byte), Integer), CType(CType(60, Byte), Integer))
        Me.Act_PW1.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Act_PW1.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Act_PW1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.Act_PW1.Location = New System.Drawing.Point(6, 10)
        Me.Act_PW1.MaxLength = 30
        Me.Act_PW1.Name = "Act_PW1"
        Me.Act_PW1.PasswordChar = Global.Microsoft.VisualBasic.ChrW(42)
        Me.Act_PW1.Size = New System.Drawing.Size(310, 20)
        Me.Act_PW1.TabIndex = 24
        '
        'Panel12
        '
        Me.Panel12.BackColor = System.Drawing.Color.FromArgb(CType(CType(56, Byte), Integer), CType(CType(56, Byte), Integer), CType(CType(60, Byte), Integer))
        Me.Panel12.Controls.Add(Me.Act_PW2)
        Me.Panel12.Location = New System.Drawing.Point(208, 155)
        Me.Panel12.Name = "Panel12"
        Me.Panel12.Size = New System.Drawing.Size(319, 39)
        Me.Panel12.TabIndex = 33
        '
        'Act_PW2
        '
        Me.Act_PW2.BackColor = System.Drawing.Color.FromArgb(CType(CType(56, Byte), Integer), CType(CType(56, Byte), Integer), CType(CType(60, Byte), Integer))
        Me.Act_PW2.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Act_PW2.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Act_PW2.ForeColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.Act_PW2.Location = New System.Drawing.Point(6, 10)
        Me.Act_PW2.MaxLength = 30
        Me.Act_PW2.Name = "Act_PW2"
        Me.Act_PW2.PasswordChar = Global.Microsoft.VisualBasic.ChrW(42)
        Me.Act_PW2.Size = New System.Drawing.Size(310, 20)
        Me.Act_PW2.TabIndex = 24
        '
        'Act_ConfirmBTN
        '
        Me.Act_ConfirmBTN.BackColor = System.Drawing.Color.FromArgb(CType(CType(56, Byte), Integer), CType(CType(56, Byte), Integer), CType(CType(60, Byte), Integer))
        Me.Act_ConfirmBTN.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.Act_ConfirmBTN.FlatAppearance.BorderSize = 0
        Me.Act_ConfirmBTN.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Act_ConfirmBTN.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Act_ConfirmBTN.ForeColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.Act_ConfirmBTN.Location = New System.Drawing.Point(208, 242)
        Me.Act_ConfirmBTN.Name = "Act_ConfirmBTN"
        Me.Act_ConfirmBTN.Size = New System.Drawing.Size(165, 36)
        Me.Act_ConfirmBTN.TabIndex = 35
        Me.Act_ConfirmBTN.Text = "VERIFY"
        Me.Act_ConfirmBTN.UseVisualStyleBackColor = False
        '
        'ToolTip1
        '
        Me.ToolTip1.AutoPopDelay = 8000
        Me.ToolTip1.InitialDelay = 500
        Me.ToolTip1.ReshowDelay = 100
        '
        'Timer1
        '
        Me.Timer1.Interval = 500
        '
        'TopBar
        '
        Me.TopBar.BackColor = System.Drawing.Color.WhiteSmoke
        Me.TopBar.Controls.Add(Me.SignedIn_SettingsPNL)
        Me.TopBar.Controls.Add(Me.Activated_Options)
        Me.TopBar.Dock = System.Windows.Forms.DockStyle.Top
        Me.TopBar.Location = New System.Drawing.Point(0, 104)
        Me.TopBar.Name = "TopBar"
        Me.TopBar.Size = New System.Drawing.Size(588, 45)
        Me.TopBar.TabIndex = 31
        '
        'SignedIn_SettingsPNL
        '
        Me.SignedIn_SettingsPNL.BackColor = System.Drawing.Color.WhiteSmoke
        Me.SignedIn_SettingsPNL.Controls.Add(Me.RadioButton1)
        Me.SignedIn_SettingsPNL.Controls.Add(Me.Label35)
        Me.SignedIn_SettingsPNL.Controls.Add(Me.Label36)
        Me.SignedIn_SettingsPNL.Controls.Add(Me.LOGIN__ActivateFirst_BTN)
        Me.SignedIn_SettingsPNL.Controls.Add(Me.LOGIN__SignIn)
        Me.SignedIn_SettingsPNL.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SignedIn_SettingsPNL.Location = New System.Drawing.Point(0, 0)
        Me.SignedIn_SettingsPNL.Name = "SignedIn_SettingsPNL"
        Me.SignedIn_SettingsPNL.Size = New System.Drawing.Size(588, 45)
        Me.SignedIn_SettingsPNL.TabIndex = 32
        '
        'RadioButton1
        '
        Me.RadioButton1.Appearance = System.Windows.Forms.Appearance.Button
        Me.RadioButton1.FlatAppearance.BorderSize = 0
        Me.RadioButton1.FlatAppearance.CheckedBackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.RadioButton1.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.RadioButton1.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RadioButton1.ForeColor = System.Drawing.Color.DimGray
        Me.RadioButton1.Location = New System.Drawing.Point(417, 6)
        Me.RadioButton1.Name = "RadioButton1"
        Me.RadioButton1.Size = New System.Drawing.Size(165, 33)
        Me.RadioButton1.TabIndex = 25
        Me.RadioButton1.Text = "PERMANENT LICENSE"
        Me.RadioButton1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.RadioButton1.UseVisualStyleBackColor = True
        '
        'Label35
        '
        Me.Label35.BackColor = System.Drawing.Color.LightGray
        Me.Label35.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Label35.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label35.ForeColor = System.Drawing.Color.DimGray
        Me.Label35.Location = New System.Drawing.Point(0, 43)
        Me.Label35.Name = "Label35"
        Me.Label35.Size = New System.Drawing.Size(588, 1)
        Me.Label35.TabIndex = 24
        '
        'Label36
        '
        Me.Label36.BackColor = System.Drawing.Color.White
        Me.Label36.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Label36.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label36.ForeColor = System.Drawing.Color.DimGray
        Me.Label36.Location = New System.Drawing.Point(0, 44)
        Me.Label36.Name = "Label36"
        Me.Label36.Size = New System.Drawing.Size(588, 1)
        Me.Label36.TabIndex = 23
        '
        'LOGIN__ActivateFirst_BTN
        '
        Me.LOGIN__ActivateFirst_BTN.Appearance = System.Windows.Forms.Appearance.Button
        Me.LOGIN__ActivateFirst_BTN.FlatAppearance.BorderSize = 0
        Me.LOGIN__ActivateFirst_BTN.FlatAppearance.CheckedBackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.LOGIN__ActivateFirst_BTN.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.LOGIN__ActivateFirst_BTN.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LOGIN__ActivateFirst_BTN.ForeColor = System.Drawing.Color.DimGray
        Me.LOGIN__ActivateFirst_BTN.Location = New System.Drawing.Point(114, 6)
        Me.LOGIN__ActivateFirst_BTN.Name = "LOGIN__ActivateFirst_BTN"
        Me.LOGIN__ActivateFirst_BTN.Size = New System.Drawing.Size(295, 33)
        Me.LOGIN__ActivateFirst_BTN.TabIndex = 11
        Me.LOGIN__ActivateFirst_BTN.Text = "FIRST ACTIVATION & ACCOUNT VERIFICATION"
        Me.LOGIN__ActivateFirst_BTN.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.LOGIN__ActivateFirst_BTN.UseMnemonic = False
        Me.LOGIN__ActivateFirst_BTN.UseVisualStyleBackColor = True
        '
        'LOGIN__SignIn
        '
        Me.LOGIN__SignIn.Appearance = System.Windows.Forms.Appearance.Button
        Me.LOGIN__SignIn.FlatAppearance.BorderSize = 0
        Me.LOGIN__SignIn.FlatAppearance.CheckedBackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.LOGIN__SignIn.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.LOGIN__SignIn.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LOGIN__SignIn.ForeColor = System.Drawing.Color.DimGray
        Me.LOGIN__SignIn.Location = New System.Drawing.Point(10, 6)
        Me.LOGIN__SignIn.Name = "LOGIN__SignIn"
        Me.LOGIN__SignIn.Size = New System.Drawing.Size(98, 33)
        Me.LOGIN__SignIn.TabIndex = 10
        Me.LOGIN__SignIn.Text = "DDP SIGN IN"
        Me.LOGIN__SignIn.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.LOGIN__SignIn.UseVisualStyleBackColor = True
        '
        'Activated_Options
        '
        Me.Activated_Options.BackColor = System.Drawing.Color.WhiteSmoke
        Me.Activated_Options.Controls.Add(Me.Label30)
        Me.Activated_Options.Controls.Add(Me.Label34)
        Me.Activated_Options.Controls.Add(Me.Activations_RB)
        Me.Activated_Options.Controls.Add(Me.StatusAndLicenses_RB)
        Me.Activated_Options.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Activated_Options.Location = New System.Drawing.Point(0, 0)
        Me.Activated_Options.Name = "Activated_Options"
        Me.Activated_Options.Size = New System.Drawing.Size(588, 45)
        Me.Activated_Options.TabIndex = 33
        Me.Activated_Options.Visible = False
        '
        'Label30
        '
        Me.Label30.BackColor = System.Drawing.Color.LightGray
        Me.Label30.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Label30.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label30.ForeColor = System.Drawing.Color.DimGray
        Me.Label30.Location = New System.Drawing.Point(0, 43)
        Me.Label30.Name = "Label30"
        Me.Label30.Size = New System.Drawing.Size(588, 1)
        Me.Label30.TabIndex = 24
        '
        'Label34
        '
        Me.Label34.BackColor = System.Drawing.Color.White
        Me.Label34.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Label34.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label34.ForeColor = System.Drawing.Color.DimGray
        Me.Label34.Location = New System.Drawing.Point(0, 44)
        Me.Label34.Name = "Label34"
        Me.Label34.Size = New System.Drawing.Size(588, 1)
        Me.Label34.TabIndex = 23
        '
        'Activations_RB
        '
        Me.Activations_RB.Appearance = System.Windows.Forms.Appearance.Button
        Me.Activations_RB.FlatAppearance.BorderSize = 0
        Me.Activations_RB.FlatAppearance.CheckedBackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.Activations_RB.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Activations_RB.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Activations_RB.ForeColor = System.Drawing.Color.DimGray
        Me.Activations_RB.Location = New System.Drawing.Point(310, 6)
        Me.Activations_RB.Name = "Activations_RB"
        Me.Activations_RB.Size = New System.Drawing.Size(101, 33)
        Me.Activations_RB.TabIndex = 11
        Me.Activations_RB.TabStop = True
        Me.Activations_RB.Text = "ACTIVATIONS"
        Me.Activations_RB.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.Activations_RB.UseMnemonic = False
        Me.Activations_RB.UseVisualStyleBackColor = True
        '
        'StatusAndLicenses_RB
        '
        Me.StatusAndLicenses_RB.Appearance = System.Windows.Forms.Appearance.Button
        Me.StatusAndLicenses_RB.FlatAppearance.BorderSize = 0
        Me.StatusAndLicenses_RB.FlatAppearance.CheckedBackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.StatusAndLicenses_RB.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.StatusAndLicenses_RB.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.StatusAndLicenses_RB.ForeColor = System.Drawing.Color.DimGray
        Me.StatusAndLicenses_RB.Location = New System.Drawing.Point(172, 6)
        Me.StatusAndLicenses_RB.Name = "StatusAndLicenses_RB"
        Me.StatusAndLicenses_RB.Size = New System.Drawing.Size(132, 33)
        Me.StatusAndLicenses_RB.TabIndex = 10
        Me.StatusAndLicenses_RB.Text = "STATUS & SERIALS"
        Me.StatusAndLicenses_RB.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.StatusAndLicenses_RB.UseMnemonic = False
        Me.StatusAndLicenses_RB.UseVisualStyleBackColor = True
        '
        'Timer2
        '
        Me.Timer2.Interval = 1000
        '
        'OnlineActivation
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.WhiteSmoke
        Me.ClientSize = New System.Drawing.Size(588, 498)
        Me.Controls.Add(Me.MAIN)
        Me.Controls.Add(Me.TopBar)
        Me.Controls.Add(Me.Panel1)
        Me.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.ForeColor = System.Drawing.Color.White
        Me.MaximumSize = New System.Drawing.Size(604, 537)
        Me.MinimumSize = New System.Drawing.Size(604, 537)
        Me.Name = "OnlineActivation"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "DroneDoc Pro® // Online Activation"
        Me.Panel1.ResumeLayout(False)
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.MAIN.ResumeLayout(False)
        Me.Deactivation.ResumeLayout(False)
        Me.Deactivation.PerformLayout()
        Me.Panel8.ResumeLayout(False)
        Me.Panel8.PerformLayout()
        CType(Me.Act_MePCIcon, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Login.ResumeLayout(False)
        Me.Login.PerformLayout()
        Me.Panel2.ResumeLayout(False)
        Me.Panel2.PerformLayout()
        Me.Panel3.ResumeLayout(False)
        Me.Panel3.PerformLayout()
        Me.PermanentLic.ResumeLayout(False)
        Me.PermanentLic.PerformLayout()
        Me.permanent_is_activated.ResumeLayout(False)
        Me.permanent_is_activated.PerformLayout()
        Me.Panel16.ResumeLayout(False)
        Me.Panel16.PerformLayout()
        Me.FirstActiv_S1.ResumeLayout(False)
        Me.FirstActiv_S1.PerformLayout()
        Me.Panel9.ResumeLayout(False)
        Me.Panel9.PerformLayout()
        Me.Panel10.ResumeLayout(False)
        Me.Panel10.PerformLayout()
        Me.SERIALS.ResumeLayout(False)
        Me.SERIALS.PerformLayout()
        Me.Panel14.ResumeLayout(False)
        Me.Panel14.PerformLayout()
        Me.Panel13.ResumeLayout(False)
        Me.Panel13.PerformLayout()
        Me.IAMOFFLINE.ResumeLayout(False)
        Me.IAMOFFLINE.PerformLayout()
        CType(Me.PictureBox3, System.ComponentModel.ISupportInitialize).EndInit()
        Me.NewPassword.ResumeLayout(False)
        Me.NewPassword.PerformLayout()
        Me.Panel4.ResumeLayout(False)
        Me.Panel4.PerformLayout()
        Me.Panel5.ResumeLayout(False)
        Me.Panel5.PerformLayout()
        Me.Panel6.ResumeLayout(False)
        Me.Panel6.PerformLayout()
        Me.FirstActiv_S2.ResumeLayout(False)
        Me.FirstActiv_S2.PerformLayout()
        Me.Panel7.ResumeLayout(False)
        Me.Panel11.ResumeLayout(False)
        Me.Panel11.PerformLayout()
        Me.Panel12.ResumeLayout(False)
        Me.Panel12.PerformLayout()
        Me.TopBar.ResumeLayout(False)
        Me.SignedIn_SettingsPNL.ResumeLayout(False)
        Me.Activated_Options.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
End Class
