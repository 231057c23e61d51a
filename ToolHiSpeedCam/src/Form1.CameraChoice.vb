' Handles the main form's controls for choosing the camera grid layout, binding a picked capture
' device to each of nine preview slots, keeping the per-slot save check boxes in step with the
' camera-enable boxes, adjusting camera control properties, deleting saved files and starting or
' stopping image saving. A layout radio button tells Form2 which player grid to use and shows it.
' Each slot button then opens that slot's device dialog, gives the chosen device to the matching
' VideoSourcePlayer on Form2, and stores the device in the zero-based infoVideoSource_Live,
' infoCam and infoWebCamList arrays. Trackbar values are held in PropertyCam and written back to
' the trackbars and numeric boxes on a tab change. Image saving is switched through InfoSaveFile
' and only starts when some infoCam entry has flgStart set.
Imports System.Drawing.Imaging

Partial Public Class Form1
    Inherits System.Windows.Forms.Form

#Region "レイアウト選択"
    ''' <summary>
    ''' CheckedChanged fires both on the radio button being cleared and on the one being checked, so
    ''' the If lets only the newly selected layout act; 2x2 uses layout number 2, 3x2 uses 3 and 3x3
    ''' uses 4, so the number is a layout code and not a camera count.
    ''' </summary>
    Private Sub rbtn_2x2_CheckedChanged(sender As Object, e As EventArgs) Handles rbtn_2x2.CheckedChanged
        If rbtn_2x2.Checked Then
            'VideoSourcePlayerセット
            Form2.VideoSourcePlayerLayoutNo = 2
            ' The layout number is stored on Form2 first, and then the form is shown and its
            ' player grid arranged with the same number.
            Form2.Show()
            Form2.setLayout(2)     'レイアウトセット
            ' The same layout number is also passed to this form's own setLayout.
            setLayout(2)           'レイアウト選択に用いる画像をセット

            lblMes.Text = "カメラを選択してください。"
        End If
    End Sub
    ''' <summary>
    ''' Same steps as the 2x2 handler with layout number 3.
    ''' </summary>
    Private Sub rbtn_3x2_CheckedChanged(sender As Object, e As EventArgs) Handles rbtn_3x2.CheckedChanged
        If rbtn_3x2.Checked Then
            'VideoSourcePlayerセット
            Form2.VideoSourcePlayerLayoutNo = 3
            Form2.Show()
            Form2.setLayout(3)
            setLayout(3)           'レイアウト選択に用いる画像をセット

            lblMes.Text = "カメラを選択してください。"
        End If
    End Sub
    ''' <summary>
    ''' Same steps as the 2x2 handler, but 3x3 maps to layout number 4.
    ''' </summary>
    Private Sub rbtn_3x3_CheckedChanged(sender As Object, e As EventArgs) Handles rbtn_3x3.CheckedChanged
        If rbtn_3x3.Checked Then
            'VideoSourcePlayerセット
            Form2.VideoSourcePlayerLayoutNo = 4
            Form2.Show()
            Form2.setLayout(4)
            setLayout(4)           'レイアウト選択に用いる画像をセット

            lblMes.Text = "カメラを選択してください。"
        End If
    End Sub
#End Region

#Region "カメラ選択"
    Private Sub btnCam1Layout_Click(sender As Object, e As EventArgs) Handles btnCam1Layout.Click
        ' The check box becomes usable once a camera is chosen; a cancelled dialog leaves it as it
        ' was.
        If VForm1.ShowDialog = Windows.Forms.DialogResult.OK Then
            ' Slot n of the form maps to array index n-1, so camera 1 is index 0 in
            ' infoVideoSource_Live, infoCam and infoWebCamList.
            cbxCam1_Enable.Enabled = True                                           'カメラ選択後からチェックBOX有効     
            'VideoSource取得
            Form2.VideoSourcePlayer1.VideoSource = VForm1.VideoDevice
            infoVideoSource_Live(0) = VForm1.VideoDevice
            ' The saving side gets its own new VideoCaptureDevice built from the chosen device's
            ' moniker string, rather than the object handed to the preview player.
            infoCam(0).saveAvi.videoSource = New AForge.Video.DirectShow.VideoCaptureDevice(VForm1.VideoDevice.source)

            ' Choosing any single camera is enough to enable the live start button.
            btmCamLive.Enabled = True                                           'ライブスタートボタン有効

            lblMes.Text = ""

            'カメラ選択リスト位置同期
            For i As Short = 0 To infoVideoDevice.Length - 1
                ' Finds the chosen device in infoVideoDevice by comparing moniker strings and
                ' stores the first matching index; for example, if it is the third listed device,
                ' infoWebCamList(0) becomes 2. If nothing matches, the earlier index stays.
                If infoCam(0).saveAvi.videoSource.Source = infoVideoDevice(i).Source Then
                    infoWebCamList(0) = i
                    Exit For
                End If
            Next

            ' Among the nine slot handlers, only slots 1 to 3 call Triming_Monitor_Reset after a
            ' camera change.
            Triming_Monitor_Reset()                                             'トリミング項目リセット
        End If
    End Sub
    ''' <summary>
    ''' Same steps as slot 1, using VForm2, VideoSourcePlayer2 and array index 1.
    ''' </summary>
    Private Sub btnCam2Layout_Click(sender As Object, e As EventArgs) Handles btnCam2Layout.Click
        If VForm2.ShowDialog = Windows.Forms.DialogResult.OK Then
            cbxCam2_Enable.Enabled = True
            'VideoSource取得
            Form2.VideoSourcePlayer2.VideoSource = VForm2.VideoDevice
            infoVideoSource_Live(1) = VForm2.VideoDevice
            infoCam(1).saveAvi.videoSource = New AForge.Video.DirectShow.VideoCaptureDevice(VForm2.VideoDevice.source)

            btmCamLive.Enabled = True                                           'ライブスタートボタン有効

            lblMes.Text = ""

            'カメラ選択リスト位置同期
            For i As Short = 0 To infoVideoDevice.Length - 1
                If infoCam(1).saveAvi.videoSource.Source = infoVideoDevice(i).Source Then
                    infoWebCamList(1) = i
                    Exit For
                End If
            Next

            Triming_Monitor_Reset()                                             'トリミング項目リセット
        End If
    End Sub
    ''' <summary>
    ''' Same steps as slot 1, using VForm3, VideoSourcePlayer3 and array index 2.
    ''' </summary>
    Private Sub btnCam3Layout_Click(sender As Object, e As EventArgs) Handles btnCam3Layout.Click
        If VForm3.ShowDialog = Windows.Forms.DialogResult.OK Then
            cbxCam3_Enable.Enabled = True
            'VideoSource取得
            Form2.VideoSourcePlayer3.VideoSource = VForm3.VideoDevice
            infoVideoSource_Live(2) = VForm3.VideoDevice
            infoCam(2).saveAvi.videoSource = New AForge.Video.DirectShow.VideoCaptureDevice(VForm3.VideoDevice.source)

            btmCamLive.Enabled = True                                           'ライブスタートボタン有効

            lblMes.Text = ""

            'カメラ選択リスト位置同期
            For i As Short = 0 To infoVideoDevice.Length - 1
                If infoCam(2).saveAvi.videoSource.Source = infoVideoDevice(i).Source Then
                    infoWebCamList(2) = i
                    Exit For
                End If
            Next

            Triming_Monitor_Reset()                                             'トリミング項目リセット
        End If
    End Sub
    ''' <summary>
    ''' Same steps as slot 1 with array index 3, but without the trimming reset; slots 5 to 9 follow
    ''' this form.
    ''' </summary>
    Private Sub btnCam4Layout_Click(sender As Object, e As EventArgs) Handles btnCam4Layout.Click
        If VForm4.ShowDialog = Windows.Forms.DialogResult.OK Then
            cbxCam4_Enable.Enabled = True
            'VideoSource取得
            Form2.VideoSourcePlayer4.VideoSource = VForm4.VideoDevice
            infoVideoSource_Live(3) = VForm4.VideoDevice
            infoCam(3).saveAvi.videoSource = New AForge.Video.DirectShow.VideoCaptureDevice(VForm4.VideoDevice.source)

            btmCamLive.Enabled = True                                           'ライブスタートボタン有効

            lblMes.Text = ""

            'カメラ選択リスト位置同期
            For i As Short = 0 To infoVideoDevice.Length - 1
                If infoCam(3).saveAvi.videoSource.Source = infoVideoDevice(i).Source Then
                    infoWebCamList(3) = i
                    Exit For
                End If
            Next
        End If
    End Sub
    ''' <summary>
    ''' Slot 5, array index 4.
    ''' </summary>
    Private Sub btnCam5Layout_Click(sender As Object, e As EventArgs) Handles btnCam5Layout.Click
        If VForm5.ShowDialog = Windows.Forms.DialogResult.OK Then
            cbxCam5_Enable.Enabled = True
            'VideoSource取得
            Form2.VideoSourcePlayer5.VideoSource = VForm5.VideoDevice
            infoVideoSource_Live(4) = VForm5.VideoDevice
            infoCam(4).saveAvi.videoSource = New AForge.Video.DirectShow.VideoCaptureDevice(VForm5.VideoDevice.source)

            btmCamLive.Enabled = True                                           'ライブスタートボタン有効

            lblMes.Text = ""

            'カメラ選択リスト位置同期
            For i As Short = 0 To infoVideoDevice.Length - 1
                If infoCam(4).saveAvi.videoSource.Source = infoVideoDevice(i).Source Then
                    infoWebCamList(4) = i
                    Exit For
                End If
            Next
        End If
    End Sub
    ''' <summary>
    ''' Slot 6, array index 5.
    ''' </summary>
    Private Sub btnCam6Layout_Click(sender As Object, e As EventArgs) Handles btnCam6Layout.Click
        If VForm6.ShowDialog = Windows.Forms.DialogResult.OK Then
            cbxCam6_Enable.Enabled = True
            'VideoSource取得
            Form2.VideoSourcePlayer6.VideoSource = VForm6.VideoDevice
            infoVideoSource_Live(5) = VForm6.VideoDevice
            infoCam(5).saveAvi.videoSource = New AForge.Video.DirectShow.VideoCaptureDevice(VForm6.VideoDevice.source)

            btmCamLive.Enabled = True                                           'ライブスタートボタン有効

            lblMes.Text = ""

            'カメラ選択リスト位置同期
            For i As Short = 0 To infoVideoDevice.Length - 1
                If infoCam(5).saveAvi.videoSource.Source = infoVideoDevice(i).Source Then
                    infoWebCamList(5) = i
                    Exit For
                End If
            Next
        End If
    End Sub
    ''' <summary>
    ''' Slot 7, array index 6.
    ''' </summary>
    Private Sub btnCam7Layout_Click(sender As Object, e As EventArgs) Handles btnCam7Layout.Click
        If VForm7.ShowDialog = Windows.Forms.DialogResult.OK Then
            cbxCam7_Enable.Enabled = True
            'VideoSource取得
            Form2.VideoSourcePlayer7.VideoSource = VForm7.VideoDevice
            infoVideoSource_Live(6) = VForm7.VideoDevice
            infoCam(6).saveAvi.videoSource = New AForge.Video.DirectShow.VideoCaptureDevice(VForm7.VideoDevice.source)

            btmCamLive.Enabled = True                                           'ライブスタートボタン有効

            lblMes.Text = ""

            'カメラ選択リスト位置同期
            For i As Short = 0 To infoVideoDevice.Length - 1
                If infoCam(6).saveAvi.videoSource.Source = infoVideoDevice(i).Source Then
                    infoWebCamList(6) = i
                    Exit For
                End If
            Next
        End If
    End Sub
    ''' <summary>
    ''' Slot 8, array index 7.
    ''' </summary>
    Private Sub btnCam8Layout_Click(sender As Object, e As EventArgs) Handles btnCam8Layout.Click
        If VForm8.ShowDialog = Windows.Forms.DialogResult.OK Then
            cbxCam8_Enable.Enabled = True
            'VideoSource取得
            Form2.VideoSourcePlayer8.VideoSource = VForm8.VideoDevice
            infoVideoSource_Live(7) = VForm8.VideoDevice
            infoCam(7).saveAvi.videoSource = New AForge.Video.DirectShow.VideoCaptureDevice(VForm8.VideoDevice.source)

            btmCamLive.Enabled = True                                           'ライブスタートボタン有効

            lblMes.Text = ""

            'カメラ選択リスト位置同期
            For i As Short = 0 To infoVideoDevice.Length - 1
                If infoCam(7).saveAvi.videoSource.Source = infoVideoDevice(i).Source Then
                    infoWebCamList(7) = i
                    Exit For
                End If
            Next
        End If
    End Sub
    ''' <summary>
    ''' Slot 9, array index 8, the last entry of each per-camera array.
    ''' </summary>
    Private Sub btnCam9Layout_Click(sender As Object, e As EventArgs) Handles btnCam9Layout.Click
        If VForm9.ShowDialog = Windows.Forms.DialogResult.OK Then
            cbxCam9_Enable.Enabled = True
            'VideoSource取得
            Form2.VideoSourcePlayer9.VideoSource = VForm9.VideoDevice
            infoVideoSource_Live(8) = VForm9.VideoDevice
            infoCam(8).saveAvi.videoSource = New AForge.Video.DirectShow.VideoCaptureDevice(VForm9.VideoDevice.source)

            btmCamLive.Enabled = True                                           'ライブスタートボタン有効

            lblMes.Text = ""

            'カメラ選択リスト位置同期
            For i As Short = 0 To infoVideoDevice.Length - 1
                If infoCam(8).saveAvi.videoSource.Source = infoVideoDevice(i).Source Then
                    infoWebCamList(8) = i
                    Exit For
                End If
            Next
        End If
    End Sub
