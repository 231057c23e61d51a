' Lays out the main form's panels for the chosen menu, starts and stops live camera display
' together with Form2, saves a camera's current frame to disk, and fills the device-info panel
' from DirectShow. setDispPnl first parks every panel off-screen, then places only the chosen
' menu's group boxes and resizes the form around them. The live button reads the shared
' infoCam(0..8).flgStart flags to choose between start and stop, and liveOnOff passes the work on
' to Form2. When stopping, the flags are cleared before Form2's player is stopped. exeCam_SaveFile
' writes a file only while that camera's flag and both save switches are on.
Option Explicit On

Imports AForge.Video.DirectShow

Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    'UI設定：メニューを選択
    '引数　no：メニューで
    Public Sub setDispPnl(no As Short)
        ' dispPnl_top is the top-left corner of the first group shown; each later group is stacked
        ' below or to the right of another by adding that control's Size.
        Dim dispPnl_top As Point
        Dim marginX As Integer

        'cntrol表示変更
        '   画面の右端(スクリーン外)
        marginX = Screen.PrimaryScreen.Bounds.Width + 10
        ' dispPbx_off is a form field, so the parked point is kept after this method returns.
        dispPbx_off.Y = 0
        dispPbx_off.X = marginX

        pnlLayoutMain.Location = dispPbx_off
        pnlCamList.Location = dispPbx_off
        pnlExeTime.Location = dispPbx_off
        gbxVideoDevice.Location = dispPbx_off

        gbxGatImg.Location = dispPbx_off

        btnCam1Layout.Location = dispPbx_off
        btnCam2Layout.Location = dispPbx_off
        btnCam3Layout.Location = dispPbx_off
        btnCam4Layout.Location = dispPbx_off
        btnCam5Layout.Location = dispPbx_off
        btnCam6Layout.Location = dispPbx_off
        btnCam7Layout.Location = dispPbx_off
        btnCam8Layout.Location = dispPbx_off
        btnCam9Layout.Location = dispPbx_off
        cbxSaveImg1.Location = dispPbx_off
        cbxSaveImg2.Location = dispPbx_off
        cbxSaveImg3.Location = dispPbx_off
        cbxSaveImg4.Location = dispPbx_off
        cbxSaveImg5.Location = dispPbx_off
        cbxSaveImg6.Location = dispPbx_off
        cbxSaveImg7.Location = dispPbx_off
        cbxSaveImg8.Location = dispPbx_off
        cbxSaveImg9.Location = dispPbx_off
        cbxCam1_Enable.Location = dispPbx_off
        cbxCam2_Enable.Location = dispPbx_off
        cbxCam3_Enable.Location = dispPbx_off
        cbxCam4_Enable.Location = dispPbx_off
        cbxCam5_Enable.Location = dispPbx_off
        cbxCam6_Enable.Location = dispPbx_off
        cbxCam7_Enable.Location = dispPbx_off
        cbxCam8_Enable.Location = dispPbx_off
        cbxCam9_Enable.Location = dispPbx_off

        gbxSelectFolderCam.Location = dispPbx_off
        gbxTriming.Location = dispPbx_off
        gbxFilterColor.Location = dispPbx_off
        gbxFilterGray.Location = dispPbx_off

        gbxMakeAvi.Location = dispPbx_off
        gbxMakeAviZoom.Location = dispPbx_off
        gbxMakeAviTimeStamp.Location = dispPbx_off

        gbxMakeAvi.Location = dispPbx_off

        gbxGatAvi.Location = dispPbx_off
        pnlTrimingMonitor.Location = dispPbx_off

        gbxSystemsetting.Location = dispPbx_off
        gbxInfoCamList.Location = dispPbx_off

        lblMes_GatImg.Text = ""

        ' CheckOnClick is set for any positive menu and never set back to False here, so it stays
        ' on if menu 0 is chosen later.
        If (0 < no) Then
            clbxDeviceList.CheckOnClick = True
        End If
        '選択メニュー内UI表示
        dispPnl_top.X = 15
        dispPnl_top.Y = 30
        ' Worked example for case 0 with a 400×300 panel: the panel goes to (15, 30), the form
        ' width is 400 + 45 = 445 and the height is 30 + 300 + 30 + 20 = 380. The other cases add
        ' X*2 = 30 to a right edge and Y*2 = 60 to a bottom edge. A value that matches no case
        ' leaves every control parked and the form size unchanged.
        Select Case no
            Case 0
                pnlCamList.Location = New Point(dispPnl_top.X, dispPnl_top.Y)
                Me.Size = New Size(pnlCamList.Size.Width + dispPnl_top.X * 3, pnlCamList.Location.Y + pnlCamList.Size.Height + dispPnl_top.Y + 20)

            Case 1
                pnlLayoutMain.Location = New Point(dispPnl_top.X, dispPnl_top.Y)
                ' pnlCamList goes directly under pnlLayoutMain and gbxGatImg directly to its
                ' right, so both columns start at Y = 30.
                pnlCamList.Location = New Point(pnlLayoutMain.Location.X, pnlLayoutMain.Location.Y + pnlLayoutMain.Size.Height)

                gbxGatImg.Location = New Point(pnlLayoutMain.Location.X + pnlLayoutMain.Size.Width, pnlLayoutMain.Location.Y)
                gbxVideoDevice.Location = _
                       New Point(gbxGatImg.Location.X, gbxGatImg.Location.Y + gbxGatImg.Size.Height)
                gbxGatAvi.Location = New Point(gbxGatImg.Location.X + gbxGatImg.Size.Width, gbxGatImg.Location.Y)
                ' The form size here comes from gbxVideoDevice's bottom-right corner alone.
                Me.Size = New Size(gbxVideoDevice.Location.X + gbxVideoDevice.Size.Width + dispPnl_top.X * 2, gbxVideoDevice.Location.Y + gbxVideoDevice.Size.Height + dispPnl_top.Y * 2)
                clbxDeviceList.Enabled = True

            Case _frmKind.frmKind_trimingImg
                ' The three image-processing menus share gbxSelectFolderCam at the top and differ
                ' only in the group placed under it.
                gbxSelectFolderCam.Location = New Point(dispPnl_top.X, dispPnl_top.Y)
                gbxTriming.Location = New Point(gbxSelectFolderCam.Location.X, gbxSelectFolderCam.Location.Y + gbxSelectFolderCam.Size.Height)
                Me.Size = New Size(gbxTriming.Location.X + gbxTriming.Size.Width + dispPnl_top.X * 2, gbxTriming.Location.Y + gbxTriming.Size.Height + dispPnl_top.Y * 2)

            Case _frmKind.frmKind_Color
                gbxSelectFolderCam.Location = New Point(dispPnl_top.X, dispPnl_top.Y)
                gbxFilterColor.Location = New Point(gbxSelectFolderCam.Location.X, gbxSelectFolderCam.Location.Y + gbxSelectFolderCam.Size.Height)
                Me.Size = New Size(gbxFilterColor.Location.X + gbxFilterColor.Size.Width + dispPnl_top.X * 2, gbxFilterColor.Location.Y + gbxFilterColor.Size.Height + dispPnl_top.Y * 2)

            Case _frmKind.frmKind_Gray
                gbxSelectFolderCam.Location = New Point(dispPnl_top.X, dispPnl_top.Y)
                gbxFilterGray.Location = New Point(gbxSelectFolderCam.Location.X, gbxSelectFolderCam.Location.Y + gbxSelectFolderCam.Size.Height)
                Me.Size = New Size(gbxFilterGray.Location.X + gbxFilterGray.Size.Width + dispPnl_top.X * 2, gbxFilterGray.Location.Y + gbxFilterGray.Size.Height + dispPnl_top.Y * 2)

            Case 5
                ' Menu 5 stacks four groups vertically, each Y being the previous group's Y plus
                ' its height, so the form size comes from the last one, gbxMakeAvi.
                gbxSelectFolderCam.Location = New Point(dispPnl_top.X, dispPnl_top.Y)
                gbxMakeAviZoom.Location = New Point(gbxSelectFolderCam.Location.X, gbxSelectFolderCam.Location.Y + gbxSelectFolderCam.Size.Height)
                gbxMakeAviTimeStamp.Location = New Point(gbxMakeAviZoom.Location.X, gbxMakeAviZoom.Location.Y + gbxMakeAviZoom.Size.Height)
                gbxMakeAvi.Location = New Point(gbxMakeAviTimeStamp.Location.X, gbxMakeAviTimeStamp.Location.Y + gbxMakeAviTimeStamp.Size.Height)
                Me.Size = New Size(gbxMakeAvi.Location.X + gbxMakeAvi.Size.Width + dispPnl_top.X * 2, gbxMakeAvi.Location.Y + gbxMakeAvi.Size.Height + dispPnl_top.Y * 2)

            Case 6
                gbxSystemsetting.Location = New Point(dispPnl_top.X, dispPnl_top.Y)
                Me.Size = New Size(gbxSystemsetting.Location.X + gbxSystemsetting.Width + dispPnl_top.X * 2, gbxSystemsetting.Location.Y + gbxSystemsetting.Size.Height + dispPnl_top.Y * 2)
                ' Menus 6 and 7 also close Form2.
                Form2.Close()

            Case 7
                gbxInfoCamList.Location = New Point(dispPnl_top.X, dispPnl_top.Y)
                Me.Size = New Size(gbxInfoCamList.Location.X + gbxInfoCamList.Width + dispPnl_top.X * 2, gbxInfoCamList.Location.Y + gbxInfoCamList.Size.Height + dispPnl_top.Y * 2)
                Form2.Close()

            Case 10
                pnlTrimingMonitor.Location = New Point(dispPnl_top.X, dispPnl_top.Y)
                Me.Size = New Size(pnlTrimingMonitor.Location.X + pnlTrimingMonitor.Size.Width + dispPnl_top.X * 2, pnlTrimingMonitor.Location.Y + pnlTrimingMonitor.Size.Height + dispPnl_top.Y * 2)

        End Select

    End Sub

