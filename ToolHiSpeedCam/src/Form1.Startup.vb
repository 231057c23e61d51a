' Sets up and tears down the main window of a multi-camera monitor built on AForge DirectShow
' capture. On load it creates one output folder per camera slot and builds a resolution list of
' frame sizes that all connected capture devices share. It then prepares the filter, time-stamp
' and AVI controls, reads the encrypted settings file and checks the license file; a failed check
' disables the toolbar and ends setup early. On closing it closes the second window, stops capture
' and the timers, and writes the settings back encrypted with the same key. Two helpers start, or
' signal to stop, the video source of each of Form2's nine players.
Imports AForge.Video
Imports AForge.Video.DirectShow

Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' License object shared by load, close and help: it supplies the name, version and text shown
    ''' in the title and help box, and reads and writes the encrypted settings and license files.
    ''' </summary>
    Public lic As New ToolJaltalorBase.License
    ''' <summary>
    ''' Key used both to encrypt cmo.cnf on close and to decrypt it on load, and also passed to the
    ''' license file check.
    ''' </summary>
    Public Const password_Conf As String = "gs3uhcj3de"
    ''' <summary>
    ''' Declared with upper bound 8, so it has nine entries, indexes 0 to 8, matching the nine
    ''' camera slots.
    ''' </summary>
    Public trimingFilter_cam(8) As _Triming_Filter
    Public flgTriming_Enable As Boolean = False
    Public flgWrite_Triming As Boolean = False

    Private flgMakeAvi_Stop As Boolean = False

    Public flgMonitorTriming_Enable As Boolean = False
    Public flgMonitorWrite_Triming As Boolean = False
    ''' <summary>
    ''' Upper bound 2 gives three entries in each of these two arrays.
    ''' </summary>
    Public infoMultiDisp_Tmp(2) As __multiDisp
    Public infoMultiDisp(2) As __multiDisp


    Dim VForm = New VideoCaptureDeviceForm
    Dim VForm1 = New VideoCaptureDeviceForm
    Dim VForm2 = New VideoCaptureDeviceForm
    Dim VForm3 = New VideoCaptureDeviceForm
    Dim VForm4 = New VideoCaptureDeviceForm
    Dim VForm5 = New VideoCaptureDeviceForm
    Dim VForm6 = New VideoCaptureDeviceForm
    Dim VForm7 = New VideoCaptureDeviceForm
    Dim VForm8 = New VideoCaptureDeviceForm
    Dim VForm9 = New VideoCaptureDeviceForm
    ''' <summary>
    ''' Upper bound 9 gives ten writers and bitmaps, one more than the nine-entry camera arrays
    ''' below.
    ''' </summary>
    Public _AVwriter(9) As VFW.AVIWriter
    Dim bmp(9) As Bitmap

    Public infoCam(8) As CamInfo
    ''' <summary>
    ''' Holds 21 sizes; Form1_Load packs the shared resolutions at the front and leaves the
    ''' remaining entries at 0×0.
    ''' </summary>
    Private infoResolution_Common(20) As Size
    Private infoWebCamList(8) As Int16

    ''' <summary>
    ''' One capture device per DirectShow video input, in enumeration order; Form1_Load sets the
    ''' slots past the device count to Nothing.
    ''' </summary>
    Private infoVideoDevice(8) As VideoCaptureDevice
    Public infoVideoSource_Live(8) As IVideoSource

    ''' <summary>
    ''' Enumerated when the form is constructed; Form1_Load declares a local of the same name and
    ''' scans the devices again rather than using this field.
    ''' </summary>
    Public videoDevices = New FilterInfoCollection(FilterCategory.VideoInputDevice)

    Public Sub New()
        InitializeComponent()
    End Sub

    ''' <summary>
    ''' The panel number is set to -1 before anything else. Capture and the players are stopped
    ''' before the timers, and the settings are saved last, after everything has stopped.
    ''' </summary>
    Private Sub Form1_Closing(sender As Object, e As System.ComponentModel.CancelEventArgs) Handles Me.Closing
        Dim config As String
        Dim filename As String

        dispPnlNo = -1

        If Form2.Visible = True Then
            Form2.Close()
        End If
        ' Camera capture is stopped before Form2's players.
        exeCamMain_Stop()
        Form2.VideoSourcePlayer_Stop()

        Timer1.Stop()
        Timer2.Stop()
        Timer3.Stop()

        ' Starts empty and is passed to makeString_SaveConf, which builds the text that is then
        ' encrypted into cmo.cnf.
        config = ""
        makeString_SaveConf(config)
        ' The path is relative to the current working directory, not the executable's folder, so
        ' the settings follow whatever directory the process was started in.
        filename = System.IO.Directory.GetCurrentDirectory & "\cmo.cnf"
        lic.saveConf_Encry(filename, config, password_Conf)


    End Sub


    ''' <summary>
    ''' SignalToStop only asks each source to stop and returns without waiting. An exception from
    ''' one player skips every player after it, because all nine calls share one Try.
    ''' </summary>
    Private Sub StopVideoSourcePlayer()
        ' A player with no source assigned is passed over.
        Try
            If Form2.VideoSourcePlayer1.VideoSource IsNot Nothing Then
                Form2.VideoSourcePlayer1.VideoSource.SignalToStop()
            End If

            If Form2.VideoSourcePlayer2.VideoSource IsNot Nothing Then
                Form2.VideoSourcePlayer2.VideoSource.SignalToStop()
            End If

            If Form2.VideoSourcePlayer3.VideoSource IsNot Nothing Then
                Form2.VideoSourcePlayer3.VideoSource.SignalToStop()
            End If

            If Form2.VideoSourcePlayer4.VideoSource IsNot Nothing Then
                Form2.VideoSourcePlayer4.VideoSource.SignalToStop()
            End If

            If Form2.VideoSourcePlayer5.VideoSource IsNot Nothing Then
                Form2.VideoSourcePlayer5.VideoSource.SignalToStop()
            End If

            If Form2.VideoSourcePlayer6.VideoSource IsNot Nothing Then
                Form2.VideoSourcePlayer6.VideoSource.SignalToStop()
            End If

            If Form2.VideoSourcePlayer7.VideoSource IsNot Nothing Then
                Form2.VideoSourcePlayer7.VideoSource.SignalToStop()
            End If

            If Form2.VideoSourcePlayer8.VideoSource IsNot Nothing Then
                Form2.VideoSourcePlayer8.VideoSource.SignalToStop()
            End If

            If Form2.VideoSourcePlayer9.VideoSource IsNot Nothing Then
                Form2.VideoSourcePlayer9.VideoSource.SignalToStop()
            End If
        Catch ex As Exception

        End Try

    End Sub

    ''' <summary>
    ''' Starts each player's assigned source in order 1 to 9; as in StopVideoSourcePlayer, one
    ''' exception silently skips the players that follow.
    ''' </summary>
    Private Sub StartVideoSourcePlayer()

        Try
            If Form2.VideoSourcePlayer1.VideoSource IsNot Nothing Then
                Form2.VideoSourcePlayer1.VideoSource.Start()
            End If

            If Form2.VideoSourcePlayer2.VideoSource IsNot Nothing Then
                Form2.VideoSourcePlayer2.VideoSource.Start()
            End If

            If Form2.VideoSourcePlayer3.VideoSource IsNot Nothing Then
                Form2.VideoSourcePlayer3.VideoSource.Start()
            End If

            If Form2.VideoSourcePlayer4.VideoSource IsNot Nothing Then
                Form2.VideoSourcePlayer4.VideoSource.Start()
            End If

            If Form2.VideoSourcePlayer5.VideoSource IsNot Nothing Then
                Form2.VideoSourcePlayer5.VideoSource.Start()
            End If

            If Form2.VideoSourcePlayer6.VideoSource IsNot Nothing Then
                Form2.VideoSourcePlayer6.VideoSource.Start()
            End If

            If Form2.VideoSourcePlayer7.VideoSource IsNot Nothing Then
                Form2.VideoSourcePlayer7.VideoSource.Start()
            End If

            If Form2.VideoSourcePlayer8.VideoSource IsNot Nothing Then
                Form2.VideoSourcePlayer8.VideoSource.Start()
            End If

            If Form2.VideoSourcePlayer9.VideoSource IsNot Nothing Then
                Form2.VideoSourcePlayer9.VideoSource.Start()
            End If
        Catch ex As Exception

        End Try

    End Sub


    Private Sub Form1_Load(sender As Object, e As EventArgs) Handles Me.Load
        '----------------------------------------------------
        lic.SoftWareName = "Camモニター"
        lic.Ver = "0.11"
        lic.CopyLight = "support@vendor.example"
        lic.Trialcount = 10
        lic.Authentication = False
        Me.Text = lic.SoftWareName & " Ver." & lic.Ver

        Me.FormBorderStyle = FormBorderStyle.FixedSingle
        Me.MaximizeBox = False
        ' Only the title bar shows. A client height of 0 keeps the frame whole, which Mono needs to
        ' paint the form (Windows enlarges a smaller form to its frame by itself).
        Me.ClientSize = New System.Drawing.Size(350, 0)
        lblTrimingMonitor_pos_Title.Visible = False
        lblTrimingMonitor_pos.Visible = False
        lblTrimingMonitor_size_Title.Visible = False
        lblTrimingMonitor_size.Visible = False

        '----------------------------------------------------


        Try

            '------------------------------------------------------------
            ' システム
            infoSystem.folderPath = IO.Directory.GetCurrentDirectory
            Dim path As String
            ' Creates Cam1 to Cam9 under the working directory. This happens before the settings
            ' file is read, so the folders are made here even if the settings point elsewhere.
            For index As Int16 = 1 To 9
                path = infoSystem.folderPath & "\Cam" & CStr(index)
                If Not System.IO.Directory.Exists(path) Then
                    System.IO.Directory.CreateDirectory(path)
                End If
            Next
            '------------------------------------------------------------

            Dim videoDevices As FilterInfoCollection
            Dim capabilities() As VideoCapabilities
            Dim index1 As Int16
            Dim cntItem As Int16 = 0
            ' Candidate list the same length as infoResolution_Common (21). It is seeded from the
            ' first device and then narrowed by every other device.
            Dim stockResolution(infoResolution_Common.Length - 1) As Size
            Dim flg_intern As Boolean
            Try
                '------------------------------------------------------------
                ' カメラ　解像度
                For index = 0 To infoResolution_Common.Length - 1
                    infoResolution_Common(index) = New System.Drawing.Size(0, 0)
                Next

                videoDevices = New FilterInfoCollection(FilterCategory.VideoInputDevice)
                ' With no capture device, videoDevices(0) throws. The catch below shows the
                ' warning and leaves Form1_Load, skipping the rest of setup.
                Dim videoSource As VideoCaptureDevice = New VideoCaptureDevice(videoDevices(0).MonikerString)
                capabilities = videoSource.VideoCapabilities
                cntItem = 0
                For Each capability As VideoCapabilities In capabilities
                    stockResolution(cntItem).Width = capability.FrameSize.Width
                    stockResolution(cntItem).Height = capability.FrameSize.Height
                    cntItem += 1
                    ' Stops once 20 sizes are stored: after the 20th, cntItem is 20 and 20 <= 20
                    ' exits, so entry 20 always stays 0×0.
                    If (stockResolution.Length - 1) <= cntItem Then
                        Exit For
                    End If
                Next

                ' Intersection step: for every other device, a candidate it does not offer is
                ' zeroed. Example: if the first device offers 640×480 and 1280×720 and the second
                ' offers only 640×480, then 1280×720 becomes 0×0.
                For index1 = 1 To videoDevices.Count - 1
                    videoSource = New VideoCaptureDevice(videoDevices(index1).MonikerString)
                    capabilities = videoSource.VideoCapabilities
                    For index = 0 To stockResolution.Length - 1
                        flg_intern = False
                        For Each capability As VideoCapabilities In capabilities
                            ' Size equality compares both width and height.
                            If stockResolution(index) = capability.FrameSize Then
                                flg_intern = True
                                Exit For
                            End If
                        Next
                        If flg_intern = False Then
                            stockResolution(index) = New System.Drawing.Size(0, 0)
                        End If
                    Next
                Next

                cntItem = 0
                For index = 0 To stockResolution.Length - 1
                    ' Skips zeroed candidates and packs the rest to the front, so list box index n
                    ' matches infoResolution_Common(n). Example: candidates 640×480, 0×0, 320×240
                    ' become entries 0 and 1.
                    If Not (stockResolution(index).Width = 0 And stockResolution(index).Height = 0) Then
                        infoResolution_Common(cntItem) = stockResolution(index)
                        lbxResolutionAVI.Items.Add(CStr(stockResolution(index).Width) & "×" & CStr(stockResolution(index).Height))
                        cntItem += 1
                    End If
                Next
                ' If no size is shared by all devices, the list is empty and this assignment
                ' throws, which leads to the same warning and exit.
                lbxResolutionAVI.SelectedIndex = 0

                ' One device object per input; this loop only works for up to nine inputs, the
                ' size of infoVideoDevice.
                For index1 = 0 To videoDevices.Count - 1
                    infoVideoDevice(index1) = New VideoCaptureDevice(videoDevices(index1).MonikerString)
                Next
                ' After the loop above, index1 equals videoDevices.Count, so this clears only the
                ' unused slots. Example: with 3 devices, slots 0 to 2 are filled and slots 3 to 8
                ' are set to Nothing.
                For index1 = index1 To infoVideoDevice.Length - 1
                    infoVideoDevice(index1) = Nothing
                Next

            Catch ex As Exception
                MsgBox("カメラ　解像度リスト数　オーバー", , "警告")
                Exit Sub
            End Try


            ' All nine camera slots start as not started, and saving starts off.
            infoCam(0).flgStart = False
            infoCam(1).flgStart = False
            infoCam(2).flgStart = False
            infoCam(3).flgStart = False
            infoCam(4).flgStart = False
            infoCam(5).flgStart = False
            infoCam(6).flgStart = False
            infoCam(7).flgStart = False
            infoCam(8).flgStart = False
            InfoSaveFile.start = False

            '------------------------------------------------------------
            rbtnSaveFileType_Jpg.Checked = True
            lblMes.Text = "レイアウトを選択してください。"
            '------------------------------------------------------------
            ' makeAvi
            ReDim filterControl.imgBuff(4)
            ' イメージの拡大縮小のしかた
            rbtnExtentionJPG_MakeAvi.Checked = True

            ' Item order sets the index; index 0, HighQualityBicubic, is the default.
            lbzMakeAvi_ZoomMode.Items.Add("HighQualityBicubic")
            lbzMakeAvi_ZoomMode.Items.Add("HighQualityBilinear")
            lbzMakeAvi_ZoomMode.Items.Add("NearestNeighbor")
            lbzMakeAvi_ZoomMode.Items.Add("High")
            lbzMakeAvi_ZoomMode.SelectedIndex = 0
            rbtnBT709.Checked = True
            ' フィルタ
            infoMakeAvi.Filter.Contrast_Busy = False
            infoMakeAvi.Filter.Brightness_Busy = False
            infoMakeAvi.Filter.Gamma_Busy = False
            infoMakeAvi.Filter.FilterSc_Busy = False

            ' バーの初期値設定
            DefaultVal_TbarFilter.Gamma = 150
            DefaultVal_TbarFilter.Brightness = 0
            DefaultVal_TbarFilter.Contrast = 0
            DefaultVal_TbarFilter.FilterSc = 0
            ' トラックバー
            tbarFilterGamma.Maximum = 300
            tbarFilterGamma.Minimum = 0
            tbarFilterGamma.Value = DefaultVal_TbarFilter.Gamma
            ' Ticks mark one tenth of each range: gamma 300 / 10 = 30, brightness and contrast 200
            ' / 10 = 20, and the last track 60 / 10 = 6.
            tbarFilterGamma.TickFrequency = (tbarFilterGamma.Maximum - tbarFilterGamma.Minimum) / 10

            tbarBrightness.Maximum = 100
            tbarBrightness.Minimum = -100
            tbarBrightness.Value = DefaultVal_TbarFilter.Brightness
            tbarBrightness.TickFrequency = (tbarBrightness.Maximum - tbarBrightness.Minimum) / 10

            tbarFilterContrast.Maximum = 100
            tbarFilterContrast.Minimum = -100
            tbarFilterContrast.Value = DefaultVal_TbarFilter.Contrast
            tbarFilterContrast.TickFrequency = (tbarFilterContrast.Maximum - tbarFilterContrast.Minimum) / 10

            tbarFilter_sc.Maximum = 30
            tbarFilter_sc.Minimum = -30
            tbarFilter_sc.Value = DefaultVal_TbarFilter.FilterSc
            tbarFilter_sc.TickFrequency = (tbarFilter_sc.Maximum - tbarFilter_sc.Minimum) / 10

            ' タイムスタンプ
            rbtnTimeStamp_NON.Checked = True
            ' タイムスタンプの色
            lbxCol_TimeStamp.Items.Add("赤")
            lbxCol_TimeStamp.Items.Add("緑")
            lbxCol_TimeStamp.Items.Add("青")
            lbxCol_TimeStamp.Items.Add("白")
            lbxCol_TimeStamp.Items.Add("灰")
            lbxCol_TimeStamp.Items.Add("黒")
            lbxCol_TimeStamp.SelectedIndex = 0

            '--------------------------------------------------------------------
            Dim i32_AllMon_Width As Int32
            ' Uses the primary screen only. Example: a width of 1920 puts dispPbx_off.X at 1930,
            ' 10 pixels past its right edge.
            i32_AllMon_Width = Screen.PrimaryScreen.Bounds.Width

            dispPbx_off.Y = 0
            dispPbx_off.X = i32_AllMon_Width + 10
            Form3.pbxImgTriming.SizeMode = PictureBoxSizeMode.Zoom
            btmCamLive.Text = "ライブ開始"
            lblMes_setting.Text = ""
            lblTrimingMonitor.Text = ""
            lblMesMakeAvi.Text = ""

            SaveAvi_live_Enable = False

            clbxFrame.SelectionMode = SelectionMode.None
            tbxInfoCamList.ReadOnly = True

            '------------------------------------------------------------
            ' system

            Dim config As String
            Dim filename As String

            config = ""
            filename = System.IO.Directory.GetCurrentDirectory & "\cmo.cnf"
            ' Decrypts cmo.cnf into config with the same key used on close; loadString_Conf then
            ' applies the text to the form's state.
            lic.loadConf_Encry(filename, config, password_Conf)

            loadString_Conf(config)

            lblSystemsetting.Text = infoSystem.folderPath

            '------------------------------------------------------------
            filename = System.IO.Directory.GetCurrentDirectory & "\cmo.lic"
            ' The title is built here but only shown on the success path; on failure Me.Text keeps
            ' the value set at the top of Form1_Load.
            meTitle = lic.SoftWareName & "  ( Ver." & lic.Ver & ")"
            If lic.loadLicenseFile(filename, password_Conf) Then
                If lic.isTrial = True Then
                    meTitle += "  [試用版] "
                    ' Trialcount is in minutes: 10 × 60000 = 600000 ms, so Timer3 fires after ten
                    ' minutes.
                    Timer3.Interval = lic.Trialcount * 60000 ' 試用期間
                    Timer3.Start()
                Else
                    meTitle += "  "
                End If
                Me.Text = meTitle
            Else
                meTitle += "  [異常] "
                ' Failure path: the toolbar is disabled, no panel is shown and the window shrinks
                ' to its title bar. Exit Sub then skips the panel setup and the timers below.
                ToolStrip1.Enabled = False
                dispPnlNo = -1
                setDispPnl(dispPnlNo)
                Me.ClientSize = New System.Drawing.Size(300, 0)
                Me.MaximizeBox = False
                MsgBox("ライセンスの異常", , "警告")
                Exit Sub
            End If

            ' Panel 0 and camera 0's details are what the user sees first.
            dispPnlNo = 0
            setDispPnl(dispPnlNo)
            dispCamInfo(0)
            ' デバイスリストの初期化
            clbxDeviceList.SetItemChecked(0, False)
            Me.TopMost = True
            ' Timer1 only gets its interval here and is not started. Timer2 runs only when the
            ' auto-delete box is checked, which is read after the settings file has been applied.
            Timer1.Interval = 300
            Timer2.Interval = 3000
            If cbxDelFile_auto.Checked = True Then
                Timer2.Start()
            Else
                Timer2.Stop()
            End If



        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Shows the software name, version and lic.CopyLight in a help box, using the values set at
    ''' the top of Form1_Load.
    ''' </summary>
    Private Sub ToolStripLabel3_Click(sender As Object, e As EventArgs) Handles ToolStripLabel3.Click
        MsgBox(lic.SoftWareName & vbCrLf & _
               "Ver." & lic.Ver & vbCrLf & _
               lic.CopyLight _
               , , "ヘルプ")
    End Sub

End Class