#End Region

#Region "画像保存　チェックイベント"
    ''' <summary>
    ''' A save box cannot stay checked while its camera-enable box is unchecked. Clearing it raises
    ''' CheckedChanged again, but the second pass sets False on an already unchecked box, so it
    ''' stops there. The rule is checked only when the save box changes, not when the enable box is
    ''' later cleared.
    ''' </summary>
    Private Sub cbxSaveImg1_CheckedChanged(sender As Object, e As EventArgs) Handles cbxSaveImg1.CheckedChanged
        If cbxCam1_Enable.Checked = False Then
            cbxSaveImg1.Checked = False
        End If
    End Sub

    Private Sub cbxSaveImg2_CheckedChanged(sender As Object, e As EventArgs) Handles cbxSaveImg2.CheckedChanged
        If cbxCam2_Enable.Checked = False Then
            cbxSaveImg2.Checked = False
        End If
    End Sub

    Private Sub cbxSaveImg3_CheckedChanged(sender As Object, e As EventArgs) Handles cbxSaveImg3.CheckedChanged
        If cbxCam3_Enable.Checked = False Then
            cbxSaveImg3.Checked = False
        End If
    End Sub

    Private Sub cbxSaveImg4_CheckedChanged(sender As Object, e As EventArgs) Handles cbxSaveImg4.CheckedChanged
        If cbxCam4_Enable.Checked = False Then
            cbxSaveImg4.Checked = False
        End If
    End Sub

    Private Sub cbxSaveImg5_CheckedChanged(sender As Object, e As EventArgs) Handles cbxSaveImg5.CheckedChanged
        If cbxCam5_Enable.Checked = False Then
            cbxSaveImg5.Checked = False
        End If
    End Sub

    Private Sub cbxSaveImg6_CheckedChanged(sender As Object, e As EventArgs) Handles cbxSaveImg6.CheckedChanged
        If cbxCam6_Enable.Checked = False Then
            cbxSaveImg6.Checked = False
        End If
    End Sub

    Private Sub cbxSaveImg7_CheckedChanged(sender As Object, e As EventArgs) Handles cbxSaveImg7.CheckedChanged
        If cbxCam7_Enable.Checked = False Then
            cbxSaveImg7.Checked = False
        End If
    End Sub

    Private Sub cbxSaveImg8_CheckedChanged(sender As Object, e As EventArgs) Handles cbxSaveImg8.CheckedChanged
        If cbxCam8_Enable.Checked = False Then
            cbxSaveImg8.Checked = False
        End If

    End Sub

    Private Sub cbxSaveImg9_CheckedChanged(sender As Object, e As EventArgs) Handles cbxSaveImg9.CheckedChanged
        If cbxCam9_Enable.Checked = False Then
            cbxSaveImg9.Checked = False
        End If
    End Sub
