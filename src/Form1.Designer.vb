Partial Class Form1
    Inherits System.Windows.Forms.Form

    'メモ: 以下のプロシージャは Windows フォーム デザイナーで必要です。
    'Windows フォーム デザイナーを使用して変更できます。  
    'コード エディターを使って変更しないでください。
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        components = New ComponentModel.Container()
        Timer1 = New Timer(components)
        PicOnScreen1 = New PictureBox()
        PicTitle01 = New PictureBox()
        PicBack0_0_0 = New PictureBox()
        PicBack1_0_0 = New PictureBox()
        PicBack2_0_0 = New PictureBox()
        PicBack3_0_0 = New PictureBox()
        PicBack4_0_0 = New PictureBox()
        PicJiki1_1 = New PictureBox()
        PicMyshot1yg = New PictureBox()
        PicFlhst1 = New PictureBox()
        PicSflh1_0 = New PictureBox()
        PicSflh1_1 = New PictureBox()
        PicSflh1_2 = New PictureBox()
        PicFlwst1 = New PictureBox()
        PicFlw1_0 = New PictureBox()
        PicFlw1_1 = New PictureBox()
        PicFlw1_2 = New PictureBox()
        PicTeki1_0_1 = New PictureBox()
        PicTeki1_0_2 = New PictureBox()
        PicTeki1_0_3 = New PictureBox()
        PicTeki1_0_4 = New PictureBox()
        PicLockMk1_1 = New PictureBox()
        PicZbak5b = New PictureBox()
        PicZbak6b = New PictureBox()
        PicJ_L_1_1 = New PictureBox()
        PicMyshot1ygb = New PictureBox()
        PicMyshot1ygy = New PictureBox()
        PicLockPanel1_2 = New PictureBox()
        PicMyshot1ygr_s = New PictureBox()
        PicTekiB1_0_1 = New PictureBox()
        PicTekiB2_0_1 = New PictureBox()
        PicTekiB3_0_1 = New PictureBox()
        PicTeki1_0_5 = New PictureBox()
        PicTeki1_0_7 = New PictureBox()
        PicTeki1_0_8 = New PictureBox()
        PicTeki1_0_9 = New PictureBox()
        PicTeki1_0_52 = New PictureBox()
        PicTeki1_0_51 = New PictureBox()
        PicTeki1_0_53 = New PictureBox()
        PicTeki1_0_54 = New PictureBox()
        PicTeki1_0_6 = New PictureBox()
        PicVal501 = New PictureBox()
        PicVal504 = New PictureBox()
        PicVal1 = New PictureBox()
        PicVal503 = New PictureBox()
        PicVal9 = New PictureBox()
        PicVal5 = New PictureBox()
        PicItem1_1 = New PictureBox()
        PicBbom3 = New PictureBox()
        PicJbom1_1 = New PictureBox()
        PicTekiB1_0_1_Tj1_1 = New PictureBox()
        PicTekiB2_0_1_Tj1_1 = New PictureBox()
        PicTekiB3_0_1_Tj1_1 = New PictureBox()
        PicTekiB1_0_1_Tj1_1_Bkf1_1 = New PictureBox()
        PicTekiB1_0_1_Tj1_1_Bkf1_2 = New PictureBox()
        PicTekiB2_0_1_Tj1_1_Bkf1_1 = New PictureBox()
        PicTekiB2_0_1_Tj1_1_Bkf1_2 = New PictureBox()
        PicTekiB2_0_1_Tj1_1_Bkf1_3 = New PictureBox()
        PicTekiB3_0_1_Tj1_1_Bkf1_1 = New PictureBox()
        PicTekiB3_0_1_Tj1_1_Bkf1_2 = New PictureBox()
        PicTekiB3_0_1_Tj1_1_Bkf1_3 = New PictureBox()
        PicTekiB3_0_1_Tj1_1_Bkf1_4 = New PictureBox()
        PicRbkCg1 = New PictureBox()
        PicRbkCg2 = New PictureBox()
        PicKiroku0_1 = New PictureBox()
        PicRanking0_1 = New PictureBox()
        PicWarning1_1 = New PictureBox()
        PicGameClear1_1 = New PictureBox()
        PicGameStart1_1 = New PictureBox()
        PicNextStage1_1 = New PictureBox()
        PicNextStage1_2 = New PictureBox()
        PicZbak5bb = New PictureBox()
        PicText_GO_1_1 = New PictureBox()
        PicText_GO_2_1 = New PictureBox()
        PicText_GO_3_1 = New PictureBox()
        PicGameOver1_1 = New PictureBox()
        PicThankYou1_1 = New PictureBox()
        PicSzak_Hou_1_1 = New PictureBox()
        PicSzak_Hou_1_2 = New PictureBox()
        PicSzak_Hou_1_2_Val1_1 = New PictureBox()
        PicBack2_0_0_Arm1_1 = New PictureBox()
        PicBack2_0_0_Arm1_2 = New PictureBox()
        PicText_FBM_0_0 = New PictureBox()
        PicText_FBM_0_1 = New PictureBox()
        ContextMenuStrip1 = New ContextMenuStrip(components)
        ExitToolStripMenuItem = New ToolStripMenuItem()
        PlayerToolStripMenuItem = New ToolStripMenuItem()
        JikiSuu1ToolStripMenuItem = New ToolStripMenuItem()
        JikiSuu2ToolStripMenuItem = New ToolStripMenuItem()
        JikiSuu3ToolStripMenuItem = New ToolStripMenuItem()
        JikiSuu4ToolStripMenuItem = New ToolStripMenuItem()
        JikiSuu5ToolStripMenuItem = New ToolStripMenuItem()
        JikiSuu10ToolStripMenuItem = New ToolStripMenuItem()
        JikiSuu15ToolStripMenuItem = New ToolStripMenuItem()
        JikiSuu20ToolStripMenuItem = New ToolStripMenuItem()
        JikiSuu25ToolStripMenuItem = New ToolStripMenuItem()
        JikiSuu50ToolStripMenuItem = New ToolStripMenuItem()
        JikiSuu100ToolStripMenuItem = New ToolStripMenuItem()
        JikiSuu200ToolStripMenuItem = New ToolStripMenuItem()
        JikiSuu300ToolStripMenuItem = New ToolStripMenuItem()
        JikiSuu400ToolStripMenuItem = New ToolStripMenuItem()
        JikiSuu500ToolStripMenuItem = New ToolStripMenuItem()
        JikiSuu1000ToolStripMenuItem = New ToolStripMenuItem()
        JikiSuu5000ToolStripMenuItem = New ToolStripMenuItem()
        JikiSuu10000ToolStripMenuItem = New ToolStripMenuItem()
        JikiSuu50000ToolStripMenuItem = New ToolStripMenuItem()
        TimerToolStripMenuItem = New ToolStripMenuItem()
        Timer5ToolStripMenuItem = New ToolStripMenuItem()
        Timer10ToolStripMenuItem = New ToolStripMenuItem()
        Timer15ToolStripMenuItem = New ToolStripMenuItem()
        Timer20ToolStripMenuItem = New ToolStripMenuItem()
        Timer25ToolStripMenuItem = New ToolStripMenuItem()
        Timer30ToolStripMenuItem = New ToolStripMenuItem()
        Timer35ToolStripMenuItem = New ToolStripMenuItem()
        Timer40ToolStripMenuItem = New ToolStripMenuItem()
        Timer45ToolStripMenuItem = New ToolStripMenuItem()
        Timer50ToolStripMenuItem = New ToolStripMenuItem()
        Timer60ToolStripMenuItem = New ToolStripMenuItem()
        Timer70ToolStripMenuItem = New ToolStripMenuItem()
        Timer80ToolStripMenuItem = New ToolStripMenuItem()
        Timer90ToolStripMenuItem = New ToolStripMenuItem()
        Timer100ToolStripMenuItem = New ToolStripMenuItem()
        StageToolStripMenuItem = New ToolStripMenuItem()
        Stage1ToolStripMenuItem = New ToolStripMenuItem()
        Stage2ToolStripMenuItem = New ToolStripMenuItem()
        Stage3ToolStripMenuItem = New ToolStripMenuItem()
        StageAllToolStripMenuItem = New ToolStripMenuItem()
        OptionToolStripMenuItem = New ToolStripMenuItem()
        BgmToolStripMenuItem = New ToolStripMenuItem()
        GageToolStripMenuItem = New ToolStripMenuItem()
        DToolStripMenuItem = New ToolStripMenuItem()
        StopToolStripMenuItem = New ToolStripMenuItem()
        StaffRollToolStripMenuItem = New ToolStripMenuItem()
        PlayStyleToolStripMenuItem = New ToolStripMenuItem()
        LockMarkToolStripMenuItem = New ToolStripMenuItem()
        LockLaserToolStripMenuItem = New ToolStripMenuItem()
        BladeCircleToolStripMenuItem = New ToolStripMenuItem()
        SpeedUpToolStripMenuItem = New ToolStripMenuItem()
        MutekiModeToolStripMenuItem = New ToolStripMenuItem()
        MousePlayToolStripMenuItem = New ToolStripMenuItem()
        ShotToolStripMenuItem = New ToolStripMenuItem()
        ShotNo1ToolStripMenuItem = New ToolStripMenuItem()
        ShotNo2ToolStripMenuItem = New ToolStripMenuItem()
        ShotNo3ToolStripMenuItem = New ToolStripMenuItem()
        ShotNo4ToolStripMenuItem = New ToolStripMenuItem()
        ShotNo5ToolStripMenuItem = New ToolStripMenuItem()
        ShotNo6ToolStripMenuItem = New ToolStripMenuItem()
        ScreenToolStripMenuItem = New ToolStripMenuItem()
        Screen440600ToolStripMenuItem = New ToolStripMenuItem()
        Screen528720ToolStripMenuItem = New ToolStripMenuItem()
        Screen564768ToolStripMenuItem = New ToolStripMenuItem()
        AutoPlayToolStripMenuItem = New ToolStripMenuItem()
        AutoPlay1ToolStripMenuItem = New ToolStripMenuItem()
        AutoPlay2ToolStripMenuItem = New ToolStripMenuItem()
        AutoPlay3ToolStripMenuItem = New ToolStripMenuItem()
        AutoPlayOffToolStripMenuItem = New ToolStripMenuItem()
        TitleBarToolStripMenuItem = New ToolStripMenuItem()
        TitleBarOnToolStripMenuItem = New ToolStripMenuItem()
        TitleBarOffToolStripMenuItem = New ToolStripMenuItem()
        AboutToolStripMenuItem = New ToolStripMenuItem()
        PicGameOverCg01 = New PictureBox()
        PicJiki1_Blade_C_0_1 = New PictureBox()
        PicStaffRollBana01 = New PictureBox()
        CType(PicOnScreen1, ComponentModel.ISupportInitialize).BeginInit()
        CType(PicTitle01, ComponentModel.ISupportInitialize).BeginInit()
        CType(PicBack0_0_0, ComponentModel.ISupportInitialize).BeginInit()
        CType(PicBack1_0_0, ComponentModel.ISupportInitialize).BeginInit()
        CType(PicBack2_0_0, ComponentModel.ISupportInitialize).BeginInit()
        CType(PicBack3_0_0, ComponentModel.ISupportInitialize).BeginInit()
        CType(PicBack4_0_0, ComponentModel.ISupportInitialize).BeginInit()
        CType(PicJiki1_1, ComponentModel.ISupportInitialize).BeginInit()
        CType(PicMyshot1yg, ComponentModel.ISupportInitialize).BeginInit()
        CType(PicFlhst1, ComponentModel.ISupportInitialize).BeginInit()
        CType(PicSflh1_0, ComponentModel.ISupportInitialize).BeginInit()
        CType(PicSflh1_1, ComponentModel.ISupportInitialize).BeginInit()
        CType(PicSflh1_2, ComponentModel.ISupportInitialize).BeginInit()
        CType(PicFlwst1, ComponentModel.ISupportInitialize).BeginInit()
        CType(PicFlw1_0, ComponentModel.ISupportInitialize).BeginInit()
        CType(PicFlw1_1, ComponentModel.ISupportInitialize).BeginInit()
        CType(PicFlw1_2, ComponentModel.ISupportInitialize).BeginInit()
        CType(PicTeki1_0_1, ComponentModel.ISupportInitialize).BeginInit()
        CType(PicTeki1_0_2, ComponentModel.ISupportInitialize).BeginInit()
        CType(PicTeki1_0_3, ComponentModel.ISupportInitialize).BeginInit()
        CType(PicTeki1_0_4, ComponentModel.ISupportInitialize).BeginInit()
        CType(PicLockMk1_1, ComponentModel.ISupportInitialize).BeginInit()
        CType(PicZbak5b, ComponentModel.ISupportInitialize).BeginInit()
        CType(PicZbak6b, ComponentModel.ISupportInitialize).BeginInit()
        CType(PicJ_L_1_1, ComponentModel.ISupportInitialize).BeginInit()
        CType(PicMyshot1ygb, ComponentModel.ISupportInitialize).BeginInit()
        CType(PicMyshot1ygy, ComponentModel.ISupportInitialize).BeginInit()
        CType(PicLockPanel1_2, ComponentModel.ISupportInitialize).BeginInit()
        CType(PicMyshot1ygr_s, ComponentModel.ISupportInitialize).BeginInit()
        CType(PicTekiB1_0_1, ComponentModel.ISupportInitialize).BeginInit()
        CType(PicTekiB2_0_1, ComponentModel.ISupportInitialize).BeginInit()
        CType(PicTekiB3_0_1, ComponentModel.ISupportInitialize).BeginInit()
        CType(PicTeki1_0_5, ComponentModel.ISupportInitialize).BeginInit()
        CType(PicTeki1_0_7, ComponentModel.ISupportInitialize).BeginInit()
        CType(PicTeki1_0_8, ComponentModel.ISupportInitialize).BeginInit()
        CType(PicTeki1_0_9, ComponentModel.ISupportInitialize).BeginInit()
        CType(PicTeki1_0_52, ComponentModel.ISupportInitialize).BeginInit()
        CType(PicTeki1_0_51, ComponentModel.ISupportInitialize).BeginInit()
        CType(PicTeki1_0_53, ComponentModel.ISupportInitialize).BeginInit()
        CType(PicTeki1_0_54, ComponentModel.ISupportInitialize).BeginInit()
        CType(PicTeki1_0_6, ComponentModel.ISupportInitialize).BeginInit()
        CType(PicVal501, ComponentModel.ISupportInitialize).BeginInit()
        CType(PicVal504, ComponentModel.ISupportInitialize).BeginInit()
        CType(PicVal1, ComponentModel.ISupportInitialize).BeginInit()
        CType(PicVal503, ComponentModel.ISupportInitialize).BeginInit()
        CType(PicVal9, ComponentModel.ISupportInitialize).BeginInit()
        CType(PicVal5, ComponentModel.ISupportInitialize).BeginInit()
        CType(PicItem1_1, ComponentModel.ISupportInitialize).BeginInit()
        CType(PicBbom3, ComponentModel.ISupportInitialize).BeginInit()
        CType(PicJbom1_1, ComponentModel.ISupportInitialize).BeginInit()
        CType(PicTekiB1_0_1_Tj1_1, ComponentModel.ISupportInitialize).BeginInit()
        CType(PicTekiB2_0_1_Tj1_1, ComponentModel.ISupportInitialize).BeginInit()
        CType(PicTekiB3_0_1_Tj1_1, ComponentModel.ISupportInitialize).BeginInit()
        CType(PicTekiB1_0_1_Tj1_1_Bkf1_1, ComponentModel.ISupportInitialize).BeginInit()
        CType(PicTekiB1_0_1_Tj1_1_Bkf1_2, ComponentModel.ISupportInitialize).BeginInit()
        CType(PicTekiB2_0_1_Tj1_1_Bkf1_1, ComponentModel.ISupportInitialize).BeginInit()
        CType(PicTekiB2_0_1_Tj1_1_Bkf1_2, ComponentModel.ISupportInitialize).BeginInit()
        CType(PicTekiB2_0_1_Tj1_1_Bkf1_3, ComponentModel.ISupportInitialize).BeginInit()
        CType(PicTekiB3_0_1_Tj1_1_Bkf1_1, ComponentModel.ISupportInitialize).BeginInit()
        CType(PicTekiB3_0_1_Tj1_1_Bkf1_2, ComponentModel.ISupportInitialize).BeginInit()
        CType(PicTekiB3_0_1_Tj1_1_Bkf1_3, ComponentModel.ISupportInitialize).BeginInit()
        CType(PicTekiB3_0_1_Tj1_1_Bkf1_4, ComponentModel.ISupportInitialize).BeginInit()
        CType(PicRbkCg1, ComponentModel.ISupportInitialize).BeginInit()
        CType(PicRbkCg2, ComponentModel.ISupportInitialize).BeginInit()
        CType(PicKiroku0_1, ComponentModel.ISupportInitialize).BeginInit()
        CType(PicRanking0_1, ComponentModel.ISupportInitialize).BeginInit()
        CType(PicWarning1_1, ComponentModel.ISupportInitialize).BeginInit()
        CType(PicGameClear1_1, ComponentModel.ISupportInitialize).BeginInit()
        CType(PicGameStart1_1, ComponentModel.ISupportInitialize).BeginInit()
        CType(PicNextStage1_1, ComponentModel.ISupportInitialize).BeginInit()
        CType(PicNextStage1_2, ComponentModel.ISupportInitialize).BeginInit()
        CType(PicZbak5bb, ComponentModel.ISupportInitialize).BeginInit()
        CType(PicText_GO_1_1, ComponentModel.ISupportInitialize).BeginInit()
        CType(PicText_GO_2_1, ComponentModel.ISupportInitialize).BeginInit()
        CType(PicText_GO_3_1, ComponentModel.ISupportInitialize).BeginInit()
        CType(PicGameOver1_1, ComponentModel.ISupportInitialize).BeginInit()
        CType(PicThankYou1_1, ComponentModel.ISupportInitialize).BeginInit()
        CType(PicSzak_Hou_1_1, ComponentModel.ISupportInitialize).BeginInit()
        CType(PicSzak_Hou_1_2, ComponentModel.ISupportInitialize).BeginInit()
        CType(PicSzak_Hou_1_2_Val1_1, ComponentModel.ISupportInitialize).BeginInit()
        CType(PicBack2_0_0_Arm1_1, ComponentModel.ISupportInitialize).BeginInit()
        CType(PicBack2_0_0_Arm1_2, ComponentModel.ISupportInitialize).BeginInit()
        CType(PicText_FBM_0_0, ComponentModel.ISupportInitialize).BeginInit()
        CType(PicText_FBM_0_1, ComponentModel.ISupportInitialize).BeginInit()
        ContextMenuStrip1.SuspendLayout()
        CType(PicGameOverCg01, ComponentModel.ISupportInitialize).BeginInit()
        CType(PicJiki1_Blade_C_0_1, ComponentModel.ISupportInitialize).BeginInit()
        CType(PicStaffRollBana01, ComponentModel.ISupportInitialize).BeginInit()
        SuspendLayout()
        ' 
        ' Timer1
        ' 
        Timer1.Interval = 40
        ' 
        ' PicOnScreen1
        ' 
        PicOnScreen1.Location = New Point(0, 34)
        PicOnScreen1.Name = "PicOnScreen1"
        PicOnScreen1.Size = New Size(21, 17)
        PicOnScreen1.SizeMode = PictureBoxSizeMode.StretchImage
        PicOnScreen1.TabIndex = 0
        PicOnScreen1.TabStop = False
        ' 
        ' PicTitle01
        ' 
        PicTitle01.Location = New Point(27, 34)
        PicTitle01.Name = "PicTitle01"
        PicTitle01.Size = New Size(19, 17)
        PicTitle01.SizeMode = PictureBoxSizeMode.StretchImage
        PicTitle01.TabIndex = 1
        PicTitle01.TabStop = False
        PicTitle01.Visible = False
        ' 
        ' PicBack0_0_0
        ' 
        PicBack0_0_0.Location = New Point(52, 34)
        PicBack0_0_0.Name = "PicBack0_0_0"
        PicBack0_0_0.Size = New Size(20, 17)
        PicBack0_0_0.SizeMode = PictureBoxSizeMode.StretchImage
        PicBack0_0_0.TabIndex = 2
        PicBack0_0_0.TabStop = False
        PicBack0_0_0.Visible = False
        ' 
        ' PicBack1_0_0
        ' 
        PicBack1_0_0.Location = New Point(78, 34)
        PicBack1_0_0.Name = "PicBack1_0_0"
        PicBack1_0_0.Size = New Size(19, 17)
        PicBack1_0_0.SizeMode = PictureBoxSizeMode.StretchImage
        PicBack1_0_0.TabIndex = 3
        PicBack1_0_0.TabStop = False
        PicBack1_0_0.Visible = False
        ' 
        ' PicBack2_0_0
        ' 
        PicBack2_0_0.Location = New Point(103, 34)
        PicBack2_0_0.Name = "PicBack2_0_0"
        PicBack2_0_0.Size = New Size(20, 17)
        PicBack2_0_0.SizeMode = PictureBoxSizeMode.StretchImage
        PicBack2_0_0.TabIndex = 4
        PicBack2_0_0.TabStop = False
        PicBack2_0_0.Visible = False
        ' 
        ' PicBack3_0_0
        ' 
        PicBack3_0_0.Location = New Point(129, 34)
        PicBack3_0_0.Name = "PicBack3_0_0"
        PicBack3_0_0.Size = New Size(17, 17)
        PicBack3_0_0.SizeMode = PictureBoxSizeMode.StretchImage
        PicBack3_0_0.TabIndex = 5
        PicBack3_0_0.TabStop = False
        PicBack3_0_0.Visible = False
        ' 
        ' PicBack4_0_0
        ' 
        PicBack4_0_0.Location = New Point(152, 34)
        PicBack4_0_0.Name = "PicBack4_0_0"
        PicBack4_0_0.Size = New Size(18, 17)
        PicBack4_0_0.SizeMode = PictureBoxSizeMode.StretchImage
        PicBack4_0_0.TabIndex = 6
        PicBack4_0_0.TabStop = False
        PicBack4_0_0.Visible = False
        ' 
        ' PicJiki1_1
        ' 
        PicJiki1_1.Location = New Point(176, 34)
        PicJiki1_1.Name = "PicJiki1_1"
        PicJiki1_1.Size = New Size(17, 17)
        PicJiki1_1.SizeMode = PictureBoxSizeMode.StretchImage
        PicJiki1_1.TabIndex = 7
        PicJiki1_1.TabStop = False
        PicJiki1_1.Visible = False
        ' 
        ' PicMyshot1yg
        ' 
        PicMyshot1yg.Location = New Point(199, 34)
        PicMyshot1yg.Name = "PicMyshot1yg"
        PicMyshot1yg.Size = New Size(16, 17)
        PicMyshot1yg.SizeMode = PictureBoxSizeMode.StretchImage
        PicMyshot1yg.TabIndex = 8
        PicMyshot1yg.TabStop = False
        PicMyshot1yg.Visible = False
        ' 
        ' PicFlhst1
        ' 
        PicFlhst1.Location = New Point(221, 34)
        PicFlhst1.Name = "PicFlhst1"
        PicFlhst1.Size = New Size(17, 17)
        PicFlhst1.SizeMode = PictureBoxSizeMode.StretchImage
        PicFlhst1.TabIndex = 9
        PicFlhst1.TabStop = False
        PicFlhst1.Visible = False
        ' 
        ' PicSflh1_0
        ' 
        PicSflh1_0.Location = New Point(244, 34)
        PicSflh1_0.Name = "PicSflh1_0"
        PicSflh1_0.Size = New Size(18, 17)
        PicSflh1_0.SizeMode = PictureBoxSizeMode.StretchImage
        PicSflh1_0.TabIndex = 10
        PicSflh1_0.TabStop = False
        PicSflh1_0.Visible = False
        ' 
        ' PicSflh1_1
        ' 
        PicSflh1_1.Location = New Point(268, 34)
        PicSflh1_1.Name = "PicSflh1_1"
        PicSflh1_1.Size = New Size(17, 17)
        PicSflh1_1.SizeMode = PictureBoxSizeMode.StretchImage
        PicSflh1_1.TabIndex = 11
        PicSflh1_1.TabStop = False
        PicSflh1_1.Visible = False
        ' 
        ' PicSflh1_2
        ' 
        PicSflh1_2.Location = New Point(291, 34)
        PicSflh1_2.Name = "PicSflh1_2"
        PicSflh1_2.Size = New Size(17, 17)
        PicSflh1_2.SizeMode = PictureBoxSizeMode.StretchImage
        PicSflh1_2.TabIndex = 12
        PicSflh1_2.TabStop = False
        PicSflh1_2.Visible = False
        ' 
        ' PicFlwst1
        ' 
        PicFlwst1.Location = New Point(314, 34)
        PicFlwst1.Name = "PicFlwst1"
        PicFlwst1.Size = New Size(16, 17)
        PicFlwst1.SizeMode = PictureBoxSizeMode.StretchImage
        PicFlwst1.TabIndex = 13
        PicFlwst1.TabStop = False
        PicFlwst1.Visible = False
        ' 
        ' PicFlw1_0
        ' 
        PicFlw1_0.Location = New Point(336, 34)
        PicFlw1_0.Name = "PicFlw1_0"
        PicFlw1_0.Size = New Size(17, 17)
        PicFlw1_0.SizeMode = PictureBoxSizeMode.StretchImage
        PicFlw1_0.TabIndex = 14
        PicFlw1_0.TabStop = False
        PicFlw1_0.Visible = False
        ' 
        ' PicFlw1_1
        ' 
        PicFlw1_1.Location = New Point(359, 34)
        PicFlw1_1.Name = "PicFlw1_1"
        PicFlw1_1.Size = New Size(17, 17)
        PicFlw1_1.SizeMode = PictureBoxSizeMode.StretchImage
        PicFlw1_1.TabIndex = 15
        PicFlw1_1.TabStop = False
        PicFlw1_1.Visible = False
        ' 
        ' PicFlw1_2
        ' 
        PicFlw1_2.Location = New Point(382, 34)
        PicFlw1_2.Name = "PicFlw1_2"
        PicFlw1_2.Size = New Size(17, 17)
        PicFlw1_2.SizeMode = PictureBoxSizeMode.StretchImage
        PicFlw1_2.TabIndex = 16
        PicFlw1_2.TabStop = False
        PicFlw1_2.Visible = False
        ' 
        ' PicTeki1_0_1
        ' 
        PicTeki1_0_1.Location = New Point(405, 34)
        PicTeki1_0_1.Name = "PicTeki1_0_1"
        PicTeki1_0_1.Size = New Size(21, 17)
        PicTeki1_0_1.SizeMode = PictureBoxSizeMode.StretchImage
        PicTeki1_0_1.TabIndex = 17
        PicTeki1_0_1.TabStop = False
        PicTeki1_0_1.Visible = False
        ' 
        ' PicTeki1_0_2
        ' 
        PicTeki1_0_2.Location = New Point(0, 57)
        PicTeki1_0_2.Name = "PicTeki1_0_2"
        PicTeki1_0_2.Size = New Size(21, 16)
        PicTeki1_0_2.SizeMode = PictureBoxSizeMode.StretchImage
        PicTeki1_0_2.TabIndex = 18
        PicTeki1_0_2.TabStop = False
        PicTeki1_0_2.Visible = False
        ' 
        ' PicTeki1_0_3
        ' 
        PicTeki1_0_3.Location = New Point(27, 57)
        PicTeki1_0_3.Name = "PicTeki1_0_3"
        PicTeki1_0_3.Size = New Size(19, 16)
        PicTeki1_0_3.SizeMode = PictureBoxSizeMode.StretchImage
        PicTeki1_0_3.TabIndex = 19
        PicTeki1_0_3.TabStop = False
        PicTeki1_0_3.Visible = False
        ' 
        ' PicTeki1_0_4
        ' 
        PicTeki1_0_4.Location = New Point(52, 57)
        PicTeki1_0_4.Name = "PicTeki1_0_4"
        PicTeki1_0_4.Size = New Size(20, 16)
        PicTeki1_0_4.SizeMode = PictureBoxSizeMode.StretchImage
        PicTeki1_0_4.TabIndex = 20
        PicTeki1_0_4.TabStop = False
        PicTeki1_0_4.Visible = False
        ' 
        ' PicLockMk1_1
        ' 
        PicLockMk1_1.Location = New Point(78, 57)
        PicLockMk1_1.Name = "PicLockMk1_1"
        PicLockMk1_1.Size = New Size(19, 16)
        PicLockMk1_1.SizeMode = PictureBoxSizeMode.StretchImage
        PicLockMk1_1.TabIndex = 21
        PicLockMk1_1.TabStop = False
        PicLockMk1_1.Visible = False
        ' 
        ' PicZbak5b
        ' 
        PicZbak5b.Location = New Point(103, 57)
        PicZbak5b.Name = "PicZbak5b"
        PicZbak5b.Size = New Size(20, 16)
        PicZbak5b.SizeMode = PictureBoxSizeMode.StretchImage
        PicZbak5b.TabIndex = 22
        PicZbak5b.TabStop = False
        PicZbak5b.Visible = False
        ' 
        ' PicZbak6b
        ' 
        PicZbak6b.Location = New Point(129, 57)
        PicZbak6b.Name = "PicZbak6b"
        PicZbak6b.Size = New Size(17, 16)
        PicZbak6b.SizeMode = PictureBoxSizeMode.StretchImage
        PicZbak6b.TabIndex = 23
        PicZbak6b.TabStop = False
        PicZbak6b.Visible = False
        ' 
        ' PicJ_L_1_1
        ' 
        PicJ_L_1_1.Location = New Point(152, 57)
        PicJ_L_1_1.Name = "PicJ_L_1_1"
        PicJ_L_1_1.Size = New Size(18, 16)
        PicJ_L_1_1.SizeMode = PictureBoxSizeMode.StretchImage
        PicJ_L_1_1.TabIndex = 24
        PicJ_L_1_1.TabStop = False
        PicJ_L_1_1.Visible = False
        ' 
        ' PicMyshot1ygb
        ' 
        PicMyshot1ygb.Location = New Point(176, 57)
        PicMyshot1ygb.Name = "PicMyshot1ygb"
        PicMyshot1ygb.Size = New Size(17, 16)
        PicMyshot1ygb.SizeMode = PictureBoxSizeMode.StretchImage
        PicMyshot1ygb.TabIndex = 25
        PicMyshot1ygb.TabStop = False
        PicMyshot1ygb.Visible = False
        ' 
        ' PicMyshot1ygy
        ' 
        PicMyshot1ygy.Location = New Point(199, 57)
        PicMyshot1ygy.Name = "PicMyshot1ygy"
        PicMyshot1ygy.Size = New Size(16, 16)
        PicMyshot1ygy.SizeMode = PictureBoxSizeMode.StretchImage
        PicMyshot1ygy.TabIndex = 26
        PicMyshot1ygy.TabStop = False
        PicMyshot1ygy.Visible = False
        ' 
        ' PicLockPanel1_2
        ' 
        PicLockPanel1_2.Location = New Point(221, 57)
        PicLockPanel1_2.Name = "PicLockPanel1_2"
        PicLockPanel1_2.Size = New Size(17, 16)
        PicLockPanel1_2.SizeMode = PictureBoxSizeMode.StretchImage
        PicLockPanel1_2.TabIndex = 27
        PicLockPanel1_2.TabStop = False
        PicLockPanel1_2.Visible = False
        ' 
        ' PicMyshot1ygr_s
        ' 
        PicMyshot1ygr_s.Location = New Point(244, 57)
        PicMyshot1ygr_s.Name = "PicMyshot1ygr_s"
        PicMyshot1ygr_s.Size = New Size(18, 16)
        PicMyshot1ygr_s.SizeMode = PictureBoxSizeMode.StretchImage
        PicMyshot1ygr_s.TabIndex = 28
        PicMyshot1ygr_s.TabStop = False
        PicMyshot1ygr_s.Visible = False
        ' 
        ' PicTekiB1_0_1
        ' 
        PicTekiB1_0_1.Location = New Point(268, 57)
        PicTekiB1_0_1.Name = "PicTekiB1_0_1"
        PicTekiB1_0_1.Size = New Size(17, 16)
        PicTekiB1_0_1.SizeMode = PictureBoxSizeMode.StretchImage
        PicTekiB1_0_1.TabIndex = 29
        PicTekiB1_0_1.TabStop = False
        PicTekiB1_0_1.Visible = False
        ' 
        ' PicTekiB2_0_1
        ' 
        PicTekiB2_0_1.Location = New Point(291, 57)
        PicTekiB2_0_1.Name = "PicTekiB2_0_1"
        PicTekiB2_0_1.Size = New Size(17, 16)
        PicTekiB2_0_1.SizeMode = PictureBoxSizeMode.StretchImage
        PicTekiB2_0_1.TabIndex = 30
        PicTekiB2_0_1.TabStop = False
        PicTekiB2_0_1.Visible = False
        ' 
        ' PicTekiB3_0_1
        ' 
        PicTekiB3_0_1.Location = New Point(314, 57)
        PicTekiB3_0_1.Name = "PicTekiB3_0_1"
        PicTekiB3_0_1.Size = New Size(16, 16)
        PicTekiB3_0_1.SizeMode = PictureBoxSizeMode.StretchImage
        PicTekiB3_0_1.TabIndex = 31
        PicTekiB3_0_1.TabStop = False
        PicTekiB3_0_1.Visible = False
        ' 
        ' PicTeki1_0_5
        ' 
        PicTeki1_0_5.Location = New Point(336, 57)
        PicTeki1_0_5.Name = "PicTeki1_0_5"
        PicTeki1_0_5.Size = New Size(17, 16)
        PicTeki1_0_5.SizeMode = PictureBoxSizeMode.StretchImage
        PicTeki1_0_5.TabIndex = 32
        PicTeki1_0_5.TabStop = False
        PicTeki1_0_5.Visible = False
        ' 
        ' PicTeki1_0_7
        ' 
        PicTeki1_0_7.Location = New Point(359, 57)
        PicTeki1_0_7.Name = "PicTeki1_0_7"
        PicTeki1_0_7.Size = New Size(17, 16)
        PicTeki1_0_7.SizeMode = PictureBoxSizeMode.StretchImage
        PicTeki1_0_7.TabIndex = 33
        PicTeki1_0_7.TabStop = False
        PicTeki1_0_7.Visible = False
        ' 
        ' PicTeki1_0_8
        ' 
        PicTeki1_0_8.Location = New Point(382, 57)
        PicTeki1_0_8.Name = "PicTeki1_0_8"
        PicTeki1_0_8.Size = New Size(17, 16)
        PicTeki1_0_8.SizeMode = PictureBoxSizeMode.StretchImage
        PicTeki1_0_8.TabIndex = 34
        PicTeki1_0_8.TabStop = False
        PicTeki1_0_8.Visible = False
        ' 
        ' PicTeki1_0_9
        ' 
        PicTeki1_0_9.Location = New Point(405, 57)
        PicTeki1_0_9.Name = "PicTeki1_0_9"
        PicTeki1_0_9.Size = New Size(21, 16)
        PicTeki1_0_9.SizeMode = PictureBoxSizeMode.StretchImage
        PicTeki1_0_9.TabIndex = 35
        PicTeki1_0_9.TabStop = False
        PicTeki1_0_9.Visible = False
        ' 
        ' PicTeki1_0_52
        ' 
        PicTeki1_0_52.Location = New Point(0, 79)
        PicTeki1_0_52.Name = "PicTeki1_0_52"
        PicTeki1_0_52.Size = New Size(21, 17)
        PicTeki1_0_52.SizeMode = PictureBoxSizeMode.StretchImage
        PicTeki1_0_52.TabIndex = 36
        PicTeki1_0_52.TabStop = False
        PicTeki1_0_52.Visible = False
        ' 
        ' PicTeki1_0_51
        ' 
        PicTeki1_0_51.Location = New Point(27, 79)
        PicTeki1_0_51.Name = "PicTeki1_0_51"
        PicTeki1_0_51.Size = New Size(19, 17)
        PicTeki1_0_51.SizeMode = PictureBoxSizeMode.StretchImage
        PicTeki1_0_51.TabIndex = 37
        PicTeki1_0_51.TabStop = False
        PicTeki1_0_51.Visible = False
        ' 
        ' PicTeki1_0_53
        ' 
        PicTeki1_0_53.Location = New Point(52, 79)
        PicTeki1_0_53.Name = "PicTeki1_0_53"
        PicTeki1_0_53.Size = New Size(20, 17)
        PicTeki1_0_53.SizeMode = PictureBoxSizeMode.StretchImage
        PicTeki1_0_53.TabIndex = 38
        PicTeki1_0_53.TabStop = False
        PicTeki1_0_53.Visible = False
        ' 
        ' PicTeki1_0_54
        ' 
        PicTeki1_0_54.Location = New Point(78, 79)
        PicTeki1_0_54.Name = "PicTeki1_0_54"
        PicTeki1_0_54.Size = New Size(19, 17)
        PicTeki1_0_54.SizeMode = PictureBoxSizeMode.StretchImage
        PicTeki1_0_54.TabIndex = 39
        PicTeki1_0_54.TabStop = False
        PicTeki1_0_54.Visible = False
        ' 
        ' PicTeki1_0_6
        ' 
        PicTeki1_0_6.Location = New Point(103, 79)
        PicTeki1_0_6.Name = "PicTeki1_0_6"
        PicTeki1_0_6.Size = New Size(20, 17)
        PicTeki1_0_6.SizeMode = PictureBoxSizeMode.StretchImage
        PicTeki1_0_6.TabIndex = 40
        PicTeki1_0_6.TabStop = False
        PicTeki1_0_6.Visible = False
        ' 
        ' PicVal501
        ' 
        PicVal501.Location = New Point(129, 79)
        PicVal501.Name = "PicVal501"
        PicVal501.Size = New Size(17, 17)
        PicVal501.SizeMode = PictureBoxSizeMode.StretchImage
        PicVal501.TabIndex = 41
        PicVal501.TabStop = False
        PicVal501.Visible = False
        ' 
        ' PicVal504
        ' 
        PicVal504.Location = New Point(152, 79)
        PicVal504.Name = "PicVal504"
        PicVal504.Size = New Size(18, 17)
        PicVal504.SizeMode = PictureBoxSizeMode.StretchImage
        PicVal504.TabIndex = 42
        PicVal504.TabStop = False
        PicVal504.Visible = False
        ' 
        ' PicVal1
        ' 
        PicVal1.Location = New Point(176, 79)
        PicVal1.Name = "PicVal1"
        PicVal1.Size = New Size(17, 17)
        PicVal1.SizeMode = PictureBoxSizeMode.StretchImage
        PicVal1.TabIndex = 43
        PicVal1.TabStop = False
        PicVal1.Visible = False
        ' 
        ' PicVal503
        ' 
        PicVal503.Location = New Point(199, 79)
        PicVal503.Name = "PicVal503"
        PicVal503.Size = New Size(16, 17)
        PicVal503.SizeMode = PictureBoxSizeMode.StretchImage
        PicVal503.TabIndex = 44
        PicVal503.TabStop = False
        PicVal503.Visible = False
        ' 
        ' PicVal9
        ' 
        PicVal9.Location = New Point(221, 79)
        PicVal9.Name = "PicVal9"
        PicVal9.Size = New Size(17, 17)
        PicVal9.SizeMode = PictureBoxSizeMode.StretchImage
        PicVal9.TabIndex = 45
        PicVal9.TabStop = False
        PicVal9.Visible = False
        ' 
        ' PicVal5
        ' 
        PicVal5.Location = New Point(244, 79)
        PicVal5.Name = "PicVal5"
        PicVal5.Size = New Size(18, 17)
        PicVal5.SizeMode = PictureBoxSizeMode.StretchImage
        PicVal5.TabIndex = 46
        PicVal5.TabStop = False
        PicVal5.Visible = False
        ' 
        ' PicItem1_1
        ' 
        PicItem1_1.Location = New Point(268, 79)
        PicItem1_1.Name = "PicItem1_1"
        PicItem1_1.Size = New Size(17, 17)
        PicItem1_1.SizeMode = PictureBoxSizeMode.StretchImage
        PicItem1_1.TabIndex = 47
        PicItem1_1.TabStop = False
        PicItem1_1.Visible = False
        ' 
        ' PicBbom3
        ' 
        PicBbom3.Location = New Point(291, 79)
        PicBbom3.Name = "PicBbom3"
        PicBbom3.Size = New Size(17, 17)
        PicBbom3.SizeMode = PictureBoxSizeMode.StretchImage
        PicBbom3.TabIndex = 48
        PicBbom3.TabStop = False
        PicBbom3.Visible = False
        ' 
        ' PicJbom1_1
        ' 
        PicJbom1_1.Location = New Point(314, 79)
        PicJbom1_1.Name = "PicJbom1_1"
        PicJbom1_1.Size = New Size(16, 17)
        PicJbom1_1.SizeMode = PictureBoxSizeMode.StretchImage
        PicJbom1_1.TabIndex = 49
        PicJbom1_1.TabStop = False
        PicJbom1_1.Visible = False
        ' 
        ' PicTekiB1_0_1_Tj1_1
        ' 
        PicTekiB1_0_1_Tj1_1.Location = New Point(336, 79)
        PicTekiB1_0_1_Tj1_1.Name = "PicTekiB1_0_1_Tj1_1"
        PicTekiB1_0_1_Tj1_1.Size = New Size(17, 17)
        PicTekiB1_0_1_Tj1_1.SizeMode = PictureBoxSizeMode.StretchImage
        PicTekiB1_0_1_Tj1_1.TabIndex = 50
        PicTekiB1_0_1_Tj1_1.TabStop = False
        PicTekiB1_0_1_Tj1_1.Visible = False
        ' 
        ' PicTekiB2_0_1_Tj1_1
        ' 
        PicTekiB2_0_1_Tj1_1.Location = New Point(359, 79)
        PicTekiB2_0_1_Tj1_1.Name = "PicTekiB2_0_1_Tj1_1"
        PicTekiB2_0_1_Tj1_1.Size = New Size(17, 17)
        PicTekiB2_0_1_Tj1_1.SizeMode = PictureBoxSizeMode.StretchImage
        PicTekiB2_0_1_Tj1_1.TabIndex = 51
        PicTekiB2_0_1_Tj1_1.TabStop = False
        PicTekiB2_0_1_Tj1_1.Visible = False
        ' 
        ' PicTekiB3_0_1_Tj1_1
        ' 
        PicTekiB3_0_1_Tj1_1.Location = New Point(382, 79)
        PicTekiB3_0_1_Tj1_1.Name = "PicTekiB3_0_1_Tj1_1"
        PicTekiB3_0_1_Tj1_1.Size = New Size(17, 17)
        PicTekiB3_0_1_Tj1_1.SizeMode = PictureBoxSizeMode.StretchImage
        PicTekiB3_0_1_Tj1_1.TabIndex = 52
        PicTekiB3_0_1_Tj1_1.TabStop = False
        PicTekiB3_0_1_Tj1_1.Visible = False
        ' 
        ' PicTekiB1_0_1_Tj1_1_Bkf1_1
        ' 
        PicTekiB1_0_1_Tj1_1_Bkf1_1.Location = New Point(405, 79)
        PicTekiB1_0_1_Tj1_1_Bkf1_1.Name = "PicTekiB1_0_1_Tj1_1_Bkf1_1"
        PicTekiB1_0_1_Tj1_1_Bkf1_1.Size = New Size(21, 17)
        PicTekiB1_0_1_Tj1_1_Bkf1_1.SizeMode = PictureBoxSizeMode.StretchImage
        PicTekiB1_0_1_Tj1_1_Bkf1_1.TabIndex = 53
        PicTekiB1_0_1_Tj1_1_Bkf1_1.TabStop = False
        PicTekiB1_0_1_Tj1_1_Bkf1_1.Visible = False
        ' 
        ' PicTekiB1_0_1_Tj1_1_Bkf1_2
        ' 
        PicTekiB1_0_1_Tj1_1_Bkf1_2.Location = New Point(0, 102)
        PicTekiB1_0_1_Tj1_1_Bkf1_2.Name = "PicTekiB1_0_1_Tj1_1_Bkf1_2"
        PicTekiB1_0_1_Tj1_1_Bkf1_2.Size = New Size(21, 18)
        PicTekiB1_0_1_Tj1_1_Bkf1_2.SizeMode = PictureBoxSizeMode.StretchImage
        PicTekiB1_0_1_Tj1_1_Bkf1_2.TabIndex = 54
        PicTekiB1_0_1_Tj1_1_Bkf1_2.TabStop = False
        PicTekiB1_0_1_Tj1_1_Bkf1_2.Visible = False
        ' 
        ' PicTekiB2_0_1_Tj1_1_Bkf1_1
        ' 
        PicTekiB2_0_1_Tj1_1_Bkf1_1.Location = New Point(27, 102)
        PicTekiB2_0_1_Tj1_1_Bkf1_1.Name = "PicTekiB2_0_1_Tj1_1_Bkf1_1"
        PicTekiB2_0_1_Tj1_1_Bkf1_1.Size = New Size(19, 18)
        PicTekiB2_0_1_Tj1_1_Bkf1_1.SizeMode = PictureBoxSizeMode.StretchImage
        PicTekiB2_0_1_Tj1_1_Bkf1_1.TabIndex = 55
        PicTekiB2_0_1_Tj1_1_Bkf1_1.TabStop = False
        PicTekiB2_0_1_Tj1_1_Bkf1_1.Visible = False
        ' 
        ' PicTekiB2_0_1_Tj1_1_Bkf1_2
        ' 
        PicTekiB2_0_1_Tj1_1_Bkf1_2.Location = New Point(52, 102)
        PicTekiB2_0_1_Tj1_1_Bkf1_2.Name = "PicTekiB2_0_1_Tj1_1_Bkf1_2"
        PicTekiB2_0_1_Tj1_1_Bkf1_2.Size = New Size(20, 18)
        PicTekiB2_0_1_Tj1_1_Bkf1_2.SizeMode = PictureBoxSizeMode.StretchImage
        PicTekiB2_0_1_Tj1_1_Bkf1_2.TabIndex = 56
        PicTekiB2_0_1_Tj1_1_Bkf1_2.TabStop = False
        PicTekiB2_0_1_Tj1_1_Bkf1_2.Visible = False
        ' 
        ' PicTekiB2_0_1_Tj1_1_Bkf1_3
        ' 
        PicTekiB2_0_1_Tj1_1_Bkf1_3.Location = New Point(78, 102)
        PicTekiB2_0_1_Tj1_1_Bkf1_3.Name = "PicTekiB2_0_1_Tj1_1_Bkf1_3"
        PicTekiB2_0_1_Tj1_1_Bkf1_3.Size = New Size(19, 18)
        PicTekiB2_0_1_Tj1_1_Bkf1_3.SizeMode = PictureBoxSizeMode.StretchImage
        PicTekiB2_0_1_Tj1_1_Bkf1_3.TabIndex = 57
        PicTekiB2_0_1_Tj1_1_Bkf1_3.TabStop = False
        PicTekiB2_0_1_Tj1_1_Bkf1_3.Visible = False
        ' 
        ' PicTekiB3_0_1_Tj1_1_Bkf1_1
        ' 
        PicTekiB3_0_1_Tj1_1_Bkf1_1.Location = New Point(103, 102)
        PicTekiB3_0_1_Tj1_1_Bkf1_1.Name = "PicTekiB3_0_1_Tj1_1_Bkf1_1"
        PicTekiB3_0_1_Tj1_1_Bkf1_1.Size = New Size(20, 18)
        PicTekiB3_0_1_Tj1_1_Bkf1_1.SizeMode = PictureBoxSizeMode.StretchImage
        PicTekiB3_0_1_Tj1_1_Bkf1_1.TabIndex = 58
        PicTekiB3_0_1_Tj1_1_Bkf1_1.TabStop = False
        PicTekiB3_0_1_Tj1_1_Bkf1_1.Visible = False
        ' 
        ' PicTekiB3_0_1_Tj1_1_Bkf1_2
        ' 
        PicTekiB3_0_1_Tj1_1_Bkf1_2.Location = New Point(129, 102)
        PicTekiB3_0_1_Tj1_1_Bkf1_2.Name = "PicTekiB3_0_1_Tj1_1_Bkf1_2"
        PicTekiB3_0_1_Tj1_1_Bkf1_2.Size = New Size(17, 18)
        PicTekiB3_0_1_Tj1_1_Bkf1_2.SizeMode = PictureBoxSizeMode.StretchImage
        PicTekiB3_0_1_Tj1_1_Bkf1_2.TabIndex = 59
        PicTekiB3_0_1_Tj1_1_Bkf1_2.TabStop = False
        PicTekiB3_0_1_Tj1_1_Bkf1_2.Visible = False
        ' 
        ' PicTekiB3_0_1_Tj1_1_Bkf1_3
        ' 
        PicTekiB3_0_1_Tj1_1_Bkf1_3.Location = New Point(152, 102)
        PicTekiB3_0_1_Tj1_1_Bkf1_3.Name = "PicTekiB3_0_1_Tj1_1_Bkf1_3"
        PicTekiB3_0_1_Tj1_1_Bkf1_3.Size = New Size(18, 18)
        PicTekiB3_0_1_Tj1_1_Bkf1_3.SizeMode = PictureBoxSizeMode.StretchImage
        PicTekiB3_0_1_Tj1_1_Bkf1_3.TabIndex = 60
        PicTekiB3_0_1_Tj1_1_Bkf1_3.TabStop = False
        PicTekiB3_0_1_Tj1_1_Bkf1_3.Visible = False
        ' 
        ' PicTekiB3_0_1_Tj1_1_Bkf1_4
        ' 
        PicTekiB3_0_1_Tj1_1_Bkf1_4.Location = New Point(176, 102)
        PicTekiB3_0_1_Tj1_1_Bkf1_4.Name = "PicTekiB3_0_1_Tj1_1_Bkf1_4"
        PicTekiB3_0_1_Tj1_1_Bkf1_4.Size = New Size(17, 18)
        PicTekiB3_0_1_Tj1_1_Bkf1_4.SizeMode = PictureBoxSizeMode.StretchImage
        PicTekiB3_0_1_Tj1_1_Bkf1_4.TabIndex = 61
        PicTekiB3_0_1_Tj1_1_Bkf1_4.TabStop = False
        PicTekiB3_0_1_Tj1_1_Bkf1_4.Visible = False
        ' 
        ' PicRbkCg1
        ' 
        PicRbkCg1.Location = New Point(199, 102)
        PicRbkCg1.Name = "PicRbkCg1"
        PicRbkCg1.Size = New Size(16, 18)
        PicRbkCg1.SizeMode = PictureBoxSizeMode.StretchImage
        PicRbkCg1.TabIndex = 62
        PicRbkCg1.TabStop = False
        PicRbkCg1.Visible = False
        ' 
        ' PicRbkCg2
        ' 
        PicRbkCg2.Location = New Point(221, 102)
        PicRbkCg2.Name = "PicRbkCg2"
        PicRbkCg2.Size = New Size(17, 18)
        PicRbkCg2.SizeMode = PictureBoxSizeMode.StretchImage
        PicRbkCg2.TabIndex = 63
        PicRbkCg2.TabStop = False
        PicRbkCg2.Visible = False
        ' 
        ' PicKiroku0_1
        ' 
        PicKiroku0_1.Location = New Point(244, 102)
        PicKiroku0_1.Name = "PicKiroku0_1"
        PicKiroku0_1.Size = New Size(18, 18)
        PicKiroku0_1.SizeMode = PictureBoxSizeMode.StretchImage
        PicKiroku0_1.TabIndex = 64
        PicKiroku0_1.TabStop = False
        PicKiroku0_1.Visible = False
        ' 
        ' PicRanking0_1
        ' 
        PicRanking0_1.Location = New Point(268, 102)
        PicRanking0_1.Name = "PicRanking0_1"
        PicRanking0_1.Size = New Size(17, 18)
        PicRanking0_1.SizeMode = PictureBoxSizeMode.StretchImage
        PicRanking0_1.TabIndex = 65
        PicRanking0_1.TabStop = False
        PicRanking0_1.Visible = False
        ' 
        ' PicWarning1_1
        ' 
        PicWarning1_1.Location = New Point(291, 102)
        PicWarning1_1.Name = "PicWarning1_1"
        PicWarning1_1.Size = New Size(17, 18)
        PicWarning1_1.SizeMode = PictureBoxSizeMode.StretchImage
        PicWarning1_1.TabIndex = 66
        PicWarning1_1.TabStop = False
        PicWarning1_1.Visible = False
        ' 
        ' PicGameClear1_1
        ' 
        PicGameClear1_1.Location = New Point(314, 102)
        PicGameClear1_1.Name = "PicGameClear1_1"
        PicGameClear1_1.Size = New Size(16, 18)
        PicGameClear1_1.SizeMode = PictureBoxSizeMode.StretchImage
        PicGameClear1_1.TabIndex = 67
        PicGameClear1_1.TabStop = False
        PicGameClear1_1.Visible = False
        ' 
        ' PicGameStart1_1
        ' 
        PicGameStart1_1.Location = New Point(336, 102)
        PicGameStart1_1.Name = "PicGameStart1_1"
        PicGameStart1_1.Size = New Size(17, 18)
        PicGameStart1_1.SizeMode = PictureBoxSizeMode.StretchImage
        PicGameStart1_1.TabIndex = 68
        PicGameStart1_1.TabStop = False
        PicGameStart1_1.Visible = False
        ' 
        ' PicNextStage1_1
        ' 
        PicNextStage1_1.Location = New Point(359, 102)
        PicNextStage1_1.Name = "PicNextStage1_1"
        PicNextStage1_1.Size = New Size(17, 18)
        PicNextStage1_1.SizeMode = PictureBoxSizeMode.StretchImage
        PicNextStage1_1.TabIndex = 69
        PicNextStage1_1.TabStop = False
        PicNextStage1_1.Visible = False
        ' 
        ' PicNextStage1_2
        ' 
        PicNextStage1_2.Location = New Point(382, 102)
        PicNextStage1_2.Name = "PicNextStage1_2"
        PicNextStage1_2.Size = New Size(17, 18)
        PicNextStage1_2.SizeMode = PictureBoxSizeMode.StretchImage
        PicNextStage1_2.TabIndex = 70
        PicNextStage1_2.TabStop = False
        PicNextStage1_2.Visible = False
        ' 
        ' PicZbak5bb
        ' 
        PicZbak5bb.Location = New Point(405, 102)
        PicZbak5bb.Name = "PicZbak5bb"
        PicZbak5bb.Size = New Size(21, 18)
        PicZbak5bb.SizeMode = PictureBoxSizeMode.StretchImage
        PicZbak5bb.TabIndex = 71
        PicZbak5bb.TabStop = False
        PicZbak5bb.Visible = False
        ' 
        ' PicText_GO_1_1
        ' 
        PicText_GO_1_1.Location = New Point(0, 126)
        PicText_GO_1_1.Name = "PicText_GO_1_1"
        PicText_GO_1_1.Size = New Size(21, 20)
        PicText_GO_1_1.SizeMode = PictureBoxSizeMode.StretchImage
        PicText_GO_1_1.TabIndex = 72
        PicText_GO_1_1.TabStop = False
        PicText_GO_1_1.Visible = False
        ' 
        ' PicText_GO_2_1
        ' 
        PicText_GO_2_1.Location = New Point(27, 126)
        PicText_GO_2_1.Name = "PicText_GO_2_1"
        PicText_GO_2_1.Size = New Size(19, 20)
        PicText_GO_2_1.SizeMode = PictureBoxSizeMode.StretchImage
        PicText_GO_2_1.TabIndex = 73
        PicText_GO_2_1.TabStop = False
        PicText_GO_2_1.Visible = False
        ' 
        ' PicText_GO_3_1
        ' 
        PicText_GO_3_1.Location = New Point(52, 126)
        PicText_GO_3_1.Name = "PicText_GO_3_1"
        PicText_GO_3_1.Size = New Size(20, 20)
        PicText_GO_3_1.SizeMode = PictureBoxSizeMode.StretchImage
        PicText_GO_3_1.TabIndex = 74
        PicText_GO_3_1.TabStop = False
        PicText_GO_3_1.Visible = False
        ' 
        ' PicGameOver1_1
        ' 
        PicGameOver1_1.Location = New Point(78, 126)
        PicGameOver1_1.Name = "PicGameOver1_1"
        PicGameOver1_1.Size = New Size(19, 20)
        PicGameOver1_1.SizeMode = PictureBoxSizeMode.StretchImage
        PicGameOver1_1.TabIndex = 75
        PicGameOver1_1.TabStop = False
        PicGameOver1_1.Visible = False
        ' 
        ' PicThankYou1_1
        ' 
        PicThankYou1_1.Location = New Point(103, 126)
        PicThankYou1_1.Name = "PicThankYou1_1"
        PicThankYou1_1.Size = New Size(20, 20)
        PicThankYou1_1.SizeMode = PictureBoxSizeMode.StretchImage
        PicThankYou1_1.TabIndex = 76
        PicThankYou1_1.TabStop = False
        PicThankYou1_1.Visible = False
        ' 
        ' PicSzak_Hou_1_1
        ' 
        PicSzak_Hou_1_1.Location = New Point(129, 126)
        PicSzak_Hou_1_1.Name = "PicSzak_Hou_1_1"
        PicSzak_Hou_1_1.Size = New Size(17, 20)
        PicSzak_Hou_1_1.SizeMode = PictureBoxSizeMode.StretchImage
        PicSzak_Hou_1_1.TabIndex = 77
        PicSzak_Hou_1_1.TabStop = False
        PicSzak_Hou_1_1.Visible = False
        ' 
        ' PicSzak_Hou_1_2
        ' 
        PicSzak_Hou_1_2.Location = New Point(152, 126)
        PicSzak_Hou_1_2.Name = "PicSzak_Hou_1_2"
        PicSzak_Hou_1_2.Size = New Size(18, 20)
        PicSzak_Hou_1_2.SizeMode = PictureBoxSizeMode.StretchImage
        PicSzak_Hou_1_2.TabIndex = 78
        PicSzak_Hou_1_2.TabStop = False
        PicSzak_Hou_1_2.Visible = False
        ' 
        ' PicSzak_Hou_1_2_Val1_1
        ' 
        PicSzak_Hou_1_2_Val1_1.Location = New Point(176, 126)
        PicSzak_Hou_1_2_Val1_1.Name = "PicSzak_Hou_1_2_Val1_1"
        PicSzak_Hou_1_2_Val1_1.Size = New Size(17, 20)
        PicSzak_Hou_1_2_Val1_1.SizeMode = PictureBoxSizeMode.StretchImage
        PicSzak_Hou_1_2_Val1_1.TabIndex = 79
        PicSzak_Hou_1_2_Val1_1.TabStop = False
        PicSzak_Hou_1_2_Val1_1.Visible = False
        ' 
        ' PicBack2_0_0_Arm1_1
        ' 
        PicBack2_0_0_Arm1_1.Location = New Point(199, 126)
        PicBack2_0_0_Arm1_1.Name = "PicBack2_0_0_Arm1_1"
        PicBack2_0_0_Arm1_1.Size = New Size(16, 20)
        PicBack2_0_0_Arm1_1.SizeMode = PictureBoxSizeMode.StretchImage
        PicBack2_0_0_Arm1_1.TabIndex = 80
        PicBack2_0_0_Arm1_1.TabStop = False
        PicBack2_0_0_Arm1_1.Visible = False
        ' 
        ' PicBack2_0_0_Arm1_2
        ' 
        PicBack2_0_0_Arm1_2.Location = New Point(221, 126)
        PicBack2_0_0_Arm1_2.Name = "PicBack2_0_0_Arm1_2"
        PicBack2_0_0_Arm1_2.Size = New Size(17, 20)
        PicBack2_0_0_Arm1_2.SizeMode = PictureBoxSizeMode.StretchImage
        PicBack2_0_0_Arm1_2.TabIndex = 81
        PicBack2_0_0_Arm1_2.TabStop = False
        PicBack2_0_0_Arm1_2.Visible = False
        ' 
        ' PicText_FBM_0_0
        ' 
        PicText_FBM_0_0.Location = New Point(244, 126)
        PicText_FBM_0_0.Name = "PicText_FBM_0_0"
        PicText_FBM_0_0.Size = New Size(18, 20)
        PicText_FBM_0_0.SizeMode = PictureBoxSizeMode.StretchImage
        PicText_FBM_0_0.TabIndex = 82
        PicText_FBM_0_0.TabStop = False
        PicText_FBM_0_0.Visible = False
        ' 
        ' PicText_FBM_0_1
        ' 
        PicText_FBM_0_1.Location = New Point(268, 126)
        PicText_FBM_0_1.Name = "PicText_FBM_0_1"
        PicText_FBM_0_1.Size = New Size(17, 20)
        PicText_FBM_0_1.SizeMode = PictureBoxSizeMode.StretchImage
        PicText_FBM_0_1.TabIndex = 83
        PicText_FBM_0_1.TabStop = False
        PicText_FBM_0_1.Visible = False
        ' 
        ' ContextMenuStrip1
        ' 
        ContextMenuStrip1.ImageScalingSize = New Size(20, 20)
        ContextMenuStrip1.Items.AddRange(New ToolStripItem() {ExitToolStripMenuItem, PlayerToolStripMenuItem, TimerToolStripMenuItem, StageToolStripMenuItem, OptionToolStripMenuItem, PlayStyleToolStripMenuItem, ShotToolStripMenuItem, ScreenToolStripMenuItem, AutoPlayToolStripMenuItem, TitleBarToolStripMenuItem, AboutToolStripMenuItem})
        ContextMenuStrip1.Name = "ContextMenuStrip1"
        ContextMenuStrip1.Size = New Size(142, 268)
        ' 
        ' ExitToolStripMenuItem
        ' 
        ExitToolStripMenuItem.Name = "ExitToolStripMenuItem"
        ExitToolStripMenuItem.Size = New Size(141, 24)
        ExitToolStripMenuItem.Text = "Exit"
        ' 
        ' PlayerToolStripMenuItem
        ' 
        PlayerToolStripMenuItem.DropDownItems.AddRange(New ToolStripItem() {JikiSuu1ToolStripMenuItem, JikiSuu2ToolStripMenuItem, JikiSuu3ToolStripMenuItem, JikiSuu4ToolStripMenuItem, JikiSuu5ToolStripMenuItem, JikiSuu10ToolStripMenuItem, JikiSuu15ToolStripMenuItem, JikiSuu20ToolStripMenuItem, JikiSuu25ToolStripMenuItem, JikiSuu50ToolStripMenuItem, JikiSuu100ToolStripMenuItem, JikiSuu200ToolStripMenuItem, JikiSuu300ToolStripMenuItem, JikiSuu400ToolStripMenuItem, JikiSuu500ToolStripMenuItem, JikiSuu1000ToolStripMenuItem, JikiSuu5000ToolStripMenuItem, JikiSuu10000ToolStripMenuItem, JikiSuu50000ToolStripMenuItem})
        PlayerToolStripMenuItem.Name = "PlayerToolStripMenuItem"
        PlayerToolStripMenuItem.Size = New Size(141, 24)
        PlayerToolStripMenuItem.Text = "Player"
        ' 
        ' JikiSuu1ToolStripMenuItem
        ' 
        JikiSuu1ToolStripMenuItem.CheckOnClick = True
        JikiSuu1ToolStripMenuItem.Name = "JikiSuu1ToolStripMenuItem"
        JikiSuu1ToolStripMenuItem.Size = New Size(184, 26)
        JikiSuu1ToolStripMenuItem.Text = "Jiki Suu 1"
        ' 
        ' JikiSuu2ToolStripMenuItem
        ' 
        JikiSuu2ToolStripMenuItem.CheckOnClick = True
        JikiSuu2ToolStripMenuItem.Name = "JikiSuu2ToolStripMenuItem"
        JikiSuu2ToolStripMenuItem.Size = New Size(184, 26)
        JikiSuu2ToolStripMenuItem.Text = "Jiki Suu 2"
        ' 
        ' JikiSuu3ToolStripMenuItem
        ' 
        JikiSuu3ToolStripMenuItem.CheckOnClick = True
        JikiSuu3ToolStripMenuItem.Name = "JikiSuu3ToolStripMenuItem"
        JikiSuu3ToolStripMenuItem.Size = New Size(184, 26)
        JikiSuu3ToolStripMenuItem.Text = "Jiki Suu 3"
        ' 
        ' JikiSuu4ToolStripMenuItem
        ' 
        JikiSuu4ToolStripMenuItem.CheckOnClick = True
        JikiSuu4ToolStripMenuItem.Name = "JikiSuu4ToolStripMenuItem"
        JikiSuu4ToolStripMenuItem.Size = New Size(184, 26)
        JikiSuu4ToolStripMenuItem.Text = "Jiki Suu 4"
        ' 
        ' JikiSuu5ToolStripMenuItem
        ' 
        JikiSuu5ToolStripMenuItem.CheckOnClick = True
        JikiSuu5ToolStripMenuItem.Name = "JikiSuu5ToolStripMenuItem"
        JikiSuu5ToolStripMenuItem.Size = New Size(184, 26)
        JikiSuu5ToolStripMenuItem.Text = "Jiki Suu 5"
        ' 
        ' JikiSuu10ToolStripMenuItem
        ' 
        JikiSuu10ToolStripMenuItem.CheckOnClick = True
        JikiSuu10ToolStripMenuItem.Name = "JikiSuu10ToolStripMenuItem"
        JikiSuu10ToolStripMenuItem.Size = New Size(184, 26)
        JikiSuu10ToolStripMenuItem.Text = "Jiki Suu 10"
        ' 
        ' JikiSuu15ToolStripMenuItem
        ' 
        JikiSuu15ToolStripMenuItem.CheckOnClick = True
        JikiSuu15ToolStripMenuItem.Name = "JikiSuu15ToolStripMenuItem"
        JikiSuu15ToolStripMenuItem.Size = New Size(184, 26)
        JikiSuu15ToolStripMenuItem.Text = "Jiki Suu 15"
        ' 
        ' JikiSuu20ToolStripMenuItem
        ' 
        JikiSuu20ToolStripMenuItem.CheckOnClick = True
        JikiSuu20ToolStripMenuItem.Name = "JikiSuu20ToolStripMenuItem"
        JikiSuu20ToolStripMenuItem.Size = New Size(184, 26)
        JikiSuu20ToolStripMenuItem.Text = "Jiki Suu 20"
        ' 
        ' JikiSuu25ToolStripMenuItem
        ' 
        JikiSuu25ToolStripMenuItem.CheckOnClick = True
        JikiSuu25ToolStripMenuItem.Name = "JikiSuu25ToolStripMenuItem"
        JikiSuu25ToolStripMenuItem.Size = New Size(184, 26)
        JikiSuu25ToolStripMenuItem.Text = "Jiki Suu 25"
        ' 
        ' JikiSuu50ToolStripMenuItem
        ' 
        JikiSuu50ToolStripMenuItem.CheckOnClick = True
        JikiSuu50ToolStripMenuItem.Name = "JikiSuu50ToolStripMenuItem"
        JikiSuu50ToolStripMenuItem.Size = New Size(184, 26)
        JikiSuu50ToolStripMenuItem.Text = "Jiki Suu 50"
        ' 
        ' JikiSuu100ToolStripMenuItem
        ' 
        JikiSuu100ToolStripMenuItem.CheckOnClick = True
        JikiSuu100ToolStripMenuItem.Name = "JikiSuu100ToolStripMenuItem"
        JikiSuu100ToolStripMenuItem.Size = New Size(184, 26)
        JikiSuu100ToolStripMenuItem.Text = "Jiki Suu 100"
        ' 
        ' JikiSuu200ToolStripMenuItem
        ' 
        JikiSuu200ToolStripMenuItem.CheckOnClick = True
        JikiSuu200ToolStripMenuItem.Name = "JikiSuu200ToolStripMenuItem"
        JikiSuu200ToolStripMenuItem.Size = New Size(184, 26)
        JikiSuu200ToolStripMenuItem.Text = "Jiki Suu 200"
        ' 
        ' JikiSuu300ToolStripMenuItem
        ' 
        JikiSuu300ToolStripMenuItem.CheckOnClick = True
        JikiSuu300ToolStripMenuItem.Name = "JikiSuu300ToolStripMenuItem"
        JikiSuu300ToolStripMenuItem.Size = New Size(184, 26)
        JikiSuu300ToolStripMenuItem.Text = "Jiki Suu 300"
        ' 
        ' JikiSuu400ToolStripMenuItem
        ' 
        JikiSuu400ToolStripMenuItem.CheckOnClick = True
        JikiSuu400ToolStripMenuItem.Name = "JikiSuu400ToolStripMenuItem"
        JikiSuu400ToolStripMenuItem.Size = New Size(184, 26)
        JikiSuu400ToolStripMenuItem.Text = "Jiki Suu 400"
        ' 
        ' JikiSuu500ToolStripMenuItem
        ' 
        JikiSuu500ToolStripMenuItem.CheckOnClick = True
        JikiSuu500ToolStripMenuItem.Name = "JikiSuu500ToolStripMenuItem"
        JikiSuu500ToolStripMenuItem.Size = New Size(184, 26)
        JikiSuu500ToolStripMenuItem.Text = "Jiki Suu 500"
        ' 
        ' JikiSuu1000ToolStripMenuItem
        ' 
        JikiSuu1000ToolStripMenuItem.CheckOnClick = True
        JikiSuu1000ToolStripMenuItem.Name = "JikiSuu1000ToolStripMenuItem"
        JikiSuu1000ToolStripMenuItem.Size = New Size(184, 26)
        JikiSuu1000ToolStripMenuItem.Text = "Jiki Suu 1000"
        ' 
        ' JikiSuu5000ToolStripMenuItem
        ' 
        JikiSuu5000ToolStripMenuItem.CheckOnClick = True
        JikiSuu5000ToolStripMenuItem.Name = "JikiSuu5000ToolStripMenuItem"
        JikiSuu5000ToolStripMenuItem.Size = New Size(184, 26)
        JikiSuu5000ToolStripMenuItem.Text = "Jiki Suu 5000"
        ' 
        ' JikiSuu10000ToolStripMenuItem
        ' 
        JikiSuu10000ToolStripMenuItem.CheckOnClick = True
        JikiSuu10000ToolStripMenuItem.Name = "JikiSuu10000ToolStripMenuItem"
        JikiSuu10000ToolStripMenuItem.Size = New Size(184, 26)
        JikiSuu10000ToolStripMenuItem.Text = "Jiki Suu 10000"
        ' 
        ' JikiSuu50000ToolStripMenuItem
        ' 
        JikiSuu50000ToolStripMenuItem.CheckOnClick = True
        JikiSuu50000ToolStripMenuItem.Name = "JikiSuu50000ToolStripMenuItem"
        JikiSuu50000ToolStripMenuItem.Size = New Size(184, 26)
        JikiSuu50000ToolStripMenuItem.Text = "Jiki Suu 50000"
        ' 
        ' TimerToolStripMenuItem
        ' 
        TimerToolStripMenuItem.DropDownItems.AddRange(New ToolStripItem() {Timer5ToolStripMenuItem, Timer10ToolStripMenuItem, Timer15ToolStripMenuItem, Timer20ToolStripMenuItem, Timer25ToolStripMenuItem, Timer30ToolStripMenuItem, Timer35ToolStripMenuItem, Timer40ToolStripMenuItem, Timer45ToolStripMenuItem, Timer50ToolStripMenuItem, Timer60ToolStripMenuItem, Timer70ToolStripMenuItem, Timer80ToolStripMenuItem, Timer90ToolStripMenuItem, Timer100ToolStripMenuItem})
        TimerToolStripMenuItem.Name = "TimerToolStripMenuItem"
        TimerToolStripMenuItem.Size = New Size(141, 24)
        TimerToolStripMenuItem.Text = "Timer"
        ' 
        ' Timer5ToolStripMenuItem
        ' 
        Timer5ToolStripMenuItem.CheckOnClick = True
        Timer5ToolStripMenuItem.Name = "Timer5ToolStripMenuItem"
        Timer5ToolStripMenuItem.Size = New Size(158, 26)
        Timer5ToolStripMenuItem.Text = "Timer 5"
        ' 
        ' Timer10ToolStripMenuItem
        ' 
        Timer10ToolStripMenuItem.CheckOnClick = True
        Timer10ToolStripMenuItem.Name = "Timer10ToolStripMenuItem"
        Timer10ToolStripMenuItem.Size = New Size(158, 26)
        Timer10ToolStripMenuItem.Text = "Timer 10"
        ' 
        ' Timer15ToolStripMenuItem
        ' 
        Timer15ToolStripMenuItem.CheckOnClick = True
        Timer15ToolStripMenuItem.Name = "Timer15ToolStripMenuItem"
        Timer15ToolStripMenuItem.Size = New Size(158, 26)
        Timer15ToolStripMenuItem.Text = "Timer 15"
        ' 
        ' Timer20ToolStripMenuItem
        ' 
        Timer20ToolStripMenuItem.CheckOnClick = True
        Timer20ToolStripMenuItem.Name = "Timer20ToolStripMenuItem"
        Timer20ToolStripMenuItem.Size = New Size(158, 26)
        Timer20ToolStripMenuItem.Text = "Timer 20"
        ' 
        ' Timer25ToolStripMenuItem
        ' 
        Timer25ToolStripMenuItem.CheckOnClick = True
        Timer25ToolStripMenuItem.Name = "Timer25ToolStripMenuItem"
        Timer25ToolStripMenuItem.Size = New Size(158, 26)
        Timer25ToolStripMenuItem.Text = "Timer 25"
        ' 
        ' Timer30ToolStripMenuItem
        ' 
        Timer30ToolStripMenuItem.CheckOnClick = True
        Timer30ToolStripMenuItem.Name = "Timer30ToolStripMenuItem"
        Timer30ToolStripMenuItem.Size = New Size(158, 26)
        Timer30ToolStripMenuItem.Text = "Timer 30"
        ' 
        ' Timer35ToolStripMenuItem
        ' 
        Timer35ToolStripMenuItem.CheckOnClick = True
        Timer35ToolStripMenuItem.Name = "Timer35ToolStripMenuItem"
        Timer35ToolStripMenuItem.Size = New Size(158, 26)
        Timer35ToolStripMenuItem.Text = "Timer 35"
        ' 
        ' Timer40ToolStripMenuItem
        ' 
        Timer40ToolStripMenuItem.CheckOnClick = True
        Timer40ToolStripMenuItem.Name = "Timer40ToolStripMenuItem"
        Timer40ToolStripMenuItem.Size = New Size(158, 26)
        Timer40ToolStripMenuItem.Text = "Timer 40"
        ' 
        ' Timer45ToolStripMenuItem
        ' 
        Timer45ToolStripMenuItem.CheckOnClick = True
        Timer45ToolStripMenuItem.Name = "Timer45ToolStripMenuItem"
        Timer45ToolStripMenuItem.Size = New Size(158, 26)
        Timer45ToolStripMenuItem.Text = "Timer 45"
        ' 
        ' Timer50ToolStripMenuItem
        ' 
        Timer50ToolStripMenuItem.CheckOnClick = True
        Timer50ToolStripMenuItem.Name = "Timer50ToolStripMenuItem"
        Timer50ToolStripMenuItem.Size = New Size(158, 26)
        Timer50ToolStripMenuItem.Text = "Timer 50"
        ' 
        ' Timer60ToolStripMenuItem
        ' 
        Timer60ToolStripMenuItem.CheckOnClick = True
        Timer60ToolStripMenuItem.Name = "Timer60ToolStripMenuItem"
        Timer60ToolStripMenuItem.Size = New Size(158, 26)
        Timer60ToolStripMenuItem.Text = "Timer 60"
        ' 
        ' Timer70ToolStripMenuItem
        ' 
        Timer70ToolStripMenuItem.CheckOnClick = True
        Timer70ToolStripMenuItem.Name = "Timer70ToolStripMenuItem"
        Timer70ToolStripMenuItem.Size = New Size(158, 26)
        Timer70ToolStripMenuItem.Text = "Timer 70"
        ' 
        ' Timer80ToolStripMenuItem
        ' 
        Timer80ToolStripMenuItem.CheckOnClick = True
        Timer80ToolStripMenuItem.Name = "Timer80ToolStripMenuItem"
        Timer80ToolStripMenuItem.Size = New Size(158, 26)
        Timer80ToolStripMenuItem.Text = "Timer 80"
        ' 
        ' Timer90ToolStripMenuItem
        ' 
        Timer90ToolStripMenuItem.CheckOnClick = True
        Timer90ToolStripMenuItem.Name = "Timer90ToolStripMenuItem"
        Timer90ToolStripMenuItem.Size = New Size(158, 26)
        Timer90ToolStripMenuItem.Text = "Timer 90"
        ' 
        ' Timer100ToolStripMenuItem
        ' 
        Timer100ToolStripMenuItem.CheckOnClick = True
        Timer100ToolStripMenuItem.Name = "Timer100ToolStripMenuItem"
        Timer100ToolStripMenuItem.Size = New Size(158, 26)
        Timer100ToolStripMenuItem.Text = "Timer 100"
        ' 
        ' StageToolStripMenuItem
        ' 
        StageToolStripMenuItem.DropDownItems.AddRange(New ToolStripItem() {Stage1ToolStripMenuItem, Stage2ToolStripMenuItem, Stage3ToolStripMenuItem, StageAllToolStripMenuItem})
        StageToolStripMenuItem.Name = "StageToolStripMenuItem"
        StageToolStripMenuItem.Size = New Size(141, 24)
        StageToolStripMenuItem.Text = "Stage"
        ' 
        ' Stage1ToolStripMenuItem
        ' 
        Stage1ToolStripMenuItem.CheckOnClick = True
        Stage1ToolStripMenuItem.Name = "Stage1ToolStripMenuItem"
        Stage1ToolStripMenuItem.Size = New Size(152, 26)
        Stage1ToolStripMenuItem.Text = "Stage 1"
        ' 
        ' Stage2ToolStripMenuItem
        ' 
        Stage2ToolStripMenuItem.CheckOnClick = True
        Stage2ToolStripMenuItem.Name = "Stage2ToolStripMenuItem"
        Stage2ToolStripMenuItem.Size = New Size(152, 26)
        Stage2ToolStripMenuItem.Text = "Stage 2"
        ' 
        ' Stage3ToolStripMenuItem
        ' 
        Stage3ToolStripMenuItem.CheckOnClick = True
        Stage3ToolStripMenuItem.Name = "Stage3ToolStripMenuItem"
        Stage3ToolStripMenuItem.Size = New Size(152, 26)
        Stage3ToolStripMenuItem.Text = "Stage 3"
        ' 
        ' StageAllToolStripMenuItem
        ' 
        StageAllToolStripMenuItem.CheckOnClick = True
        StageAllToolStripMenuItem.Name = "StageAllToolStripMenuItem"
        StageAllToolStripMenuItem.Size = New Size(152, 26)
        StageAllToolStripMenuItem.Text = "Stage All"
        ' 
        ' OptionToolStripMenuItem
        ' 
        OptionToolStripMenuItem.DropDownItems.AddRange(New ToolStripItem() {BgmToolStripMenuItem, GageToolStripMenuItem, DToolStripMenuItem, StopToolStripMenuItem, StaffRollToolStripMenuItem})
        OptionToolStripMenuItem.Name = "OptionToolStripMenuItem"
        OptionToolStripMenuItem.Size = New Size(141, 24)
        OptionToolStripMenuItem.Text = "Option"
        ' 
        ' BgmToolStripMenuItem
        ' 
        BgmToolStripMenuItem.Checked = True
        BgmToolStripMenuItem.CheckOnClick = True
        BgmToolStripMenuItem.Name = "BgmToolStripMenuItem"
        BgmToolStripMenuItem.Size = New Size(152, 26)
        BgmToolStripMenuItem.Text = "Bgm"
        ' 
        ' GageToolStripMenuItem
        ' 
        GageToolStripMenuItem.CheckOnClick = True
        GageToolStripMenuItem.Name = "GageToolStripMenuItem"
        GageToolStripMenuItem.Size = New Size(152, 26)
        GageToolStripMenuItem.Text = "Gage"
        ' 
        ' DToolStripMenuItem
        ' 
        DToolStripMenuItem.Checked = True
        DToolStripMenuItem.CheckOnClick = True
        DToolStripMenuItem.Name = "DToolStripMenuItem"
        DToolStripMenuItem.Size = New Size(152, 26)
        DToolStripMenuItem.Text = "2.1D"
        ' 
        ' StopToolStripMenuItem
        ' 
        StopToolStripMenuItem.CheckOnClick = True
        StopToolStripMenuItem.Name = "StopToolStripMenuItem"
        StopToolStripMenuItem.Size = New Size(152, 26)
        StopToolStripMenuItem.Text = "Stop"
        ' 
        ' StaffRollToolStripMenuItem
        ' 
        StaffRollToolStripMenuItem.Checked = True
        StaffRollToolStripMenuItem.CheckOnClick = True
        StaffRollToolStripMenuItem.Name = "StaffRollToolStripMenuItem"
        StaffRollToolStripMenuItem.Size = New Size(152, 26)
        StaffRollToolStripMenuItem.Text = "Staff Roll"
        ' 
        ' PlayStyleToolStripMenuItem
        ' 
        PlayStyleToolStripMenuItem.DropDownItems.AddRange(New ToolStripItem() {LockMarkToolStripMenuItem, LockLaserToolStripMenuItem, BladeCircleToolStripMenuItem, SpeedUpToolStripMenuItem, MutekiModeToolStripMenuItem, MousePlayToolStripMenuItem})
        PlayStyleToolStripMenuItem.Name = "PlayStyleToolStripMenuItem"
        PlayStyleToolStripMenuItem.Size = New Size(141, 24)
        PlayStyleToolStripMenuItem.Text = "PlayStyle"
        ' 
        ' LockMarkToolStripMenuItem
        ' 
        LockMarkToolStripMenuItem.Checked = True
        LockMarkToolStripMenuItem.CheckOnClick = True
        LockMarkToolStripMenuItem.Name = "LockMarkToolStripMenuItem"
        LockMarkToolStripMenuItem.Size = New Size(180, 26)
        LockMarkToolStripMenuItem.Text = "Lock Mark"
        ' 
        ' LockLaserToolStripMenuItem
        ' 
        LockLaserToolStripMenuItem.Checked = True
        LockLaserToolStripMenuItem.CheckOnClick = True
        LockLaserToolStripMenuItem.Name = "LockLaserToolStripMenuItem"
        LockLaserToolStripMenuItem.Size = New Size(180, 26)
        LockLaserToolStripMenuItem.Text = "Lock Laser"
        ' 
        ' BladeCircleToolStripMenuItem
        ' 
        BladeCircleToolStripMenuItem.Checked = True
        BladeCircleToolStripMenuItem.CheckOnClick = True
        BladeCircleToolStripMenuItem.Name = "BladeCircleToolStripMenuItem"
        BladeCircleToolStripMenuItem.Size = New Size(180, 26)
        BladeCircleToolStripMenuItem.Text = "Blade Circle"
        ' 
        ' SpeedUpToolStripMenuItem
        ' 
        SpeedUpToolStripMenuItem.Checked = True
        SpeedUpToolStripMenuItem.CheckOnClick = True
        SpeedUpToolStripMenuItem.Name = "SpeedUpToolStripMenuItem"
        SpeedUpToolStripMenuItem.Size = New Size(180, 26)
        SpeedUpToolStripMenuItem.Text = "Speed Up"
        ' 
        ' MutekiModeToolStripMenuItem
        ' 
        MutekiModeToolStripMenuItem.CheckOnClick = True
        MutekiModeToolStripMenuItem.Name = "MutekiModeToolStripMenuItem"
        MutekiModeToolStripMenuItem.Size = New Size(180, 26)
        MutekiModeToolStripMenuItem.Text = "Muteki Mode"
        ' 
        ' MousePlayToolStripMenuItem
        ' 
        MousePlayToolStripMenuItem.CheckOnClick = True
        MousePlayToolStripMenuItem.Name = "MousePlayToolStripMenuItem"
        MousePlayToolStripMenuItem.Size = New Size(180, 26)
        MousePlayToolStripMenuItem.Text = "Mouse Play"
        ' 
        ' ShotToolStripMenuItem
        ' 
        ShotToolStripMenuItem.DropDownItems.AddRange(New ToolStripItem() {ShotNo1ToolStripMenuItem, ShotNo2ToolStripMenuItem, ShotNo3ToolStripMenuItem, ShotNo4ToolStripMenuItem, ShotNo5ToolStripMenuItem, ShotNo6ToolStripMenuItem})
        ShotToolStripMenuItem.Name = "ShotToolStripMenuItem"
        ShotToolStripMenuItem.Size = New Size(141, 24)
        ShotToolStripMenuItem.Text = "Shot"
        ' 
        ' ShotNo1ToolStripMenuItem
        ' 
        ShotNo1ToolStripMenuItem.CheckOnClick = True
        ShotNo1ToolStripMenuItem.Name = "ShotNo1ToolStripMenuItem"
        ShotNo1ToolStripMenuItem.Size = New Size(158, 26)
        ShotNo1ToolStripMenuItem.Text = "Shot No 1"
        ' 
        ' ShotNo2ToolStripMenuItem
        ' 
        ShotNo2ToolStripMenuItem.CheckOnClick = True
        ShotNo2ToolStripMenuItem.Name = "ShotNo2ToolStripMenuItem"
        ShotNo2ToolStripMenuItem.Size = New Size(158, 26)
        ShotNo2ToolStripMenuItem.Text = "Shot No 2"
        ' 
        ' ShotNo3ToolStripMenuItem
        ' 
        ShotNo3ToolStripMenuItem.CheckOnClick = True
        ShotNo3ToolStripMenuItem.Name = "ShotNo3ToolStripMenuItem"
        ShotNo3ToolStripMenuItem.Size = New Size(158, 26)
        ShotNo3ToolStripMenuItem.Text = "Shot No 3"
        ' 
        ' ShotNo4ToolStripMenuItem
        ' 
        ShotNo4ToolStripMenuItem.CheckOnClick = True
        ShotNo4ToolStripMenuItem.Name = "ShotNo4ToolStripMenuItem"
        ShotNo4ToolStripMenuItem.Size = New Size(158, 26)
        ShotNo4ToolStripMenuItem.Text = "Shot No 4"
        ' 
        ' ShotNo5ToolStripMenuItem
        ' 
        ShotNo5ToolStripMenuItem.CheckOnClick = True
        ShotNo5ToolStripMenuItem.Name = "ShotNo5ToolStripMenuItem"
        ShotNo5ToolStripMenuItem.Size = New Size(158, 26)
        ShotNo5ToolStripMenuItem.Text = "Shot No 5"
        ' 
        ' ShotNo6ToolStripMenuItem
        ' 
        ShotNo6ToolStripMenuItem.CheckOnClick = True
        ShotNo6ToolStripMenuItem.Name = "ShotNo6ToolStripMenuItem"
        ShotNo6ToolStripMenuItem.Size = New Size(158, 26)
        ShotNo6ToolStripMenuItem.Text = "Shot No 6"
        ' 
        ' ScreenToolStripMenuItem
        ' 
        ScreenToolStripMenuItem.DropDownItems.AddRange(New ToolStripItem() {Screen440600ToolStripMenuItem, Screen528720ToolStripMenuItem, Screen564768ToolStripMenuItem})
        ScreenToolStripMenuItem.Name = "ScreenToolStripMenuItem"
        ScreenToolStripMenuItem.Size = New Size(141, 24)
        ScreenToolStripMenuItem.Text = "Screen"
        ' 
        ' Screen440600ToolStripMenuItem
        ' 
        Screen440600ToolStripMenuItem.CheckOnClick = True
        Screen440600ToolStripMenuItem.Name = "Screen440600ToolStripMenuItem"
        Screen440600ToolStripMenuItem.Size = New Size(231, 26)
        Screen440600ToolStripMenuItem.Text = "Screen 440 * 600 Dot"
        ' 
        ' Screen528720ToolStripMenuItem
        ' 
        Screen528720ToolStripMenuItem.CheckOnClick = True
        Screen528720ToolStripMenuItem.Name = "Screen528720ToolStripMenuItem"
        Screen528720ToolStripMenuItem.Size = New Size(231, 26)
        Screen528720ToolStripMenuItem.Text = "Screen 528 * 720 Dot"
        ' 
        ' Screen564768ToolStripMenuItem
        ' 
        Screen564768ToolStripMenuItem.CheckOnClick = True
        Screen564768ToolStripMenuItem.Name = "Screen564768ToolStripMenuItem"
        Screen564768ToolStripMenuItem.Size = New Size(231, 26)
        Screen564768ToolStripMenuItem.Text = "Screen 564 * 768 Dot"
        ' 
        ' AutoPlayToolStripMenuItem
        ' 
        AutoPlayToolStripMenuItem.DropDownItems.AddRange(New ToolStripItem() {AutoPlay1ToolStripMenuItem, AutoPlay2ToolStripMenuItem, AutoPlay3ToolStripMenuItem, AutoPlayOffToolStripMenuItem})
        AutoPlayToolStripMenuItem.Name = "AutoPlayToolStripMenuItem"
        AutoPlayToolStripMenuItem.Size = New Size(141, 24)
        AutoPlayToolStripMenuItem.Text = "Auto Play"
        ' 
        ' AutoPlay1ToolStripMenuItem
        ' 
        AutoPlay1ToolStripMenuItem.CheckOnClick = True
        AutoPlay1ToolStripMenuItem.Name = "AutoPlay1ToolStripMenuItem"
        AutoPlay1ToolStripMenuItem.Size = New Size(224, 26)
        AutoPlay1ToolStripMenuItem.Text = "Auto Play 1"
        ' 
        ' AutoPlay2ToolStripMenuItem
        ' 
        AutoPlay2ToolStripMenuItem.CheckOnClick = True
        AutoPlay2ToolStripMenuItem.Name = "AutoPlay2ToolStripMenuItem"
        AutoPlay2ToolStripMenuItem.Size = New Size(224, 26)
        AutoPlay2ToolStripMenuItem.Text = "Auto Play 2"
        ' 
        ' AutoPlay3ToolStripMenuItem
        ' 
        AutoPlay3ToolStripMenuItem.CheckOnClick = True
        AutoPlay3ToolStripMenuItem.Name = "AutoPlay3ToolStripMenuItem"
        AutoPlay3ToolStripMenuItem.Size = New Size(224, 26)
        AutoPlay3ToolStripMenuItem.Text = "Auto Play 3"
        ' 
        ' AutoPlayOffToolStripMenuItem
        ' 
        AutoPlayOffToolStripMenuItem.CheckOnClick = True
        AutoPlayOffToolStripMenuItem.Name = "AutoPlayOffToolStripMenuItem"
        AutoPlayOffToolStripMenuItem.Size = New Size(224, 26)
        AutoPlayOffToolStripMenuItem.Text = "Auto Play Off"
        ' 
        ' TitleBarToolStripMenuItem
        ' 
        TitleBarToolStripMenuItem.DropDownItems.AddRange(New ToolStripItem() {TitleBarOnToolStripMenuItem, TitleBarOffToolStripMenuItem})
        TitleBarToolStripMenuItem.Name = "TitleBarToolStripMenuItem"
        TitleBarToolStripMenuItem.Size = New Size(141, 24)
        TitleBarToolStripMenuItem.Text = "Title Bar"
        ' 
        ' TitleBarOnToolStripMenuItem
        ' 
        TitleBarOnToolStripMenuItem.CheckOnClick = True
        TitleBarOnToolStripMenuItem.Name = "TitleBarOnToolStripMenuItem"
        TitleBarOnToolStripMenuItem.Size = New Size(171, 26)
        TitleBarOnToolStripMenuItem.Text = "Title Bar On"
        ' 
        ' TitleBarOffToolStripMenuItem
        ' 
        TitleBarOffToolStripMenuItem.CheckOnClick = True
        TitleBarOffToolStripMenuItem.Name = "TitleBarOffToolStripMenuItem"
        TitleBarOffToolStripMenuItem.Size = New Size(171, 26)
        TitleBarOffToolStripMenuItem.Text = "Title Bar Off"
        ' 
        ' AboutToolStripMenuItem
        ' 
        AboutToolStripMenuItem.Name = "AboutToolStripMenuItem"
        AboutToolStripMenuItem.Size = New Size(141, 24)
        AboutToolStripMenuItem.Text = "About"
        ' 
        ' PicGameOverCg01
        ' 
        PicGameOverCg01.Location = New Point(291, 126)
        PicGameOverCg01.Name = "PicGameOverCg01"
        PicGameOverCg01.Size = New Size(17, 20)
        PicGameOverCg01.SizeMode = PictureBoxSizeMode.StretchImage
        PicGameOverCg01.TabIndex = 84
        PicGameOverCg01.TabStop = False
        PicGameOverCg01.Visible = False
        ' 
        ' PicJiki1_Blade_C_0_1
        ' 
        PicJiki1_Blade_C_0_1.Location = New Point(314, 126)
        PicJiki1_Blade_C_0_1.Name = "PicJiki1_Blade_C_0_1"
        PicJiki1_Blade_C_0_1.Size = New Size(16, 20)
        PicJiki1_Blade_C_0_1.SizeMode = PictureBoxSizeMode.StretchImage
        PicJiki1_Blade_C_0_1.TabIndex = 85
        PicJiki1_Blade_C_0_1.TabStop = False
        PicJiki1_Blade_C_0_1.Visible = False
        ' 
        ' PicStaffRollBana01
        ' 
        PicStaffRollBana01.Location = New Point(336, 126)
        PicStaffRollBana01.Name = "PicStaffRollBana01"
        PicStaffRollBana01.Size = New Size(17, 20)
        PicStaffRollBana01.SizeMode = PictureBoxSizeMode.StretchImage
        PicStaffRollBana01.TabIndex = 86
        PicStaffRollBana01.TabStop = False
        PicStaffRollBana01.Visible = False
        ' 
        ' Form1
        ' 
        AutoScaleDimensions = New SizeF(8F, 15F)
        AutoScaleMode = AutoScaleMode.Font
        ClientSize = New Size(438, 592)
        Controls.Add(PicStaffRollBana01)
        Controls.Add(PicJiki1_Blade_C_0_1)
        Controls.Add(PicGameOverCg01)
        Controls.Add(PicText_FBM_0_1)
        Controls.Add(PicText_FBM_0_0)
        Controls.Add(PicBack2_0_0_Arm1_2)
        Controls.Add(PicBack2_0_0_Arm1_1)
        Controls.Add(PicSzak_Hou_1_2_Val1_1)
        Controls.Add(PicSzak_Hou_1_2)
        Controls.Add(PicSzak_Hou_1_1)
        Controls.Add(PicThankYou1_1)
        Controls.Add(PicGameOver1_1)
        Controls.Add(PicText_GO_3_1)
        Controls.Add(PicText_GO_2_1)
        Controls.Add(PicText_GO_1_1)
        Controls.Add(PicZbak5bb)
        Controls.Add(PicNextStage1_2)
        Controls.Add(PicNextStage1_1)
        Controls.Add(PicGameStart1_1)
        Controls.Add(PicGameClear1_1)
        Controls.Add(PicWarning1_1)
        Controls.Add(PicRanking0_1)
        Controls.Add(PicKiroku0_1)
        Controls.Add(PicRbkCg2)
        Controls.Add(PicRbkCg1)
        Controls.Add(PicTekiB3_0_1_Tj1_1_Bkf1_4)
        Controls.Add(PicTekiB3_0_1_Tj1_1_Bkf1_3)
        Controls.Add(PicTekiB3_0_1_Tj1_1_Bkf1_2)
        Controls.Add(PicTekiB3_0_1_Tj1_1_Bkf1_1)
        Controls.Add(PicTekiB2_0_1_Tj1_1_Bkf1_3)
        Controls.Add(PicTekiB2_0_1_Tj1_1_Bkf1_2)
        Controls.Add(PicTekiB2_0_1_Tj1_1_Bkf1_1)
        Controls.Add(PicTekiB1_0_1_Tj1_1_Bkf1_2)
        Controls.Add(PicTekiB1_0_1_Tj1_1_Bkf1_1)
        Controls.Add(PicTekiB3_0_1_Tj1_1)
        Controls.Add(PicTekiB2_0_1_Tj1_1)
        Controls.Add(PicTekiB1_0_1_Tj1_1)
        Controls.Add(PicJbom1_1)
        Controls.Add(PicBbom3)
        Controls.Add(PicItem1_1)
        Controls.Add(PicVal5)
        Controls.Add(PicVal9)
        Controls.Add(PicVal503)
        Controls.Add(PicVal1)
        Controls.Add(PicVal504)
        Controls.Add(PicVal501)
        Controls.Add(PicTeki1_0_6)
        Controls.Add(PicTeki1_0_54)
        Controls.Add(PicTeki1_0_53)
        Controls.Add(PicTeki1_0_51)
        Controls.Add(PicTeki1_0_52)
        Controls.Add(PicTeki1_0_9)
        Controls.Add(PicTeki1_0_8)
        Controls.Add(PicTeki1_0_7)
        Controls.Add(PicTeki1_0_5)
        Controls.Add(PicTekiB3_0_1)
        Controls.Add(PicTekiB2_0_1)
        Controls.Add(PicTekiB1_0_1)
        Controls.Add(PicMyshot1ygr_s)
        Controls.Add(PicLockPanel1_2)
        Controls.Add(PicMyshot1ygy)
        Controls.Add(PicMyshot1ygb)
        Controls.Add(PicJ_L_1_1)
        Controls.Add(PicZbak6b)
        Controls.Add(PicZbak5b)
        Controls.Add(PicLockMk1_1)
        Controls.Add(PicTeki1_0_4)
        Controls.Add(PicTeki1_0_3)
        Controls.Add(PicTeki1_0_2)
        Controls.Add(PicTeki1_0_1)
        Controls.Add(PicFlw1_2)
        Controls.Add(PicFlw1_1)
        Controls.Add(PicFlw1_0)
        Controls.Add(PicFlwst1)
        Controls.Add(PicSflh1_2)
        Controls.Add(PicSflh1_1)
        Controls.Add(PicSflh1_0)
        Controls.Add(PicFlhst1)
        Controls.Add(PicMyshot1yg)
        Controls.Add(PicJiki1_1)
        Controls.Add(PicBack4_0_0)
        Controls.Add(PicBack3_0_0)
        Controls.Add(PicBack2_0_0)
        Controls.Add(PicBack1_0_0)
        Controls.Add(PicBack0_0_0)
        Controls.Add(PicTitle01)
        Controls.Add(PicOnScreen1)
        KeyPreview = True
        Name = "Form1"
        StartPosition = FormStartPosition.CenterScreen
        Text = "RAY BREAKER SF MECHANIC SHOOTING GAME VB2022 FENNEFEN GAME WORLD"
        CType(PicOnScreen1, ComponentModel.ISupportInitialize).EndInit()
        CType(PicTitle01, ComponentModel.ISupportInitialize).EndInit()
        CType(PicBack0_0_0, ComponentModel.ISupportInitialize).EndInit()
        CType(PicBack1_0_0, ComponentModel.ISupportInitialize).EndInit()
        CType(PicBack2_0_0, ComponentModel.ISupportInitialize).EndInit()
        CType(PicBack3_0_0, ComponentModel.ISupportInitialize).EndInit()
        CType(PicBack4_0_0, ComponentModel.ISupportInitialize).EndInit()
        CType(PicJiki1_1, ComponentModel.ISupportInitialize).EndInit()
        CType(PicMyshot1yg, ComponentModel.ISupportInitialize).EndInit()
        CType(PicFlhst1, ComponentModel.ISupportInitialize).EndInit()
        CType(PicSflh1_0, ComponentModel.ISupportInitialize).EndInit()
        CType(PicSflh1_1, ComponentModel.ISupportInitialize).EndInit()
        CType(PicSflh1_2, ComponentModel.ISupportInitialize).EndInit()
        CType(PicFlwst1, ComponentModel.ISupportInitialize).EndInit()
        CType(PicFlw1_0, ComponentModel.ISupportInitialize).EndInit()
        CType(PicFlw1_1, ComponentModel.ISupportInitialize).EndInit()
        CType(PicFlw1_2, ComponentModel.ISupportInitialize).EndInit()
        CType(PicTeki1_0_1, ComponentModel.ISupportInitialize).EndInit()
        CType(PicTeki1_0_2, ComponentModel.ISupportInitialize).EndInit()
        CType(PicTeki1_0_3, ComponentModel.ISupportInitialize).EndInit()
        CType(PicTeki1_0_4, ComponentModel.ISupportInitialize).EndInit()
        CType(PicLockMk1_1, ComponentModel.ISupportInitialize).EndInit()
        CType(PicZbak5b, ComponentModel.ISupportInitialize).EndInit()
        CType(PicZbak6b, ComponentModel.ISupportInitialize).EndInit()
        CType(PicJ_L_1_1, ComponentModel.ISupportInitialize).EndInit()
        CType(PicMyshot1ygb, ComponentModel.ISupportInitialize).EndInit()
        CType(PicMyshot1ygy, ComponentModel.ISupportInitialize).EndInit()
        CType(PicLockPanel1_2, ComponentModel.ISupportInitialize).EndInit()
        CType(PicMyshot1ygr_s, ComponentModel.ISupportInitialize).EndInit()
        CType(PicTekiB1_0_1, ComponentModel.ISupportInitialize).EndInit()
        CType(PicTekiB2_0_1, ComponentModel.ISupportInitialize).EndInit()
        CType(PicTekiB3_0_1, ComponentModel.ISupportInitialize).EndInit()
        CType(PicTeki1_0_5, ComponentModel.ISupportInitialize).EndInit()
        CType(PicTeki1_0_7, ComponentModel.ISupportInitialize).EndInit()
        CType(PicTeki1_0_8, ComponentModel.ISupportInitialize).EndInit()
        CType(PicTeki1_0_9, ComponentModel.ISupportInitialize).EndInit()
        CType(PicTeki1_0_52, ComponentModel.ISupportInitialize).EndInit()
        CType(PicTeki1_0_51, ComponentModel.ISupportInitialize).EndInit()
        CType(PicTeki1_0_53, ComponentModel.ISupportInitialize).EndInit()
        CType(PicTeki1_0_54, ComponentModel.ISupportInitialize).EndInit()
        CType(PicTeki1_0_6, ComponentModel.ISupportInitialize).EndInit()
        CType(PicVal501, ComponentModel.ISupportInitialize).EndInit()
        CType(PicVal504, ComponentModel.ISupportInitialize).EndInit()
        CType(PicVal1, ComponentModel.ISupportInitialize).EndInit()
        CType(PicVal503, ComponentModel.ISupportInitialize).EndInit()
        CType(PicVal9, ComponentModel.ISupportInitialize).EndInit()
        CType(PicVal5, ComponentModel.ISupportInitialize).EndInit()
        CType(PicItem1_1, ComponentModel.ISupportInitialize).EndInit()
        CType(PicBbom3, ComponentModel.ISupportInitialize).EndInit()
        CType(PicJbom1_1, ComponentModel.ISupportInitialize).EndInit()
        CType(PicTekiB1_0_1_Tj1_1, ComponentModel.ISupportInitialize).EndInit()
        CType(PicTekiB2_0_1_Tj1_1, ComponentModel.ISupportInitialize).EndInit()
        CType(PicTekiB3_0_1_Tj1_1, ComponentModel.ISupportInitialize).EndInit()
        CType(PicTekiB1_0_1_Tj1_1_Bkf1_1, ComponentModel.ISupportInitialize).EndInit()
        CType(PicTekiB1_0_1_Tj1_1_Bkf1_2, ComponentModel.ISupportInitialize).EndInit()
        CType(PicTekiB2_0_1_Tj1_1_Bkf1_1, ComponentModel.ISupportInitialize).EndInit()
        CType(PicTekiB2_0_1_Tj1_1_Bkf1_2, ComponentModel.ISupportInitialize).EndInit()
        CType(PicTekiB2_0_1_Tj1_1_Bkf1_3, ComponentModel.ISupportInitialize).EndInit()
        CType(PicTekiB3_0_1_Tj1_1_Bkf1_1, ComponentModel.ISupportInitialize).EndInit()
        CType(PicTekiB3_0_1_Tj1_1_Bkf1_2, ComponentModel.ISupportInitialize).EndInit()
        CType(PicTekiB3_0_1_Tj1_1_Bkf1_3, ComponentModel.ISupportInitialize).EndInit()
        CType(PicTekiB3_0_1_Tj1_1_Bkf1_4, ComponentModel.ISupportInitialize).EndInit()
        CType(PicRbkCg1, ComponentModel.ISupportInitialize).EndInit()
        CType(PicRbkCg2, ComponentModel.ISupportInitialize).EndInit()
        CType(PicKiroku0_1, ComponentModel.ISupportInitialize).EndInit()
        CType(PicRanking0_1, ComponentModel.ISupportInitialize).EndInit()
        CType(PicWarning1_1, ComponentModel.ISupportInitialize).EndInit()
        CType(PicGameClear1_1, ComponentModel.ISupportInitialize).EndInit()
        CType(PicGameStart1_1, ComponentModel.ISupportInitialize).EndInit()
        CType(PicNextStage1_1, ComponentModel.ISupportInitialize).EndInit()
        CType(PicNextStage1_2, ComponentModel.ISupportInitialize).EndInit()
        CType(PicZbak5bb, ComponentModel.ISupportInitialize).EndInit()
        CType(PicText_GO_1_1, ComponentModel.ISupportInitialize).EndInit()
        CType(PicText_GO_2_1, ComponentModel.ISupportInitialize).EndInit()
        CType(PicText_GO_3_1, ComponentModel.ISupportInitialize).EndInit()
        CType(PicGameOver1_1, ComponentModel.ISupportInitialize).EndInit()
        CType(PicThankYou1_1, ComponentModel.ISupportInitialize).EndInit()
        CType(PicSzak_Hou_1_1, ComponentModel.ISupportInitialize).EndInit()
        CType(PicSzak_Hou_1_2, ComponentModel.ISupportInitialize).EndInit()
        CType(PicSzak_Hou_1_2_Val1_1, ComponentModel.ISupportInitialize).EndInit()
        CType(PicBack2_0_0_Arm1_1, ComponentModel.ISupportInitialize).EndInit()
        CType(PicBack2_0_0_Arm1_2, ComponentModel.ISupportInitialize).EndInit()
        CType(PicText_FBM_0_0, ComponentModel.ISupportInitialize).EndInit()
        CType(PicText_FBM_0_1, ComponentModel.ISupportInitialize).EndInit()
        ContextMenuStrip1.ResumeLayout(False)
        CType(PicGameOverCg01, ComponentModel.ISupportInitialize).EndInit()
        CType(PicJiki1_Blade_C_0_1, ComponentModel.ISupportInitialize).EndInit()
        CType(PicStaffRollBana01, ComponentModel.ISupportInitialize).EndInit()
        ResumeLayout(False)
    End Sub

End Class
