Partial Class Form1
    Inherits System.Windows.Forms.Form

    'メモ: 以下のプロシージャは Windows フォーム デザイナで必要です。
    'Windows フォーム デザイナを使用して変更できます。  
    'コード エディタを使って変更しないでください。
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Form1))
        Me.lblCam_fs = New System.Windows.Forms.Label()
        Me.nudCam_fs = New System.Windows.Forms.NumericUpDown()
        Me.btmCamLive = New System.Windows.Forms.Button()
        Me.cbxCam6_Enable = New System.Windows.Forms.CheckBox()
        Me.cbxCam5_Enable = New System.Windows.Forms.CheckBox()
        Me.cbxCam4_Enable = New System.Windows.Forms.CheckBox()
        Me.cbxCam3_Enable = New System.Windows.Forms.CheckBox()
        Me.clbxDeviceList = New System.Windows.Forms.CheckedListBox()
        Me.lblTiTle_clbxFrame = New System.Windows.Forms.Label()
        Me.clbxFrame = New System.Windows.Forms.CheckedListBox()
        Me.lblRangeZoom = New System.Windows.Forms.Label()
        Me.lblRangeTilt = New System.Windows.Forms.Label()
        Me.lblRangeRoll = New System.Windows.Forms.Label()
        Me.lblRangePan = New System.Windows.Forms.Label()
        Me.lblRangeIris = New System.Windows.Forms.Label()
        Me.lblRangeFocus = New System.Windows.Forms.Label()
        Me.lblRangeExposure = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.nudZoomVal = New System.Windows.Forms.NumericUpDown()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.nudTiltVal = New System.Windows.Forms.NumericUpDown()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.nudRollVal = New System.Windows.Forms.NumericUpDown()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.nudPanVal = New System.Windows.Forms.NumericUpDown()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.nudIrisVal = New System.Windows.Forms.NumericUpDown()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.nudFocusVal = New System.Windows.Forms.NumericUpDown()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.NudExposureVal = New System.Windows.Forms.NumericUpDown()
        Me.cbxCam2_Enable = New System.Windows.Forms.CheckBox()
        Me.cbxCam1_Enable = New System.Windows.Forms.CheckBox()
        Me.Timer2 = New System.Windows.Forms.Timer(Me.components)
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.rbtn_3x3 = New System.Windows.Forms.RadioButton()
        Me.rbtn_1x1 = New System.Windows.Forms.RadioButton()
        Me.rbtn_2x1 = New System.Windows.Forms.RadioButton()
        Me.rbtn_2x2 = New System.Windows.Forms.RadioButton()
        Me.rbtn_3x2 = New System.Windows.Forms.RadioButton()
        Me.pnlLayout = New System.Windows.Forms.Panel()
        Me.btnCam9Layout = New System.Windows.Forms.Button()
        Me.btnCam8Layout = New System.Windows.Forms.Button()
        Me.btnCam7Layout = New System.Windows.Forms.Button()
        Me.btnCam1Layout = New System.Windows.Forms.Button()
        Me.btnCam2Layout = New System.Windows.Forms.Button()
        Me.btnCam6Layout = New System.Windows.Forms.Button()
        Me.btnCam3Layout = New System.Windows.Forms.Button()
        Me.btnCam5Layout = New System.Windows.Forms.Button()
        Me.btnCam4Layout = New System.Windows.Forms.Button()
        Me.pnlCamList = New System.Windows.Forms.Panel()
        Me.Label37 = New System.Windows.Forms.Label()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.lblCamExeTime_total = New System.Windows.Forms.Label()
        Me.lblCamExeTime_1 = New System.Windows.Forms.Label()
        Me.gbxVideoDevice = New System.Windows.Forms.GroupBox()
        Me.TabControl1 = New System.Windows.Forms.TabControl()
        Me.TabPage1 = New System.Windows.Forms.TabPage()
        Me.tbarZoom = New System.Windows.Forms.TrackBar()
        Me.tbarExposure = New System.Windows.Forms.TrackBar()
        Me.tbarTilt = New System.Windows.Forms.TrackBar()
        Me.tbarFocus = New System.Windows.Forms.TrackBar()
        Me.tbarRoll = New System.Windows.Forms.TrackBar()
        Me.tbarIris = New System.Windows.Forms.TrackBar()
        Me.tbarPan = New System.Windows.Forms.TrackBar()
        Me.TabPage2 = New System.Windows.Forms.TabPage()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.cbxCam9_Enable = New System.Windows.Forms.CheckBox()
        Me.cbxCam8_Enable = New System.Windows.Forms.CheckBox()
        Me.cbxCam7_Enable = New System.Windows.Forms.CheckBox()
        Me.cbxSaveImg9 = New System.Windows.Forms.CheckBox()
        Me.cbxSaveImg8 = New System.Windows.Forms.CheckBox()
        Me.cbxSaveImg7 = New System.Windows.Forms.CheckBox()
        Me.cbxSaveImg6 = New System.Windows.Forms.CheckBox()
        Me.cbxSaveImg5 = New System.Windows.Forms.CheckBox()
        Me.cbxSaveImg1 = New System.Windows.Forms.CheckBox()
        Me.cbxSaveImg2 = New System.Windows.Forms.CheckBox()
        Me.cbxSaveImg3 = New System.Windows.Forms.CheckBox()
        Me.cbxSaveImg4 = New System.Windows.Forms.CheckBox()
        Me.lblMes = New System.Windows.Forms.Label()
        Me.GroupBox4 = New System.Windows.Forms.GroupBox()
        Me.rbtnSaveFileType_Jpg = New System.Windows.Forms.RadioButton()
        Me.rbtnSaveFileTYpe_TIF = New System.Windows.Forms.RadioButton()
        Me.rbtnSaveFileType_PNG = New System.Windows.Forms.RadioButton()
        Me.btnDelFile = New System.Windows.Forms.Button()
        Me.btnSaveImg = New System.Windows.Forms.Button()
        Me.numSaveImgFileNum = New System.Windows.Forms.NumericUpDown()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.Button4 = New System.Windows.Forms.Button()
        Me.gbxFilterColor = New System.Windows.Forms.GroupBox()
        Me.lblMes_FilterColor = New System.Windows.Forms.Label()
        Me.nudFileNo_FilterColor = New System.Windows.Forms.NumericUpDown()
        Me.btnFilterParaReset = New System.Windows.Forms.Button()
        Me.Label32 = New System.Windows.Forms.Label()
        Me.Label33 = New System.Windows.Forms.Label()
        Me.tbarFilterContrast = New System.Windows.Forms.TrackBar()
        Me.lblFilter_scVal = New System.Windows.Forms.Label()
        Me.tbarFilterGamma = New System.Windows.Forms.TrackBar()
        Me.tbarFilter_sc = New System.Windows.Forms.TrackBar()
        Me.Label29 = New System.Windows.Forms.Label()
        Me.lblBrightnessVal = New System.Windows.Forms.Label()
        Me.Label30 = New System.Windows.Forms.Label()
        Me.lblContrastVal = New System.Windows.Forms.Label()
        Me.tbarBrightness = New System.Windows.Forms.TrackBar()
        Me.lblGammaVal = New System.Windows.Forms.Label()
        Me.Label31 = New System.Windows.Forms.Label()
        Me.gbxTriming = New System.Windows.Forms.GroupBox()
        Me.lblMes_triming = New System.Windows.Forms.Label()
        Me.nudFileNo_Filter = New System.Windows.Forms.NumericUpDown()
        Me.Button2 = New System.Windows.Forms.Button()
        Me.Label34 = New System.Windows.Forms.Label()
        Me.Button3 = New System.Windows.Forms.Button()
        Me.gbxFilterGray = New System.Windows.Forms.GroupBox()
        Me.Label46 = New System.Windows.Forms.Label()
        Me.nudFilter_Singma = New System.Windows.Forms.NumericUpDown()
        Me.lblMes_FilterGray = New System.Windows.Forms.Label()
        Me.nudFileNo_Filter_ = New System.Windows.Forms.NumericUpDown()
        Me.Label39 = New System.Windows.Forms.Label()
        Me.rbtnfilter_Non = New System.Windows.Forms.RadioButton()
        Me.gbxPara_BTxxx = New System.Windows.Forms.GroupBox()
        Me.rbtnBT601 = New System.Windows.Forms.RadioButton()
        Me.rbtnBT709 = New System.Windows.Forms.RadioButton()
        Me.Label27 = New System.Windows.Forms.Label()
        Me.nudFilter_Threshold = New System.Windows.Forms.NumericUpDown()
        Me.rbtnFilter_thres = New System.Windows.Forms.RadioButton()
        Me.Label26 = New System.Windows.Forms.Label()
        Me.nudFilter_ThLo = New System.Windows.Forms.NumericUpDown()
        Me.nudFilters_ThHigh = New System.Windows.Forms.Label()
        Me.nudFilter_ThHi = New System.Windows.Forms.NumericUpDown()
        Me.rbtnFilter_edge = New System.Windows.Forms.RadioButton()
        Me.rbtnFilter_Gray = New System.Windows.Forms.RadioButton()
        Me.gbxMakeAviTimeStamp = New System.Windows.Forms.GroupBox()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.rbtnTimeStamp_LD = New System.Windows.Forms.RadioButton()
        Me.rbtnTimeStamp_NON = New System.Windows.Forms.RadioButton()
        Me.rbtnTimeStamp_LU = New System.Windows.Forms.RadioButton()
        Me.lbxCol_TimeStamp = New System.Windows.Forms.ListBox()
        Me.Label25 = New System.Windows.Forms.Label()
        Me.Label24 = New System.Windows.Forms.Label()
        Me.nudSize_TimeStamp = New System.Windows.Forms.NumericUpDown()
        Me.gbxMakeAviZoom = New System.Windows.Forms.GroupBox()
        Me.lbzMakeAvi_ZoomMode = New System.Windows.Forms.ListBox()
        Me.倍率 = New System.Windows.Forms.Label()
        Me.Label23 = New System.Windows.Forms.Label()
        Me.nudMakeAviZoom = New System.Windows.Forms.NumericUpDown()
        Me.nudAviFramRate = New System.Windows.Forms.NumericUpDown()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.gbxMakeAvi = New System.Windows.Forms.GroupBox()
        Me.Label45 = New System.Windows.Forms.Label()
        Me.nudMakeAvi_SizeLimit = New System.Windows.Forms.NumericUpDown()
        Me.Label40 = New System.Windows.Forms.Label()
        Me.lblMesMakeAvi = New System.Windows.Forms.Label()
        Me.nudStartFile = New System.Windows.Forms.NumericUpDown()
        Me.nudEndFile = New System.Windows.Forms.NumericUpDown()
        Me.Label20 = New System.Windows.Forms.Label()
        Me.nudStep_MakeAvi = New System.Windows.Forms.NumericUpDown()
        Me.Label21 = New System.Windows.Forms.Label()
        Me.pbarMakeAvi = New System.Windows.Forms.ProgressBar()
        Me.Label22 = New System.Windows.Forms.Label()
        Me.btnMakeAvi = New System.Windows.Forms.Button()
        Me.gbxSelectFolderCam = New System.Windows.Forms.GroupBox()
        Me.GroupBox5 = New System.Windows.Forms.GroupBox()
        Me.rbtnExtentionJPG_MakeAvi = New System.Windows.Forms.RadioButton()
        Me.rbtnExtentionTIF_MakeAvi = New System.Windows.Forms.RadioButton()
        Me.rbtnExtentionPNG_MakeAvi = New System.Windows.Forms.RadioButton()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.nudCamFolderNo = New System.Windows.Forms.NumericUpDown()
        Me.ToolStrip1 = New System.Windows.Forms.ToolStrip()
        Me.tsddGetImg = New System.Windows.Forms.ToolStripDropDownButton()
        Me.tsmGatImg = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsmGetImg_Triming = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsddMakeMovi = New System.Windows.Forms.ToolStripDropDownButton()
        Me.tsmMakeAviTriming = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsmMakeAviPropetr = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsmMakeAviFiletrGary = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsmMakeAviExe = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripLabel3 = New System.Windows.Forms.ToolStripLabel()
        Me.tsddbSystemSetting = New System.Windows.Forms.ToolStripDropDownButton()
        Me.環境設定ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.カメラ情報ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.pnlExeTime = New System.Windows.Forms.Panel()
        Me.pnlLayoutMain = New System.Windows.Forms.Panel()
        Me.gbxGatImg = New System.Windows.Forms.GroupBox()
        Me.lblMes_GatImg = New System.Windows.Forms.Label()
        Me.pnlTrimingMonitor = New System.Windows.Forms.Panel()
        Me.btnTriming_Monitor_Reset = New System.Windows.Forms.Button()
        Me.rbtnMultiDisp_Ch3 = New System.Windows.Forms.RadioButton()
        Me.rbtnMultiDisp_Ch2 = New System.Windows.Forms.RadioButton()
        Me.rbtnMultiDisp_Ch1 = New System.Windows.Forms.RadioButton()
        Me.Label38 = New System.Windows.Forms.Label()
        Me.lblTrimingMonitor_Mes = New System.Windows.Forms.Label()
        Me.gbxTrimingMonitor = New System.Windows.Forms.GroupBox()
        Me.lblTrimingMonitor = New System.Windows.Forms.Label()
        Me.lblTrimingMonitor_size = New System.Windows.Forms.Label()
        Me.lblTrimingMonitor_pos = New System.Windows.Forms.Label()
        Me.lblTrimingMonitor_size_Title = New System.Windows.Forms.Label()
        Me.lblTrimingMonitor_pos_Title = New System.Windows.Forms.Label()
        Me.cbxTriming_Monitor = New System.Windows.Forms.CheckBox()
        Me.nudMulitiDisp = New System.Windows.Forms.NumericUpDown()
        Me.btnTriming_Monitor = New System.Windows.Forms.Button()
        Me.nudCamNoMulitiDisp = New System.Windows.Forms.NumericUpDown()
        Me.Label36 = New System.Windows.Forms.Label()
        Me.Label35 = New System.Windows.Forms.Label()
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.gbxGatAvi = New System.Windows.Forms.GroupBox()
        Me.Label43 = New System.Windows.Forms.Label()
        Me.lbxResolutionAVI = New System.Windows.Forms.ListBox()
        Me.lblGatAvi_Mes = New System.Windows.Forms.Label()
        Me.Label42 = New System.Windows.Forms.Label()
        Me.nudSaveAvi_FrameRate = New System.Windows.Forms.NumericUpDown()
        Me.nudSaveAvi_time = New System.Windows.Forms.NumericUpDown()
        Me.Label41 = New System.Windows.Forms.Label()
        Me.btnSaveAvi_live = New System.Windows.Forms.Button()
        Me.gbxSystemsetting = New System.Windows.Forms.GroupBox()
        Me.GroupBox3 = New System.Windows.Forms.GroupBox()
        Me.cbxDel_AVI = New System.Windows.Forms.CheckBox()
        Me.cbxDel_JPG = New System.Windows.Forms.CheckBox()
        Me.cbxDel_PNG = New System.Windows.Forms.CheckBox()
        Me.cbxDel_TIFF = New System.Windows.Forms.CheckBox()
        Me.GroupBox8 = New System.Windows.Forms.GroupBox()
        Me.lblSystemsetting = New System.Windows.Forms.Label()
        Me.btnSetting_FolderPath = New System.Windows.Forms.Button()
        Me.GroupBox7 = New System.Windows.Forms.GroupBox()
        Me.Label44 = New System.Windows.Forms.Label()
        Me.nudSaveMax = New System.Windows.Forms.NumericUpDown()
        Me.cbxDelFile_auto = New System.Windows.Forms.CheckBox()
        Me.lblMes_setting = New System.Windows.Forms.Label()
        Me.GroupBox6 = New System.Windows.Forms.GroupBox()
        Me.FolderBrowserDialog1 = New System.Windows.Forms.FolderBrowserDialog()
        Me.gbxInfoCamList = New System.Windows.Forms.GroupBox()
        Me.tbxInfoCamList = New System.Windows.Forms.TextBox()
        Me.Timer3 = New System.Windows.Forms.Timer(Me.components)
        CType(Me.nudCam_fs, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nudZoomVal, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nudTiltVal, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nudRollVal, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nudPanVal, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nudIrisVal, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nudFocusVal, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NudExposureVal, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox1.SuspendLayout()
        Me.pnlCamList.SuspendLayout()
        Me.Panel2.SuspendLayout()
        Me.gbxVideoDevice.SuspendLayout()
        Me.TabControl1.SuspendLayout()
        Me.TabPage1.SuspendLayout()
        CType(Me.tbarZoom, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.tbarExposure, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.tbarTilt, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.tbarFocus, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.tbarRoll, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.tbarIris, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.tbarPan, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabPage2.SuspendLayout()
        Me.GroupBox4.SuspendLayout()
        CType(Me.numSaveImgFileNum, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.gbxFilterColor.SuspendLayout()
        CType(Me.nudFileNo_FilterColor, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.tbarFilterContrast, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.tbarFilterGamma, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.tbarFilter_sc, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.tbarBrightness, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.gbxTriming.SuspendLayout()
        CType(Me.nudFileNo_Filter, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.gbxFilterGray.SuspendLayout()
        CType(Me.nudFilter_Singma, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nudFileNo_Filter_, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.gbxPara_BTxxx.SuspendLayout()
        CType(Me.nudFilter_Threshold, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nudFilter_ThLo, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nudFilter_ThHi, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.gbxMakeAviTimeStamp.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        CType(Me.nudSize_TimeStamp, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.gbxMakeAviZoom.SuspendLayout()
        CType(Me.nudMakeAviZoom, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nudAviFramRate, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.gbxMakeAvi.SuspendLayout()
        CType(Me.nudMakeAvi_SizeLimit, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nudStartFile, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nudEndFile, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nudStep_MakeAvi, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.gbxSelectFolderCam.SuspendLayout()
        Me.GroupBox5.SuspendLayout()
        CType(Me.nudCamFolderNo, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.ToolStrip1.SuspendLayout()
        Me.pnlExeTime.SuspendLayout()
        Me.pnlLayoutMain.SuspendLayout()
        Me.gbxGatImg.SuspendLayout()
        Me.pnlTrimingMonitor.SuspendLayout()
        Me.gbxTrimingMonitor.SuspendLayout()
        CType(Me.nudMulitiDisp, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nudCamNoMulitiDisp, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.gbxGatAvi.SuspendLayout()
        CType(Me.nudSaveAvi_FrameRate, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nudSaveAvi_time, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.gbxSystemsetting.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        Me.GroupBox8.SuspendLayout()
        Me.GroupBox7.SuspendLayout()
        CType(Me.nudSaveMax, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox6.SuspendLayout()
        Me.gbxInfoCamList.SuspendLayout()
        Me.SuspendLayout()
        '
        'lblCam_fs
        '
        Me.lblCam_fs.AutoSize = True
        Me.lblCam_fs.Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblCam_fs.ForeColor = System.Drawing.SystemColors.HighlightText
        Me.lblCam_fs.Location = New System.Drawing.Point(13, 81)
        Me.lblCam_fs.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblCam_fs.Name = "lblCam_fs"
        Me.lblCam_fs.Size = New System.Drawing.Size(68, 13)
        Me.lblCam_fs.TabIndex = 79
        Me.lblCam_fs.Text = "フレーム/秒"
        '
        'nudCam_fs
        '
        Me.nudCam_fs.BackColor = System.Drawing.SystemColors.ControlDark
        Me.nudCam_fs.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.nudCam_fs.ForeColor = System.Drawing.SystemColors.HighlightText
        Me.nudCam_fs.Location = New System.Drawing.Point(11, 101)
        Me.nudCam_fs.Margin = New System.Windows.Forms.Padding(4)
        Me.nudCam_fs.Maximum = New Decimal(New Integer() {30, 0, 0, 0})
        Me.nudCam_fs.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.nudCam_fs.Name = "nudCam_fs"
        Me.nudCam_fs.Size = New System.Drawing.Size(59, 23)
        Me.nudCam_fs.TabIndex = 78
        Me.nudCam_fs.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.nudCam_fs.Value = New Decimal(New Integer() {5, 0, 0, 0})
        '
        'btmCamLive
        '
        Me.btmCamLive.BackColor = System.Drawing.SystemColors.ControlLight
        Me.btmCamLive.Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.btmCamLive.ForeColor = System.Drawing.SystemColors.ControlText
        Me.btmCamLive.Location = New System.Drawing.Point(328, 11)
        Me.btmCamLive.Name = "btmCamLive"
        Me.btmCamLive.Size = New System.Drawing.Size(80, 31)
        Me.btmCamLive.TabIndex = 88
        Me.btmCamLive.Text = "ライブ開始"
        Me.btmCamLive.UseVisualStyleBackColor = False
        '
        'cbxCam6_Enable
        '
        Me.cbxCam6_Enable.AutoSize = True
        Me.cbxCam6_Enable.BackColor = System.Drawing.SystemColors.Control
        Me.cbxCam6_Enable.Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cbxCam6_Enable.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cbxCam6_Enable.Location = New System.Drawing.Point(1407, 55)
        Me.cbxCam6_Enable.Name = "cbxCam6_Enable"
        Me.cbxCam6_Enable.Size = New System.Drawing.Size(54, 17)
        Me.cbxCam6_Enable.TabIndex = 132
        Me.cbxCam6_Enable.Text = "ライブ"
        Me.cbxCam6_Enable.UseVisualStyleBackColor = False
        '
        'cbxCam5_Enable
        '
        Me.cbxCam5_Enable.AutoSize = True
        Me.cbxCam5_Enable.BackColor = System.Drawing.SystemColors.Control
        Me.cbxCam5_Enable.Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cbxCam5_Enable.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cbxCam5_Enable.Location = New System.Drawing.Point(1353, 55)
        Me.cbxCam5_Enable.Name = "cbxCam5_Enable"
        Me.cbxCam5_Enable.Size = New System.Drawing.Size(54, 17)
        Me.cbxCam5_Enable.TabIndex = 130
        Me.cbxCam5_Enable.Text = "ライブ"
        Me.cbxCam5_Enable.UseVisualStyleBackColor = False
        '
        'cbxCam4_Enable
        '
        Me.cbxCam4_Enable.AutoSize = True
        Me.cbxCam4_Enable.BackColor = System.Drawing.SystemColors.Control
        Me.cbxCam4_Enable.Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cbxCam4_Enable.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cbxCam4_Enable.Location = New System.Drawing.Point(1298, 55)
        Me.cbxCam4_Enable.Name = "cbxCam4_Enable"
        Me.cbxCam4_Enable.Size = New System.Drawing.Size(54, 17)
        Me.cbxCam4_Enable.TabIndex = 89
        Me.cbxCam4_Enable.Text = "ライブ"
        Me.cbxCam4_Enable.UseVisualStyleBackColor = False
        '
        'cbxCam3_Enable
        '
        Me.cbxCam3_Enable.AutoSize = True
        Me.cbxCam3_Enable.BackColor = System.Drawing.SystemColors.Control
        Me.cbxCam3_Enable.Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cbxCam3_Enable.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cbxCam3_Enable.Location = New System.Drawing.Point(1407, 30)
        Me.cbxCam3_Enable.Name = "cbxCam3_Enable"
        Me.cbxCam3_Enable.Size = New System.Drawing.Size(54, 17)
        Me.cbxCam3_Enable.TabIndex = 82
        Me.cbxCam3_Enable.Text = "ライブ"
        Me.cbxCam3_Enable.UseVisualStyleBackColor = False
        '
        'clbxDeviceList
        '
        Me.clbxDeviceList.BackColor = System.Drawing.SystemColors.ControlDark
        Me.clbxDeviceList.ForeColor = System.Drawing.SystemColors.HighlightText
        Me.clbxDeviceList.FormattingEnabled = True
        Me.clbxDeviceList.Location = New System.Drawing.Point(3, 21)
        Me.clbxDeviceList.Name = "clbxDeviceList"
        Me.clbxDeviceList.Size = New System.Drawing.Size(424, 228)
        Me.clbxDeviceList.TabIndex = 128
        '
        'lblTiTle_clbxFrame
        '
        Me.lblTiTle_clbxFrame.AutoSize = True
        Me.lblTiTle_clbxFrame.BackColor = System.Drawing.SystemColors.ControlDark
        Me.lblTiTle_clbxFrame.Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblTiTle_clbxFrame.ForeColor = System.Drawing.SystemColors.HighlightText
        Me.lblTiTle_clbxFrame.Location = New System.Drawing.Point(303, 15)
        Me.lblTiTle_clbxFrame.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblTiTle_clbxFrame.Name = "lblTiTle_clbxFrame"
        Me.lblTiTle_clbxFrame.Size = New System.Drawing.Size(58, 13)
        Me.lblTiTle_clbxFrame.TabIndex = 125
        Me.lblTiTle_clbxFrame.Text = "Exposure"
        '
        'clbxFrame
        '
        Me.clbxFrame.BackColor = System.Drawing.SystemColors.ControlDark
        Me.clbxFrame.ForeColor = System.Drawing.SystemColors.Control
        Me.clbxFrame.FormattingEnabled = True
        Me.clbxFrame.Location = New System.Drawing.Point(291, 38)
        Me.clbxFrame.Name = "clbxFrame"
        Me.clbxFrame.Size = New System.Drawing.Size(232, 270)
        Me.clbxFrame.TabIndex = 124
        '
        'lblRangeZoom
        '
        Me.lblRangeZoom.AutoSize = True
        Me.lblRangeZoom.BackColor = System.Drawing.SystemColors.ControlDark
        Me.lblRangeZoom.Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblRangeZoom.ForeColor = System.Drawing.SystemColors.HighlightText
        Me.lblRangeZoom.Location = New System.Drawing.Point(152, 231)
        Me.lblRangeZoom.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblRangeZoom.Name = "lblRangeZoom"
        Me.lblRangeZoom.Size = New System.Drawing.Size(38, 13)
        Me.lblRangeZoom.TabIndex = 123
        Me.lblRangeZoom.Text = "Zoom"
        '
        'lblRangeTilt
        '
        Me.lblRangeTilt.AutoSize = True
        Me.lblRangeTilt.BackColor = System.Drawing.SystemColors.ControlDark
        Me.lblRangeTilt.Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblRangeTilt.ForeColor = System.Drawing.SystemColors.HighlightText
        Me.lblRangeTilt.Location = New System.Drawing.Point(152, 200)
        Me.lblRangeTilt.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblRangeTilt.Name = "lblRangeTilt"
        Me.lblRangeTilt.Size = New System.Drawing.Size(26, 13)
        Me.lblRangeTilt.TabIndex = 122
        Me.lblRangeTilt.Text = "Tilt"
        '
        'lblRangeRoll
        '
        Me.lblRangeRoll.AutoSize = True
        Me.lblRangeRoll.BackColor = System.Drawing.SystemColors.ControlDark
        Me.lblRangeRoll.Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblRangeRoll.ForeColor = System.Drawing.SystemColors.HighlightText
        Me.lblRangeRoll.Location = New System.Drawing.Point(152, 164)
        Me.lblRangeRoll.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblRangeRoll.Name = "lblRangeRoll"
        Me.lblRangeRoll.Size = New System.Drawing.Size(28, 13)
        Me.lblRangeRoll.TabIndex = 121
        Me.lblRangeRoll.Text = "Roll"
        '
        'lblRangePan
        '
        Me.lblRangePan.AutoSize = True
        Me.lblRangePan.BackColor = System.Drawing.SystemColors.ControlDark
        Me.lblRangePan.Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblRangePan.ForeColor = System.Drawing.SystemColors.HighlightText
        Me.lblRangePan.Location = New System.Drawing.Point(152, 128)
        Me.lblRangePan.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblRangePan.Name = "lblRangePan"
        Me.lblRangePan.Size = New System.Drawing.Size(28, 13)
        Me.lblRangePan.TabIndex = 120
        Me.lblRangePan.Text = "Pan"
        '
        'lblRangeIris
        '
        Me.lblRangeIris.AutoSize = True
        Me.lblRangeIris.BackColor = System.Drawing.SystemColors.ControlDark
        Me.lblRangeIris.Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblRangeIris.ForeColor = System.Drawing.SystemColors.HighlightText
        Me.lblRangeIris.Location = New System.Drawing.Point(152, 87)
        Me.lblRangeIris.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblRangeIris.Name = "lblRangeIris"
        Me.lblRangeIris.Size = New System.Drawing.Size(24, 13)
        Me.lblRangeIris.TabIndex = 119
        Me.lblRangeIris.Text = "Iris"
        '
        'lblRangeFocus
        '
        Me.lblRangeFocus.AutoSize = True
        Me.lblRangeFocus.BackColor = System.Drawing.SystemColors.ControlDark
        Me.lblRangeFocus.Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblRangeFocus.ForeColor = System.Drawing.SystemColors.HighlightText
        Me.lblRangeFocus.Location = New System.Drawing.Point(152, 53)
        Me.lblRangeFocus.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblRangeFocus.Name = "lblRangeFocus"
        Me.lblRangeFocus.Size = New System.Drawing.Size(41, 13)
        Me.lblRangeFocus.TabIndex = 118
        Me.lblRangeFocus.Text = "Focus"
        '
        'lblRangeExposure
        '
        Me.lblRangeExposure.AutoSize = True
        Me.lblRangeExposure.BackColor = System.Drawing.SystemColors.ControlDark
        Me.lblRangeExposure.Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblRangeExposure.ForeColor = System.Drawing.SystemColors.HighlightText
        Me.lblRangeExposure.Location = New System.Drawing.Point(152, 20)
        Me.lblRangeExposure.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblRangeExposure.Name = "lblRangeExposure"
        Me.lblRangeExposure.Size = New System.Drawing.Size(58, 13)
        Me.lblRangeExposure.TabIndex = 117
        Me.lblRangeExposure.Text = "Exposure"
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.BackColor = System.Drawing.SystemColors.ControlDark
        Me.Label8.Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label8.ForeColor = System.Drawing.SystemColors.HighlightText
        Me.Label8.Location = New System.Drawing.Point(8, 227)
        Me.Label8.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(38, 13)
        Me.Label8.TabIndex = 115
        Me.Label8.Text = "Zoom"
        '
        'nudZoomVal
        '
        Me.nudZoomVal.BackColor = System.Drawing.SystemColors.ControlDark
        Me.nudZoomVal.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.nudZoomVal.ForeColor = System.Drawing.SystemColors.HighlightText
        Me.nudZoomVal.Location = New System.Drawing.Point(84, 226)
        Me.nudZoomVal.Margin = New System.Windows.Forms.Padding(4)
        Me.nudZoomVal.Maximum = New Decimal(New Integer() {1, 0, 0, -2147483648})
        Me.nudZoomVal.Minimum = New Decimal(New Integer() {13, 0, 0, -2147483648})
        Me.nudZoomVal.Name = "nudZoomVal"
        Me.nudZoomVal.Size = New System.Drawing.Size(60, 23)
        Me.nudZoomVal.TabIndex = 114
        Me.nudZoomVal.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.nudZoomVal.Value = New Decimal(New Integer() {6, 0, 0, -2147483648})
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.BackColor = System.Drawing.SystemColors.ControlDark
        Me.Label7.Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label7.ForeColor = System.Drawing.SystemColors.HighlightText
        Me.Label7.Location = New System.Drawing.Point(8, 192)
        Me.Label7.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(26, 13)
        Me.Label7.TabIndex = 113
        Me.Label7.Text = "Tilt"
        '
        'nudTiltVal
        '
        Me.nudTiltVal.BackColor = System.Drawing.SystemColors.ControlDark
        Me.nudTiltVal.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.nudTiltVal.ForeColor = System.Drawing.SystemColors.HighlightText
        Me.nudTiltVal.Location = New System.Drawing.Point(85, 192)
        Me.nudTiltVal.Margin = New System.Windows.Forms.Padding(4)
        Me.nudTiltVal.Maximum = New Decimal(New Integer() {1, 0, 0, -2147483648})
        Me.nudTiltVal.Minimum = New Decimal(New Integer() {13, 0, 0, -2147483648})
        Me.nudTiltVal.Name = "nudTiltVal"
        Me.nudTiltVal.Size = New System.Drawing.Size(60, 23)
        Me.nudTiltVal.TabIndex = 112
        Me.nudTiltVal.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.nudTiltVal.Value = New Decimal(New Integer() {6, 0, 0, -2147483648})
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.BackColor = System.Drawing.SystemColors.ControlDark
        Me.Label6.Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label6.ForeColor = System.Drawing.SystemColors.HighlightText
        Me.Label6.Location = New System.Drawing.Point(8, 157)
        Me.Label6.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(28, 13)
        Me.Label6.TabIndex = 111
        Me.Label6.Text = "Roll"
        '
        'nudRollVal
        '
        Me.nudRollVal.BackColor = System.Drawing.SystemColors.ControlDark
        Me.nudRollVal.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.nudRollVal.ForeColor = System.Drawing.SystemColors.HighlightText
        Me.nudRollVal.Location = New System.Drawing.Point(85, 156)
        Me.nudRollVal.Margin = New System.Windows.Forms.Padding(4)
        Me.nudRollVal.Maximum = New Decimal(New Integer() {1, 0, 0, -2147483648})
        Me.nudRollVal.Minimum = New Decimal(New Integer() {13, 0, 0, -2147483648})
        Me.nudRollVal.Name = "nudRollVal"
        Me.nudRollVal.Size = New System.Drawing.Size(60, 23)
        Me.nudRollVal.TabIndex = 110
        Me.nudRollVal.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.nudRollVal.Value = New Decimal(New Integer() {6, 0, 0, -2147483648})
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.BackColor = System.Drawing.SystemColors.ControlDark
        Me.Label5.Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label5.ForeColor = System.Drawing.SystemColors.HighlightText
        Me.Label5.Location = New System.Drawing.Point(7, 120)
        Me.Label5.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(28, 13)
        Me.Label5.TabIndex = 109
        Me.Label5.Text = "Pan"
        '
        'nudPanVal
        '
        Me.nudPanVal.BackColor = System.Drawing.SystemColors.ControlDark
        Me.nudPanVal.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.nudPanVal.ForeColor = System.Drawing.SystemColors.HighlightText
        Me.nudPanVal.Location = New System.Drawing.Point(85, 120)
        Me.nudPanVal.Margin = New System.Windows.Forms.Padding(4)
        Me.nudPanVal.Maximum = New Decimal(New Integer() {1, 0, 0, -2147483648})
        Me.nudPanVal.Minimum = New Decimal(New Integer() {13, 0, 0, -2147483648})
        Me.nudPanVal.Name = "nudPanVal"
        Me.nudPanVal.Size = New System.Drawing.Size(60, 23)
        Me.nudPanVal.TabIndex = 108
        Me.nudPanVal.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.nudPanVal.Value = New Decimal(New Integer() {6, 0, 0, -2147483648})
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.BackColor = System.Drawing.SystemColors.ControlDark
        Me.Label4.Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label4.ForeColor = System.Drawing.SystemColors.HighlightText
        Me.Label4.Location = New System.Drawing.Point(7, 88)
        Me.Label4.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(24, 13)
        Me.Label4.TabIndex = 107
        Me.Label4.Text = "Iris"
        '
        'nudIrisVal
        '
        Me.nudIrisVal.BackColor = System.Drawing.SystemColors.ControlDark
        Me.nudIrisVal.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.nudIrisVal.ForeColor = System.Drawing.SystemColors.HighlightText
        Me.nudIrisVal.Location = New System.Drawing.Point(85, 82)
        Me.nudIrisVal.Margin = New System.Windows.Forms.Padding(4)
        Me.nudIrisVal.Maximum = New Decimal(New Integer() {1, 0, 0, -2147483648})
        Me.nudIrisVal.Minimum = New Decimal(New Integer() {13, 0, 0, -2147483648})
        Me.nudIrisVal.Name = "nudIrisVal"
        Me.nudIrisVal.Size = New System.Drawing.Size(60, 23)
        Me.nudIrisVal.TabIndex = 106
        Me.nudIrisVal.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.nudIrisVal.Value = New Decimal(New Integer() {6, 0, 0, -2147483648})
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.BackColor = System.Drawing.SystemColors.ControlDark
        Me.Label3.Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label3.ForeColor = System.Drawing.SystemColors.HighlightText
        Me.Label3.Location = New System.Drawing.Point(7, 50)
        Me.Label3.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(41, 13)
        Me.Label3.TabIndex = 105
        Me.Label3.Text = "Focus"
        '
        'nudFocusVal
        '
        Me.nudFocusVal.BackColor = System.Drawing.SystemColors.ControlDark
        Me.nudFocusVal.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.nudFocusVal.ForeColor = System.Drawing.SystemColors.HighlightText
        Me.nudFocusVal.Location = New System.Drawing.Point(85, 45)
        Me.nudFocusVal.Margin = New System.Windows.Forms.Padding(4)
        Me.nudFocusVal.Maximum = New Decimal(New Integer() {1, 0, 0, -2147483648})
        Me.nudFocusVal.Minimum = New Decimal(New Integer() {13, 0, 0, -2147483648})
        Me.nudFocusVal.Name = "nudFocusVal"
        Me.nudFocusVal.Size = New System.Drawing.Size(60, 23)
        Me.nudFocusVal.TabIndex = 104
        Me.nudFocusVal.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.nudFocusVal.Value = New Decimal(New Integer() {6, 0, 0, -2147483648})
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.BackColor = System.Drawing.SystemColors.ControlDark
        Me.Label2.Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label2.ForeColor = System.Drawing.SystemColors.HighlightText
        Me.Label2.Location = New System.Drawing.Point(7, 17)
        Me.Label2.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(58, 13)
        Me.Label2.TabIndex = 103
        Me.Label2.Text = "Exposure"
        '
        'NudExposureVal
        '
        Me.NudExposureVal.BackColor = System.Drawing.SystemColors.ControlDark
        Me.NudExposureVal.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.NudExposureVal.ForeColor = System.Drawing.SystemColors.HighlightText
        Me.NudExposureVal.Location = New System.Drawing.Point(85, 12)
        Me.NudExposureVal.Margin = New System.Windows.Forms.Padding(4)
        Me.NudExposureVal.Maximum = New Decimal(New Integer() {1, 0, 0, -2147483648})
        Me.NudExposureVal.Minimum = New Decimal(New Integer() {13, 0, 0, -2147483648})
        Me.NudExposureVal.Name = "NudExposureVal"
        Me.NudExposureVal.Size = New System.Drawing.Size(60, 23)
        Me.NudExposureVal.TabIndex = 102
        Me.NudExposureVal.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.NudExposureVal.Value = New Decimal(New Integer() {6, 0, 0, -2147483648})
        '
        'cbxCam2_Enable
        '
        Me.cbxCam2_Enable.AutoSize = True
        Me.cbxCam2_Enable.BackColor = System.Drawing.SystemColors.Control
        Me.cbxCam2_Enable.Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cbxCam2_Enable.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cbxCam2_Enable.Location = New System.Drawing.Point(1353, 31)
        Me.cbxCam2_Enable.Name = "cbxCam2_Enable"
        Me.cbxCam2_Enable.Size = New System.Drawing.Size(54, 17)
        Me.cbxCam2_Enable.TabIndex = 81
        Me.cbxCam2_Enable.Text = "ライブ"
        Me.cbxCam2_Enable.UseVisualStyleBackColor = False
        '
        'cbxCam1_Enable
        '
        Me.cbxCam1_Enable.AutoSize = True
        Me.cbxCam1_Enable.BackColor = System.Drawing.SystemColors.Control
        Me.cbxCam1_Enable.Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cbxCam1_Enable.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cbxCam1_Enable.Location = New System.Drawing.Point(1298, 31)
        Me.cbxCam1_Enable.Name = "cbxCam1_Enable"
        Me.cbxCam1_Enable.Size = New System.Drawing.Size(54, 17)
        Me.cbxCam1_Enable.TabIndex = 80
        Me.cbxCam1_Enable.Text = "ライブ"
        Me.cbxCam1_Enable.UseVisualStyleBackColor = False
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.rbtn_3x3)
        Me.GroupBox1.Controls.Add(Me.rbtn_1x1)
        Me.GroupBox1.Controls.Add(Me.rbtn_2x1)
        Me.GroupBox1.Controls.Add(Me.rbtn_2x2)
        Me.GroupBox1.Controls.Add(Me.rbtn_3x2)
        Me.GroupBox1.Controls.Add(Me.btmCamLive)
        Me.GroupBox1.ForeColor = System.Drawing.SystemColors.HighlightText
        Me.GroupBox1.Location = New System.Drawing.Point(5, 228)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(423, 46)
        Me.GroupBox1.TabIndex = 100
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "レイアウト(横✕縦)"
        '
        'rbtn_3x3
        '
        Me.rbtn_3x3.AutoSize = True
        Me.rbtn_3x3.ForeColor = System.Drawing.SystemColors.HighlightText
        Me.rbtn_3x3.Location = New System.Drawing.Point(234, 18)
        Me.rbtn_3x3.Name = "rbtn_3x3"
        Me.rbtn_3x3.Size = New System.Drawing.Size(51, 16)
        Me.rbtn_3x3.TabIndex = 4
        Me.rbtn_3x3.TabStop = True
        Me.rbtn_3x3.Text = "３×３"
        Me.rbtn_3x3.UseVisualStyleBackColor = True
        '
        'rbtn_1x1
        '
        Me.rbtn_1x1.AutoSize = True
        Me.rbtn_1x1.ForeColor = System.Drawing.SystemColors.HighlightText
        Me.rbtn_1x1.Location = New System.Drawing.Point(6, 18)
        Me.rbtn_1x1.Name = "rbtn_1x1"
        Me.rbtn_1x1.Size = New System.Drawing.Size(51, 16)
        Me.rbtn_1x1.TabIndex = 0
        Me.rbtn_1x1.TabStop = True
        Me.rbtn_1x1.Text = "１×１"
        Me.rbtn_1x1.UseVisualStyleBackColor = True
        '
        'rbtn_2x1
        '
        Me.rbtn_2x1.AutoSize = True
        Me.rbtn_2x1.ForeColor = System.Drawing.SystemColors.HighlightText
        Me.rbtn_2x1.Location = New System.Drawing.Point(63, 18)
        Me.rbtn_2x1.Name = "rbtn_2x1"
        Me.rbtn_2x1.Size = New System.Drawing.Size(51, 16)
        Me.rbtn_2x1.TabIndex = 1
        Me.rbtn_2x1.TabStop = True
        Me.rbtn_2x1.Text = "２×１"
        Me.rbtn_2x1.UseVisualStyleBackColor = True
        '
        'rbtn_2x2
        '
        Me.rbtn_2x2.AutoSize = True
        Me.rbtn_2x2.ForeColor = System.Drawing.SystemColors.HighlightText
        Me.rbtn_2x2.Location = New System.Drawing.Point(120, 18)
        Me.rbtn_2x2.Name = "rbtn_2x2"
        Me.rbtn_2x2.Size = New System.Drawing.Size(51, 16)
        Me.rbtn_2x2.TabIndex = 2
        Me.rbtn_2x2.TabStop = True
        Me.rbtn_2x2.Text = "２×２"
        Me.rbtn_2x2.UseVisualStyleBackColor = True
        '
        'rbtn_3x2
        '
        Me.rbtn_3x2.AutoSize = True
        Me.rbtn_3x2.ForeColor = System.Drawing.SystemColors.HighlightText
        Me.rbtn_3x2.Location = New System.Drawing.Point(177, 18)
        Me.rbtn_3x2.Name = "rbtn_3x2"
        Me.rbtn_3x2.Size = New System.Drawing.Size(51, 16)
        Me.rbtn_3x2.TabIndex = 3
        Me.rbtn_3x2.TabStop = True
        Me.rbtn_3x2.Text = "３×２"
        Me.rbtn_3x2.UseVisualStyleBackColor = True
        '
        'pnlLayout
        '
        Me.pnlLayout.Location = New System.Drawing.Point(3, 8)
        Me.pnlLayout.Name = "pnlLayout"
        Me.pnlLayout.Size = New System.Drawing.Size(420, 225)
        Me.pnlLayout.TabIndex = 99
        '
        'btnCam9Layout
        '
        Me.btnCam9Layout.BackColor = System.Drawing.SystemColors.ControlLight
        Me.btnCam9Layout.Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.btnCam9Layout.ForeColor = System.Drawing.SystemColors.ControlText
        Me.btnCam9Layout.Location = New System.Drawing.Point(1464, 186)
        Me.btnCam9Layout.Name = "btnCam9Layout"
        Me.btnCam9Layout.Size = New System.Drawing.Size(77, 31)
        Me.btnCam9Layout.TabIndex = 99
        Me.btnCam9Layout.Text = "表示９"
        Me.btnCam9Layout.UseVisualStyleBackColor = False
        '
        'btnCam8Layout
        '
        Me.btnCam8Layout.BackColor = System.Drawing.SystemColors.ControlLight
        Me.btnCam8Layout.Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.btnCam8Layout.ForeColor = System.Drawing.SystemColors.ControlText
        Me.btnCam8Layout.Location = New System.Drawing.Point(1381, 186)
        Me.btnCam8Layout.Name = "btnCam8Layout"
        Me.btnCam8Layout.Size = New System.Drawing.Size(77, 31)
        Me.btnCam8Layout.TabIndex = 98
        Me.btnCam8Layout.Text = "表示６"
        Me.btnCam8Layout.UseVisualStyleBackColor = False
        '
        'btnCam7Layout
        '
        Me.btnCam7Layout.BackColor = System.Drawing.SystemColors.ControlLight
        Me.btnCam7Layout.Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.btnCam7Layout.ForeColor = System.Drawing.SystemColors.ControlText
        Me.btnCam7Layout.Location = New System.Drawing.Point(1298, 186)
        Me.btnCam7Layout.Name = "btnCam7Layout"
        Me.btnCam7Layout.Size = New System.Drawing.Size(77, 31)
        Me.btnCam7Layout.TabIndex = 97
        Me.btnCam7Layout.Text = "表示５"
        Me.btnCam7Layout.UseVisualStyleBackColor = False
        '
        'btnCam1Layout
        '
        Me.btnCam1Layout.BackColor = System.Drawing.SystemColors.ControlLight
        Me.btnCam1Layout.Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.btnCam1Layout.ForeColor = System.Drawing.SystemColors.ControlText
        Me.btnCam1Layout.Location = New System.Drawing.Point(1298, 112)
        Me.btnCam1Layout.Name = "btnCam1Layout"
        Me.btnCam1Layout.Size = New System.Drawing.Size(77, 31)
        Me.btnCam1Layout.TabIndex = 91
        Me.btnCam1Layout.Text = "表示１"
        Me.btnCam1Layout.UseVisualStyleBackColor = False
        '
        'btnCam2Layout
        '
        Me.btnCam2Layout.BackColor = System.Drawing.SystemColors.ControlLight
        Me.btnCam2Layout.Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.btnCam2Layout.ForeColor = System.Drawing.SystemColors.ControlText
        Me.btnCam2Layout.Location = New System.Drawing.Point(1381, 112)
        Me.btnCam2Layout.Name = "btnCam2Layout"
        Me.btnCam2Layout.Size = New System.Drawing.Size(77, 31)
        Me.btnCam2Layout.TabIndex = 92
        Me.btnCam2Layout.Text = "表示２"
        Me.btnCam2Layout.UseVisualStyleBackColor = False
        '
        'btnCam6Layout
        '
        Me.btnCam6Layout.BackColor = System.Drawing.SystemColors.ControlLight
        Me.btnCam6Layout.Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.btnCam6Layout.ForeColor = System.Drawing.SystemColors.ControlText
        Me.btnCam6Layout.Location = New System.Drawing.Point(1464, 149)
        Me.btnCam6Layout.Name = "btnCam6Layout"
        Me.btnCam6Layout.Size = New System.Drawing.Size(77, 31)
        Me.btnCam6Layout.TabIndex = 96
        Me.btnCam6Layout.Text = "表示６"
        Me.btnCam6Layout.UseVisualStyleBackColor = False
        '
        'btnCam3Layout
        '
        Me.btnCam3Layout.BackColor = System.Drawing.SystemColors.ControlLight
        Me.btnCam3Layout.Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.btnCam3Layout.ForeColor = System.Drawing.SystemColors.ControlText
        Me.btnCam3Layout.Location = New System.Drawing.Point(1464, 112)
        Me.btnCam3Layout.Name = "btnCam3Layout"
        Me.btnCam3Layout.Size = New System.Drawing.Size(77, 31)
        Me.btnCam3Layout.TabIndex = 93
        Me.btnCam3Layout.Text = "表示３"
        Me.btnCam3Layout.UseVisualStyleBackColor = False
        '
        'btnCam5Layout
        '
        Me.btnCam5Layout.BackColor = System.Drawing.SystemColors.ControlLight
        Me.btnCam5Layout.Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.btnCam5Layout.ForeColor = System.Drawing.SystemColors.ControlText
        Me.btnCam5Layout.Location = New System.Drawing.Point(1381, 149)
        Me.btnCam5Layout.Name = "btnCam5Layout"
        Me.btnCam5Layout.Size = New System.Drawing.Size(77, 31)
        Me.btnCam5Layout.TabIndex = 95
        Me.btnCam5Layout.Text = "表示５"
        Me.btnCam5Layout.UseVisualStyleBackColor = False
        '
        'btnCam4Layout
        '
        Me.btnCam4Layout.BackColor = System.Drawing.SystemColors.ControlLight
        Me.btnCam4Layout.Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.btnCam4Layout.ForeColor = System.Drawing.SystemColors.ControlText
        Me.btnCam4Layout.Location = New System.Drawing.Point(1298, 149)
        Me.btnCam4Layout.Name = "btnCam4Layout"
        Me.btnCam4Layout.Size = New System.Drawing.Size(77, 31)
        Me.btnCam4Layout.TabIndex = 94
        Me.btnCam4Layout.Text = "表示４"
        Me.btnCam4Layout.UseVisualStyleBackColor = False
        '
        'pnlCamList
        '
        Me.pnlCamList.BackColor = System.Drawing.SystemColors.ControlDark
        Me.pnlCamList.Controls.Add(Me.Label37)
        Me.pnlCamList.Controls.Add(Me.clbxDeviceList)
        Me.pnlCamList.Location = New System.Drawing.Point(1231, 595)
        Me.pnlCamList.Name = "pnlCamList"
        Me.pnlCamList.Size = New System.Drawing.Size(430, 266)
        Me.pnlCamList.TabIndex = 130
        '
        'Label37
        '
        Me.Label37.AutoSize = True
        Me.Label37.BackColor = System.Drawing.SystemColors.ControlDark
        Me.Label37.Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label37.ForeColor = System.Drawing.SystemColors.HighlightText
        Me.Label37.Location = New System.Drawing.Point(4, 5)
        Me.Label37.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label37.Name = "Label37"
        Me.Label37.Size = New System.Drawing.Size(61, 13)
        Me.Label37.TabIndex = 129
        Me.Label37.Text = "カメラリスト"
        '
        'Panel2
        '
        Me.Panel2.Controls.Add(Me.Label17)
        Me.Panel2.Controls.Add(Me.Label16)
        Me.Panel2.Controls.Add(Me.lblCamExeTime_total)
        Me.Panel2.Controls.Add(Me.lblCamExeTime_1)
        Me.Panel2.Location = New System.Drawing.Point(4, 23)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(156, 139)
        Me.Panel2.TabIndex = 157
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.Location = New System.Drawing.Point(81, 233)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(65, 12)
        Me.Label17.TabIndex = 157
        Me.Label17.Text = "mSec/Fram"
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.ForeColor = System.Drawing.SystemColors.HighlightText
        Me.Label16.Location = New System.Drawing.Point(3, 6)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(89, 12)
        Me.Label16.TabIndex = 156
        Me.Label16.Text = "処理時間(mSec)"
        '
        'lblCamExeTime_total
        '
        Me.lblCamExeTime_total.AutoSize = True
        Me.lblCamExeTime_total.Location = New System.Drawing.Point(3, 233)
        Me.lblCamExeTime_total.Name = "lblCamExeTime_total"
        Me.lblCamExeTime_total.Size = New System.Drawing.Size(62, 12)
        Me.lblCamExeTime_total.TabIndex = 153
        Me.lblCamExeTime_total.Text = "mSec/Cam"
        '
        'lblCamExeTime_1
        '
        Me.lblCamExeTime_1.AutoSize = True
        Me.lblCamExeTime_1.Location = New System.Drawing.Point(3, 254)
        Me.lblCamExeTime_1.Name = "lblCamExeTime_1"
        Me.lblCamExeTime_1.Size = New System.Drawing.Size(65, 12)
        Me.lblCamExeTime_1.TabIndex = 154
        Me.lblCamExeTime_1.Text = "mSec/Fram"
        '
        'gbxVideoDevice
        '
        Me.gbxVideoDevice.Controls.Add(Me.TabControl1)
        Me.gbxVideoDevice.Controls.Add(Me.lblTiTle_clbxFrame)
        Me.gbxVideoDevice.Controls.Add(Me.clbxFrame)
        Me.gbxVideoDevice.ForeColor = System.Drawing.SystemColors.HighlightText
        Me.gbxVideoDevice.Location = New System.Drawing.Point(1333, 246)
        Me.gbxVideoDevice.Name = "gbxVideoDevice"
        Me.gbxVideoDevice.Size = New System.Drawing.Size(544, 325)
        Me.gbxVideoDevice.TabIndex = 136
        Me.gbxVideoDevice.TabStop = False
        Me.gbxVideoDevice.Text = "VideoDeviceName"
        '
        'TabControl1
        '
        Me.TabControl1.Controls.Add(Me.TabPage1)
        Me.TabControl1.Controls.Add(Me.TabPage2)
        Me.TabControl1.Location = New System.Drawing.Point(5, 18)
        Me.TabControl1.Name = "TabControl1"
        Me.TabControl1.SelectedIndex = 0
        Me.TabControl1.Size = New System.Drawing.Size(283, 290)
        Me.TabControl1.TabIndex = 148
        '
        'TabPage1
        '
        Me.TabPage1.BackColor = System.Drawing.SystemColors.ControlDark
        Me.TabPage1.Controls.Add(Me.tbarZoom)
        Me.TabPage1.Controls.Add(Me.tbarExposure)
        Me.TabPage1.Controls.Add(Me.Label2)
        Me.TabPage1.Controls.Add(Me.Label3)
        Me.TabPage1.Controls.Add(Me.tbarTilt)
        Me.TabPage1.Controls.Add(Me.Label8)
        Me.TabPage1.Controls.Add(Me.tbarFocus)
        Me.TabPage1.Controls.Add(Me.Label4)
        Me.TabPage1.Controls.Add(Me.tbarRoll)
        Me.TabPage1.Controls.Add(Me.Label7)
        Me.TabPage1.Controls.Add(Me.tbarIris)
        Me.TabPage1.Controls.Add(Me.Label5)
        Me.TabPage1.Controls.Add(Me.tbarPan)
        Me.TabPage1.Controls.Add(Me.Label6)
        Me.TabPage1.Location = New System.Drawing.Point(4, 22)
        Me.TabPage1.Name = "TabPage1"
        Me.TabPage1.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage1.Size = New System.Drawing.Size(275, 264)
        Me.TabPage1.TabIndex = 0
        Me.TabPage1.Text = "Bar"
        '
        'tbarZoom
        '
        Me.tbarZoom.AutoSize = False
        Me.tbarZoom.Location = New System.Drawing.Point(102, 223)
        Me.tbarZoom.Name = "tbarZoom"
        Me.tbarZoom.Size = New System.Drawing.Size(129, 35)
        Me.tbarZoom.TabIndex = 132
        '
        'tbarExposure
        '
        Me.tbarExposure.AutoSize = False
        Me.tbarExposure.Location = New System.Drawing.Point(102, 7)
        Me.tbarExposure.Name = "tbarExposure"
        Me.tbarExposure.Size = New System.Drawing.Size(129, 35)
        Me.tbarExposure.TabIndex = 126
        '
        'tbarTilt
        '
        Me.tbarTilt.AutoSize = False
        Me.tbarTilt.Location = New System.Drawing.Point(102, 187)
        Me.tbarTilt.Name = "tbarTilt"
        Me.tbarTilt.Size = New System.Drawing.Size(129, 35)
        Me.tbarTilt.TabIndex = 131
        '
        'tbarFocus
        '
        Me.tbarFocus.AutoSize = False
        Me.tbarFocus.Location = New System.Drawing.Point(102, 43)
        Me.tbarFocus.Name = "tbarFocus"
        Me.tbarFocus.Size = New System.Drawing.Size(129, 35)
        Me.tbarFocus.TabIndex = 127
        '
        'tbarRoll
        '
        Me.tbarRoll.AutoSize = False
        Me.tbarRoll.Location = New System.Drawing.Point(102, 151)
        Me.tbarRoll.Name = "tbarRoll"
        Me.tbarRoll.Size = New System.Drawing.Size(129, 35)
        Me.tbarRoll.TabIndex = 130
        '
        'tbarIris
        '
        Me.tbarIris.AutoSize = False
        Me.tbarIris.Location = New System.Drawing.Point(102, 79)
        Me.tbarIris.Name = "tbarIris"
        Me.tbarIris.Size = New System.Drawing.Size(129, 35)
        Me.tbarIris.TabIndex = 128
        '
        'tbarPan
        '
        Me.tbarPan.AutoSize = False
        Me.tbarPan.Location = New System.Drawing.Point(102, 115)
        Me.tbarPan.Name = "tbarPan"
        Me.tbarPan.Size = New System.Drawing.Size(129, 35)
        Me.tbarPan.TabIndex = 129
        '
        'TabPage2
        '
        Me.TabPage2.BackColor = System.Drawing.SystemColors.ControlDark
        Me.TabPage2.Controls.Add(Me.Label1)
        Me.TabPage2.Controls.Add(Me.Label9)
        Me.TabPage2.Controls.Add(Me.Label10)
        Me.TabPage2.Controls.Add(Me.Label11)
        Me.TabPage2.Controls.Add(Me.Label12)
        Me.TabPage2.Controls.Add(Me.Label13)
        Me.TabPage2.Controls.Add(Me.Label14)
        Me.TabPage2.Controls.Add(Me.NudExposureVal)
        Me.TabPage2.Controls.Add(Me.lblRangeFocus)
        Me.TabPage2.Controls.Add(Me.nudIrisVal)
        Me.TabPage2.Controls.Add(Me.lblRangeZoom)
        Me.TabPage2.Controls.Add(Me.lblRangePan)
        Me.TabPage2.Controls.Add(Me.nudRollVal)
        Me.TabPage2.Controls.Add(Me.nudZoomVal)
        Me.TabPage2.Controls.Add(Me.nudTiltVal)
        Me.TabPage2.Controls.Add(Me.lblRangeRoll)
        Me.TabPage2.Controls.Add(Me.lblRangeExposure)
        Me.TabPage2.Controls.Add(Me.lblRangeIris)
        Me.TabPage2.Controls.Add(Me.lblRangeTilt)
        Me.TabPage2.Controls.Add(Me.nudPanVal)
        Me.TabPage2.Controls.Add(Me.nudFocusVal)
        Me.TabPage2.Location = New System.Drawing.Point(4, 22)
        Me.TabPage2.Name = "TabPage2"
        Me.TabPage2.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage2.Size = New System.Drawing.Size(275, 264)
        Me.TabPage2.TabIndex = 1
        Me.TabPage2.Text = "Value"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.BackColor = System.Drawing.SystemColors.ControlDark
        Me.Label1.Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label1.ForeColor = System.Drawing.SystemColors.HighlightText
        Me.Label1.Location = New System.Drawing.Point(7, 17)
        Me.Label1.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(58, 13)
        Me.Label1.TabIndex = 124
        Me.Label1.Text = "Exposure"
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.BackColor = System.Drawing.SystemColors.ControlDark
        Me.Label9.Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label9.ForeColor = System.Drawing.SystemColors.HighlightText
        Me.Label9.Location = New System.Drawing.Point(7, 50)
        Me.Label9.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(41, 13)
        Me.Label9.TabIndex = 125
        Me.Label9.Text = "Focus"
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.BackColor = System.Drawing.SystemColors.ControlDark
        Me.Label10.Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label10.ForeColor = System.Drawing.SystemColors.HighlightText
        Me.Label10.Location = New System.Drawing.Point(8, 227)
        Me.Label10.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(38, 13)
        Me.Label10.TabIndex = 130
        Me.Label10.Text = "Zoom"
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.BackColor = System.Drawing.SystemColors.ControlDark
        Me.Label11.Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label11.ForeColor = System.Drawing.SystemColors.HighlightText
        Me.Label11.Location = New System.Drawing.Point(7, 88)
        Me.Label11.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(24, 13)
        Me.Label11.TabIndex = 126
        Me.Label11.Text = "Iris"
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.BackColor = System.Drawing.SystemColors.ControlDark
        Me.Label12.Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label12.ForeColor = System.Drawing.SystemColors.HighlightText
        Me.Label12.Location = New System.Drawing.Point(8, 192)
        Me.Label12.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(26, 13)
        Me.Label12.TabIndex = 129
        Me.Label12.Text = "Tilt"
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.BackColor = System.Drawing.SystemColors.ControlDark
        Me.Label13.Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label13.ForeColor = System.Drawing.SystemColors.HighlightText
        Me.Label13.Location = New System.Drawing.Point(7, 120)
        Me.Label13.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(28, 13)
        Me.Label13.TabIndex = 127
        Me.Label13.Text = "Pan"
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.BackColor = System.Drawing.SystemColors.ControlDark
        Me.Label14.Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label14.ForeColor = System.Drawing.SystemColors.HighlightText
        Me.Label14.Location = New System.Drawing.Point(8, 157)
        Me.Label14.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(28, 13)
        Me.Label14.TabIndex = 128
        Me.Label14.Text = "Roll"
        '
        'cbxCam9_Enable
        '
        Me.cbxCam9_Enable.AutoSize = True
        Me.cbxCam9_Enable.BackColor = System.Drawing.SystemColors.Control
        Me.cbxCam9_Enable.Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cbxCam9_Enable.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cbxCam9_Enable.Location = New System.Drawing.Point(1407, 80)
        Me.cbxCam9_Enable.Name = "cbxCam9_Enable"
        Me.cbxCam9_Enable.Size = New System.Drawing.Size(54, 17)
        Me.cbxCam9_Enable.TabIndex = 135
        Me.cbxCam9_Enable.Text = "ライブ"
        Me.cbxCam9_Enable.UseVisualStyleBackColor = False
        '
        'cbxCam8_Enable
        '
        Me.cbxCam8_Enable.AutoSize = True
        Me.cbxCam8_Enable.BackColor = System.Drawing.SystemColors.Control
        Me.cbxCam8_Enable.Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cbxCam8_Enable.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cbxCam8_Enable.Location = New System.Drawing.Point(1353, 80)
        Me.cbxCam8_Enable.Name = "cbxCam8_Enable"
        Me.cbxCam8_Enable.Size = New System.Drawing.Size(54, 17)
        Me.cbxCam8_Enable.TabIndex = 134
        Me.cbxCam8_Enable.Text = "ライブ"
        Me.cbxCam8_Enable.UseVisualStyleBackColor = False
        '
        'cbxCam7_Enable
        '
        Me.cbxCam7_Enable.AutoSize = True
        Me.cbxCam7_Enable.BackColor = System.Drawing.SystemColors.Control
        Me.cbxCam7_Enable.Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cbxCam7_Enable.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cbxCam7_Enable.Location = New System.Drawing.Point(1298, 80)
        Me.cbxCam7_Enable.Name = "cbxCam7_Enable"
        Me.cbxCam7_Enable.Size = New System.Drawing.Size(54, 17)
        Me.cbxCam7_Enable.TabIndex = 133
        Me.cbxCam7_Enable.Text = "ライブ"
        Me.cbxCam7_Enable.UseVisualStyleBackColor = False
        '
        'cbxSaveImg9
        '
        Me.cbxSaveImg9.AutoSize = True
        Me.cbxSaveImg9.BackColor = System.Drawing.SystemColors.Control
        Me.cbxSaveImg9.Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cbxSaveImg9.ForeColor = System.Drawing.SystemColors.ControlDarkDark
        Me.cbxSaveImg9.Location = New System.Drawing.Point(1571, 79)
        Me.cbxSaveImg9.Name = "cbxSaveImg9"
        Me.cbxSaveImg9.Size = New System.Drawing.Size(52, 17)
        Me.cbxSaveImg9.TabIndex = 144
        Me.cbxSaveImg9.Text = "保存"
        Me.cbxSaveImg9.UseVisualStyleBackColor = False
        '
        'cbxSaveImg8
        '
        Me.cbxSaveImg8.AutoSize = True
        Me.cbxSaveImg8.BackColor = System.Drawing.SystemColors.Control
        Me.cbxSaveImg8.Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cbxSaveImg8.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cbxSaveImg8.Location = New System.Drawing.Point(1517, 79)
        Me.cbxSaveImg8.Name = "cbxSaveImg8"
        Me.cbxSaveImg8.Size = New System.Drawing.Size(52, 17)
        Me.cbxSaveImg8.TabIndex = 143
        Me.cbxSaveImg8.Text = "保存"
        Me.cbxSaveImg8.UseVisualStyleBackColor = False
        '
        'cbxSaveImg7
        '
        Me.cbxSaveImg7.AutoSize = True
        Me.cbxSaveImg7.BackColor = System.Drawing.SystemColors.Control
        Me.cbxSaveImg7.Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cbxSaveImg7.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cbxSaveImg7.Location = New System.Drawing.Point(1464, 79)
        Me.cbxSaveImg7.Name = "cbxSaveImg7"
        Me.cbxSaveImg7.Size = New System.Drawing.Size(52, 17)
        Me.cbxSaveImg7.TabIndex = 142
        Me.cbxSaveImg7.Text = "保存"
        Me.cbxSaveImg7.UseVisualStyleBackColor = False
        '
        'cbxSaveImg6
        '
        Me.cbxSaveImg6.AutoSize = True
        Me.cbxSaveImg6.BackColor = System.Drawing.SystemColors.Control
        Me.cbxSaveImg6.Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cbxSaveImg6.ForeColor = System.Drawing.SystemColors.ControlDarkDark
        Me.cbxSaveImg6.Location = New System.Drawing.Point(1571, 54)
        Me.cbxSaveImg6.Name = "cbxSaveImg6"
        Me.cbxSaveImg6.Size = New System.Drawing.Size(52, 17)
        Me.cbxSaveImg6.TabIndex = 141
        Me.cbxSaveImg6.Text = "保存"
        Me.cbxSaveImg6.UseVisualStyleBackColor = False
        '
        'cbxSaveImg5
        '
        Me.cbxSaveImg5.AutoSize = True
        Me.cbxSaveImg5.BackColor = System.Drawing.SystemColors.Control
        Me.cbxSaveImg5.Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cbxSaveImg5.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cbxSaveImg5.Location = New System.Drawing.Point(1517, 54)
        Me.cbxSaveImg5.Name = "cbxSaveImg5"
        Me.cbxSaveImg5.Size = New System.Drawing.Size(52, 17)
        Me.cbxSaveImg5.TabIndex = 140
        Me.cbxSaveImg5.Text = "保存"
        Me.cbxSaveImg5.UseVisualStyleBackColor = False
        '
        'cbxSaveImg1
        '
        Me.cbxSaveImg1.AutoSize = True
        Me.cbxSaveImg1.BackColor = System.Drawing.SystemColors.Control
        Me.cbxSaveImg1.Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cbxSaveImg1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cbxSaveImg1.Location = New System.Drawing.Point(1464, 30)
        Me.cbxSaveImg1.Name = "cbxSaveImg1"
        Me.cbxSaveImg1.Size = New System.Drawing.Size(52, 17)
        Me.cbxSaveImg1.TabIndex = 136
        Me.cbxSaveImg1.Text = "保存"
        Me.cbxSaveImg1.UseVisualStyleBackColor = False
        '
        'cbxSaveImg2
        '
        Me.cbxSaveImg2.AutoSize = True
        Me.cbxSaveImg2.BackColor = System.Drawing.SystemColors.Control
        Me.cbxSaveImg2.Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cbxSaveImg2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cbxSaveImg2.Location = New System.Drawing.Point(1517, 30)
        Me.cbxSaveImg2.Name = "cbxSaveImg2"
        Me.cbxSaveImg2.Size = New System.Drawing.Size(52, 17)
        Me.cbxSaveImg2.TabIndex = 137
        Me.cbxSaveImg2.Text = "保存"
        Me.cbxSaveImg2.UseVisualStyleBackColor = False
        '
        'cbxSaveImg3
        '
        Me.cbxSaveImg3.AutoSize = True
        Me.cbxSaveImg3.BackColor = System.Drawing.SystemColors.Control
        Me.cbxSaveImg3.Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cbxSaveImg3.ForeColor = System.Drawing.SystemColors.ControlDarkDark
        Me.cbxSaveImg3.Location = New System.Drawing.Point(1571, 29)
        Me.cbxSaveImg3.Name = "cbxSaveImg3"
        Me.cbxSaveImg3.Size = New System.Drawing.Size(52, 17)
        Me.cbxSaveImg3.TabIndex = 138
        Me.cbxSaveImg3.Text = "保存"
        Me.cbxSaveImg3.UseVisualStyleBackColor = False
        '
        'cbxSaveImg4
        '
        Me.cbxSaveImg4.AutoSize = True
        Me.cbxSaveImg4.BackColor = System.Drawing.SystemColors.Control
        Me.cbxSaveImg4.Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cbxSaveImg4.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cbxSaveImg4.Location = New System.Drawing.Point(1464, 54)
        Me.cbxSaveImg4.Name = "cbxSaveImg4"
        Me.cbxSaveImg4.Size = New System.Drawing.Size(52, 17)
        Me.cbxSaveImg4.TabIndex = 139
        Me.cbxSaveImg4.Text = "保存"
        Me.cbxSaveImg4.UseVisualStyleBackColor = False
        '
        'lblMes
        '
        Me.lblMes.AutoSize = True
        Me.lblMes.ForeColor = System.Drawing.SystemColors.HighlightText
        Me.lblMes.Location = New System.Drawing.Point(43, 688)
        Me.lblMes.Name = "lblMes"
        Me.lblMes.Size = New System.Drawing.Size(50, 12)
        Me.lblMes.TabIndex = 145
        Me.lblMes.Text = "メッセージ"
        '
        'GroupBox4
        '
        Me.GroupBox4.Controls.Add(Me.rbtnSaveFileType_Jpg)
        Me.GroupBox4.Controls.Add(Me.rbtnSaveFileTYpe_TIF)
        Me.GroupBox4.Controls.Add(Me.rbtnSaveFileType_PNG)
        Me.GroupBox4.ForeColor = System.Drawing.SystemColors.HighlightText
        Me.GroupBox4.Location = New System.Drawing.Point(11, 17)
        Me.GroupBox4.Name = "GroupBox4"
        Me.GroupBox4.Size = New System.Drawing.Size(233, 40)
        Me.GroupBox4.TabIndex = 149
        Me.GroupBox4.TabStop = False
        Me.GroupBox4.Text = "ファイルフォーマット"
        '
        'rbtnSaveFileType_Jpg
        '
        Me.rbtnSaveFileType_Jpg.AutoSize = True
        Me.rbtnSaveFileType_Jpg.Location = New System.Drawing.Point(6, 18)
        Me.rbtnSaveFileType_Jpg.Name = "rbtnSaveFileType_Jpg"
        Me.rbtnSaveFileType_Jpg.Size = New System.Drawing.Size(45, 16)
        Me.rbtnSaveFileType_Jpg.TabIndex = 151
        Me.rbtnSaveFileType_Jpg.TabStop = True
        Me.rbtnSaveFileType_Jpg.Text = "JPG"
        Me.rbtnSaveFileType_Jpg.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        Me.rbtnSaveFileType_Jpg.UseVisualStyleBackColor = True
        '
        'rbtnSaveFileTYpe_TIF
        '
        Me.rbtnSaveFileTYpe_TIF.AutoSize = True
        Me.rbtnSaveFileTYpe_TIF.Location = New System.Drawing.Point(79, 18)
        Me.rbtnSaveFileTYpe_TIF.Name = "rbtnSaveFileTYpe_TIF"
        Me.rbtnSaveFileTYpe_TIF.Size = New System.Drawing.Size(47, 16)
        Me.rbtnSaveFileTYpe_TIF.TabIndex = 153
        Me.rbtnSaveFileTYpe_TIF.TabStop = True
        Me.rbtnSaveFileTYpe_TIF.Text = "TIFF"
        Me.rbtnSaveFileTYpe_TIF.UseVisualStyleBackColor = True
        '
        'rbtnSaveFileType_PNG
        '
        Me.rbtnSaveFileType_PNG.AutoSize = True
        Me.rbtnSaveFileType_PNG.Location = New System.Drawing.Point(145, 18)
        Me.rbtnSaveFileType_PNG.Name = "rbtnSaveFileType_PNG"
        Me.rbtnSaveFileType_PNG.Size = New System.Drawing.Size(46, 16)
        Me.rbtnSaveFileType_PNG.TabIndex = 152
        Me.rbtnSaveFileType_PNG.TabStop = True
        Me.rbtnSaveFileType_PNG.Text = "PNG"
        Me.rbtnSaveFileType_PNG.UseVisualStyleBackColor = True
        '
        'btnDelFile
        '
        Me.btnDelFile.BackColor = System.Drawing.SystemColors.ControlLight
        Me.btnDelFile.Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.btnDelFile.ForeColor = System.Drawing.SystemColors.ControlText
        Me.btnDelFile.Location = New System.Drawing.Point(15, 16)
        Me.btnDelFile.Name = "btnDelFile"
        Me.btnDelFile.Size = New System.Drawing.Size(80, 31)
        Me.btnDelFile.TabIndex = 149
        Me.btnDelFile.Text = "消去"
        Me.btnDelFile.UseVisualStyleBackColor = False
        '
        'btnSaveImg
        '
        Me.btnSaveImg.BackColor = System.Drawing.SystemColors.ControlLight
        Me.btnSaveImg.Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.btnSaveImg.ForeColor = System.Drawing.SystemColors.ControlText
        Me.btnSaveImg.Location = New System.Drawing.Point(194, 130)
        Me.btnSaveImg.Name = "btnSaveImg"
        Me.btnSaveImg.Size = New System.Drawing.Size(80, 31)
        Me.btnSaveImg.TabIndex = 147
        Me.btnSaveImg.Text = "撮影"
        Me.btnSaveImg.UseVisualStyleBackColor = False
        '
        'numSaveImgFileNum
        '
        Me.numSaveImgFileNum.BackColor = System.Drawing.SystemColors.ControlDark
        Me.numSaveImgFileNum.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.numSaveImgFileNum.ForeColor = System.Drawing.SystemColors.HighlightText
        Me.numSaveImgFileNum.Location = New System.Drawing.Point(102, 101)
        Me.numSaveImgFileNum.Margin = New System.Windows.Forms.Padding(4)
        Me.numSaveImgFileNum.Maximum = New Decimal(New Integer() {1000, 0, 0, 0})
        Me.numSaveImgFileNum.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.numSaveImgFileNum.Name = "numSaveImgFileNum"
        Me.numSaveImgFileNum.Size = New System.Drawing.Size(59, 23)
        Me.numSaveImgFileNum.TabIndex = 80
        Me.numSaveImgFileNum.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.numSaveImgFileNum.Value = New Decimal(New Integer() {5, 0, 0, 0})
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label15.ForeColor = System.Drawing.SystemColors.HighlightText
        Me.Label15.Location = New System.Drawing.Point(102, 81)
        Me.Label15.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(59, 13)
        Me.Label15.TabIndex = 81
        Me.Label15.Text = "保存枚数"
        '
        'Button4
        '
        Me.Button4.BackColor = System.Drawing.SystemColors.ControlLight
        Me.Button4.Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Button4.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Button4.Location = New System.Drawing.Point(1215, 39)
        Me.Button4.Name = "Button4"
        Me.Button4.Size = New System.Drawing.Size(77, 31)
        Me.Button4.TabIndex = 148
        Me.Button4.Text = "撮影"
        Me.Button4.UseVisualStyleBackColor = False
        '
        'gbxFilterColor
        '
        Me.gbxFilterColor.Controls.Add(Me.lblMes_FilterColor)
        Me.gbxFilterColor.Controls.Add(Me.nudFileNo_FilterColor)
        Me.gbxFilterColor.Controls.Add(Me.btnFilterParaReset)
        Me.gbxFilterColor.Controls.Add(Me.Label32)
        Me.gbxFilterColor.Controls.Add(Me.Label33)
        Me.gbxFilterColor.Controls.Add(Me.tbarFilterContrast)
        Me.gbxFilterColor.Controls.Add(Me.lblFilter_scVal)
        Me.gbxFilterColor.Controls.Add(Me.tbarFilterGamma)
        Me.gbxFilterColor.Controls.Add(Me.tbarFilter_sc)
        Me.gbxFilterColor.Controls.Add(Me.Label29)
        Me.gbxFilterColor.Controls.Add(Me.lblBrightnessVal)
        Me.gbxFilterColor.Controls.Add(Me.Label30)
        Me.gbxFilterColor.Controls.Add(Me.lblContrastVal)
        Me.gbxFilterColor.Controls.Add(Me.tbarBrightness)
        Me.gbxFilterColor.Controls.Add(Me.lblGammaVal)
        Me.gbxFilterColor.Controls.Add(Me.Label31)
        Me.gbxFilterColor.ForeColor = System.Drawing.SystemColors.HighlightText
        Me.gbxFilterColor.Location = New System.Drawing.Point(470, 197)
        Me.gbxFilterColor.Name = "gbxFilterColor"
        Me.gbxFilterColor.Size = New System.Drawing.Size(400, 257)
        Me.gbxFilterColor.TabIndex = 174
        Me.gbxFilterColor.TabStop = False
        Me.gbxFilterColor.Text = "画質調整"
        '
        'lblMes_FilterColor
        '
        Me.lblMes_FilterColor.AutoSize = True
        Me.lblMes_FilterColor.ForeColor = System.Drawing.SystemColors.HighlightText
        Me.lblMes_FilterColor.Location = New System.Drawing.Point(35, 221)
        Me.lblMes_FilterColor.Name = "lblMes_FilterColor"
        Me.lblMes_FilterColor.Size = New System.Drawing.Size(50, 12)
        Me.lblMes_FilterColor.TabIndex = 179
        Me.lblMes_FilterColor.Text = "メッセージ"
        '
        'nudFileNo_FilterColor
        '
        Me.nudFileNo_FilterColor.BackColor = System.Drawing.SystemColors.ControlDark
        Me.nudFileNo_FilterColor.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.nudFileNo_FilterColor.ForeColor = System.Drawing.SystemColors.HighlightText
        Me.nudFileNo_FilterColor.Location = New System.Drawing.Point(72, 16)
        Me.nudFileNo_FilterColor.Margin = New System.Windows.Forms.Padding(4)
        Me.nudFileNo_FilterColor.Maximum = New Decimal(New Integer() {10000, 0, 0, 0})
        Me.nudFileNo_FilterColor.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.nudFileNo_FilterColor.Name = "nudFileNo_FilterColor"
        Me.nudFileNo_FilterColor.Size = New System.Drawing.Size(59, 23)
        Me.nudFileNo_FilterColor.TabIndex = 177
        Me.nudFileNo_FilterColor.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.nudFileNo_FilterColor.Value = New Decimal(New Integer() {1, 0, 0, 0})
        '
        'btnFilterParaReset
        '
        Me.btnFilterParaReset.BackColor = System.Drawing.SystemColors.ControlLight
        Me.btnFilterParaReset.Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.btnFilterParaReset.ForeColor = System.Drawing.SystemColors.ControlText
        Me.btnFilterParaReset.Location = New System.Drawing.Point(299, 211)
        Me.btnFilterParaReset.Name = "btnFilterParaReset"
        Me.btnFilterParaReset.Size = New System.Drawing.Size(56, 31)
        Me.btnFilterParaReset.TabIndex = 175
        Me.btnFilterParaReset.Text = "リセット"
        Me.btnFilterParaReset.UseVisualStyleBackColor = False
        '
        'Label32
        '
        Me.Label32.AutoSize = True
        Me.Label32.Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label32.ForeColor = System.Drawing.SystemColors.HighlightText
        Me.Label32.Location = New System.Drawing.Point(11, 21)
        Me.Label32.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label32.Name = "Label32"
        Me.Label32.Size = New System.Drawing.Size(42, 13)
        Me.Label32.TabIndex = 178
        Me.Label32.Text = "FileNo"
        '
        'Label33
        '
        Me.Label33.AutoSize = True
        Me.Label33.Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label33.ForeColor = System.Drawing.SystemColors.HighlightText
        Me.Label33.Location = New System.Drawing.Point(7, 174)
        Me.Label33.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label33.Name = "Label33"
        Me.Label33.Size = New System.Drawing.Size(33, 13)
        Me.Label33.TabIndex = 177
        Me.Label33.Text = "彩度"
        '
        'tbarFilterContrast
        '
        Me.tbarFilterContrast.AutoSize = False
        Me.tbarFilterContrast.LargeChange = 1
        Me.tbarFilterContrast.Location = New System.Drawing.Point(83, 92)
        Me.tbarFilterContrast.Maximum = 200
        Me.tbarFilterContrast.Name = "tbarFilterContrast"
        Me.tbarFilterContrast.Size = New System.Drawing.Size(170, 45)
        Me.tbarFilterContrast.TabIndex = 168
        Me.tbarFilterContrast.Value = 1
        '
        'lblFilter_scVal
        '
        Me.lblFilter_scVal.AutoSize = True
        Me.lblFilter_scVal.Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblFilter_scVal.ForeColor = System.Drawing.SystemColors.HighlightText
        Me.lblFilter_scVal.Location = New System.Drawing.Point(268, 181)
        Me.lblFilter_scVal.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblFilter_scVal.Name = "lblFilter_scVal"
        Me.lblFilter_scVal.Size = New System.Drawing.Size(33, 13)
        Me.lblFilter_scVal.TabIndex = 176
        Me.lblFilter_scVal.Text = "彩度"
        '
        'tbarFilterGamma
        '
        Me.tbarFilterGamma.AutoSize = False
        Me.tbarFilterGamma.LargeChange = 1
        Me.tbarFilterGamma.Location = New System.Drawing.Point(83, 54)
        Me.tbarFilterGamma.Maximum = 300
        Me.tbarFilterGamma.Name = "tbarFilterGamma"
        Me.tbarFilterGamma.Size = New System.Drawing.Size(170, 45)
        Me.tbarFilterGamma.TabIndex = 0
        '
        'tbarFilter_sc
        '
        Me.tbarFilter_sc.AutoSize = False
        Me.tbarFilter_sc.LargeChange = 1
        Me.tbarFilter_sc.Location = New System.Drawing.Point(83, 170)
        Me.tbarFilter_sc.Maximum = 200
        Me.tbarFilter_sc.Name = "tbarFilter_sc"
        Me.tbarFilter_sc.Size = New System.Drawing.Size(170, 45)
        Me.tbarFilter_sc.TabIndex = 175
        Me.tbarFilter_sc.Value = 1
        '
        'Label29
        '
        Me.Label29.AutoSize = True
        Me.Label29.Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label29.ForeColor = System.Drawing.SystemColors.HighlightText
        Me.Label29.Location = New System.Drawing.Point(7, 56)
        Me.Label29.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label29.Name = "Label29"
        Me.Label29.Size = New System.Drawing.Size(37, 13)
        Me.Label29.TabIndex = 167
        Me.Label29.Text = "ガンマ"
        '
        'lblBrightnessVal
        '
        Me.lblBrightnessVal.AutoSize = True
        Me.lblBrightnessVal.Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblBrightnessVal.ForeColor = System.Drawing.SystemColors.HighlightText
        Me.lblBrightnessVal.Location = New System.Drawing.Point(268, 135)
        Me.lblBrightnessVal.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblBrightnessVal.Name = "lblBrightnessVal"
        Me.lblBrightnessVal.Size = New System.Drawing.Size(67, 13)
        Me.lblBrightnessVal.TabIndex = 174
        Me.lblBrightnessVal.Text = "Brightness"
        '
        'Label30
        '
        Me.Label30.AutoSize = True
        Me.Label30.Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label30.ForeColor = System.Drawing.SystemColors.HighlightText
        Me.Label30.Location = New System.Drawing.Point(7, 93)
        Me.Label30.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label30.Name = "Label30"
        Me.Label30.Size = New System.Drawing.Size(63, 13)
        Me.Label30.TabIndex = 169
        Me.Label30.Text = "コントラスト"
        '
        'lblContrastVal
        '
        Me.lblContrastVal.AutoSize = True
        Me.lblContrastVal.Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblContrastVal.ForeColor = System.Drawing.SystemColors.HighlightText
        Me.lblContrastVal.Location = New System.Drawing.Point(268, 98)
        Me.lblContrastVal.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblContrastVal.Name = "lblContrastVal"
        Me.lblContrastVal.Size = New System.Drawing.Size(57, 13)
        Me.lblContrastVal.TabIndex = 173
        Me.lblContrastVal.Text = "Contrast"
        '
        'tbarBrightness
        '
        Me.tbarBrightness.AutoSize = False
        Me.tbarBrightness.LargeChange = 1
        Me.tbarBrightness.Location = New System.Drawing.Point(83, 129)
        Me.tbarBrightness.Maximum = 200
        Me.tbarBrightness.Name = "tbarBrightness"
        Me.tbarBrightness.Size = New System.Drawing.Size(170, 45)
        Me.tbarBrightness.TabIndex = 170
        Me.tbarBrightness.Value = 1
        '
        'lblGammaVal
        '
        Me.lblGammaVal.AutoSize = True
        Me.lblGammaVal.Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblGammaVal.ForeColor = System.Drawing.SystemColors.HighlightText
        Me.lblGammaVal.Location = New System.Drawing.Point(268, 60)
        Me.lblGammaVal.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblGammaVal.Name = "lblGammaVal"
        Me.lblGammaVal.Size = New System.Drawing.Size(48, 13)
        Me.lblGammaVal.TabIndex = 172
        Me.lblGammaVal.Text = "Gamma"
        '
        'Label31
        '
        Me.Label31.AutoSize = True
        Me.Label31.Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label31.ForeColor = System.Drawing.SystemColors.HighlightText
        Me.Label31.Location = New System.Drawing.Point(7, 130)
        Me.Label31.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label31.Name = "Label31"
        Me.Label31.Size = New System.Drawing.Size(39, 13)
        Me.Label31.TabIndex = 171
        Me.Label31.Text = "明るさ"
        '
        'gbxTriming
        '
        Me.gbxTriming.Controls.Add(Me.lblMes_triming)
        Me.gbxTriming.Controls.Add(Me.nudFileNo_Filter)
        Me.gbxTriming.Controls.Add(Me.Button2)
        Me.gbxTriming.Controls.Add(Me.Label34)
        Me.gbxTriming.Controls.Add(Me.Button3)
        Me.gbxTriming.ForeColor = System.Drawing.SystemColors.Control
        Me.gbxTriming.Location = New System.Drawing.Point(470, 94)
        Me.gbxTriming.Name = "gbxTriming"
        Me.gbxTriming.Size = New System.Drawing.Size(400, 97)
        Me.gbxTriming.TabIndex = 173
        Me.gbxTriming.TabStop = False
        Me.gbxTriming.Text = "トリミング"
        '
        'lblMes_triming
        '
        Me.lblMes_triming.AutoSize = True
        Me.lblMes_triming.ForeColor = System.Drawing.SystemColors.HighlightText
        Me.lblMes_triming.Location = New System.Drawing.Point(20, 69)
        Me.lblMes_triming.Name = "lblMes_triming"
        Me.lblMes_triming.Size = New System.Drawing.Size(50, 12)
        Me.lblMes_triming.TabIndex = 177
        Me.lblMes_triming.Text = "メッセージ"
        '
        'nudFileNo_Filter
        '
        Me.nudFileNo_Filter.BackColor = System.Drawing.SystemColors.ControlDark
        Me.nudFileNo_Filter.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.nudFileNo_Filter.ForeColor = System.Drawing.SystemColors.HighlightText
        Me.nudFileNo_Filter.Location = New System.Drawing.Point(72, 27)
        Me.nudFileNo_Filter.Margin = New System.Windows.Forms.Padding(4)
        Me.nudFileNo_Filter.Maximum = New Decimal(New Integer() {10000, 0, 0, 0})
        Me.nudFileNo_Filter.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.nudFileNo_Filter.Name = "nudFileNo_Filter"
        Me.nudFileNo_Filter.Size = New System.Drawing.Size(59, 23)
        Me.nudFileNo_Filter.TabIndex = 174
        Me.nudFileNo_Filter.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.nudFileNo_Filter.Value = New Decimal(New Integer() {1, 0, 0, 0})
        '
        'Button2
        '
        Me.Button2.BackColor = System.Drawing.SystemColors.ControlLight
        Me.Button2.Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Button2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Button2.Location = New System.Drawing.Point(299, 23)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(56, 31)
        Me.Button2.TabIndex = 174
        Me.Button2.Text = "確認"
        Me.Button2.UseVisualStyleBackColor = False
        '
        'Label34
        '
        Me.Label34.AutoSize = True
        Me.Label34.Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label34.ForeColor = System.Drawing.SystemColors.HighlightText
        Me.Label34.Location = New System.Drawing.Point(11, 32)
        Me.Label34.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label34.Name = "Label34"
        Me.Label34.Size = New System.Drawing.Size(42, 13)
        Me.Label34.TabIndex = 176
        Me.Label34.Text = "FileNo"
        '
        'Button3
        '
        Me.Button3.BackColor = System.Drawing.SystemColors.ControlLight
        Me.Button3.Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Button3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Button3.Location = New System.Drawing.Point(216, 23)
        Me.Button3.Name = "Button3"
        Me.Button3.Size = New System.Drawing.Size(56, 31)
        Me.Button3.TabIndex = 173
        Me.Button3.Text = "選択"
        Me.Button3.UseVisualStyleBackColor = False
        '
        'gbxFilterGray
        '
        Me.gbxFilterGray.Controls.Add(Me.Label46)
        Me.gbxFilterGray.Controls.Add(Me.nudFilter_Singma)
        Me.gbxFilterGray.Controls.Add(Me.lblMes_FilterGray)
        Me.gbxFilterGray.Controls.Add(Me.nudFileNo_Filter_)
        Me.gbxFilterGray.Controls.Add(Me.Label39)
        Me.gbxFilterGray.Controls.Add(Me.rbtnfilter_Non)
        Me.gbxFilterGray.Controls.Add(Me.gbxPara_BTxxx)
        Me.gbxFilterGray.Controls.Add(Me.Label27)
        Me.gbxFilterGray.Controls.Add(Me.nudFilter_Threshold)
        Me.gbxFilterGray.Controls.Add(Me.rbtnFilter_thres)
        Me.gbxFilterGray.Controls.Add(Me.Label26)
        Me.gbxFilterGray.Controls.Add(Me.nudFilter_ThLo)
        Me.gbxFilterGray.Controls.Add(Me.nudFilters_ThHigh)
        Me.gbxFilterGray.Controls.Add(Me.nudFilter_ThHi)
        Me.gbxFilterGray.Controls.Add(Me.rbtnFilter_edge)
        Me.gbxFilterGray.Controls.Add(Me.rbtnFilter_Gray)
        Me.gbxFilterGray.ForeColor = System.Drawing.SystemColors.HighlightText
        Me.gbxFilterGray.Location = New System.Drawing.Point(25, 327)
        Me.gbxFilterGray.Name = "gbxFilterGray"
        Me.gbxFilterGray.Size = New System.Drawing.Size(400, 227)
        Me.gbxFilterGray.TabIndex = 171
        Me.gbxFilterGray.TabStop = False
        Me.gbxFilterGray.Text = "フィルター"
        '
        'Label46
        '
        Me.Label46.AutoSize = True
        Me.Label46.ForeColor = System.Drawing.SystemColors.HighlightText
        Me.Label46.Location = New System.Drawing.Point(343, 89)
        Me.Label46.Name = "Label46"
        Me.Label46.Size = New System.Drawing.Size(33, 12)
        Me.Label46.TabIndex = 189
        Me.Label46.Text = "シグマ"
        '
        'nudFilter_Singma
        '
        Me.nudFilter_Singma.BackColor = System.Drawing.SystemColors.ControlDark
        Me.nudFilter_Singma.DecimalPlaces = 1
        Me.nudFilter_Singma.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.nudFilter_Singma.ForeColor = System.Drawing.SystemColors.HighlightText
        Me.nudFilter_Singma.Increment = New Decimal(New Integer() {1, 0, 0, 131072})
        Me.nudFilter_Singma.Location = New System.Drawing.Point(333, 110)
        Me.nudFilter_Singma.Margin = New System.Windows.Forms.Padding(4)
        Me.nudFilter_Singma.Maximum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.nudFilter_Singma.Minimum = New Decimal(New Integer() {1, 0, 0, -2147483648})
        Me.nudFilter_Singma.Name = "nudFilter_Singma"
        Me.nudFilter_Singma.Size = New System.Drawing.Size(54, 23)
        Me.nudFilter_Singma.TabIndex = 188
        Me.nudFilter_Singma.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.nudFilter_Singma.Value = New Decimal(New Integer() {1, 0, 0, 0})
        '
        'lblMes_FilterGray
        '
        Me.lblMes_FilterGray.AutoSize = True
        Me.lblMes_FilterGray.ForeColor = System.Drawing.SystemColors.HighlightText
        Me.lblMes_FilterGray.Location = New System.Drawing.Point(177, 203)
        Me.lblMes_FilterGray.Name = "lblMes_FilterGray"
        Me.lblMes_FilterGray.Size = New System.Drawing.Size(50, 12)
        Me.lblMes_FilterGray.TabIndex = 187
        Me.lblMes_FilterGray.Text = "メッセージ"
        '
        'nudFileNo_Filter_
        '
        Me.nudFileNo_Filter_.BackColor = System.Drawing.SystemColors.ControlDark
        Me.nudFileNo_Filter_.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.nudFileNo_Filter_.ForeColor = System.Drawing.SystemColors.HighlightText
        Me.nudFileNo_Filter_.Location = New System.Drawing.Point(81, 24)
        Me.nudFileNo_Filter_.Margin = New System.Windows.Forms.Padding(4)
        Me.nudFileNo_Filter_.Maximum = New Decimal(New Integer() {10000, 0, 0, 0})
        Me.nudFileNo_Filter_.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.nudFileNo_Filter_.Name = "nudFileNo_Filter_"
        Me.nudFileNo_Filter_.Size = New System.Drawing.Size(59, 23)
        Me.nudFileNo_Filter_.TabIndex = 185
        Me.nudFileNo_Filter_.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.nudFileNo_Filter_.Value = New Decimal(New Integer() {1, 0, 0, 0})
        '
        'Label39
        '
        Me.Label39.AutoSize = True
        Me.Label39.Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label39.ForeColor = System.Drawing.SystemColors.HighlightText
        Me.Label39.Location = New System.Drawing.Point(20, 29)
        Me.Label39.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label39.Name = "Label39"
        Me.Label39.Size = New System.Drawing.Size(42, 13)
        Me.Label39.TabIndex = 186
        Me.Label39.Text = "FileNo"
        '
        'rbtnfilter_Non
        '
        Me.rbtnfilter_Non.AutoSize = True
        Me.rbtnfilter_Non.ForeColor = System.Drawing.SystemColors.HighlightText
        Me.rbtnfilter_Non.Location = New System.Drawing.Point(21, 201)
        Me.rbtnfilter_Non.Name = "rbtnfilter_Non"
        Me.rbtnfilter_Non.Size = New System.Drawing.Size(44, 16)
        Me.rbtnfilter_Non.TabIndex = 184
        Me.rbtnfilter_Non.TabStop = True
        Me.rbtnfilter_Non.Text = "無し"
        Me.rbtnfilter_Non.UseVisualStyleBackColor = True
        '
        'gbxPara_BTxxx
        '
        Me.gbxPara_BTxxx.Controls.Add(Me.rbtnBT601)
        Me.gbxPara_BTxxx.Controls.Add(Me.rbtnBT709)
        Me.gbxPara_BTxxx.Location = New System.Drawing.Point(203, 48)
        Me.gbxPara_BTxxx.Name = "gbxPara_BTxxx"
        Me.gbxPara_BTxxx.Size = New System.Drawing.Size(149, 35)
        Me.gbxPara_BTxxx.TabIndex = 183
        Me.gbxPara_BTxxx.TabStop = False
        Me.gbxPara_BTxxx.Text = "パラメータ"
        '
        'rbtnBT601
        '
        Me.rbtnBT601.AutoSize = True
        Me.rbtnBT601.Location = New System.Drawing.Point(82, 13)
        Me.rbtnBT601.Name = "rbtnBT601"
        Me.rbtnBT601.Size = New System.Drawing.Size(58, 16)
        Me.rbtnBT601.TabIndex = 185
        Me.rbtnBT601.TabStop = True
        Me.rbtnBT601.Text = "BT.601"
        Me.rbtnBT601.UseVisualStyleBackColor = True
        '
        'rbtnBT709
        '
        Me.rbtnBT709.AutoSize = True
        Me.rbtnBT709.Location = New System.Drawing.Point(6, 13)
        Me.rbtnBT709.Name = "rbtnBT709"
        Me.rbtnBT709.Size = New System.Drawing.Size(58, 16)
        Me.rbtnBT709.TabIndex = 184
        Me.rbtnBT709.TabStop = True
        Me.rbtnBT709.Text = "BT.709"
        Me.rbtnBT709.UseVisualStyleBackColor = True
        '
        'Label27
        '
        Me.Label27.AutoSize = True
        Me.Label27.ForeColor = System.Drawing.SystemColors.HighlightText
        Me.Label27.Location = New System.Drawing.Point(202, 141)
        Me.Label27.Name = "Label27"
        Me.Label27.Size = New System.Drawing.Size(29, 12)
        Me.Label27.TabIndex = 179
        Me.Label27.Text = "閾値"
        '
        'nudFilter_Threshold
        '
        Me.nudFilter_Threshold.BackColor = System.Drawing.SystemColors.ControlDark
        Me.nudFilter_Threshold.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.nudFilter_Threshold.ForeColor = System.Drawing.SystemColors.HighlightText
        Me.nudFilter_Threshold.Location = New System.Drawing.Point(204, 158)
        Me.nudFilter_Threshold.Margin = New System.Windows.Forms.Padding(4)
        Me.nudFilter_Threshold.Maximum = New Decimal(New Integer() {255, 0, 0, 0})
        Me.nudFilter_Threshold.Name = "nudFilter_Threshold"
        Me.nudFilter_Threshold.Size = New System.Drawing.Size(54, 23)
        Me.nudFilter_Threshold.TabIndex = 178
        Me.nudFilter_Threshold.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.nudFilter_Threshold.Value = New Decimal(New Integer() {100, 0, 0, 0})
        '
        'rbtnFilter_thres
        '
        Me.rbtnFilter_thres.AutoSize = True
        Me.rbtnFilter_thres.ForeColor = System.Drawing.SystemColors.HighlightText
        Me.rbtnFilter_thres.Location = New System.Drawing.Point(21, 156)
        Me.rbtnFilter_thres.Name = "rbtnFilter_thres"
        Me.rbtnFilter_thres.Size = New System.Drawing.Size(116, 16)
        Me.rbtnFilter_thres.TabIndex = 177
        Me.rbtnFilter_thres.TabStop = True
        Me.rbtnFilter_thres.Text = "２値化(thresFilter)"
        Me.rbtnFilter_thres.UseVisualStyleBackColor = True
        '
        'Label26
        '
        Me.Label26.AutoSize = True
        Me.Label26.ForeColor = System.Drawing.SystemColors.HighlightText
        Me.Label26.Location = New System.Drawing.Point(268, 89)
        Me.Label26.Name = "Label26"
        Me.Label26.Size = New System.Drawing.Size(57, 12)
        Me.Label26.TabIndex = 176
        Me.Label26.Text = "閾値(Low)"
        '
        'nudFilter_ThLo
        '
        Me.nudFilter_ThLo.BackColor = System.Drawing.SystemColors.ControlDark
        Me.nudFilter_ThLo.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.nudFilter_ThLo.ForeColor = System.Drawing.SystemColors.HighlightText
        Me.nudFilter_ThLo.Location = New System.Drawing.Point(271, 110)
        Me.nudFilter_ThLo.Margin = New System.Windows.Forms.Padding(4)
        Me.nudFilter_ThLo.Maximum = New Decimal(New Integer() {255, 0, 0, 0})
        Me.nudFilter_ThLo.Name = "nudFilter_ThLo"
        Me.nudFilter_ThLo.Size = New System.Drawing.Size(54, 23)
        Me.nudFilter_ThLo.TabIndex = 175
        Me.nudFilter_ThLo.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.nudFilter_ThLo.Value = New Decimal(New Integer() {40, 0, 0, 0})
        '
        'nudFilters_ThHigh
        '
        Me.nudFilters_ThHigh.AutoSize = True
        Me.nudFilters_ThHigh.ForeColor = System.Drawing.SystemColors.HighlightText
        Me.nudFilters_ThHigh.Location = New System.Drawing.Point(202, 89)
        Me.nudFilters_ThHigh.Name = "nudFilters_ThHigh"
        Me.nudFilters_ThHigh.Size = New System.Drawing.Size(60, 12)
        Me.nudFilters_ThHigh.TabIndex = 174
        Me.nudFilters_ThHigh.Text = "閾値(High)"
        '
        'nudFilter_ThHi
        '
        Me.nudFilter_ThHi.BackColor = System.Drawing.SystemColors.ControlDark
        Me.nudFilter_ThHi.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.nudFilter_ThHi.ForeColor = System.Drawing.SystemColors.HighlightText
        Me.nudFilter_ThHi.Location = New System.Drawing.Point(204, 110)
        Me.nudFilter_ThHi.Margin = New System.Windows.Forms.Padding(4)
        Me.nudFilter_ThHi.Maximum = New Decimal(New Integer() {255, 0, 0, 0})
        Me.nudFilter_ThHi.Name = "nudFilter_ThHi"
        Me.nudFilter_ThHi.Size = New System.Drawing.Size(54, 23)
        Me.nudFilter_ThHi.TabIndex = 173
        Me.nudFilter_ThHi.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.nudFilter_ThHi.Value = New Decimal(New Integer() {50, 0, 0, 0})
        '
        'rbtnFilter_edge
        '
        Me.rbtnFilter_edge.AutoSize = True
        Me.rbtnFilter_edge.ForeColor = System.Drawing.SystemColors.HighlightText
        Me.rbtnFilter_edge.Location = New System.Drawing.Point(21, 110)
        Me.rbtnFilter_edge.Name = "rbtnFilter_edge"
        Me.rbtnFilter_edge.Size = New System.Drawing.Size(132, 16)
        Me.rbtnFilter_edge.TabIndex = 171
        Me.rbtnFilter_edge.TabStop = True
        Me.rbtnFilter_edge.Text = "エッジ検出(edgeFilter)"
        Me.rbtnFilter_edge.UseVisualStyleBackColor = True
        '
        'rbtnFilter_Gray
        '
        Me.rbtnFilter_Gray.AutoSize = True
        Me.rbtnFilter_Gray.ForeColor = System.Drawing.Color.Honeydew
        Me.rbtnFilter_Gray.Location = New System.Drawing.Point(21, 61)
        Me.rbtnFilter_Gray.Name = "rbtnFilter_Gray"
        Me.rbtnFilter_Gray.Size = New System.Drawing.Size(152, 16)
        Me.rbtnFilter_Gray.TabIndex = 170
        Me.rbtnFilter_Gray.TabStop = True
        Me.rbtnFilter_Gray.Text = "グレイフィルター(GrayFilter)"
        Me.rbtnFilter_Gray.UseVisualStyleBackColor = True
        '
        'gbxMakeAviTimeStamp
        '
        Me.gbxMakeAviTimeStamp.Controls.Add(Me.GroupBox2)
        Me.gbxMakeAviTimeStamp.Controls.Add(Me.lbxCol_TimeStamp)
        Me.gbxMakeAviTimeStamp.Controls.Add(Me.Label25)
        Me.gbxMakeAviTimeStamp.Controls.Add(Me.Label24)
        Me.gbxMakeAviTimeStamp.Controls.Add(Me.nudSize_TimeStamp)
        Me.gbxMakeAviTimeStamp.ForeColor = System.Drawing.SystemColors.HighlightText
        Me.gbxMakeAviTimeStamp.Location = New System.Drawing.Point(1433, 577)
        Me.gbxMakeAviTimeStamp.Name = "gbxMakeAviTimeStamp"
        Me.gbxMakeAviTimeStamp.Size = New System.Drawing.Size(400, 137)
        Me.gbxMakeAviTimeStamp.TabIndex = 169
        Me.gbxMakeAviTimeStamp.TabStop = False
        Me.gbxMakeAviTimeStamp.Text = "タイムスタンプ"
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.rbtnTimeStamp_LD)
        Me.GroupBox2.Controls.Add(Me.rbtnTimeStamp_NON)
        Me.GroupBox2.Controls.Add(Me.rbtnTimeStamp_LU)
        Me.GroupBox2.ForeColor = System.Drawing.SystemColors.HighlightText
        Me.GroupBox2.Location = New System.Drawing.Point(15, 16)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(284, 41)
        Me.GroupBox2.TabIndex = 176
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "表示"
        '
        'rbtnTimeStamp_LD
        '
        Me.rbtnTimeStamp_LD.AutoSize = True
        Me.rbtnTimeStamp_LD.ForeColor = System.Drawing.SystemColors.HighlightText
        Me.rbtnTimeStamp_LD.Location = New System.Drawing.Point(154, 18)
        Me.rbtnTimeStamp_LD.Name = "rbtnTimeStamp_LD"
        Me.rbtnTimeStamp_LD.Size = New System.Drawing.Size(47, 16)
        Me.rbtnTimeStamp_LD.TabIndex = 155
        Me.rbtnTimeStamp_LD.TabStop = True
        Me.rbtnTimeStamp_LD.Text = "左下"
        Me.rbtnTimeStamp_LD.UseVisualStyleBackColor = True
        '
        'rbtnTimeStamp_NON
        '
        Me.rbtnTimeStamp_NON.AutoSize = True
        Me.rbtnTimeStamp_NON.ForeColor = System.Drawing.SystemColors.HighlightText
        Me.rbtnTimeStamp_NON.Location = New System.Drawing.Point(10, 17)
        Me.rbtnTimeStamp_NON.Name = "rbtnTimeStamp_NON"
        Me.rbtnTimeStamp_NON.Size = New System.Drawing.Size(44, 16)
        Me.rbtnTimeStamp_NON.TabIndex = 153
        Me.rbtnTimeStamp_NON.TabStop = True
        Me.rbtnTimeStamp_NON.Text = "無し"
        Me.rbtnTimeStamp_NON.UseVisualStyleBackColor = True
        '
        'rbtnTimeStamp_LU
        '
        Me.rbtnTimeStamp_LU.AutoSize = True
        Me.rbtnTimeStamp_LU.ForeColor = System.Drawing.SystemColors.HighlightText
        Me.rbtnTimeStamp_LU.Location = New System.Drawing.Point(84, 18)
        Me.rbtnTimeStamp_LU.Name = "rbtnTimeStamp_LU"
        Me.rbtnTimeStamp_LU.Size = New System.Drawing.Size(47, 16)
        Me.rbtnTimeStamp_LU.TabIndex = 154
        Me.rbtnTimeStamp_LU.TabStop = True
        Me.rbtnTimeStamp_LU.Text = "左上"
        Me.rbtnTimeStamp_LU.UseVisualStyleBackColor = True
        '
        'lbxCol_TimeStamp
        '
        Me.lbxCol_TimeStamp.BackColor = System.Drawing.SystemColors.ControlDark
        Me.lbxCol_TimeStamp.Font = New System.Drawing.Font("MS UI Gothic", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lbxCol_TimeStamp.ForeColor = System.Drawing.SystemColors.HighlightText
        Me.lbxCol_TimeStamp.FormattingEnabled = True
        Me.lbxCol_TimeStamp.ItemHeight = 19
        Me.lbxCol_TimeStamp.Location = New System.Drawing.Point(199, 68)
        Me.lbxCol_TimeStamp.Name = "lbxCol_TimeStamp"
        Me.lbxCol_TimeStamp.Size = New System.Drawing.Size(58, 23)
        Me.lbxCol_TimeStamp.TabIndex = 174
        '
        'Label25
        '
        Me.Label25.AutoSize = True
        Me.Label25.ForeColor = System.Drawing.SystemColors.Control
        Me.Label25.Location = New System.Drawing.Point(176, 73)
        Me.Label25.Name = "Label25"
        Me.Label25.Size = New System.Drawing.Size(17, 12)
        Me.Label25.TabIndex = 173
        Me.Label25.Text = "色"
        '
        'Label24
        '
        Me.Label24.AutoSize = True
        Me.Label24.ForeColor = System.Drawing.SystemColors.HighlightText
        Me.Label24.Location = New System.Drawing.Point(23, 74)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(49, 12)
        Me.Label24.TabIndex = 172
        Me.Label24.Text = "FontSize"
        '
        'nudSize_TimeStamp
        '
        Me.nudSize_TimeStamp.BackColor = System.Drawing.SystemColors.ControlDark
        Me.nudSize_TimeStamp.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.nudSize_TimeStamp.ForeColor = System.Drawing.SystemColors.HighlightText
        Me.nudSize_TimeStamp.Location = New System.Drawing.Point(93, 68)
        Me.nudSize_TimeStamp.Margin = New System.Windows.Forms.Padding(4)
        Me.nudSize_TimeStamp.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.nudSize_TimeStamp.Name = "nudSize_TimeStamp"
        Me.nudSize_TimeStamp.Size = New System.Drawing.Size(54, 23)
        Me.nudSize_TimeStamp.TabIndex = 171
        Me.nudSize_TimeStamp.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.nudSize_TimeStamp.Value = New Decimal(New Integer() {30, 0, 0, 0})
        '
        'gbxMakeAviZoom
        '
        Me.gbxMakeAviZoom.Controls.Add(Me.lbzMakeAvi_ZoomMode)
        Me.gbxMakeAviZoom.Controls.Add(Me.倍率)
        Me.gbxMakeAviZoom.Controls.Add(Me.Label23)
        Me.gbxMakeAviZoom.Controls.Add(Me.nudMakeAviZoom)
        Me.gbxMakeAviZoom.Controls.Add(Me.nudAviFramRate)
        Me.gbxMakeAviZoom.Controls.Add(Me.Label18)
        Me.gbxMakeAviZoom.ForeColor = System.Drawing.SystemColors.HighlightText
        Me.gbxMakeAviZoom.Location = New System.Drawing.Point(470, 460)
        Me.gbxMakeAviZoom.Name = "gbxMakeAviZoom"
        Me.gbxMakeAviZoom.Size = New System.Drawing.Size(400, 131)
        Me.gbxMakeAviZoom.TabIndex = 150
        Me.gbxMakeAviZoom.TabStop = False
        Me.gbxMakeAviZoom.Text = "変換設定"
        '
        'lbzMakeAvi_ZoomMode
        '
        Me.lbzMakeAvi_ZoomMode.BackColor = System.Drawing.SystemColors.ControlDark
        Me.lbzMakeAvi_ZoomMode.Font = New System.Drawing.Font("MS UI Gothic", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lbzMakeAvi_ZoomMode.ForeColor = System.Drawing.SystemColors.HighlightText
        Me.lbzMakeAvi_ZoomMode.FormattingEnabled = True
        Me.lbzMakeAvi_ZoomMode.ItemHeight = 19
        Me.lbzMakeAvi_ZoomMode.Location = New System.Drawing.Point(126, 38)
        Me.lbzMakeAvi_ZoomMode.Name = "lbzMakeAvi_ZoomMode"
        Me.lbzMakeAvi_ZoomMode.Size = New System.Drawing.Size(176, 23)
        Me.lbzMakeAvi_ZoomMode.TabIndex = 165
        '
        '倍率
        '
        Me.倍率.AutoSize = True
        Me.倍率.Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.倍率.ForeColor = System.Drawing.SystemColors.HighlightText
        Me.倍率.Location = New System.Drawing.Point(11, 21)
        Me.倍率.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.倍率.Name = "倍率"
        Me.倍率.Size = New System.Drawing.Size(87, 13)
        Me.倍率.TabIndex = 164
        Me.倍率.Text = "解像度倍率(%)"
        '
        'Label23
        '
        Me.Label23.AutoSize = True
        Me.Label23.Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label23.ForeColor = System.Drawing.SystemColors.HighlightText
        Me.Label23.Location = New System.Drawing.Point(125, 21)
        Me.Label23.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(59, 13)
        Me.Label23.TabIndex = 166
        Me.Label23.Text = "補完方法"
        '
        'nudMakeAviZoom
        '
        Me.nudMakeAviZoom.BackColor = System.Drawing.SystemColors.ControlDark
        Me.nudMakeAviZoom.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.nudMakeAviZoom.ForeColor = System.Drawing.SystemColors.HighlightText
        Me.nudMakeAviZoom.Location = New System.Drawing.Point(26, 38)
        Me.nudMakeAviZoom.Margin = New System.Windows.Forms.Padding(4)
        Me.nudMakeAviZoom.Minimum = New Decimal(New Integer() {20, 0, 0, 0})
        Me.nudMakeAviZoom.Name = "nudMakeAviZoom"
        Me.nudMakeAviZoom.Size = New System.Drawing.Size(59, 23)
        Me.nudMakeAviZoom.TabIndex = 163
        Me.nudMakeAviZoom.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.nudMakeAviZoom.Value = New Decimal(New Integer() {100, 0, 0, 0})
        '
        'nudAviFramRate
        '
        Me.nudAviFramRate.BackColor = System.Drawing.SystemColors.ControlDark
        Me.nudAviFramRate.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.nudAviFramRate.ForeColor = System.Drawing.SystemColors.HighlightText
        Me.nudAviFramRate.Location = New System.Drawing.Point(26, 92)
        Me.nudAviFramRate.Margin = New System.Windows.Forms.Padding(4)
        Me.nudAviFramRate.Maximum = New Decimal(New Integer() {30, 0, 0, 0})
        Me.nudAviFramRate.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.nudAviFramRate.Name = "nudAviFramRate"
        Me.nudAviFramRate.Size = New System.Drawing.Size(59, 23)
        Me.nudAviFramRate.TabIndex = 152
        Me.nudAviFramRate.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.nudAviFramRate.Value = New Decimal(New Integer() {5, 0, 0, 0})
        '
        'Label18
        '
        Me.Label18.AutoSize = True
        Me.Label18.Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label18.ForeColor = System.Drawing.SystemColors.HighlightText
        Me.Label18.Location = New System.Drawing.Point(23, 74)
        Me.Label18.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(68, 13)
        Me.Label18.TabIndex = 153
        Me.Label18.Text = "フレーム/秒"
        '
        'gbxMakeAvi
        '
        Me.gbxMakeAvi.Controls.Add(Me.Label45)
        Me.gbxMakeAvi.Controls.Add(Me.nudMakeAvi_SizeLimit)
        Me.gbxMakeAvi.Controls.Add(Me.Label40)
        Me.gbxMakeAvi.Controls.Add(Me.lblMesMakeAvi)
        Me.gbxMakeAvi.Controls.Add(Me.nudStartFile)
        Me.gbxMakeAvi.Controls.Add(Me.nudEndFile)
        Me.gbxMakeAvi.Controls.Add(Me.Label20)
        Me.gbxMakeAvi.Controls.Add(Me.nudStep_MakeAvi)
        Me.gbxMakeAvi.Controls.Add(Me.Label21)
        Me.gbxMakeAvi.Controls.Add(Me.pbarMakeAvi)
        Me.gbxMakeAvi.Controls.Add(Me.Label22)
        Me.gbxMakeAvi.Controls.Add(Me.btnMakeAvi)
        Me.gbxMakeAvi.ForeColor = System.Drawing.SystemColors.HighlightText
        Me.gbxMakeAvi.Location = New System.Drawing.Point(470, 606)
        Me.gbxMakeAvi.Name = "gbxMakeAvi"
        Me.gbxMakeAvi.Size = New System.Drawing.Size(400, 202)
        Me.gbxMakeAvi.TabIndex = 168
        Me.gbxMakeAvi.TabStop = False
        Me.gbxMakeAvi.Text = "使用する静止画ファイル"
        '
        'Label45
        '
        Me.Label45.AutoSize = True
        Me.Label45.Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label45.ForeColor = System.Drawing.SystemColors.HighlightText
        Me.Label45.Location = New System.Drawing.Point(361, 37)
        Me.Label45.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label45.Name = "Label45"
        Me.Label45.Size = New System.Drawing.Size(32, 13)
        Me.Label45.TabIndex = 166
        Me.Label45.Text = "(GB)"
        '
        'nudMakeAvi_SizeLimit
        '
        Me.nudMakeAvi_SizeLimit.BackColor = System.Drawing.SystemColors.ControlDark
        Me.nudMakeAvi_SizeLimit.DecimalPlaces = 1
        Me.nudMakeAvi_SizeLimit.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.nudMakeAvi_SizeLimit.ForeColor = System.Drawing.SystemColors.HighlightText
        Me.nudMakeAvi_SizeLimit.Increment = New Decimal(New Integer() {1, 0, 0, 65536})
        Me.nudMakeAvi_SizeLimit.Location = New System.Drawing.Point(304, 31)
        Me.nudMakeAvi_SizeLimit.Margin = New System.Windows.Forms.Padding(4)
        Me.nudMakeAvi_SizeLimit.Maximum = New Decimal(New Integer() {39, 0, 0, 65536})
        Me.nudMakeAvi_SizeLimit.Minimum = New Decimal(New Integer() {35, 0, 0, 65536})
        Me.nudMakeAvi_SizeLimit.Name = "nudMakeAvi_SizeLimit"
        Me.nudMakeAvi_SizeLimit.Size = New System.Drawing.Size(54, 23)
        Me.nudMakeAvi_SizeLimit.TabIndex = 165
        Me.nudMakeAvi_SizeLimit.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.nudMakeAvi_SizeLimit.Value = New Decimal(New Integer() {38, 0, 0, 65536})
        '
        'Label40
        '
        Me.Label40.AutoSize = True
        Me.Label40.Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label40.ForeColor = System.Drawing.SystemColors.HighlightText
        Me.Label40.Location = New System.Drawing.Point(285, 14)
        Me.Label40.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label40.Name = "Label40"
        Me.Label40.Size = New System.Drawing.Size(108, 13)
        Me.Label40.TabIndex = 164
        Me.Label40.Text = "ファイルサイズリミット"
        '
        'lblMesMakeAvi
        '
        Me.lblMesMakeAvi.AutoSize = True
        Me.lblMesMakeAvi.ForeColor = System.Drawing.SystemColors.HighlightText
        Me.lblMesMakeAvi.Location = New System.Drawing.Point(15, 170)
        Me.lblMesMakeAvi.Name = "lblMesMakeAvi"
        Me.lblMesMakeAvi.Size = New System.Drawing.Size(50, 12)
        Me.lblMesMakeAvi.TabIndex = 163
        Me.lblMesMakeAvi.Text = "メッセージ"
        '
        'nudStartFile
        '
        Me.nudStartFile.BackColor = System.Drawing.SystemColors.ControlDark
        Me.nudStartFile.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.nudStartFile.ForeColor = System.Drawing.SystemColors.HighlightText
        Me.nudStartFile.Location = New System.Drawing.Point(17, 32)
        Me.nudStartFile.Margin = New System.Windows.Forms.Padding(4)
        Me.nudStartFile.Maximum = New Decimal(New Integer() {10000, 0, 0, 0})
        Me.nudStartFile.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.nudStartFile.Name = "nudStartFile"
        Me.nudStartFile.Size = New System.Drawing.Size(59, 23)
        Me.nudStartFile.TabIndex = 150
        Me.nudStartFile.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.nudStartFile.Value = New Decimal(New Integer() {1, 0, 0, 0})
        '
        'nudEndFile
        '
        Me.nudEndFile.BackColor = System.Drawing.SystemColors.ControlDark
        Me.nudEndFile.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.nudEndFile.ForeColor = System.Drawing.SystemColors.HighlightText
        Me.nudEndFile.Location = New System.Drawing.Point(91, 32)
        Me.nudEndFile.Margin = New System.Windows.Forms.Padding(4)
        Me.nudEndFile.Maximum = New Decimal(New Integer() {10000, 0, 0, 0})
        Me.nudEndFile.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.nudEndFile.Name = "nudEndFile"
        Me.nudEndFile.Size = New System.Drawing.Size(59, 23)
        Me.nudEndFile.TabIndex = 151
        Me.nudEndFile.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.nudEndFile.Value = New Decimal(New Integer() {5, 0, 0, 0})
        '
        'Label20
        '
        Me.Label20.AutoSize = True
        Me.Label20.Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label20.ForeColor = System.Drawing.SystemColors.HighlightText
        Me.Label20.Location = New System.Drawing.Point(170, 15)
        Me.Label20.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(45, 13)
        Me.Label20.TabIndex = 158
        Me.Label20.Text = "ステップ"
        '
        'nudStep_MakeAvi
        '
        Me.nudStep_MakeAvi.BackColor = System.Drawing.SystemColors.ControlDark
        Me.nudStep_MakeAvi.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.nudStep_MakeAvi.ForeColor = System.Drawing.SystemColors.HighlightText
        Me.nudStep_MakeAvi.Location = New System.Drawing.Point(167, 32)
        Me.nudStep_MakeAvi.Margin = New System.Windows.Forms.Padding(4)
        Me.nudStep_MakeAvi.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.nudStep_MakeAvi.Name = "nudStep_MakeAvi"
        Me.nudStep_MakeAvi.Size = New System.Drawing.Size(54, 23)
        Me.nudStep_MakeAvi.TabIndex = 157
        Me.nudStep_MakeAvi.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.nudStep_MakeAvi.Value = New Decimal(New Integer() {5, 0, 0, 0})
        '
        'Label21
        '
        Me.Label21.AutoSize = True
        Me.Label21.Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label21.ForeColor = System.Drawing.SystemColors.HighlightText
        Me.Label21.Location = New System.Drawing.Point(88, 15)
        Me.Label21.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(62, 13)
        Me.Label21.TabIndex = 160
        Me.Label21.Text = "EndFileNo"
        '
        'pbarMakeAvi
        '
        Me.pbarMakeAvi.ForeColor = System.Drawing.SystemColors.MenuHighlight
        Me.pbarMakeAvi.Location = New System.Drawing.Point(14, 118)
        Me.pbarMakeAvi.Name = "pbarMakeAvi"
        Me.pbarMakeAvi.Size = New System.Drawing.Size(371, 30)
        Me.pbarMakeAvi.TabIndex = 162
        '
        'Label22
        '
        Me.Label22.AutoSize = True
        Me.Label22.Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label22.ForeColor = System.Drawing.SystemColors.HighlightText
        Me.Label22.Location = New System.Drawing.Point(15, 15)
        Me.Label22.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(71, 13)
        Me.Label22.TabIndex = 161
        Me.Label22.Text = "StartFileNo"
        '
        'btnMakeAvi
        '
        Me.btnMakeAvi.BackColor = System.Drawing.SystemColors.ControlLight
        Me.btnMakeAvi.Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.btnMakeAvi.ForeColor = System.Drawing.SystemColors.ControlText
        Me.btnMakeAvi.Location = New System.Drawing.Point(14, 71)
        Me.btnMakeAvi.Name = "btnMakeAvi"
        Me.btnMakeAvi.Size = New System.Drawing.Size(167, 31)
        Me.btnMakeAvi.TabIndex = 149
        Me.btnMakeAvi.Text = "動画ファイル(AVI)作成"
        Me.btnMakeAvi.UseVisualStyleBackColor = False
        '
        'gbxSelectFolderCam
        '
        Me.gbxSelectFolderCam.Controls.Add(Me.GroupBox5)
        Me.gbxSelectFolderCam.Controls.Add(Me.Label19)
        Me.gbxSelectFolderCam.Controls.Add(Me.nudCamFolderNo)
        Me.gbxSelectFolderCam.ForeColor = System.Drawing.SystemColors.HighlightText
        Me.gbxSelectFolderCam.Location = New System.Drawing.Point(470, 39)
        Me.gbxSelectFolderCam.Name = "gbxSelectFolderCam"
        Me.gbxSelectFolderCam.Size = New System.Drawing.Size(400, 80)
        Me.gbxSelectFolderCam.TabIndex = 167
        Me.gbxSelectFolderCam.TabStop = False
        Me.gbxSelectFolderCam.Text = "ファイル指定"
        '
        'GroupBox5
        '
        Me.GroupBox5.Controls.Add(Me.rbtnExtentionJPG_MakeAvi)
        Me.GroupBox5.Controls.Add(Me.rbtnExtentionTIF_MakeAvi)
        Me.GroupBox5.Controls.Add(Me.rbtnExtentionPNG_MakeAvi)
        Me.GroupBox5.ForeColor = System.Drawing.SystemColors.HighlightText
        Me.GroupBox5.Location = New System.Drawing.Point(167, 22)
        Me.GroupBox5.Name = "GroupBox5"
        Me.GroupBox5.Size = New System.Drawing.Size(206, 40)
        Me.GroupBox5.TabIndex = 159
        Me.GroupBox5.TabStop = False
        Me.GroupBox5.Text = "ファイルフォーマット"
        '
        'rbtnExtentionJPG_MakeAvi
        '
        Me.rbtnExtentionJPG_MakeAvi.AutoSize = True
        Me.rbtnExtentionJPG_MakeAvi.Location = New System.Drawing.Point(6, 18)
        Me.rbtnExtentionJPG_MakeAvi.Name = "rbtnExtentionJPG_MakeAvi"
        Me.rbtnExtentionJPG_MakeAvi.Size = New System.Drawing.Size(45, 16)
        Me.rbtnExtentionJPG_MakeAvi.TabIndex = 151
        Me.rbtnExtentionJPG_MakeAvi.TabStop = True
        Me.rbtnExtentionJPG_MakeAvi.Text = "JPG"
        Me.rbtnExtentionJPG_MakeAvi.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        Me.rbtnExtentionJPG_MakeAvi.UseVisualStyleBackColor = True
        '
        'rbtnExtentionTIF_MakeAvi
        '
        Me.rbtnExtentionTIF_MakeAvi.AutoSize = True
        Me.rbtnExtentionTIF_MakeAvi.Location = New System.Drawing.Point(79, 18)
        Me.rbtnExtentionTIF_MakeAvi.Name = "rbtnExtentionTIF_MakeAvi"
        Me.rbtnExtentionTIF_MakeAvi.Size = New System.Drawing.Size(47, 16)
        Me.rbtnExtentionTIF_MakeAvi.TabIndex = 153
        Me.rbtnExtentionTIF_MakeAvi.TabStop = True
        Me.rbtnExtentionTIF_MakeAvi.Text = "TIFF"
        Me.rbtnExtentionTIF_MakeAvi.UseVisualStyleBackColor = True
        '
        'rbtnExtentionPNG_MakeAvi
        '
        Me.rbtnExtentionPNG_MakeAvi.AutoSize = True
        Me.rbtnExtentionPNG_MakeAvi.Location = New System.Drawing.Point(145, 18)
        Me.rbtnExtentionPNG_MakeAvi.Name = "rbtnExtentionPNG_MakeAvi"
        Me.rbtnExtentionPNG_MakeAvi.Size = New System.Drawing.Size(46, 16)
        Me.rbtnExtentionPNG_MakeAvi.TabIndex = 152
        Me.rbtnExtentionPNG_MakeAvi.TabStop = True
        Me.rbtnExtentionPNG_MakeAvi.Text = "PNG"
        Me.rbtnExtentionPNG_MakeAvi.UseVisualStyleBackColor = True
        '
        'Label19
        '
        Me.Label19.AutoSize = True
        Me.Label19.Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label19.ForeColor = System.Drawing.SystemColors.HighlightText
        Me.Label19.Location = New System.Drawing.Point(7, 39)
        Me.Label19.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(82, 13)
        Me.Label19.TabIndex = 156
        Me.Label19.Text = "CamFolderNo"
        '
        'nudCamFolderNo
        '
        Me.nudCamFolderNo.BackColor = System.Drawing.SystemColors.ControlDark
        Me.nudCamFolderNo.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.nudCamFolderNo.ForeColor = System.Drawing.SystemColors.HighlightText
        Me.nudCamFolderNo.Location = New System.Drawing.Point(95, 34)
        Me.nudCamFolderNo.Margin = New System.Windows.Forms.Padding(4)
        Me.nudCamFolderNo.Maximum = New Decimal(New Integer() {9, 0, 0, 0})
        Me.nudCamFolderNo.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.nudCamFolderNo.Name = "nudCamFolderNo"
        Me.nudCamFolderNo.Size = New System.Drawing.Size(36, 23)
        Me.nudCamFolderNo.TabIndex = 155
        Me.nudCamFolderNo.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.nudCamFolderNo.Value = New Decimal(New Integer() {1, 0, 0, 0})
        '
        'ToolStrip1
        '
        Me.ToolStrip1.BackColor = System.Drawing.SystemColors.ControlDark
        Me.ToolStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tsddGetImg, Me.tsddMakeMovi, Me.ToolStripLabel3, Me.tsddbSystemSetting})
        Me.ToolStrip1.Location = New System.Drawing.Point(0, 0)
        Me.ToolStrip1.Name = "ToolStrip1"
        Me.ToolStrip1.Size = New System.Drawing.Size(1641, 25)
        Me.ToolStrip1.TabIndex = 150
        Me.ToolStrip1.Text = "ToolStrip1"
        '
        'tsddGetImg
        '
        Me.tsddGetImg.BackColor = System.Drawing.SystemColors.Control
        Me.tsddGetImg.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.tsddGetImg.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tsmGatImg, Me.tsmGetImg_Triming})
        Me.tsddGetImg.ForeColor = System.Drawing.SystemColors.ControlText
        Me.tsddGetImg.Image = CType(resources.GetObject("tsddGetImg.Image"), System.Drawing.Image)
        Me.tsddGetImg.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsddGetImg.Name = "tsddGetImg"
        Me.tsddGetImg.Size = New System.Drawing.Size(44, 22)
        Me.tsddGetImg.Text = "撮影"
        '
        'tsmGatImg
        '
        Me.tsmGatImg.Name = "tsmGatImg"
        Me.tsmGatImg.Size = New System.Drawing.Size(180, 22)
        Me.tsmGatImg.Text = "撮影"
        '
        'tsmGetImg_Triming
        '
        Me.tsmGetImg_Triming.Name = "tsmGetImg_Triming"
        Me.tsmGetImg_Triming.Size = New System.Drawing.Size(180, 22)
        Me.tsmGetImg_Triming.Text = "部分表示設定"
        '
        'tsddMakeMovi
        '
        Me.tsddMakeMovi.BackColor = System.Drawing.SystemColors.Control
        Me.tsddMakeMovi.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.tsddMakeMovi.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tsmMakeAviTriming, Me.tsmMakeAviPropetr, Me.tsmMakeAviFiletrGary, Me.tsmMakeAviExe})
        Me.tsddMakeMovi.ForeColor = System.Drawing.SystemColors.ControlText
        Me.tsddMakeMovi.Image = CType(resources.GetObject("tsddMakeMovi.Image"), System.Drawing.Image)
        Me.tsddMakeMovi.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsddMakeMovi.Margin = New System.Windows.Forms.Padding(2, 1, 2, 2)
        Me.tsddMakeMovi.Name = "tsddMakeMovi"
        Me.tsddMakeMovi.Size = New System.Drawing.Size(68, 22)
        Me.tsddMakeMovi.Text = "動画作成"
        '
        'tsmMakeAviTriming
        '
        Me.tsmMakeAviTriming.Name = "tsmMakeAviTriming"
        Me.tsmMakeAviTriming.Size = New System.Drawing.Size(143, 22)
        Me.tsmMakeAviTriming.Text = "トリミング"
        '
        'tsmMakeAviPropetr
        '
        Me.tsmMakeAviPropetr.Name = "tsmMakeAviPropetr"
        Me.tsmMakeAviPropetr.Size = New System.Drawing.Size(143, 22)
        Me.tsmMakeAviPropetr.Text = "画質調整"
        '
        'tsmMakeAviFiletrGary
        '
        Me.tsmMakeAviFiletrGary.Name = "tsmMakeAviFiletrGary"
        Me.tsmMakeAviFiletrGary.Size = New System.Drawing.Size(143, 22)
        Me.tsmMakeAviFiletrGary.Text = "グレイフィルター"
        '
        'tsmMakeAviExe
        '
        Me.tsmMakeAviExe.Name = "tsmMakeAviExe"
        Me.tsmMakeAviExe.Size = New System.Drawing.Size(143, 22)
        Me.tsmMakeAviExe.Text = "動画作成"
        '
        'ToolStripLabel3
        '
        Me.ToolStripLabel3.Alignment = System.Windows.Forms.ToolStripItemAlignment.Right
        Me.ToolStripLabel3.BackColor = System.Drawing.SystemColors.Control
        Me.ToolStripLabel3.Name = "ToolStripLabel3"
        Me.ToolStripLabel3.Size = New System.Drawing.Size(36, 22)
        Me.ToolStripLabel3.Text = "ヘルプ"
        '
        'tsddbSystemSetting
        '
        Me.tsddbSystemSetting.BackColor = System.Drawing.SystemColors.Control
        Me.tsddbSystemSetting.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.tsddbSystemSetting.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.環境設定ToolStripMenuItem, Me.カメラ情報ToolStripMenuItem})
        Me.tsddbSystemSetting.ForeColor = System.Drawing.SystemColors.ControlText
        Me.tsddbSystemSetting.Image = CType(resources.GetObject("tsddbSystemSetting.Image"), System.Drawing.Image)
        Me.tsddbSystemSetting.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsddbSystemSetting.Name = "tsddbSystemSetting"
        Me.tsddbSystemSetting.Size = New System.Drawing.Size(44, 22)
        Me.tsddbSystemSetting.Text = "環境"
        '
        '環境設定ToolStripMenuItem
        '
        Me.環境設定ToolStripMenuItem.Name = "環境設定ToolStripMenuItem"
        Me.環境設定ToolStripMenuItem.Size = New System.Drawing.Size(166, 22)
        Me.環境設定ToolStripMenuItem.Text = "保存ファイルの管理"
        '
        'カメラ情報ToolStripMenuItem
        '
        Me.カメラ情報ToolStripMenuItem.Name = "カメラ情報ToolStripMenuItem"
        Me.カメラ情報ToolStripMenuItem.Size = New System.Drawing.Size(166, 22)
        Me.カメラ情報ToolStripMenuItem.Text = "カメラ情報"
        '
        'pnlExeTime
        '
        Me.pnlExeTime.BackColor = System.Drawing.SystemColors.ControlDark
        Me.pnlExeTime.Controls.Add(Me.Panel2)
        Me.pnlExeTime.Location = New System.Drawing.Point(1007, 565)
        Me.pnlExeTime.Name = "pnlExeTime"
        Me.pnlExeTime.Size = New System.Drawing.Size(168, 185)
        Me.pnlExeTime.TabIndex = 152
        '
        'pnlLayoutMain
        '
        Me.pnlLayoutMain.BackColor = System.Drawing.SystemColors.ControlDarkDark
        Me.pnlLayoutMain.Controls.Add(Me.GroupBox1)
        Me.pnlLayoutMain.Controls.Add(Me.pnlLayout)
        Me.pnlLayoutMain.Location = New System.Drawing.Point(12, 24)
        Me.pnlLayoutMain.Name = "pnlLayoutMain"
        Me.pnlLayoutMain.Size = New System.Drawing.Size(430, 278)
        Me.pnlLayoutMain.TabIndex = 153
        '
        'gbxGatImg
        '
        Me.gbxGatImg.Controls.Add(Me.lblMes_GatImg)
        Me.gbxGatImg.Controls.Add(Me.GroupBox4)
        Me.gbxGatImg.Controls.Add(Me.numSaveImgFileNum)
        Me.gbxGatImg.Controls.Add(Me.nudCam_fs)
        Me.gbxGatImg.Controls.Add(Me.Label15)
        Me.gbxGatImg.Controls.Add(Me.lblCam_fs)
        Me.gbxGatImg.Controls.Add(Me.btnSaveImg)
        Me.gbxGatImg.ForeColor = System.Drawing.SystemColors.Control
        Me.gbxGatImg.Location = New System.Drawing.Point(137, 600)
        Me.gbxGatImg.Name = "gbxGatImg"
        Me.gbxGatImg.Size = New System.Drawing.Size(288, 220)
        Me.gbxGatImg.TabIndex = 175
        Me.gbxGatImg.TabStop = False
        Me.gbxGatImg.Text = "静止画保存"
        '
        'lblMes_GatImg
        '
        Me.lblMes_GatImg.AutoSize = True
        Me.lblMes_GatImg.ForeColor = System.Drawing.SystemColors.HighlightText
        Me.lblMes_GatImg.Location = New System.Drawing.Point(20, 194)
        Me.lblMes_GatImg.Name = "lblMes_GatImg"
        Me.lblMes_GatImg.Size = New System.Drawing.Size(50, 12)
        Me.lblMes_GatImg.TabIndex = 150
        Me.lblMes_GatImg.Text = "メッセージ"
        '
        'pnlTrimingMonitor
        '
        Me.pnlTrimingMonitor.Controls.Add(Me.btnTriming_Monitor_Reset)
        Me.pnlTrimingMonitor.Controls.Add(Me.rbtnMultiDisp_Ch3)
        Me.pnlTrimingMonitor.Controls.Add(Me.rbtnMultiDisp_Ch2)
        Me.pnlTrimingMonitor.Controls.Add(Me.rbtnMultiDisp_Ch1)
        Me.pnlTrimingMonitor.Controls.Add(Me.Label38)
        Me.pnlTrimingMonitor.Controls.Add(Me.lblTrimingMonitor_Mes)
        Me.pnlTrimingMonitor.Controls.Add(Me.gbxTrimingMonitor)
        Me.pnlTrimingMonitor.Location = New System.Drawing.Point(903, 112)
        Me.pnlTrimingMonitor.Name = "pnlTrimingMonitor"
        Me.pnlTrimingMonitor.Size = New System.Drawing.Size(438, 151)
        Me.pnlTrimingMonitor.TabIndex = 176
        '
        'btnTriming_Monitor_Reset
        '
        Me.btnTriming_Monitor_Reset.BackColor = System.Drawing.SystemColors.ControlLight
        Me.btnTriming_Monitor_Reset.Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.btnTriming_Monitor_Reset.ForeColor = System.Drawing.SystemColors.ControlText
        Me.btnTriming_Monitor_Reset.Location = New System.Drawing.Point(333, 115)
        Me.btnTriming_Monitor_Reset.Name = "btnTriming_Monitor_Reset"
        Me.btnTriming_Monitor_Reset.Size = New System.Drawing.Size(80, 31)
        Me.btnTriming_Monitor_Reset.TabIndex = 180
        Me.btnTriming_Monitor_Reset.Text = "設定解除"
        Me.btnTriming_Monitor_Reset.UseVisualStyleBackColor = False
        '
        'rbtnMultiDisp_Ch3
        '
        Me.rbtnMultiDisp_Ch3.AutoSize = True
        Me.rbtnMultiDisp_Ch3.ForeColor = System.Drawing.SystemColors.HighlightText
        Me.rbtnMultiDisp_Ch3.Location = New System.Drawing.Point(272, 15)
        Me.rbtnMultiDisp_Ch3.Name = "rbtnMultiDisp_Ch3"
        Me.rbtnMultiDisp_Ch3.Size = New System.Drawing.Size(55, 16)
        Me.rbtnMultiDisp_Ch3.TabIndex = 184
        Me.rbtnMultiDisp_Ch3.TabStop = True
        Me.rbtnMultiDisp_Ch3.Text = "設定３"
        Me.rbtnMultiDisp_Ch3.UseVisualStyleBackColor = True
        '
        'rbtnMultiDisp_Ch2
        '
        Me.rbtnMultiDisp_Ch2.AutoSize = True
        Me.rbtnMultiDisp_Ch2.ForeColor = System.Drawing.SystemColors.HighlightText
        Me.rbtnMultiDisp_Ch2.Location = New System.Drawing.Point(195, 15)
        Me.rbtnMultiDisp_Ch2.Name = "rbtnMultiDisp_Ch2"
        Me.rbtnMultiDisp_Ch2.Size = New System.Drawing.Size(55, 16)
        Me.rbtnMultiDisp_Ch2.TabIndex = 183
        Me.rbtnMultiDisp_Ch2.TabStop = True
        Me.rbtnMultiDisp_Ch2.Text = "設定２"
        Me.rbtnMultiDisp_Ch2.UseVisualStyleBackColor = True
        '
        'rbtnMultiDisp_Ch1
        '
        Me.rbtnMultiDisp_Ch1.AutoSize = True
        Me.rbtnMultiDisp_Ch1.ForeColor = System.Drawing.SystemColors.HighlightText
        Me.rbtnMultiDisp_Ch1.Location = New System.Drawing.Point(118, 15)
        Me.rbtnMultiDisp_Ch1.Name = "rbtnMultiDisp_Ch1"
        Me.rbtnMultiDisp_Ch1.Size = New System.Drawing.Size(55, 16)
        Me.rbtnMultiDisp_Ch1.TabIndex = 182
        Me.rbtnMultiDisp_Ch1.TabStop = True
        Me.rbtnMultiDisp_Ch1.Text = "設定１"
        Me.rbtnMultiDisp_Ch1.UseVisualStyleBackColor = True
        '
        'Label38
        '
        Me.Label38.AutoSize = True
        Me.Label38.Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label38.ForeColor = System.Drawing.SystemColors.HighlightText
        Me.Label38.Location = New System.Drawing.Point(4, 8)
        Me.Label38.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label38.Name = "Label38"
        Me.Label38.Size = New System.Drawing.Size(85, 13)
        Me.Label38.TabIndex = 181
        Me.Label38.Text = "部分表示設定"
        '
        'lblTrimingMonitor_Mes
        '
        Me.lblTrimingMonitor_Mes.AutoSize = True
        Me.lblTrimingMonitor_Mes.Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblTrimingMonitor_Mes.ForeColor = System.Drawing.SystemColors.HighlightText
        Me.lblTrimingMonitor_Mes.Location = New System.Drawing.Point(16, 126)
        Me.lblTrimingMonitor_Mes.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblTrimingMonitor_Mes.Name = "lblTrimingMonitor_Mes"
        Me.lblTrimingMonitor_Mes.Size = New System.Drawing.Size(30, 13)
        Me.lblTrimingMonitor_Mes.TabIndex = 180
        Me.lblTrimingMonitor_Mes.Text = "mes"
        '
        'gbxTrimingMonitor
        '
        Me.gbxTrimingMonitor.Controls.Add(Me.lblTrimingMonitor)
        Me.gbxTrimingMonitor.Controls.Add(Me.lblTrimingMonitor_size)
        Me.gbxTrimingMonitor.Controls.Add(Me.lblTrimingMonitor_pos)
        Me.gbxTrimingMonitor.Controls.Add(Me.lblTrimingMonitor_size_Title)
        Me.gbxTrimingMonitor.Controls.Add(Me.lblTrimingMonitor_pos_Title)
        Me.gbxTrimingMonitor.Controls.Add(Me.cbxTriming_Monitor)
        Me.gbxTrimingMonitor.Controls.Add(Me.nudMulitiDisp)
        Me.gbxTrimingMonitor.Controls.Add(Me.btnTriming_Monitor)
        Me.gbxTrimingMonitor.Controls.Add(Me.nudCamNoMulitiDisp)
        Me.gbxTrimingMonitor.Controls.Add(Me.Label36)
        Me.gbxTrimingMonitor.Controls.Add(Me.Label35)
        Me.gbxTrimingMonitor.ForeColor = System.Drawing.SystemColors.Control
        Me.gbxTrimingMonitor.Location = New System.Drawing.Point(11, 33)
        Me.gbxTrimingMonitor.Name = "gbxTrimingMonitor"
        Me.gbxTrimingMonitor.Size = New System.Drawing.Size(417, 81)
        Me.gbxTrimingMonitor.TabIndex = 178
        Me.gbxTrimingMonitor.TabStop = False
        Me.gbxTrimingMonitor.Text = "設定１"
        '
        'lblTrimingMonitor
        '
        Me.lblTrimingMonitor.AutoSize = True
        Me.lblTrimingMonitor.Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblTrimingMonitor.ForeColor = System.Drawing.SystemColors.HighlightText
        Me.lblTrimingMonitor.Location = New System.Drawing.Point(224, 53)
        Me.lblTrimingMonitor.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblTrimingMonitor.Name = "lblTrimingMonitor"
        Me.lblTrimingMonitor.Size = New System.Drawing.Size(30, 13)
        Me.lblTrimingMonitor.TabIndex = 186
        Me.lblTrimingMonitor.Text = "mes"
        '
        'lblTrimingMonitor_size
        '
        Me.lblTrimingMonitor_size.AutoSize = True
        Me.lblTrimingMonitor_size.Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblTrimingMonitor_size.ForeColor = System.Drawing.SystemColors.HighlightText
        Me.lblTrimingMonitor_size.Location = New System.Drawing.Point(171, 53)
        Me.lblTrimingMonitor_size.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblTrimingMonitor_size.Name = "lblTrimingMonitor_size"
        Me.lblTrimingMonitor_size.Size = New System.Drawing.Size(28, 13)
        Me.lblTrimingMonitor_size.TabIndex = 185
        Me.lblTrimingMonitor_size.Text = "***"
        '
        'lblTrimingMonitor_pos
        '
        Me.lblTrimingMonitor_pos.AutoSize = True
        Me.lblTrimingMonitor_pos.Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblTrimingMonitor_pos.ForeColor = System.Drawing.SystemColors.HighlightText
        Me.lblTrimingMonitor_pos.Location = New System.Drawing.Point(63, 53)
        Me.lblTrimingMonitor_pos.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblTrimingMonitor_pos.Name = "lblTrimingMonitor_pos"
        Me.lblTrimingMonitor_pos.Size = New System.Drawing.Size(28, 13)
        Me.lblTrimingMonitor_pos.TabIndex = 184
        Me.lblTrimingMonitor_pos.Text = "***"
        '
        'lblTrimingMonitor_size_Title
        '
        Me.lblTrimingMonitor_size_Title.AutoSize = True
        Me.lblTrimingMonitor_size_Title.Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblTrimingMonitor_size_Title.ForeColor = System.Drawing.SystemColors.HighlightText
        Me.lblTrimingMonitor_size_Title.Location = New System.Drawing.Point(115, 53)
        Me.lblTrimingMonitor_size_Title.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblTrimingMonitor_size_Title.Name = "lblTrimingMonitor_size_Title"
        Me.lblTrimingMonitor_size_Title.Size = New System.Drawing.Size(45, 13)
        Me.lblTrimingMonitor_size_Title.TabIndex = 183
        Me.lblTrimingMonitor_size_Title.Text = "サイズ："
        '
        'lblTrimingMonitor_pos_Title
        '
        Me.lblTrimingMonitor_pos_Title.AutoSize = True
        Me.lblTrimingMonitor_pos_Title.Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblTrimingMonitor_pos_Title.ForeColor = System.Drawing.SystemColors.HighlightText
        Me.lblTrimingMonitor_pos_Title.Location = New System.Drawing.Point(7, 53)
        Me.lblTrimingMonitor_pos_Title.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblTrimingMonitor_pos_Title.Name = "lblTrimingMonitor_pos_Title"
        Me.lblTrimingMonitor_pos_Title.Size = New System.Drawing.Size(40, 13)
        Me.lblTrimingMonitor_pos_Title.TabIndex = 182
        Me.lblTrimingMonitor_pos_Title.Text = "原点："
        '
        'cbxTriming_Monitor
        '
        Me.cbxTriming_Monitor.AutoSize = True
        Me.cbxTriming_Monitor.ForeColor = System.Drawing.SystemColors.HighlightText
        Me.cbxTriming_Monitor.Location = New System.Drawing.Point(344, 50)
        Me.cbxTriming_Monitor.Name = "cbxTriming_Monitor"
        Me.cbxTriming_Monitor.Size = New System.Drawing.Size(48, 16)
        Me.cbxTriming_Monitor.TabIndex = 180
        Me.cbxTriming_Monitor.Text = "表示"
        Me.cbxTriming_Monitor.UseVisualStyleBackColor = True
        '
        'nudMulitiDisp
        '
        Me.nudMulitiDisp.BackColor = System.Drawing.SystemColors.ControlDark
        Me.nudMulitiDisp.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.nudMulitiDisp.ForeColor = System.Drawing.SystemColors.HighlightText
        Me.nudMulitiDisp.Location = New System.Drawing.Point(257, 18)
        Me.nudMulitiDisp.Margin = New System.Windows.Forms.Padding(4)
        Me.nudMulitiDisp.Maximum = New Decimal(New Integer() {9, 0, 0, 0})
        Me.nudMulitiDisp.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.nudMulitiDisp.Name = "nudMulitiDisp"
        Me.nudMulitiDisp.Size = New System.Drawing.Size(36, 23)
        Me.nudMulitiDisp.TabIndex = 180
        Me.nudMulitiDisp.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.nudMulitiDisp.Value = New Decimal(New Integer() {1, 0, 0, 0})
        '
        'btnTriming_Monitor
        '
        Me.btnTriming_Monitor.BackColor = System.Drawing.SystemColors.ControlLight
        Me.btnTriming_Monitor.Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.btnTriming_Monitor.ForeColor = System.Drawing.SystemColors.ControlText
        Me.btnTriming_Monitor.Location = New System.Drawing.Point(322, 14)
        Me.btnTriming_Monitor.Name = "btnTriming_Monitor"
        Me.btnTriming_Monitor.Size = New System.Drawing.Size(80, 31)
        Me.btnTriming_Monitor.TabIndex = 175
        Me.btnTriming_Monitor.Text = "設定開始"
        Me.btnTriming_Monitor.UseVisualStyleBackColor = False
        '
        'nudCamNoMulitiDisp
        '
        Me.nudCamNoMulitiDisp.BackColor = System.Drawing.SystemColors.ControlDark
        Me.nudCamNoMulitiDisp.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.nudCamNoMulitiDisp.ForeColor = System.Drawing.SystemColors.HighlightText
        Me.nudCamNoMulitiDisp.Location = New System.Drawing.Point(107, 18)
        Me.nudCamNoMulitiDisp.Margin = New System.Windows.Forms.Padding(4)
        Me.nudCamNoMulitiDisp.Maximum = New Decimal(New Integer() {9, 0, 0, 0})
        Me.nudCamNoMulitiDisp.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.nudCamNoMulitiDisp.Name = "nudCamNoMulitiDisp"
        Me.nudCamNoMulitiDisp.Size = New System.Drawing.Size(36, 23)
        Me.nudCamNoMulitiDisp.TabIndex = 157
        Me.nudCamNoMulitiDisp.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.nudCamNoMulitiDisp.Value = New Decimal(New Integer() {1, 0, 0, 0})
        '
        'Label36
        '
        Me.Label36.AutoSize = True
        Me.Label36.Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label36.ForeColor = System.Drawing.SystemColors.HighlightText
        Me.Label36.Location = New System.Drawing.Point(162, 24)
        Me.Label36.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label36.Name = "Label36"
        Me.Label36.Size = New System.Drawing.Size(95, 13)
        Me.Label36.TabIndex = 181
        Me.Label36.Text = "表示先(表示No)"
        '
        'Label35
        '
        Me.Label35.AutoSize = True
        Me.Label35.Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label35.ForeColor = System.Drawing.SystemColors.HighlightText
        Me.Label35.Location = New System.Drawing.Point(5, 24)
        Me.Label35.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label35.Name = "Label35"
        Me.Label35.Size = New System.Drawing.Size(106, 13)
        Me.Label35.TabIndex = 158
        Me.Label35.Text = "元データ（表示No）"
        '
        'gbxGatAvi
        '
        Me.gbxGatAvi.Controls.Add(Me.Label43)
        Me.gbxGatAvi.Controls.Add(Me.lbxResolutionAVI)
        Me.gbxGatAvi.Controls.Add(Me.lblGatAvi_Mes)
        Me.gbxGatAvi.Controls.Add(Me.Label42)
        Me.gbxGatAvi.Controls.Add(Me.nudSaveAvi_FrameRate)
        Me.gbxGatAvi.Controls.Add(Me.nudSaveAvi_time)
        Me.gbxGatAvi.Controls.Add(Me.Label41)
        Me.gbxGatAvi.Controls.Add(Me.btnSaveAvi_live)
        Me.gbxGatAvi.ForeColor = System.Drawing.SystemColors.HighlightText
        Me.gbxGatAvi.Location = New System.Drawing.Point(1213, 330)
        Me.gbxGatAvi.Name = "gbxGatAvi"
        Me.gbxGatAvi.Size = New System.Drawing.Size(256, 220)
        Me.gbxGatAvi.TabIndex = 177
        Me.gbxGatAvi.TabStop = False
        Me.gbxGatAvi.Text = "録画(AVI)"
        '
        'Label43
        '
        Me.Label43.AutoSize = True
        Me.Label43.Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label43.Location = New System.Drawing.Point(105, 20)
        Me.Label43.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label43.Name = "Label43"
        Me.Label43.Size = New System.Drawing.Size(99, 13)
        Me.Label43.TabIndex = 155
        Me.Label43.Text = "解像度（横×縦）"
        '
        'lbxResolutionAVI
        '
        Me.lbxResolutionAVI.FormattingEnabled = True
        Me.lbxResolutionAVI.ItemHeight = 12
        Me.lbxResolutionAVI.Location = New System.Drawing.Point(106, 35)
        Me.lbxResolutionAVI.Name = "lbxResolutionAVI"
        Me.lbxResolutionAVI.Size = New System.Drawing.Size(144, 28)
        Me.lbxResolutionAVI.TabIndex = 154
        '
        'lblGatAvi_Mes
        '
        Me.lblGatAvi_Mes.AutoSize = True
        Me.lblGatAvi_Mes.Location = New System.Drawing.Point(16, 194)
        Me.lblGatAvi_Mes.Name = "lblGatAvi_Mes"
        Me.lblGatAvi_Mes.Size = New System.Drawing.Size(50, 12)
        Me.lblGatAvi_Mes.TabIndex = 153
        Me.lblGatAvi_Mes.Text = "メッセージ"
        '
        'Label42
        '
        Me.Label42.AutoSize = True
        Me.Label42.Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label42.Location = New System.Drawing.Point(15, 20)
        Me.Label42.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label42.Name = "Label42"
        Me.Label42.Size = New System.Drawing.Size(68, 13)
        Me.Label42.TabIndex = 152
        Me.Label42.Text = "フレーム/秒"
        '
        'nudSaveAvi_FrameRate
        '
        Me.nudSaveAvi_FrameRate.BackColor = System.Drawing.SystemColors.ControlDark
        Me.nudSaveAvi_FrameRate.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.nudSaveAvi_FrameRate.ForeColor = System.Drawing.SystemColors.Control
        Me.nudSaveAvi_FrameRate.Location = New System.Drawing.Point(21, 37)
        Me.nudSaveAvi_FrameRate.Margin = New System.Windows.Forms.Padding(4)
        Me.nudSaveAvi_FrameRate.Maximum = New Decimal(New Integer() {60, 0, 0, 0})
        Me.nudSaveAvi_FrameRate.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.nudSaveAvi_FrameRate.Name = "nudSaveAvi_FrameRate"
        Me.nudSaveAvi_FrameRate.Size = New System.Drawing.Size(59, 23)
        Me.nudSaveAvi_FrameRate.TabIndex = 151
        Me.nudSaveAvi_FrameRate.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.nudSaveAvi_FrameRate.Value = New Decimal(New Integer() {5, 0, 0, 0})
        '
        'nudSaveAvi_time
        '
        Me.nudSaveAvi_time.BackColor = System.Drawing.SystemColors.ControlDark
        Me.nudSaveAvi_time.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.nudSaveAvi_time.ForeColor = System.Drawing.SystemColors.HighlightText
        Me.nudSaveAvi_time.Location = New System.Drawing.Point(21, 95)
        Me.nudSaveAvi_time.Margin = New System.Windows.Forms.Padding(4)
        Me.nudSaveAvi_time.Maximum = New Decimal(New Integer() {1000, 0, 0, 0})
        Me.nudSaveAvi_time.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.nudSaveAvi_time.Name = "nudSaveAvi_time"
        Me.nudSaveAvi_time.Size = New System.Drawing.Size(59, 23)
        Me.nudSaveAvi_time.TabIndex = 149
        Me.nudSaveAvi_time.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.nudSaveAvi_time.Value = New Decimal(New Integer() {5, 0, 0, 0})
        '
        'Label41
        '
        Me.Label41.AutoSize = True
        Me.Label41.Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label41.ForeColor = System.Drawing.SystemColors.HighlightText
        Me.Label41.Location = New System.Drawing.Point(15, 75)
        Me.Label41.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label41.Name = "Label41"
        Me.Label41.Size = New System.Drawing.Size(86, 13)
        Me.Label41.TabIndex = 150
        Me.Label41.Text = "撮影時間（秒）"
        '
        'btnSaveAvi_live
        '
        Me.btnSaveAvi_live.BackColor = System.Drawing.SystemColors.ControlLight
        Me.btnSaveAvi_live.Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.btnSaveAvi_live.ForeColor = System.Drawing.SystemColors.ControlText
        Me.btnSaveAvi_live.Location = New System.Drawing.Point(132, 132)
        Me.btnSaveAvi_live.Name = "btnSaveAvi_live"
        Me.btnSaveAvi_live.Size = New System.Drawing.Size(118, 31)
        Me.btnSaveAvi_live.TabIndex = 148
        Me.btnSaveAvi_live.Text = "録画"
        Me.btnSaveAvi_live.UseVisualStyleBackColor = False
        '
        'gbxSystemsetting
        '
        Me.gbxSystemsetting.Controls.Add(Me.GroupBox3)
        Me.gbxSystemsetting.Controls.Add(Me.GroupBox8)
        Me.gbxSystemsetting.Controls.Add(Me.GroupBox7)
        Me.gbxSystemsetting.Controls.Add(Me.lblMes_setting)
        Me.gbxSystemsetting.Controls.Add(Me.GroupBox6)
        Me.gbxSystemsetting.ForeColor = System.Drawing.SystemColors.HighlightText
        Me.gbxSystemsetting.Location = New System.Drawing.Point(911, 537)
        Me.gbxSystemsetting.Name = "gbxSystemsetting"
        Me.gbxSystemsetting.Size = New System.Drawing.Size(430, 302)
        Me.gbxSystemsetting.TabIndex = 178
        Me.gbxSystemsetting.TabStop = False
        Me.gbxSystemsetting.Text = "環境設定"
        '
        'GroupBox3
        '
        Me.GroupBox3.Controls.Add(Me.cbxDel_AVI)
        Me.GroupBox3.Controls.Add(Me.cbxDel_JPG)
        Me.GroupBox3.Controls.Add(Me.cbxDel_PNG)
        Me.GroupBox3.Controls.Add(Me.cbxDel_TIFF)
        Me.GroupBox3.Location = New System.Drawing.Point(14, 224)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(400, 44)
        Me.GroupBox3.TabIndex = 182
        Me.GroupBox3.TabStop = False
        Me.GroupBox3.Text = "消去対象"
        '
        'cbxDel_AVI
        '
        Me.cbxDel_AVI.AutoSize = True
        Me.cbxDel_AVI.Location = New System.Drawing.Point(177, 21)
        Me.cbxDel_AVI.Name = "cbxDel_AVI"
        Me.cbxDel_AVI.Size = New System.Drawing.Size(43, 16)
        Me.cbxDel_AVI.TabIndex = 153
        Me.cbxDel_AVI.Text = "AVI"
        Me.cbxDel_AVI.UseVisualStyleBackColor = True
        '
        'cbxDel_JPG
        '
        Me.cbxDel_JPG.AutoSize = True
        Me.cbxDel_JPG.Location = New System.Drawing.Point(15, 21)
        Me.cbxDel_JPG.Name = "cbxDel_JPG"
        Me.cbxDel_JPG.Size = New System.Drawing.Size(46, 16)
        Me.cbxDel_JPG.TabIndex = 150
        Me.cbxDel_JPG.Text = "JPG"
        Me.cbxDel_JPG.UseVisualStyleBackColor = True
        '
        'cbxDel_PNG
        '
        Me.cbxDel_PNG.AutoSize = True
        Me.cbxDel_PNG.Location = New System.Drawing.Point(124, 21)
        Me.cbxDel_PNG.Name = "cbxDel_PNG"
        Me.cbxDel_PNG.Size = New System.Drawing.Size(47, 16)
        Me.cbxDel_PNG.TabIndex = 152
        Me.cbxDel_PNG.Text = "PNG"
        Me.cbxDel_PNG.UseVisualStyleBackColor = True
        '
        'cbxDel_TIFF
        '
        Me.cbxDel_TIFF.AutoSize = True
        Me.cbxDel_TIFF.Location = New System.Drawing.Point(67, 21)
        Me.cbxDel_TIFF.Name = "cbxDel_TIFF"
        Me.cbxDel_TIFF.Size = New System.Drawing.Size(48, 16)
        Me.cbxDel_TIFF.TabIndex = 151
        Me.cbxDel_TIFF.Text = "TIFF"
        Me.cbxDel_TIFF.UseVisualStyleBackColor = True
        '
        'GroupBox8
        '
        Me.GroupBox8.Controls.Add(Me.lblSystemsetting)
        Me.GroupBox8.Controls.Add(Me.btnSetting_FolderPath)
        Me.GroupBox8.Location = New System.Drawing.Point(12, 18)
        Me.GroupBox8.Name = "GroupBox8"
        Me.GroupBox8.Size = New System.Drawing.Size(400, 80)
        Me.GroupBox8.TabIndex = 181
        Me.GroupBox8.TabStop = False
        Me.GroupBox8.Text = "動画、静止画保存先"
        '
        'lblSystemsetting
        '
        Me.lblSystemsetting.AutoSize = True
        Me.lblSystemsetting.ForeColor = System.Drawing.SystemColors.HighlightText
        Me.lblSystemsetting.Location = New System.Drawing.Point(10, 59)
        Me.lblSystemsetting.Name = "lblSystemsetting"
        Me.lblSystemsetting.Size = New System.Drawing.Size(50, 12)
        Me.lblSystemsetting.TabIndex = 180
        Me.lblSystemsetting.Text = "メッセージ"
        '
        'btnSetting_FolderPath
        '
        Me.btnSetting_FolderPath.BackColor = System.Drawing.SystemColors.ControlLight
        Me.btnSetting_FolderPath.Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.btnSetting_FolderPath.ForeColor = System.Drawing.SystemColors.ControlText
        Me.btnSetting_FolderPath.Location = New System.Drawing.Point(14, 20)
        Me.btnSetting_FolderPath.Name = "btnSetting_FolderPath"
        Me.btnSetting_FolderPath.Size = New System.Drawing.Size(125, 31)
        Me.btnSetting_FolderPath.TabIndex = 149
        Me.btnSetting_FolderPath.Text = "フォルダー指定"
        Me.btnSetting_FolderPath.UseVisualStyleBackColor = False
        '
        'GroupBox7
        '
        Me.GroupBox7.Controls.Add(Me.Label44)
        Me.GroupBox7.Controls.Add(Me.nudSaveMax)
        Me.GroupBox7.Controls.Add(Me.cbxDelFile_auto)
        Me.GroupBox7.Location = New System.Drawing.Point(12, 104)
        Me.GroupBox7.Name = "GroupBox7"
        Me.GroupBox7.Size = New System.Drawing.Size(400, 53)
        Me.GroupBox7.TabIndex = 180
        Me.GroupBox7.TabStop = False
        Me.GroupBox7.Text = "自動ファイル消去"
        '
        'Label44
        '
        Me.Label44.AutoSize = True
        Me.Label44.ForeColor = System.Drawing.SystemColors.HighlightText
        Me.Label44.Location = New System.Drawing.Point(116, 26)
        Me.Label44.Name = "Label44"
        Me.Label44.Size = New System.Drawing.Size(65, 12)
        Me.Label44.TabIndex = 180
        Me.Label44.Text = "保存最大数"
        '
        'nudSaveMax
        '
        Me.nudSaveMax.BackColor = System.Drawing.SystemColors.ControlDark
        Me.nudSaveMax.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.nudSaveMax.ForeColor = System.Drawing.SystemColors.HighlightText
        Me.nudSaveMax.Location = New System.Drawing.Point(187, 20)
        Me.nudSaveMax.Margin = New System.Windows.Forms.Padding(4)
        Me.nudSaveMax.Maximum = New Decimal(New Integer() {10000, 0, 0, 0})
        Me.nudSaveMax.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.nudSaveMax.Name = "nudSaveMax"
        Me.nudSaveMax.Size = New System.Drawing.Size(71, 23)
        Me.nudSaveMax.TabIndex = 179
        Me.nudSaveMax.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.nudSaveMax.Value = New Decimal(New Integer() {100, 0, 0, 0})
        '
        'cbxDelFile_auto
        '
        Me.cbxDelFile_auto.AutoSize = True
        Me.cbxDelFile_auto.Location = New System.Drawing.Point(15, 25)
        Me.cbxDelFile_auto.Name = "cbxDelFile_auto"
        Me.cbxDelFile_auto.Size = New System.Drawing.Size(48, 16)
        Me.cbxDelFile_auto.TabIndex = 179
        Me.cbxDelFile_auto.Text = "有効"
        Me.cbxDelFile_auto.UseVisualStyleBackColor = True
        '
        'lblMes_setting
        '
        Me.lblMes_setting.AutoSize = True
        Me.lblMes_setting.ForeColor = System.Drawing.SystemColors.HighlightText
        Me.lblMes_setting.Location = New System.Drawing.Point(15, 277)
        Me.lblMes_setting.Name = "lblMes_setting"
        Me.lblMes_setting.Size = New System.Drawing.Size(50, 12)
        Me.lblMes_setting.TabIndex = 179
        Me.lblMes_setting.Text = "メッセージ"
        '
        'GroupBox6
        '
        Me.GroupBox6.Controls.Add(Me.btnDelFile)
        Me.GroupBox6.Location = New System.Drawing.Point(12, 163)
        Me.GroupBox6.Name = "GroupBox6"
        Me.GroupBox6.Size = New System.Drawing.Size(400, 56)
        Me.GroupBox6.TabIndex = 150
        Me.GroupBox6.TabStop = False
        Me.GroupBox6.Text = "手動ファイル消去"
        '
        'gbxInfoCamList
        '
        Me.gbxInfoCamList.Controls.Add(Me.tbxInfoCamList)
        Me.gbxInfoCamList.Location = New System.Drawing.Point(453, 814)
        Me.gbxInfoCamList.Name = "gbxInfoCamList"
        Me.gbxInfoCamList.Size = New System.Drawing.Size(270, 269)
        Me.gbxInfoCamList.TabIndex = 179
        Me.gbxInfoCamList.TabStop = False
        Me.gbxInfoCamList.Text = "カメラ情報"
        '
        'tbxInfoCamList
        '
        Me.tbxInfoCamList.BackColor = System.Drawing.SystemColors.ControlDark
        Me.tbxInfoCamList.ForeColor = System.Drawing.SystemColors.HighlightText
        Me.tbxInfoCamList.Location = New System.Drawing.Point(4, 20)
        Me.tbxInfoCamList.Multiline = True
        Me.tbxInfoCamList.Name = "tbxInfoCamList"
        Me.tbxInfoCamList.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.tbxInfoCamList.Size = New System.Drawing.Size(260, 243)
        Me.tbxInfoCamList.TabIndex = 0
        '
        'Form1
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.SystemColors.ControlDark
        Me.ClientSize = New System.Drawing.Size(1641, 843)
        Me.Controls.Add(Me.gbxInfoCamList)
        Me.Controls.Add(Me.Button4)
        Me.Controls.Add(Me.gbxSystemsetting)
        Me.Controls.Add(Me.gbxGatAvi)
        Me.Controls.Add(Me.pnlTrimingMonitor)
        Me.Controls.Add(Me.gbxVideoDevice)
        Me.Controls.Add(Me.pnlCamList)
        Me.Controls.Add(Me.gbxGatImg)
        Me.Controls.Add(Me.gbxFilterGray)
        Me.Controls.Add(Me.gbxFilterColor)
        Me.Controls.Add(Me.gbxMakeAviTimeStamp)
        Me.Controls.Add(Me.gbxMakeAvi)
        Me.Controls.Add(Me.gbxMakeAviZoom)
        Me.Controls.Add(Me.gbxTriming)
        Me.Controls.Add(Me.pnlLayoutMain)
        Me.Controls.Add(Me.pnlExeTime)
        Me.Controls.Add(Me.ToolStrip1)
        Me.Controls.Add(Me.gbxSelectFolderCam)
        Me.Controls.Add(Me.btnCam9Layout)
        Me.Controls.Add(Me.lblMes)
        Me.Controls.Add(Me.btnCam8Layout)
        Me.Controls.Add(Me.cbxSaveImg9)
        Me.Controls.Add(Me.btnCam7Layout)
        Me.Controls.Add(Me.cbxSaveImg8)
        Me.Controls.Add(Me.btnCam1Layout)
        Me.Controls.Add(Me.btnCam2Layout)
        Me.Controls.Add(Me.cbxSaveImg7)
        Me.Controls.Add(Me.btnCam6Layout)
        Me.Controls.Add(Me.cbxSaveImg6)
        Me.Controls.Add(Me.btnCam3Layout)
        Me.Controls.Add(Me.cbxSaveImg5)
        Me.Controls.Add(Me.btnCam5Layout)
        Me.Controls.Add(Me.cbxSaveImg1)
        Me.Controls.Add(Me.btnCam4Layout)
        Me.Controls.Add(Me.cbxSaveImg2)
        Me.Controls.Add(Me.cbxSaveImg3)
        Me.Controls.Add(Me.cbxSaveImg4)
        Me.Controls.Add(Me.cbxCam9_Enable)
        Me.Controls.Add(Me.cbxCam8_Enable)
        Me.Controls.Add(Me.cbxCam7_Enable)
        Me.Controls.Add(Me.cbxCam6_Enable)
        Me.Controls.Add(Me.cbxCam5_Enable)
        Me.Controls.Add(Me.cbxCam1_Enable)
        Me.Controls.Add(Me.cbxCam2_Enable)
        Me.Controls.Add(Me.cbxCam3_Enable)
        Me.Controls.Add(Me.cbxCam4_Enable)
        Me.ForeColor = System.Drawing.SystemColors.HighlightText
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "Form1"
        Me.Text = "Form1"
        CType(Me.nudCam_fs, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nudZoomVal, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nudTiltVal, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nudRollVal, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nudPanVal, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nudIrisVal, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nudFocusVal, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NudExposureVal, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.pnlCamList.ResumeLayout(False)
        Me.pnlCamList.PerformLayout()
        Me.Panel2.ResumeLayout(False)
        Me.Panel2.PerformLayout()
        Me.gbxVideoDevice.ResumeLayout(False)
        Me.gbxVideoDevice.PerformLayout()
        Me.TabControl1.ResumeLayout(False)
        Me.TabPage1.ResumeLayout(False)
        Me.TabPage1.PerformLayout()
        CType(Me.tbarZoom, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.tbarExposure, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.tbarTilt, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.tbarFocus, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.tbarRoll, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.tbarIris, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.tbarPan, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPage2.ResumeLayout(False)
        Me.TabPage2.PerformLayout()
        Me.GroupBox4.ResumeLayout(False)
        Me.GroupBox4.PerformLayout()
        CType(Me.numSaveImgFileNum, System.ComponentModel.ISupportInitialize).EndInit()
        Me.gbxFilterColor.ResumeLayout(False)
        Me.gbxFilterColor.PerformLayout()
        CType(Me.nudFileNo_FilterColor, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.tbarFilterContrast, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.tbarFilterGamma, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.tbarFilter_sc, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.tbarBrightness, System.ComponentModel.ISupportInitialize).EndInit()
        Me.gbxTriming.ResumeLayout(False)
        Me.gbxTriming.PerformLayout()
        CType(Me.nudFileNo_Filter, System.ComponentModel.ISupportInitialize).EndInit()
        Me.gbxFilterGray.ResumeLayout(False)
        Me.gbxFilterGray.PerformLayout()
        CType(Me.nudFilter_Singma, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nudFileNo_Filter_, System.ComponentModel.ISupportInitialize).EndInit()
        Me.gbxPara_BTxxx.ResumeLayout(False)
        Me.gbxPara_BTxxx.PerformLayout()
        CType(Me.nudFilter_Threshold, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nudFilter_ThLo, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nudFilter_ThHi, System.ComponentModel.ISupportInitialize).EndInit()
        Me.gbxMakeAviTimeStamp.ResumeLayout(False)
        Me.gbxMakeAviTimeStamp.PerformLayout()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        CType(Me.nudSize_TimeStamp, System.ComponentModel.ISupportInitialize).EndInit()
        Me.gbxMakeAviZoom.ResumeLayout(False)
        Me.gbxMakeAviZoom.PerformLayout()
        CType(Me.nudMakeAviZoom, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nudAviFramRate, System.ComponentModel.ISupportInitialize).EndInit()
        Me.gbxMakeAvi.ResumeLayout(False)
        Me.gbxMakeAvi.PerformLayout()
        CType(Me.nudMakeAvi_SizeLimit, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nudStartFile, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nudEndFile, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nudStep_MakeAvi, System.ComponentModel.ISupportInitialize).EndInit()
        Me.gbxSelectFolderCam.ResumeLayout(False)
        Me.gbxSelectFolderCam.PerformLayout()
        Me.GroupBox5.ResumeLayout(False)
        Me.GroupBox5.PerformLayout()
        CType(Me.nudCamFolderNo, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ToolStrip1.ResumeLayout(False)
        Me.ToolStrip1.PerformLayout()
        Me.pnlExeTime.ResumeLayout(False)
        Me.pnlLayoutMain.ResumeLayout(False)
        Me.gbxGatImg.ResumeLayout(False)
        Me.gbxGatImg.PerformLayout()
        Me.pnlTrimingMonitor.ResumeLayout(False)
        Me.pnlTrimingMonitor.PerformLayout()
        Me.gbxTrimingMonitor.ResumeLayout(False)
        Me.gbxTrimingMonitor.PerformLayout()
        CType(Me.nudMulitiDisp, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nudCamNoMulitiDisp, System.ComponentModel.ISupportInitialize).EndInit()
        Me.gbxGatAvi.ResumeLayout(False)
        Me.gbxGatAvi.PerformLayout()
        CType(Me.nudSaveAvi_FrameRate, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nudSaveAvi_time, System.ComponentModel.ISupportInitialize).EndInit()
        Me.gbxSystemsetting.ResumeLayout(False)
        Me.gbxSystemsetting.PerformLayout()
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox3.PerformLayout()
        Me.GroupBox8.ResumeLayout(False)
        Me.GroupBox8.PerformLayout()
        Me.GroupBox7.ResumeLayout(False)
        Me.GroupBox7.PerformLayout()
        CType(Me.nudSaveMax, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox6.ResumeLayout(False)
        Me.gbxInfoCamList.ResumeLayout(False)
        Me.gbxInfoCamList.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

End Class