#End Region

#Region "プロパティ値　スクロールイベント"
    ''' <summary>
    ''' Scroll is raised by user mouse or keyboard moves, not when code sets Value, so
    ''' setData_TabPage setting the trackbars does not send the values to the camera again. The
    ''' value is kept in PropertyCam so a later tab change can restore it.
    ''' </summary>
    Private Sub tbarExposure_Scroll(sender As Object, e As EventArgs) Handles tbarExposure.Scroll
        PropertyCam.Exposure.val = tbarExposure.Value
        ' setProperty receives the DirectShow CameraControlProperty to change together with the
        ' new value; the other six trackbars follow the same two steps.
        setProperty(AForge.Video.DirectShow.CameraControlProperty.Exposure, PropertyCam.Exposure.val)
    End Sub

    Private Sub tbarFocus_Scroll(sender As Object, e As EventArgs) Handles tbarFocus.Scroll
        PropertyCam.Focus.val = tbarFocus.Value
        setProperty(AForge.Video.DirectShow.CameraControlProperty.Focus, PropertyCam.Focus.val)
    End Sub

    Private Sub tbarIris_Scroll(sender As Object, e As EventArgs) Handles tbarIris.Scroll
        PropertyCam.Iris.val = tbarIris.Value
        setProperty(AForge.Video.DirectShow.CameraControlProperty.Iris, PropertyCam.Iris.val)
    End Sub

    Private Sub tbarPan_Scroll(sender As Object, e As EventArgs) Handles tbarPan.Scroll
        PropertyCam.Pan.val = tbarPan.Value
        setProperty(AForge.Video.DirectShow.CameraControlProperty.Pan, PropertyCam.Pan.val)
    End Sub

    Private Sub tbarRoll_Scroll(sender As Object, e As EventArgs) Handles tbarRoll.Scroll
        PropertyCam.Roll.val = tbarRoll.Value
        setProperty(AForge.Video.DirectShow.CameraControlProperty.Roll, PropertyCam.Roll.val)
    End Sub

    Private Sub tbarTilt_Scroll(sender As Object, e As EventArgs) Handles tbarTilt.Scroll
        PropertyCam.Tilt.val = tbarTilt.Value
        setProperty(AForge.Video.DirectShow.CameraControlProperty.Tilt, PropertyCam.Tilt.val)
    End Sub

    Private Sub tbarZoom_Scroll(sender As Object, e As EventArgs) Handles tbarZoom.Scroll
        PropertyCam.Zoom.val = tbarZoom.Value
        setProperty(AForge.Video.DirectShow.CameraControlProperty.Zoom, PropertyCam.Zoom.val)
    End Sub
#End Region

#Region "プロパティ設定　タブ切り替え時に反映"
    ''' <summary>
    ''' Each tab change reloads every property control from PropertyCam, so values set on one tab
    ''' show on the others.
    ''' </summary>
    Private Sub TabControl1_SelectedIndexChanged(sender As Object, e As EventArgs) Handles TabControl1.SelectedIndexChanged
        setData_TabPage()
    End Sub
    ''' <summary>
    ''' The numeric box and the trackbar of each property are set to the same stored value.
    ''' </summary>
    Private Sub setData_TabPage()
        Try
            ' NumericUpDown.Value and TrackBar.Value throw if the value is outside their Minimum
            ' to Maximum. The empty Catch then ends the whole refresh at that point: if the Focus
            ' value is out of range, Exposure is already updated but Focus and all later
            ' properties keep their old values.
            NudExposureVal.Value = PropertyCam.Exposure.val
            tbarExposure.Value = PropertyCam.Exposure.val

            nudFocusVal.Value = PropertyCam.Focus.val
            tbarFocus.Value = PropertyCam.Focus.val

            nudIrisVal.Value = PropertyCam.Iris.val
            tbarIris.Value = PropertyCam.Iris.val

            nudPanVal.Value = PropertyCam.Pan.val
            tbarPan.Value = PropertyCam.Pan.val

            nudRollVal.Value = PropertyCam.Roll.val
            tbarRoll.Value = PropertyCam.Roll.val

            nudTiltVal.Value = PropertyCam.Tilt.val
            tbarTilt.Value = PropertyCam.Tilt.val

            nudZoomVal.Value = PropertyCam.Zoom.val
            tbarZoom.Value = PropertyCam.Zoom.val
        Catch ex As Exception

        End Try

    End Sub
