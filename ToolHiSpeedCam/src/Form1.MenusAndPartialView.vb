' Handles the main form's menu items and its trimming, colour-filter and multi-monitor settings
' panels, switching panels through setDispPnl and opening or closing Form2, which holds the nine
' video players, and Form3, which shows the trimming image. Each menu handler first clears the
' four trimming flags through flgTrimingReset, then picks a panel number and closes the windows
' that panel does not use. Monitor settings for three channels are edited in infoMultiDisp_Tmp,
' which setInfoMultidisp keeps in step with the shared controls, and are copied into infoMultiDisp
' when a setting session is saved. btnTriming_Monitor_Click toggles that session: starting it
' freezes a frame from the chosen camera and stops every player, and saving restores the layout
' and restarts them.
Option Strict On

Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    '■情報

    '■イベント処理
    Private Sub nudFileNo_Filter_ValueChanged(sender As Object, e As EventArgs) Handles nudFileNo_Filter.ValueChanged
        ' Redraws the trimming view for the newly chosen file only while trimming is enabled;
        ' otherwise the new number is simply kept for the next draw.
        If flgTriming_Enable Then
            Call dispImg_Triming()
        End If
    End Sub

    Private Sub Button2_Click(sender As Object, e As EventArgs) Handles Button2.Click
        ' Camera folder numbers in the box start at 1 while trimingFilter_cam is indexed from 0,
        ' so folder 1 maps to index 0.
        Dim camNo As Integer = CInt(nudCamFolderNo.Value - 1)
        ' A press and release at the same point with X of 0 means no region was dragged, so the
        ' empty branch changes nothing; any other rectangle turns trimming off and has Form3
        ' redraw its trimming image.
        If trimingFilter_cam(camNo).posMouseUp.X = trimingFilter_cam(camNo).posMouseDown.X And trimingFilter_cam(camNo).posMouseUp.Y = trimingFilter_cam(camNo).posMouseDown.Y And trimingFilter_cam(camNo).posMouseUp.X = 0 Then
        Else
            flgTriming_Enable = False
            Form3.dispImg_Trimng()
        End If
    End Sub

    '■関数宣言

    Private Sub btnFilterParaReset_Click(sender As Object, e As EventArgs) Handles btnFilterParaReset.Click
        ' Puts gamma, brightness, contrast and the sc slider back to the values held in
        ' DefaultVal_TbarFilter.
        tbarFilterGamma.Value = DefaultVal_TbarFilter.Gamma
        tbarBrightness.Value = DefaultVal_TbarFilter.Brightness
        tbarFilterContrast.Value = DefaultVal_TbarFilter.Contrast
        tbarFilter_sc.Value = DefaultVal_TbarFilter.FilterSc
    End Sub

    Private Sub nudFileNo_FilterColor_ValueChanged(sender As Object, e As EventArgs) Handles nudFileNo_FilterColor.ValueChanged
        Call setFile_FilterColor()
    End Sub

    ''' <summary>
    ''' exeFilterFast_Col reports whether the file exists and hands the image back through tImg. On
    ''' success the image becomes the unfiltered original for the current camera and is shown in
    ''' Form3. Otherwise only the "no image" message is set, and the stored original keeps its
    ''' previous image.
    ''' </summary>
    Private Sub setFile_FilterColor()
        Dim tImg As Image = Nothing
        filterControl.changeNo = 0
        Dim flgExist As Boolean = exeFilterFast_Col(CType(nudFileNo_FilterColor.Value, Short), tImg)
        If flgExist Then
            ' Uses the same 1-based to 0-based mapping as Button2_Click, e.g. folder 3 stores into
            ' trimingFilter_cam(2).
            trimingFilter_cam(CInt(nudCamFolderNo.Value - 1)).ImgFilter_Original = tImg
            Form3.pbxImgTriming.Image = tImg
            lblMes_FilterColor.Text = ""
        Else
            lblMes_FilterColor.Text = "画像がありません。"
        End If
    End Sub


    Private Sub tsmMakeAviTriming_Click(sender As Object, e As EventArgs) Handles tsmMakeAviTriming.Click
        Call flgTrimingReset()
        lblMes_triming.Text = ""
        ' Selects the trimming panel first and closes the live-view window, then draws the current
        ' trimming image last so it appears on the panel just shown.
        dispPnlNo = _frmKind.frmKind_trimingImg
        Call setDispPnl(dispPnlNo)
        If Form2.Visible = True Then
            Form2.Close()
        End If
        Call dispImg_Triming()
    End Sub

    Private Sub tsmMakeAviPropetr_Click(sender As Object, e As EventArgs) Handles tsmMakeAviPropetr.Click
        Call flgTrimingReset()
        ' The colour-filter file is loaded first, then camera info is read and the trimming image
        ' drawn; trimming is cleared again after the draw so the colour panel opens with trimming
        ' off whatever the draw left set.
        Call setFile_FilterColor()
        Call getInfoCam()
        dispImg_Triming()
        flgTriming_Enable = False
        lblMes_FilterColor.Text = ""
        dispPnlNo = _frmKind.frmKind_Color
        Call setDispPnl(dispPnlNo)
        If Form2.Visible = True Then
            Form2.Close()
        End If
    End Sub

    Private Sub tsmMakeAviFiletrGary_Click(sender As Object, e As EventArgs) Handles tsmMakeAviFiletrGary.Click
        ' Follows the same steps as the colour menu, except that no colour-filter file is loaded.
        Call flgTrimingReset()
        Call getInfoCam()
        dispImg_Triming()
        flgTriming_Enable = False
        lblMes_FilterGray.Text = ""
        dispPnlNo = _frmKind.frmKind_Gray
        Call setDispPnl(dispPnlNo)
        If Form2.Visible = True Then
            Form2.Close()
        End If
    End Sub

    Private Sub tsmMakeAviExe_Click(sender As Object, e As EventArgs) Handles tsmMakeAviExe.Click
        Call flgTrimingReset()
        Call getInfoCam()
        ' Unlike the other menu handlers here, this one closes both Form2 and Form3 before
        ' switching to panel 5.
        dispPnlNo = 5
        If Form2.Visible = True Then
            Form2.Close()
        End If
        If Form3.Visible = True Then
            Form3.Close()
        End If
        Call setDispPnl(dispPnlNo)

    End Sub

    ''' <summary>
    ''' Clears both the image-trimming flags and the monitor-trimming flags. Every menu handler
    ''' calls this first, so no trimming or monitor-setting mode carries over into another panel.
    ''' </summary>
    Sub flgTrimingReset()
        flgMonitorTriming_Enable = False
        flgMonitorWrite_Triming = False
        flgTriming_Enable = False
        flgWrite_Triming = False
    End Sub

    Private Sub tsmGatImg_Click(sender As Object, e As EventArgs) Handles tsmGatImg.Click
        Try
            Call flgTrimingReset()
            ' Makes sure at least one camera is checked by ticking the first list entry.
            If clbxDeviceList.CheckedItems.Count = 0 Then
                clbxDeviceList.SetItemChecked(0, True)
            End If
            If Form3.Visible = True Then
                Form3.Close()
            End If
            dispPnlNo = 1
            Call setDispPnl(dispPnlNo)
            If Form2.Visible = False Then
                Form2.Show()
            End If

            ' Turning TopMost on and straight off raises this form above Form2, which may just
            ' have been shown, without leaving it pinned on top.
            Me.TopMost = True
            Me.TopMost = False
            Dim No As Int16
            ' With no layout button checked, the layout comes from the number of listed devices,
            ' e.g. 4 devices check 2x2 and set No = 2; counts outside 1 to 9 leave No at its
            ' default 0. Otherwise the checked button decides.
            If rbtn_1x1.Checked = False And rbtn_2x1.Checked = False And rbtn_2x2.Checked = False And rbtn_3x2.Checked = False And rbtn_3x3.Checked = False Then
                Select Case clbxDeviceList.Items.Count
                    Case 1
                        rbtn_1x1.Checked = True
                        No = 0
                    Case 2
                        rbtn_2x1.Checked = True
                        No = 1
                    Case 3, 4
                        rbtn_2x2.Checked = True
                        No = 2
                    Case 5, 6
                        rbtn_3x2.Checked = True
                        No = 3
                    Case 7, 8, 9
                        rbtn_3x3.Checked = True
                        No = 4
                End Select
            Else
                If rbtn_1x1.Checked Then
                    No = 0
                ElseIf rbtn_2x1.Checked Then
                    No = 1
                ElseIf rbtn_2x2.Checked Then
                    No = 2
                ElseIf rbtn_3x2.Checked Then
                    No = 3
                ElseIf rbtn_3x3.Checked Then
                    No = 4
                End If
            End If

            ' No is the layout index, running from 0 for 1x1 up to 4 for 3x3, and the same index
            ' is handed to Form2 below.
            Call setLayout(No)

            ' Branches on the live button's caption. With the start caption showing, Form2 takes
            ' the same layout and the user is asked to choose a camera. With the stop caption
            ' showing, the camera, save-image and layout controls are locked instead.
            If btmCamLive.Text = "ライブ開始" Then
                Form2.VideoSourcePlayerLayoutNo = No
                Form2.setLayout(No)
                lblMes.Text = "カメラを選択してください。"
                lblGatAvi_Mes.Text = ""
            ElseIf btmCamLive.Text = "ライブ停止" Then
                Call cbxCam_Enable(False)
                Call cbxSaveImg_Enable(False)
                Call btnCamLayout_Enable(False)
                lblMes.Text = ""
            End If

        Catch ex As Exception

        End Try
    End Sub

    Private Sub tsmGetImg_Triming_Click(sender As Object, e As EventArgs) Handles tsmGetImg_Triming.Click
        Call flgTrimingReset()
        If Form3.Visible = True Then
            Form3.Close()
        End If
        lblTrimingMonitor_Mes.Text = ""
        ' Ticks the first device only when the list has one, so an empty list is left alone.
        If clbxDeviceList.CheckedItems.Count = 0 And 0 < clbxDeviceList.Items.Count Then
            clbxDeviceList.SetItemChecked(0, True)
        End If
        dispPnlNo = 10
        Call setDispPnl(dispPnlNo)
    End Sub

    Private Sub btnTriming_Monitor_Click(sender As Object, e As EventArgs) Handles btnTriming_Monitor.Click
        ' setInfoMultidisp first writes the shared controls into the selected channel's slot of
        ' infoMultiDisp_Tmp and returns that slot's index, 0 to 2.
        Dim monNo As Int16 = setInfoMultidisp()

        ' Only the selected channel keeps setting True, and the flags are mirrored into
        ' infoMultiDisp so both arrays mark the same channel as being edited; Timer1_Tick reports
        ' the first marked one.
        If rbtnMultiDisp_Ch1.Checked Then
            infoMultiDisp_Tmp(0).setting = True
            infoMultiDisp_Tmp(1).setting = False
            infoMultiDisp_Tmp(2).setting = False
        ElseIf rbtnMultiDisp_Ch2.Checked Then
            infoMultiDisp_Tmp(0).setting = False
            infoMultiDisp_Tmp(1).setting = True
            infoMultiDisp_Tmp(2).setting = False
        ElseIf rbtnMultiDisp_Ch3.Checked Then
            infoMultiDisp_Tmp(0).setting = False
            infoMultiDisp_Tmp(1).setting = False
            infoMultiDisp_Tmp(2).setting = True
        End If
        infoMultiDisp(0).setting = infoMultiDisp_Tmp(0).setting
        infoMultiDisp(1).setting = infoMultiDisp_Tmp(1).setting
        infoMultiDisp(2).setting = infoMultiDisp_Tmp(2).setting

        Dim flgSetEnd As Boolean = False

        lblTrimingMonitor_Mes.Text = ""
        ' In setting mode the button acts as save: the locked controls are released, the edited
        ' channel is stored, and live view is restored.
        If flgMonitorTriming_Enable Then     '停止
            rbtnMultiDisp_Ch1.Enabled = True
            rbtnMultiDisp_Ch2.Enabled = True
            rbtnMultiDisp_Ch3.Enabled = True
            nudCamNoMulitiDisp.Enabled = True
            nudMulitiDisp.Enabled = True
            tsddGetImg.Enabled = True
            tsddMakeMovi.Enabled = True
            tsddbSystemSetting.Enabled = True
            If infoMultiDisp_Tmp(monNo).enable Then
                ' An enabled channel stays enabled only if its trimming rectangle has positive
                ' width and height, e.g. a 0 x 120 rectangle disables it; the whole slot is then
                ' copied into infoMultiDisp and Form2 repositions its picture boxes.
                infoMultiDisp_Tmp(monNo).enable = infoMultiDisp_Tmp(monNo).infoTriming.Width > 0 And infoMultiDisp_Tmp(monNo).infoTriming.Height > 0
                infoMultiDisp_Tmp(monNo).setting = False
                infoMultiDisp(monNo) = infoMultiDisp_Tmp(monNo)
                Form2.setLocationPbxImg()
            End If

            ' Rebuilds the layout index from the layout buttons as tsmGatImg_Click does,
            ' defaulting to 0 when none is checked, and returns Form2 to that layout.
            Dim No As Int16
            If rbtn_1x1.Checked Then
                No = 0
            ElseIf rbtn_2x1.Checked Then
                No = 1
            ElseIf rbtn_2x2.Checked Then
                No = 2
            ElseIf rbtn_3x2.Checked Then
                No = 3
            ElseIf rbtn_3x3.Checked Then
                No = 4
            End If
            Form2.VideoSourcePlayerLayoutNo = No
            Form2.setLayout(No)

            flgSetEnd = True
            btnTriming_Monitor.Text = "設定開始"

            ' Camera checkboxes are re-enabled only for cameras whose infoCam entry is marked
            ' enabled, and then Form2 restarts its video players.
            cbxCam1_Enable.Enabled = infoCam(0).flgEnable
            cbxCam2_Enable.Enabled = infoCam(1).flgEnable
            cbxCam3_Enable.Enabled = infoCam(2).flgEnable
            cbxCam4_Enable.Enabled = infoCam(3).flgEnable
            cbxCam5_Enable.Enabled = infoCam(4).flgEnable
            cbxCam6_Enable.Enabled = infoCam(5).flgEnable
            cbxCam7_Enable.Enabled = infoCam(6).flgEnable
            cbxCam8_Enable.Enabled = infoCam(7).flgEnable
            cbxCam9_Enable.Enabled = infoCam(8).flgEnable
            Call Form2.VideoSourcePlayer_Start()          '動画スタート
        Else
            ' Starting a session needs at least one DirectShow video input device; with none the
            ' handler returns with controls and mode untouched.
            Dim videoDevices As New AForge.Video.DirectShow.FilterInfoCollection(AForge.Video.DirectShow.FilterCategory.VideoInputDevice)
            Dim cntCam As Integer = videoDevices.Count
            If cntCam = 0 Then
                Exit Sub
            End If
            ' Channel and menu controls are locked during the session, so the edited channel and
            ' its camera cannot change until it is saved.
            rbtnMultiDisp_Ch1.Enabled = False
            rbtnMultiDisp_Ch2.Enabled = False
            rbtnMultiDisp_Ch3.Enabled = False
            nudCamNoMulitiDisp.Enabled = False
            nudMulitiDisp.Enabled = False
            tsddGetImg.Enabled = False
            tsddMakeMovi.Enabled = False
            tsddbSystemSetting.Enabled = False

            ' camNo 1 to 9 picks Form2's matching player, and a frame is captured only if that
            ' player is running; any other camNo, or a stopped player, leaves flgSetEnd False.
            Select Case infoMultiDisp_Tmp(monNo).camNo
                Case 1
                    If Form2.VideoSourcePlayer1.IsRunning Then
                        flgSetEnd = True
                        infoMultiDisp_Tmp(monNo).infoTriming.ImgFilter_Original = Form2.VideoSourcePlayer1.GetCurrentVideoFrame()
                    End If
                Case 2
                    If Form2.VideoSourcePlayer2.IsRunning Then
                        flgSetEnd = True
                        infoMultiDisp_Tmp(monNo).infoTriming.ImgFilter_Original = Form2.VideoSourcePlayer2.GetCurrentVideoFrame()
                    End If
                Case 3
                    If Form2.VideoSourcePlayer3.IsRunning Then
                        flgSetEnd = True
                        infoMultiDisp_Tmp(monNo).infoTriming.ImgFilter_Original = Form2.VideoSourcePlayer3.GetCurrentVideoFrame()
                    End If
                Case 4
                    If Form2.VideoSourcePlayer4.IsRunning Then
                        flgSetEnd = True
                        infoMultiDisp_Tmp(monNo).infoTriming.ImgFilter_Original = Form2.VideoSourcePlayer4.GetCurrentVideoFrame()
                    End If
                Case 5
                    If Form2.VideoSourcePlayer5.IsRunning Then
                        flgSetEnd = True
                        infoMultiDisp_Tmp(monNo).infoTriming.ImgFilter_Original = Form2.VideoSourcePlayer5.GetCurrentVideoFrame()
                    End If
                Case 6
                    If Form2.VideoSourcePlayer6.IsRunning Then
                        flgSetEnd = True
                        infoMultiDisp_Tmp(monNo).infoTriming.ImgFilter_Original = Form2.VideoSourcePlayer6.GetCurrentVideoFrame()
                    End If
                Case 7
                    If Form2.VideoSourcePlayer7.IsRunning Then
                        flgSetEnd = True
                        infoMultiDisp_Tmp(monNo).infoTriming.ImgFilter_Original = Form2.VideoSourcePlayer7.GetCurrentVideoFrame()
                    End If
                Case 8
                    If Form2.VideoSourcePlayer8.IsRunning Then
                        flgSetEnd = True
                        infoMultiDisp_Tmp(monNo).infoTriming.ImgFilter_Original = Form2.VideoSourcePlayer8.GetCurrentVideoFrame()
                    End If
                Case 9
                    If Form2.VideoSourcePlayer9.IsRunning Then
                        flgSetEnd = True
                        infoMultiDisp_Tmp(monNo).infoTriming.ImgFilter_Original = Form2.VideoSourcePlayer9.GetCurrentVideoFrame()
                    End If
            End Select

            ' The frozen frame goes into the picture box of the edited channel, and Form2 switches
            ' to layout 10; DoEvents lets that layout paint before the players are stopped.
            If flgSetEnd Then
                If monNo = 0 Then
                    Form2.pbxImgTriming1.Image = infoMultiDisp_Tmp(monNo).infoTriming.ImgFilter_Original
                ElseIf monNo = 1 Then
                    Form2.pbxImgTriming2.Image = infoMultiDisp_Tmp(monNo).infoTriming.ImgFilter_Original
                ElseIf monNo = 2 Then
                    Form2.pbxImgTriming3.Image = infoMultiDisp_Tmp(monNo).infoTriming.ImgFilter_Original
                End If
                Form2.setLayout(10)
                Application.DoEvents()

                btnTriming_Monitor.Text = "設定保存"

                ' Clears flgStart for infoCam entries 1 to 8; entry 0 is not touched here.
                infoCam(1).flgStart = False
                infoCam(2).flgStart = False
                infoCam(3).flgStart = False
                infoCam(4).flgStart = False
                infoCam(5).flgStart = False
                infoCam(6).flgStart = False
                infoCam(7).flgStart = False
                infoCam(8).flgStart = False

                ' "Wait" is painted and then cleared, each time with DoEvents so the label
                ' actually updates before the players stop.
                lblTrimingMonitor_Mes.Text = "Wait"
                System.Windows.Forms.Application.DoEvents()

                lblTrimingMonitor_Mes.Text = ""
                System.Windows.Forms.Application.DoEvents()
                ' Stops all nine players, not just the one that supplied the frame.
                With Form2
                    .VideoSourcePlayer1.Stop()
                    .VideoSourcePlayer2.Stop()
                    .VideoSourcePlayer3.Stop()
                    .VideoSourcePlayer4.Stop()
                    .VideoSourcePlayer5.Stop()
                    .VideoSourcePlayer6.Stop()
                    .VideoSourcePlayer7.Stop()
                    .VideoSourcePlayer8.Stop()
                    .VideoSourcePlayer9.Stop()
                End With
            Else
                ' With no frame captured, the controls locked above are released again and a
                ' message says the camera is not running, so the mode stays unchanged.
                lblTrimingMonitor_Mes.Text = "カメラが動作していません。"
                rbtnMultiDisp_Ch1.Enabled = True
                rbtnMultiDisp_Ch2.Enabled = True
                rbtnMultiDisp_Ch3.Enabled = True
                nudCamNoMulitiDisp.Enabled = True
                nudMulitiDisp.Enabled = True
                tsddGetImg.Enabled = True
                tsddMakeMovi.Enabled = True
                tsddbSystemSetting.Enabled = True
            End If
        End If
        ' A save, or a start with a captured frame, flips between setting mode and normal mode;
        ' a stopped camera or no video device leaves the mode unchanged.
        If flgSetEnd Then
            flgMonitorTriming_Enable = Not flgMonitorTriming_Enable
            flgMonitorWrite_Triming = flgMonitorTriming_Enable
        End If
    End Sub

    Private Sub rbtnMultiDisp_Ch1_CheckedChanged(sender As Object, e As EventArgs) Handles rbtnMultiDisp_Ch1.CheckedChanged
        ' Loads channel 1's stored settings into the shared controls. When a number box value
        ' changes, its ValueChanged handler copies it into infoMultiDisp_Tmp(0), because this
        ' button is already checked. A stored value outside a box's Minimum to Maximum makes Value
        ' throw, and the catch then just unchecks the monitor box.
        If rbtnMultiDisp_Ch1.Checked Then
            Try
                nudCamNoMulitiDisp.Value = infoMultiDisp(0).camNo
                nudMulitiDisp.Value = infoMultiDisp(0).dispNo
                cbxTriming_Monitor.Checked = infoMultiDisp(0).enable
            Catch ex As Exception
                cbxTriming_Monitor.Checked = False
            End Try
            gbxTrimingMonitor.Text = rbtnMultiDisp_Ch1.Text
        End If
    End Sub

    Private Sub rbtnMultiDisp_Ch2_CheckedChanged(sender As Object, e As EventArgs) Handles rbtnMultiDisp_Ch2.CheckedChanged
        ' Mirrors the channel 1 handler, reading and writing slot 1.
        If rbtnMultiDisp_Ch2.Checked Then

            Try
                nudCamNoMulitiDisp.Value = infoMultiDisp(1).camNo
                nudMulitiDisp.Value = infoMultiDisp(1).dispNo
                cbxTriming_Monitor.Checked = infoMultiDisp(1).enable
            Catch ex As Exception
                cbxTriming_Monitor.Checked = False
            End Try
            gbxTrimingMonitor.Text = rbtnMultiDisp_Ch2.Text
        End If
    End Sub

    Private Sub rbtnMultiDisp_Ch3_CheckedChanged(sender As Object, e As EventArgs) Handles rbtnMultiDisp_Ch3.CheckedChanged
        ' Mirrors the channel 1 handler, reading and writing slot 2.
        If rbtnMultiDisp_Ch3.Checked Then
            Try
                nudCamNoMulitiDisp.Value = infoMultiDisp(2).camNo
                nudMulitiDisp.Value = infoMultiDisp(2).dispNo
                cbxTriming_Monitor.Checked = infoMultiDisp(2).enable
            Catch ex As Exception
                cbxTriming_Monitor.Checked = False
            End Try
            gbxTrimingMonitor.Text = rbtnMultiDisp_Ch3.Text
        End If
    End Sub

    Private Sub nudCamNoMulitiDisp_ValueChanged(sender As Object, e As EventArgs) Handles nudCamNoMulitiDisp.ValueChanged
        ' Keeps the selected channel's slot in infoMultiDisp_Tmp in step with the camera number
        ' box.
        Call setInfoMultidisp()
    End Sub

    Private Sub nudMulitiDisp_ValueChanged(sender As Object, e As EventArgs) Handles nudMulitiDisp.ValueChanged
        ' Keeps the selected channel's slot in step with the display number box.
        Call setInfoMultidisp()
    End Sub

    Private Sub cbxTriming_Monitor_CheckedChanged(sender As Object, e As EventArgs) Handles cbxTriming_Monitor.CheckedChanged
        ' setInfoMultidisp records the new checked state first. Unchecking then refreshes the
        ' channel's snapshot from its camera's player and shows it in that channel's picture box
        ' on Form2; a camNo outside 1 to 9 keeps the previous snapshot.
        Dim monNo As Int16 = setInfoMultidisp()
        If cbxTriming_Monitor.Checked = False Then
            With infoMultiDisp_Tmp(monNo).infoTriming
                Select Case infoMultiDisp_Tmp(monNo).camNo
                    Case 1
                        .ImgFilter_Original = Form2.VideoSourcePlayer1.GetCurrentVideoFrame()
                    Case 2
                        .ImgFilter_Original = Form2.VideoSourcePlayer2.GetCurrentVideoFrame()
                    Case 3
                        .ImgFilter_Original = Form2.VideoSourcePlayer3.GetCurrentVideoFrame()
                    Case 4
                        .ImgFilter_Original = Form2.VideoSourcePlayer4.GetCurrentVideoFrame()
                    Case 5
                        .ImgFilter_Original = Form2.VideoSourcePlayer5.GetCurrentVideoFrame()
                    Case 6
                        .ImgFilter_Original = Form2.VideoSourcePlayer6.GetCurrentVideoFrame()
                    Case 7
                        .ImgFilter_Original = Form2.VideoSourcePlayer7.GetCurrentVideoFrame()
                    Case 8
                        .ImgFilter_Original = Form2.VideoSourcePlayer8.GetCurrentVideoFrame()
                    Case 9
                        .ImgFilter_Original = Form2.VideoSourcePlayer9.GetCurrentVideoFrame()
                End Select
                If monNo = 0 Then
                    Form2.pbxImgTriming1.Image = .ImgFilter_Original
                ElseIf monNo = 1 Then
                    Form2.pbxImgTriming2.Image = .ImgFilter_Original
                ElseIf monNo = 2 Then
                    Form2.pbxImgTriming3.Image = .ImgFilter_Original
                End If
            End With
        End If
    End Sub

    '■関数

    Public Function setInfoMultidisp() As Int16
        ' Copies the shared controls into the selected channel's slot of infoMultiDisp_Tmp, marks
        ' that slot as being edited and returns its index. With no channel button checked, slot 0
        ' is used. E.g. channel 2 checked with camera box 4 writes camNo 4 into slot 1 and returns
        ' 1.
        Dim monNo As Int16 = 0
        If rbtnMultiDisp_Ch1.Checked Then
            monNo = 0
        ElseIf rbtnMultiDisp_Ch2.Checked Then
            monNo = 1
        ElseIf rbtnMultiDisp_Ch3.Checked Then
            monNo = 2
        End If
        infoMultiDisp_Tmp(monNo).camNo = CType(nudCamNoMulitiDisp.Value, Int16)
        infoMultiDisp_Tmp(monNo).dispNo = CType(nudMulitiDisp.Value, Short)
        infoMultiDisp_Tmp(monNo).enable = cbxTriming_Monitor.Checked
        infoMultiDisp_Tmp(monNo).setting = True
        Return monNo
    End Function


    Private Sub Timer1_Tick(sender As Object, e As EventArgs) Handles Timer1.Tick
        ' Each tick shows the position and size of the trimming rectangle for the first channel
        ' marked as being edited, checking slots 0, 1 and 2 in order, e.g. X 40 and Y 30 show as
        ' "40,30". With no slot marked, the labels keep their last text.
        If infoMultiDisp_Tmp(0).setting Then
            lblTrimingMonitor_pos.Text = CStr(infoMultiDisp_Tmp(0).infoTriming.X) + "," + CStr(infoMultiDisp_Tmp(0).infoTriming.Y)
            lblTrimingMonitor_size.Text = CStr(infoMultiDisp_Tmp(0).infoTriming.Width) + "," + CStr(infoMultiDisp_Tmp(0).infoTriming.Height)
        ElseIf infoMultiDisp_Tmp(1).setting Then
            lblTrimingMonitor_pos.Text = CStr(infoMultiDisp_Tmp(1).infoTriming.X) + "," + CStr(infoMultiDisp_Tmp(1).infoTriming.Y)
            lblTrimingMonitor_size.Text = CStr(infoMultiDisp_Tmp(1).infoTriming.Width) + "," + CStr(infoMultiDisp_Tmp(1).infoTriming.Height)
        ElseIf infoMultiDisp_Tmp(2).setting Then
            lblTrimingMonitor_pos.Text = CStr(infoMultiDisp_Tmp(2).infoTriming.X) + "," + CStr(infoMultiDisp_Tmp(2).infoTriming.Y)
            lblTrimingMonitor_size.Text = CStr(infoMultiDisp_Tmp(2).infoTriming.Width) + "," + CStr(infoMultiDisp_Tmp(2).infoTriming.Height)
        End If
        System.Windows.Forms.Application.DoEvents()
    End Sub

End Class