#Region "ライブ画面表示管理"
    Private Sub btmCamLive_Click(sender As Object, e As EventArgs) Handles btmCamLive.Click

        With Me
            ' If any camera slot is started, this click stops live view. The trailing "= True"
            ' binds only to the last operand, which for Boolean values gives the same result as a
            ' plain Or chain.
            If infoCam(0).flgStart Or infoCam(1).flgStart Or infoCam(2).flgStart Or infoCam(3).flgStart Or infoCam(4).flgStart Or infoCam(5).flgStart Or infoCam(6).flgStart Or infoCam(7).flgStart Or infoCam(8).flgStart = True Then
                'ON(開始)
                liveOnOff(False, True)
            Else
                'OFF(停止)
                If .cbxCam1_Enable.Checked Or .cbxCam2_Enable.Checked Or .cbxCam3_Enable.Checked Or _
                   .cbxCam4_Enable.Checked Or .cbxCam5_Enable.Checked Or .cbxCam6_Enable.Checked Or _
                   .cbxCam7_Enable.Checked Or .cbxCam8_Enable.Checked Or .cbxCam9_Enable.Checked = True Then
                    ' Live view starts only when at least one camera enable box is checked;
                    ' otherwise a message is shown and no flag changes.
                    liveOnOff(True, False)
                Else
                    .lblMes.Text = "ライブするカメラを指定してください"
                End If
            End If
        End With
    End Sub
    ''' <summary>
    ''' isStart takes priority: IsStop is read only when isStart is False, and passing False for
    ''' both does nothing.
    ''' </summary>
    Public Sub liveOnOff(isStart As Boolean, IsStop As Boolean)
        '   実行中(ON)
        If isStart = True Then
            With Me
                .btmCamLive.BackColor = Color.Red
                .btmCamLive.Text = "ライブ停止"
                .lblMes.Text = ""
                ' The radio buttons map to layout index 0 to 4 in grid order 1x1, 2x1, 2x2, 3x2,
                ' 3x3. If none is checked, setLayout is not called and the previous layout stays.
                If .rbtn_1x1.Checked Then
                    Form2.setLayout(0)     'Form2_ライブ制御
                ElseIf .rbtn_2x1.Checked Then
                    Form2.setLayout(1)     'Form2_ライブ制御
                ElseIf .rbtn_2x2.Checked Then
                    Form2.setLayout(2)     'Form2_ライブ制御
                ElseIf .rbtn_3x2.Checked Then
                    Form2.setLayout(3)     'Form2_ライブ制御
                ElseIf .rbtn_3x3.Checked Then
                    Form2.setLayout(4)     'Form2_ライブ制御
                End If

                ' setLayout runs before exeCamMain_Start, so Form2 starts with the grid chosen by
                ' the radio buttons.
                Form2.exeCamMain_Start()        'UI制御

                ' This form's own player is stopped after Form2 starts, and DoEvents lets pending
                ' UI messages run before the handler returns.
                Me.StopVideoSourcePlayer()
                Application.DoEvents()

            End With
        Else
            '   停止(OFF)
            If IsStop = True Then
                With Me
                    .btmCamLive.BackColor = SystemColors.ControlLight
                    .btmCamLive.Text = "ライブ開始"

                    'Form2_ライブ制御
                    Form2.dispOffPbxImg()    'カメラ映像表示領域を白塗り
                    '描画制御⇒flgStart=Trueで動作
                    exeCamMain_Stop()
                    'VideoSourcePlayer_Stopは　flgStart=True⇒Falseになり自動で停止させる
                    'VideoSourcePlayer_Stop⇒DeleteQueueで停止してもflgStart=Trueなので終わらない
                    Form2.VideoSourcePlayer_Stop()     'Form2_ライブ制御
                    ' DoEvents lets the button colour, text and Form2's cleared display repaint
                    ' before control goes back to the caller.
                    Application.DoEvents()

                End With
            End If
        End If
    End Sub
    ''' <summary>
    ''' Sets Enabled on all nine camera enable boxes at once; the two helpers below do the same for
    ''' the save boxes and the layout buttons.
    ''' </summary>
    Public Sub cbxCam_Enable(IsEnable As Boolean)
        cbxCam1_Enable.Enabled = IsEnable
        cbxCam2_Enable.Enabled = IsEnable
        cbxCam3_Enable.Enabled = IsEnable
        cbxCam4_Enable.Enabled = IsEnable
        cbxCam5_Enable.Enabled = IsEnable
        cbxCam6_Enable.Enabled = IsEnable
        cbxCam7_Enable.Enabled = IsEnable
        cbxCam8_Enable.Enabled = IsEnable
        cbxCam9_Enable.Enabled = IsEnable
    End Sub
    Public Sub cbxSaveImg_Enable(IsEnable As Boolean)

        cbxSaveImg1.Enabled = IsEnable
        cbxSaveImg2.Enabled = IsEnable
        cbxSaveImg3.Enabled = IsEnable
        cbxSaveImg4.Enabled = IsEnable
        cbxSaveImg5.Enabled = IsEnable
        cbxSaveImg6.Enabled = IsEnable
        cbxSaveImg7.Enabled = IsEnable
        cbxSaveImg8.Enabled = IsEnable
        cbxSaveImg9.Enabled = IsEnable
    End Sub
    Public Sub btnCamLayout_Enable(IsEnable As Boolean)
        btnCam1Layout.Enabled = IsEnable
        btnCam2Layout.Enabled = IsEnable
        btnCam3Layout.Enabled = IsEnable
        btnCam4Layout.Enabled = IsEnable
        btnCam5Layout.Enabled = IsEnable
        btnCam6Layout.Enabled = IsEnable
        btnCam7Layout.Enabled = IsEnable
        btnCam8Layout.Enabled = IsEnable
        btnCam9Layout.Enabled = IsEnable
    End Sub
    ''' <summary>
    ''' Clears the started flag of all nine camera slots, which is what btmCamLive_Click reads to
    ''' choose between start and stop. It then re-enables the per-camera check boxes and layout
    ''' buttons.
    ''' </summary>
    Public Sub exeCamMain_Stop()
        'カメラの取得停止（Camの操作停止）
        infoCam(0).flgStart = False
        infoCam(1).flgStart = False
        infoCam(2).flgStart = False
        infoCam(3).flgStart = False
        infoCam(4).flgStart = False
        infoCam(5).flgStart = False
        infoCam(6).flgStart = False
        infoCam(7).flgStart = False
        infoCam(8).flgStart = False

        '操作項目の有効
        cbxCam_Enable(True)
        cbxSaveImg_Enable(True)
        btnCamLayout_Enable(True)
    End Sub
#End Region
    Public Sub exeCam_SaveFile(camNo As Short, VideoSourcePlayer As AForge.Controls.VideoSourcePlayer, save As Boolean)
        ' Builds folderPath\CamN\CamN_ with N = camNo + 1, so camNo 2 writes into folder Cam3 with
        ' names starting Cam3_.
        Dim outFilePath As String = infoSystem.folderPath & "\Cam" & CStr(camNo + 1) & "\Cam" & CStr(camNo + 1) & "_"
        ' Errors outside the inner save, such as from grabbing the frame, are shown in
        ' lblMes_GatImg and are not rethrown to the caller.
        Try
            ' A frame is written only when this camera is started, the global switch
            ' InfoSaveFile.start is on and the caller's save argument is True; otherwise the call
            ' does nothing.
            If infoCam(camNo).flgStart AndAlso (InfoSaveFile.start And save = True) Then
                ' The name ends in the pattern yyMMdd_HHmmss_fff plus "." and
                ' InfoSaveFile.strFileType, so two frames of one camera saved in the same
                ' millisecond get the same name.
                outFilePath = outFilePath & Now.ToString("yyMMdd_HHmmss_fff") & "." & InfoSaveFile.strFileType
                ' bmp holds one slot per camera index, so each camera's grab uses its own slot.
                bmp(camNo) = VideoSourcePlayer.GetCurrentVideoFrame
                'ファイル出力
                Try
                    ' Bitmap.Save does not create the Cam folder. A missing folder or any other
                    ' write error is swallowed here, so no message is shown. GDI+ takes the path
                    ' with the system's own separator (Mono does not map "\" for it).
                    bmp(camNo).Save(outFilePath.Replace("\", IO.Path.DirectorySeparatorChar), InfoSaveFile.FileType)
                Catch ex As Exception
                    'ファイル保存で例外が発生
                End Try
                ' The grabbed frame is a copy made for this save alone.
                bmp(camNo)?.Dispose()
            End If

        Catch ex As Exception
            'exeCamでExceptionになった場合、停止のため
            lblMes_GatImg.Text = ex.Message
        End Try
    End Sub

    'カメラの画像情報を取得
    Private Sub GetCameraProperty(camNo As Short)
        ' The frame list is cleared first so that opening this panel for another camera does not
        ' add to the previous list.
        clbxFrame.Items.Clear()
        ' camNo indexes the enumerated DirectShow video input devices. An index past the device
        ' count throws here, outside the Try below.
        Dim videoDevices As FilterInfoCollection = New FilterInfoCollection(FilterCategory.VideoInputDevice)
        Dim cam As VideoCaptureDevice = New VideoCaptureDevice(videoDevices(camNo).MonikerString)
        Dim capabilities As VideoCapabilities() = cam.VideoCapabilities
        gbxVideoDevice.Text = videoDevices(camNo).Name

        Dim str As String
        ' The title uses the same column widths as the rows (5, 5, 3, 9 and then 5 or 10). The N0
        ' format adds group separators, so a width of 1920 prints as "1,920" and exactly fills its
        ' five-character column.
        lblTiTle_clbxFrame.Text = String.Format("{0,5}×{1,5} {2,3} {3,9} {4,5}", "Width", "Height", "Bit", "FrameRate", "(Max)")
        For Each captureMode As VideoCapabilities In capabilities
            str = String.Format("{0,5:N0} × {1,5:N0}  {2,3:N0} {3,9:N0} {4,10:N0}", captureMode.FrameSize.Width, captureMode.FrameSize.Height, captureMode.BitCount, captureMode.AverageFrameRate, captureMode.MaximumFrameRate)
            clbxFrame.Items.Add(str)
        Next
        ' Each GetCameraProperty call fills that property's val and controlFlag in PropertyCam
        ' through its out arguments and returns True on success. The matching up-down control is
        ' shown only when the value read is non-zero, and is left as it was when the read fails.
        ' An exception silently skips all remaining properties.
        Try
            If cam.GetCameraProperty(CameraControlProperty.Exposure, PropertyCam.Exposure.val, PropertyCam.Exposure.controlFlag) = True Then
                NudExposureVal.Visible = PropertyCam.Exposure.val <> 0
            End If
            If cam.GetCameraProperty(CameraControlProperty.Focus, PropertyCam.Focus.val, PropertyCam.Focus.controlFlag) = True Then
                nudFocusVal.Visible = PropertyCam.Focus.val <> 0
            End If
            If cam.GetCameraProperty(CameraControlProperty.Iris, PropertyCam.Iris.val, PropertyCam.Iris.controlFlag) = True Then
                nudIrisVal.Visible = PropertyCam.Iris.val <> 0
            End If
            If cam.GetCameraProperty(CameraControlProperty.Pan, PropertyCam.Pan.val, PropertyCam.Pan.controlFlag) = True Then
                nudPanVal.Visible = PropertyCam.Pan.val <> 0
            End If
            If cam.GetCameraProperty(CameraControlProperty.Roll, PropertyCam.Roll.val, PropertyCam.Roll.controlFlag) = True Then
                nudRollVal.Visible = PropertyCam.Roll.val <> 0
            End If
            If cam.GetCameraProperty(CameraControlProperty.Tilt, PropertyCam.Tilt.val, PropertyCam.Tilt.controlFlag) = True Then
                nudTiltVal.Visible = PropertyCam.Tilt.val <> 0
            End If
            If cam.GetCameraProperty(CameraControlProperty.Zoom, PropertyCam.Zoom.val, PropertyCam.Zoom.controlFlag) = True Then
                nudZoomVal.Visible = PropertyCam.Zoom.val <> 0
            End If
        Catch ex As Exception

        End Try
    End Sub

End Class