#End Region

#Region "ファイル消去"

    Private Sub btnDelFile_Click(sender As Object, e As EventArgs) Handles btnDelFile.Click
        ' DelFile_Sub appends the camera number to this path, so the folders searched are Cam1 to
        ' Cam9 under the system folder.
        Dim path As String = infoSystem.folderPath & "\Cam"
        Dim saveMax As Short                    '保存可能数
        Dim delCount As Short = 0               '削除数

        ' A negative saveMax tells DelFile_Sub to delete every matching file instead of keeping
        ' some.
        saveMax = -1
        ' The button turns red while the delete runs and is set back to ControlLight only after
        ' every selected type finishes.
        btnDelFile.BackColor = Color.Red

        Try
            If cbxDel_JPG.Checked = True Then       'JPG削除フラグON
                ' Each checked extension is handled in its own pass over all nine folders, and the
                ' counts are added up.
                delCount += DelFile_Sub(path, "jpg", saveMax)
            End If
            If cbxDel_TIFF.Checked = True Then      'TIFF削除フラグON
                delCount += DelFile_Sub(path, "tif", saveMax)
            End If
            If cbxDel_PNG.Checked = True Then       'PNG削除フラグON
                delCount += DelFile_Sub(path, "png", saveMax)
            End If
            If cbxDel_AVI.Checked = True Then       'AVI削除フラグON
                delCount += DelFile_Sub(path, "avi", saveMax)
            End If

            lblMes_setting.Text = "ファイル消去完了  (消去数：" & delCount & ")"

        Catch ex As Exception
            ' Any exception from DelFile_Sub, such as a missing Cam folder, ends the run here. The
            ' message goes to lblMes_GatImg, lblMes_setting is not updated and the button keeps
            ' its red color.
            lblMes_GatImg.Text = ex.Message
            Exit Sub
        End Try

        btnDelFile.BackColor = SystemColors.ControlLight
    End Sub

    ''' <summary>
    ''' Returns how many files with the given extension it deleted across folders 1 to 9. A file
    ''' that fails to delete is skipped and not counted, but an error from Directory.GetFiles is not
    ''' caught here and goes to the caller.
    ''' </summary>
    Private Function DelFile_Sub(path As String, strExten As String, saveMax As Short) As Short
        Dim fileData() As String                '対象ファイル配列

        Dim lngFileData As Short                '対象ファイル数
        Dim i_cam As Short                      'カメラ番号
        Dim i As Short                          'カウンタ
        Dim sum As Short = 0                    '消去数

        '**************************************
        '　指定拡張子の全ファイルを削除するとき
        '**************************************
        For i_cam = 1 To 9
            ' i_cam.ToString gives "1" to "9", so the pattern "*.jpg" is searched in path & "1"
            ' and the others in turn.
            fileData = System.IO.Directory.GetFiles(path & i_cam.ToString, "*." & strExten)
            If saveMax < 0 Then
                ' With a negative saveMax, every file found is a target.
                lngFileData = fileData.Length             '対象ファイル数比較
            Else
                ' Otherwise the first Length - saveMax + 1 files of the array are deleted. For
                ' example, 10 files with saveMax 3 gives 8 deletions, leaving 2; with 2 files and
                ' saveMax 3 the result is 0.
                lngFileData = fileData.Length - saveMax + 1             '対象ファイル数比較
                If lngFileData < 1 Then                             'ターゲットファイル数が0以下の時
                    lngFileData = 0
                End If
            End If

            For i = 0 To lngFileData - 1
                Try
                    '削除
                    System.IO.File.Delete(fileData(i))
                    ' Only a file that was deleted is counted. sum is a Short; going past 32767
                    ' raises OverflowException, which this Catch drops.
                    sum += 1        '削除数のカウント
                Catch ex As Exception

                End Try
            Next i
        Next


        ' The total covers all nine folders for this one extension.
        Return sum
    End Function
#End Region

#Region "画像保存"
    '画像保存ボタンクリックイベント
    Private Sub btnSaveImg_Click(sender As Object, e As EventArgs) Handles btnSaveImg.Click
        ' The button toggles: while saving it stops, and otherwise it starts saving if at least
        ' one camera is live.
        Dim i_cam As Short              'カメラ番号

        ' Stopping clears InfoSaveFile.start and unlocks the frame-rate and file-count inputs
        ' locked at start.
        If InfoSaveFile.start Then          '画像保存中の場合
            lblMes_GatImg.Text = ""

            btnSaveImg.BackColor = SystemColors.Control

            InfoSaveFile.start = False

            nudCam_fs.Enabled = True
            numSaveImgFileNum.Enabled = True

        Else                                    '画像保存停止中の場合
            'カメラのテスト
            For i_cam = 0 To 8
                ' The loop leaves i_cam at the first camera with flgStart set. If none is set, the
                ' For loop ends with i_cam at 9, one past the last index.
                If infoCam(i_cam).flgStart = True Then Exit For           'ライブフラグがTrueになっているカメラが存在すればOK
            Next
            ' Case 9 therefore means no camera is live, and any index from 0 to 8 means saving may
            ' start.
            Select Case i_cam
                Case 9
                    lblMes_GatImg.Text = "ライブが開始されていません。"
                    btnSaveImg.BackColor = SystemColors.Control
                    nudCam_fs.Enabled = True
                    numSaveImgFileNum.Enabled = True
                    Exit Sub

                Case Else
                    lblMes_GatImg.Text = ""

                    ' The number of files to save is read from the numeric box once at start; the
                    ' box is then disabled until saving stops.
                    InfoSaveFile.saveFileNum = numSaveImgFileNum.Value               '保存可能数

                    '保存ファイルタイプ
                    If rbtnSaveFileType_Jpg.Checked = True Then
                        ' The extension string and the ImageFormat are set in pairs. If none of
                        ' the three radio buttons is checked, both keep the values from the last
                        ' run.
                        InfoSaveFile.strFileType = "jpg"
                        InfoSaveFile.FileType = ImageFormat.Jpeg
                    ElseIf rbtnSaveFileTYpe_TIF.Checked = True Then
                        InfoSaveFile.strFileType = "tif"
                        InfoSaveFile.FileType = ImageFormat.Tiff
                    ElseIf rbtnSaveFileType_PNG.Checked = True Then
                        InfoSaveFile.strFileType = "png"
                        InfoSaveFile.FileType = ImageFormat.Png
                    End If
                    ' The saved-file counter starts again from 0 on each start, and only after it
                    ' is reset is start set to True.
                    InfoSaveFile.saveFileNum_CountUp = 0
                    InfoSaveFile.start = True

                    btnSaveImg.BackColor = Color.Red
                    lblMes_GatImg.Text = ""

                    ' The frame-rate and file-count inputs stay locked while saving, so both
                    ' values stay fixed for the whole run.
                    nudCam_fs.Enabled = False
                    numSaveImgFileNum.Enabled = False
            End Select
        End If
    End Sub

#End Region

End Class
