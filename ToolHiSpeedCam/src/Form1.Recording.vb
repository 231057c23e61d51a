' Records AVI files from up to nine DirectShow cameras for a set time, and also sets up the save
' folder, deletes files on a timer and opens two settings panels. The record button handler stops
' the live preview of each checked slot and builds a capture device for it. SaveAvi_live_Start
' then picks the common resolution for that device, binds the slot's NewFrame handler, shows the
' device in the matching Form2 player and opens an AVIWriter in _AVwriter(slot). The handler waits
' on the UI thread until the time runs out or a second click clears SaveAvi_live_Enable. It then
' restores the live sources and calls SaveAvi_live_End for each slot, which stops capture,
' restarts live view and closes the writer. Frames pass from the capture thread through
' Video_NewFrame1 to 9 into the writer of the same index, so slot numbers 0 to 8 must agree across
' infoCam, infoWebCamList, _AVwriter, the checkboxes and the players.
Imports AForge.Video
Imports AForge.Video.DirectShow
Imports AForge.Video.VFW

Partial Public Class Form1
	Inherits System.Windows.Forms.Form

	''システム情報
	''クラスオブジェクト
	''カメラ情報
	''解像度
	''WebCam情報
	''キャプチャーオブジェクト
	''録画動画保存on/off

	''動画撮影処理
	Private Sub btnSaveAvi_live_Click(sender As Object, e As EventArgs) Handles btnSaveAvi_live.Click

		Try
			''ライブ録画中はcam１～3 停止
			btmCamLive.Enabled = False

			''録画ボタン書き換え
			btnSaveAvi_live.BackColor = Color.Red
			lblGatAvi_Mes.Text = ""
			' DoEvents repaints the red button and the cleared label before the blocking work
			' below. While the wait loop pumps messages, it also lets a further click run this
			' handler again.
			Application.DoEvents()

			''開始時間、終了時間
			Dim sw As System.Diagnostics.Stopwatch
			' The stopwatch is started only after every selected device has been started, so setup
			' time does not count against the recording length.
			sw = New System.Diagnostics.Stopwatch()

			''ライブ情報取得
			Dim videoDevices As FilterInfoCollection = New FilterInfoCollection(FilterCategory.VideoInputDevice)

			'' 00.VideoCaptureDevice の作成
			Dim videoSource(8) As VideoCaptureDevice

			''遅延用
			Dim DelayNo As Double

			''0.0   撮影中だったら撮影中止
			If SaveAvi_live_Enable = True Then
				''(1)録画停止（途中まで動画をセーブ）
				SaveAvi_live_Enable = False
			Else
				''0.01 ライブカメラ停止
				If (Form2.VideoSourcePlayer1.IsRunning = True And cbxSaveImg1.Checked = True) Then
					' A checked slot's live preview is stopped so that its player can take the
					' recording device. flgStart is cleared here and set again by SaveAvi_live_End
					' when it restarts the player.
					Form2.VideoSourcePlayer1.Stop()
					infoCam(0).flgStart = False
				End If

				If (Form2.VideoSourcePlayer2.IsRunning = True And cbxSaveImg2.Checked = True) Then
					Form2.VideoSourcePlayer2.Stop()
					infoCam(1).flgStart = False
				End If

				If (Form2.VideoSourcePlayer3.IsRunning = True And cbxSaveImg3.Checked = True) Then
					Form2.VideoSourcePlayer3.Stop()
					infoCam(2).flgStart = False
				End If

				If (Form2.VideoSourcePlayer4.IsRunning = True And cbxSaveImg4.Checked = True) Then
					Form2.VideoSourcePlayer4.Stop()
					infoCam(3).flgStart = False
				End If


				If (Form2.VideoSourcePlayer5.IsRunning = True And cbxSaveImg5.Checked = True) Then
					Form2.VideoSourcePlayer5.Stop()
					infoCam(4).flgStart = False
				End If

				If (Form2.VideoSourcePlayer6.IsRunning = True And cbxSaveImg6.Checked = True) Then
					Form2.VideoSourcePlayer6.Stop()
					infoCam(5).flgStart = False
				End If

				If (Form2.VideoSourcePlayer7.IsRunning = True And cbxSaveImg7.Checked = True) Then
					Form2.VideoSourcePlayer7.Stop()
					infoCam(6).flgStart = False
				End If

				If (Form2.VideoSourcePlayer8.IsRunning = True And cbxSaveImg8.Checked = True) Then
					Form2.VideoSourcePlayer8.Stop()
					infoCam(7).flgStart = False
				End If

				If (Form2.VideoSourcePlayer9.IsRunning = True And cbxSaveImg9.Checked = True) Then
					Form2.VideoSourcePlayer9.Stop()
					infoCam(8).flgStart = False
				End If

				''2. チェックボックス->cbxSaveImg1～9を
				Dim cbxSaveImg(8) As CheckBox
				' The nine checkboxes are gathered into one array so the loops below can index
				' slot ic; the array index is one less than the checkbox number.
				cbxSaveImg(0) = cbxSaveImg1
				cbxSaveImg(1) = cbxSaveImg2
				cbxSaveImg(2) = cbxSaveImg3
				cbxSaveImg(3) = cbxSaveImg4
				cbxSaveImg(4) = cbxSaveImg5
				cbxSaveImg(5) = cbxSaveImg6
				cbxSaveImg(6) = cbxSaveImg7
				cbxSaveImg(7) = cbxSaveImg8
				cbxSaveImg(8) = cbxSaveImg9

				''0.2　ボタン表示変更
				btnSaveAvi_live.Text = "撮影キャンセル"
				lblGatAvi_Mes.Text = "撮影中"

				''ON
				SaveAvi_live_Enable = True

				''2.1 videoSource宣言
				''ｶﾒﾗ台数分
				Dim ic As Int16
				For ic = 0 To 8

					' infoWebCamList(ic) is the index into videoDevices for slot ic. Only checked
					' slots are built, as only they are started and saved below.
					If cbxSaveImg(ic).Checked Then videoSource(ic) = New VideoCaptureDevice(videoDevices(infoWebCamList(ic)).MonikerString)

				Next

				''2.2 保存開始
				For ic = 0 To 8

					If cbxSaveImg(ic).Checked = True Then

						' Slots are started one after another. A failure in one is reported by
						' SaveAvi_live_Start itself and does not stop the others from starting.
						SaveAvi_live_Start(videoSource(ic), ic)

					End If


				Next


				'' 00.2 録画時間を取得
				''1.1 開始時間！！
				sw.Start()

				' The wait runs on the UI thread: 30 ms sleeps alternate with DoEvents so the form
				' keeps responding and a cancel click can be handled.
				Do
					''	録画時間
					Threading.Thread.Sleep(30)
					Application.DoEvents()

					''2.ボタン押されたときは破棄
					If Not SaveAvi_live_Enable = True Then
						' A second click runs this handler re-entrantly through DoEvents and only
						' clears SaveAvi_live_Enable. Leaving here with time still remaining still
						' goes on to the stop and save steps below, so a cancelled recording keeps
						' the frames captured so far.
						Exit Do
					End If

					' Remaining seconds are the set length minus elapsed time. With 10 set and
					' 3500 ms elapsed, 10 - 3.5 = 6.5, which is shown as 6.5. The loop ends once
					' this value is 0 or less, so a length of 0 ends after the first pass.
					DelayNo = Convert.ToDouble(nudSaveAvi_time.Value) - (sw.ElapsedMilliseconds / 1000)

					If 0 <= DelayNo Then

						lblGatAvi_Mes.Text = "撮影中  (残り:" + DelayNo.ToString("F1") + "秒)"

					End If

				Loop Until DelayNo <= 0


				''７.２
				''0.01 ライブカメラ停止
				If (Form2.VideoSourcePlayer1.IsRunning = True And cbxSaveImg1.Checked = True) Then
					' Each checked player is stopped and given back its live source from
					' infoVideoSource_Live, so the restart in SaveAvi_live_End shows live video
					' and not the recording device.
					Form2.VideoSourcePlayer1.Stop()
					Form2.VideoSourcePlayer1.VideoSource = infoVideoSource_Live(0)
				End If

				If (Form2.VideoSourcePlayer2.IsRunning = True And cbxSaveImg2.Checked = True) Then
					Form2.VideoSourcePlayer2.Stop()
					Form2.VideoSourcePlayer2.VideoSource = infoVideoSource_Live(1)
				End If

				If (Form2.VideoSourcePlayer3.IsRunning = True And cbxSaveImg3.Checked = True) Then
					Form2.VideoSourcePlayer3.Stop()
					Form2.VideoSourcePlayer3.VideoSource = infoVideoSource_Live(2)
				End If

				If (Form2.VideoSourcePlayer4.IsRunning = True And cbxSaveImg4.Checked = True) Then
					Form2.VideoSourcePlayer4.Stop()
					Form2.VideoSourcePlayer4.VideoSource = infoVideoSource_Live(3)
				End If


				If (Form2.VideoSourcePlayer5.IsRunning = True And cbxSaveImg5.Checked = True) Then
					Form2.VideoSourcePlayer5.Stop()
					Form2.VideoSourcePlayer5.VideoSource = infoVideoSource_Live(4)
				End If

				If (Form2.VideoSourcePlayer6.IsRunning = True And cbxSaveImg6.Checked = True) Then
					Form2.VideoSourcePlayer6.Stop()
					Form2.VideoSourcePlayer6.VideoSource = infoVideoSource_Live(5)
				End If

				If (Form2.VideoSourcePlayer7.IsRunning = True And cbxSaveImg7.Checked = True) Then
					Form2.VideoSourcePlayer7.Stop()
					Form2.VideoSourcePlayer7.VideoSource = infoVideoSource_Live(6)
				End If

				If (Form2.VideoSourcePlayer8.IsRunning = True And cbxSaveImg8.Checked = True) Then
					Form2.VideoSourcePlayer8.Stop()
					Form2.VideoSourcePlayer8.VideoSource = infoVideoSource_Live(7)
				End If

				If (Form2.VideoSourcePlayer9.IsRunning = True And cbxSaveImg9.Checked = True) Then
					Form2.VideoSourcePlayer9.Stop()
					Form2.VideoSourcePlayer9.VideoSource = infoVideoSource_Live(8)
				End If

				''保存処理
				''CAM台数分ループ
				For ic = 0 To 8

					''0.2 録画終了
					If cbxSaveImg(ic).Checked = True Then

						' videoSource(ic) is passed ByRef, so SaveAvi_live_End also clears this
						' array element.
						SaveAvi_live_End(videoSource(ic), ic)

					End If
				Next

				' Both the timeout path and the cancel path reach this point, and it resets the
				' label, button and flag for the next click.
				lblGatAvi_Mes.Text = "撮影終了"
				btnSaveAvi_live.Text = "撮影"
				SaveAvi_live_Enable = False
				btnSaveAvi_live.BackColor = SystemColors.Control

			End If

			''----ライブ録画中はcam１～3 停止
			btmCamLive.Enabled = True


		Catch ex As Exception
			' On an exception only this message is set; all the remaining steps of the handler are
			' skipped.
			lblGatAvi_Mes.Text = "録画エラー"
		End Try

	End Sub

	''' <summary>
	''' Prepares one slot for recording: resolution, frame handler, Form2 player and an open
	''' AVIWriter. Any error is shown in lblGatAvi_Mes, and the later steps for this slot are
	''' skipped.
	''' </summary>
	Sub SaveAvi_live_Start(ByRef videoSource As VideoCaptureDevice, camNo As Int16)
		Try
			''1　フレームサイズを変える
			Dim capabilityList() As VideoCapabilities = videoSource.VideoCapabilities
			For x As Integer = 0 To capabilityList.Length - 1
				' The first capability whose FrameSize matches the selected common resolution is
				' used. The size is set before the player starts the source below, because a
				' running device keeps the size it started with. The list holds only sizes that
				' every camera found at start reports; for a camera with no match VideoResolution
				' stays unset, reading its frame size below throws and the message is shown. With
				' no selection the index is -1, which also throws.
				If (capabilityList(x).FrameSize = infoResolution_Common(lbxResolutionAVI.SelectedIndex)) Then
					videoSource.VideoResolution = capabilityList(x)
					Exit For
				End If
			Next

			' camNo selects the handler whose fixed writer index equals camNo, along with the
			' Form2 player of the same number; values outside 0 to 8 bind nothing. The player
			' starts the device here, before the writer below exists, so early frames reach
			' whatever _AVwriter(camNo) then holds, and the handler's Try drops any error from
			' that.
			Select Case camNo
				Case 0
					''.1	イベント合致
					AddHandler videoSource.NewFrame, New NewFrameEventHandler(AddressOf Video_NewFrame1)
					Form2.VideoSourcePlayer1.VideoSource = videoSource
					Form2.VideoSourcePlayer1.Start()
				Case 1
					''.1	イベント合致
					AddHandler videoSource.NewFrame, New NewFrameEventHandler(AddressOf Video_NewFrame2)
					Form2.VideoSourcePlayer2.VideoSource = videoSource
					Form2.VideoSourcePlayer2.Start()
				Case 2
					''.1	イベント合致
					AddHandler videoSource.NewFrame, New NewFrameEventHandler(AddressOf Video_NewFrame3)
					Form2.VideoSourcePlayer3.VideoSource = videoSource
					Form2.VideoSourcePlayer3.Start()
				Case 3
					''.1	イベント合致
					AddHandler videoSource.NewFrame, New NewFrameEventHandler(AddressOf Video_NewFrame4)
					Form2.VideoSourcePlayer4.VideoSource = videoSource
					Form2.VideoSourcePlayer4.Start()
				Case 4
					''.1	イベント合致
					AddHandler videoSource.NewFrame, New NewFrameEventHandler(AddressOf Video_NewFrame5)
					Form2.VideoSourcePlayer5.VideoSource = videoSource
					Form2.VideoSourcePlayer5.Start()
				Case 5
					''.1	イベント合致
					AddHandler videoSource.NewFrame, New NewFrameEventHandler(AddressOf Video_NewFrame6)
					Form2.VideoSourcePlayer6.VideoSource = videoSource
					Form2.VideoSourcePlayer6.Start()
				Case 6
					''.1	イベント合致
					AddHandler videoSource.NewFrame, New NewFrameEventHandler(AddressOf Video_NewFrame7)
					Form2.VideoSourcePlayer7.VideoSource = videoSource
					Form2.VideoSourcePlayer7.Start()
				Case 7
					''.1	イベント合致
					AddHandler videoSource.NewFrame, New NewFrameEventHandler(AddressOf Video_NewFrame8)
					Form2.VideoSourcePlayer8.VideoSource = videoSource
					Form2.VideoSourcePlayer8.Start()
				Case 8
					''.1	イベント合致
					AddHandler videoSource.NewFrame, New NewFrameEventHandler(AddressOf Video_NewFrame9)
					Form2.VideoSourcePlayer9.VideoSource = videoSource
					Form2.VideoSourcePlayer9.Start()
			End Select

			'ビデオファイル書き込み
			'------------------------------------------------------------------------------------

			''3.1 カメラ情報 取得
			Dim infocam_1 As CamInfo
			infocam_1 = infoCam(camNo)

			''3.2 書き込みオブジェクト
			_AVwriter(camNo) = New AVIWriter

			''3.3
			_AVwriter(camNo).FrameRate = Convert.ToInt32(nudSaveAvi_FrameRate.Value)

			' The file goes into the CamN subfolder made by btnSetting_FolderPath_Click, where N
			' is camNo + 1. For camNo 0 the name is Cam1\Cam1_ followed by the time down to
			' milliseconds and .avi. Width and height for Open come from the resolution chosen
			' above, so a camera without a match fails there.
			Dim filepath As String = infoSystem.folderPath + "\Cam" + CStr(camNo + 1) + "\" + "Cam" + (camNo + 1).ToString() + "_" + Now.ToString("yyMMdd_HHmmss_fff") + ".avi"
			''3.4　オブジェクト生成
			_AVwriter(camNo).Open(filepath, videoSource.VideoResolution.FrameSize.Width, videoSource.VideoResolution.FrameSize.Height)

			videoSource.Start()

			Exit Sub
		Catch ex As Exception
			lblGatAvi_Mes.Text = ex.Message
		End Try
	End Sub

	''' <summary>
	''' Ends recording for one slot: it stops capture, restarts live view if live mode is on, then
	''' closes the writer. Every error is ignored.
	''' </summary>
	Sub SaveAvi_live_End(ByRef videoSource As VideoCaptureDevice, camNo As Int16)

		Try
			''---撮影システム　リセット

			''-1.1 キャプチャ停止
			videoSource.SignalToStop()
			' WaitForStop blocks until the capture thread ends, so no Video_NewFrame call can
			' reach AddFrame after the writer is closed at the end of this method.
			videoSource.WaitForStop()
			' videoSource is ByRef, so this clears the caller's array element as well.
			videoSource = Nothing

			''-1.2
			If btmCamLive.Text = "ライブ停止" Then
				' This is reached only when the live button shows its stop caption. The player
				' then restarts with the live source that the click handler restored before
				' calling here.
				infoCam(camNo).flgStart = True
				Select Case camNo
					Case 0
						Form2.VideoSourcePlayer1.Start()
					Case 1
						Form2.VideoSourcePlayer2.Start()
					Case 2
						Form2.VideoSourcePlayer3.Start()
					Case 3
						Form2.VideoSourcePlayer4.Start()
					Case 4
						Form2.VideoSourcePlayer5.Start()
					Case 5
						Form2.VideoSourcePlayer6.Start()
					Case 6
						Form2.VideoSourcePlayer7.Start()
					Case 7
						Form2.VideoSourcePlayer8.Start()
					Case 8
						Form2.VideoSourcePlayer9.Start()
				End Select
			End If

			''-1.3 クラス閉じる
			_AVwriter(camNo).Close()

		Catch ex As Exception
		End Try
	End Sub


	''-2 WebCamサブルーチン
	Private Sub Video_NewFrame1(ByVal sender As Object, ByVal frameArgs As NewFrameEventArgs)
		' Runs on the capture thread. Any error is dropped so capture continues. The frame is
		' cloned because the writer must not hold the source's own bitmap, and the copy is
		' released once written. Video_NewFrame2 to 9 do
		' the same for writer slots 1 to 8.
		Try
			''.2 Webカムからの静止画を保存
			Using frame As Bitmap = CType(frameArgs.Frame.Clone(), Bitmap)
				' This runs on the capture thread while the UI thread may be in SaveAvi_live_End,
				' which waits for the source to stop before it closes this writer.
				_AVwriter(0).AddFrame(frame)
			End Using

		Catch ex As Exception

		End Try
	End Sub
	Private Sub Video_NewFrame2(ByVal sender As Object, ByVal frameArgs As NewFrameEventArgs)
		Try
			''.2 Webカムからの静止画を保存
			Using frame As Bitmap = CType(frameArgs.Frame.Clone(), Bitmap)
				_AVwriter(1).AddFrame(frame)
			End Using

		Catch ex As Exception

		End Try
	End Sub
	Private Sub Video_NewFrame3(ByVal sender As Object, ByVal frameArgs As NewFrameEventArgs)
		Try
			''.2 Webカムからの静止画を保存
			Using frame As Bitmap = CType(frameArgs.Frame.Clone(), Bitmap)
				_AVwriter(2).AddFrame(frame)
			End Using

		Catch ex As Exception

		End Try
	End Sub

	Private Sub Video_NewFrame4(ByVal sender As Object, ByVal frameArgs As NewFrameEventArgs)
		Try
			''.2 Webカムからの静止画を保存
			Using frame As Bitmap = CType(frameArgs.Frame.Clone(), Bitmap)
				_AVwriter(3).AddFrame(frame)
			End Using

		Catch ex As Exception

		End Try
	End Sub

	Private Sub Video_NewFrame5(ByVal sender As Object, ByVal frameArgs As NewFrameEventArgs)
		Try
			''.2 Webカムからの静止画を保存
			Using frame As Bitmap = CType(frameArgs.Frame.Clone(), Bitmap)
				_AVwriter(4).AddFrame(frame)
			End Using

		Catch ex As Exception

		End Try
	End Sub

	Private Sub Video_NewFrame6(ByVal sender As Object, ByVal frameArgs As NewFrameEventArgs)
		Try
			''.2 Webカムからの静止画を保存
			Using frame As Bitmap = CType(frameArgs.Frame.Clone(), Bitmap)
				_AVwriter(5).AddFrame(frame)
			End Using

		Catch ex As Exception

		End Try
	End Sub

	Private Sub Video_NewFrame7(ByVal sender As Object, ByVal frameArgs As NewFrameEventArgs)
		Try
			''.2 Webカムからの静止画を保存
			Using frame As Bitmap = CType(frameArgs.Frame.Clone(), Bitmap)
				_AVwriter(6).AddFrame(frame)
			End Using

		Catch ex As Exception

		End Try
	End Sub


	Private Sub Video_NewFrame8(ByVal sender As Object, ByVal frameArgs As NewFrameEventArgs)
		Try
			''.2 Webカムからの静止画を保存
			Using frame As Bitmap = CType(frameArgs.Frame.Clone(), Bitmap)
				_AVwriter(7).AddFrame(frame)
			End Using

		Catch ex As Exception

		End Try
	End Sub

	Private Sub Video_NewFrame9(ByVal sender As Object, ByVal frameArgs As NewFrameEventArgs)
		Try
			''.2 Webカムからの静止画を保存
			Using frame As Bitmap = CType(frameArgs.Frame.Clone(), Bitmap)
				_AVwriter(8).AddFrame(frame)
			End Using

		Catch ex As Exception

		End Try
	End Sub

	''設定画面
	''-1 フォルダ選択
	Private Sub btnSetting_FolderPath_Click(sender As Object, e As EventArgs) Handles btnSetting_FolderPath.Click

		' Cancelling the dialog leaves folderPath unchanged. Errors, such as a failed folder
		' creation, are dropped without a message.
		Try
			''---システムフォルダー設定

			''-1.1 フォルダーの初期位置を指定する。
			FolderBrowserDialog1.SelectedPath = System.IO.Directory.GetCurrentDirectory()

			''-1.2 説明
			FolderBrowserDialog1.Description = "動画、静止画の保存フォルダー"

			''-2 フォルダー選択ダイアログの表示
			If FolderBrowserDialog1.ShowDialog() = DialogResult.OK Then

				''.2.1保存場所取得
				Dim targetDirectory As String = FolderBrowserDialog1.SelectedPath

				infoSystem.folderPath = targetDirectory

				''.2.2情報提起
				lblSystemsetting.Text = "保存先：" + infoSystem.folderPath

				''-2.3 サブフォルダーの作成
				Dim DirectoryCam As String

				''-2.4 Cam1～Cam9 フォルダー作成
				For x As Integer = 1 To 9

					' Cam1 to Cam9 match the folders SaveAvi_live_Start writes into and the "\Cam"
					' prefix that Timer2_Tick passes to DelFile_Sub. Existing folders are kept as
					' they are.
					DirectoryCam = infoSystem.folderPath + "\Cam" + CStr(x)

					''.2.4.2 フォルダーの作成
					If System.IO.Directory.Exists(DirectoryCam) = False Then
						System.IO.Directory.CreateDirectory(DirectoryCam)
					End If

				Next

			End If


		Catch ex As Exception

		End Try
	End Sub

	''環境設定
	Private Sub 環境設定ToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles 環境設定ToolStripMenuItem.Click

		' dispPnlNo holds the panel number that is passed to setDispPnl; Form2 and Form3 are
		' closed if they are open.
		dispPnlNo = 6
		setDispPnl(dispPnlNo)

		If Form2.Visible = True Then Form2.Close()
		If Form3.Visible = True Then Form3.Close()

	End Sub


	''ファイル消去
	Private Sub Timer2_Tick(sender As Object, e As EventArgs) Handles Timer2.Tick

		''0.0 フォルダーパスと消去数

		Dim folderPath As String = infoSystem.folderPath + "\Cam"
		' folderPath ends in "\Cam" with no number. DelCounter starts at 0, as VB zeroes locals,
		' so the sums below work even when jpg is unchecked. If DelFile_Sub returns 3 for tif and
		' 2 for avi, the label shows 5.
		Dim DelCounter As Int16
		Dim Delete_Counter As Int16

		' The value of nudSaveMax is passed as the same limit argument to every DelFile_Sub call
		' below.
		Delete_Counter = Convert.ToInt16(nudSaveMax.Value)

		Try

			''0.1 拡張子を指定し、ファイル消去

			If cbxDel_JPG.Checked = True Then
				DelCounter = DelFile_Sub(folderPath, "jpg", Delete_Counter)
			End If

			If cbxDel_TIFF.Checked = True Then
				DelCounter = DelCounter + DelFile_Sub(folderPath, "tif", Delete_Counter)
			End If

			If cbxDel_PNG.Checked = True Then
				DelCounter = DelCounter + DelFile_Sub(folderPath, "png", Delete_Counter)
			End If

			If cbxDel_AVI.Checked = True Then
				DelCounter = DelCounter + DelFile_Sub(folderPath, "avi", Delete_Counter)
			End If

			lblMes_setting.Text = "ファイル消去完了  (消去数：" + CStr(DelCounter) + ")"

		Catch ex As Exception
			' Errors go to lblMes_GatImg, while the success message goes to lblMes_setting.
			lblMes_GatImg.Text = ex.Message
		End Try

	End Sub

	''自動消去 on/off
	Private Sub cbxDelFile_auto_CheckedChanged(sender As Object, e As EventArgs) Handles cbxDelFile_auto.CheckedChanged

		' Timer2 only runs while this box is checked, so automatic deletion happens on each tick
		' only during that time.
		If cbxDelFile_auto.Checked = True Then

			Timer2.Start()

		Else

			Timer2.Stop()

		End If

	End Sub


	''カメラ情報表示
	Private Sub カメラ情報ToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles カメラ情報ToolStripMenuItem.Click

		' Resolution is used as the device index passed to makeInfoCamlist, running from 0 to the
		' device count minus 1.
		Dim Resolution As Int16

		''0.0 デバイスが無ければ終了
		If clbxDeviceList.Items.Count = 0 Then
			' With no devices listed, the panel is not switched and no forms are closed.
			Exit Sub
		End If

		dispPnlNo = 7
		setDispPnl(dispPnlNo)


		If Form2.Visible = True Then Form2.Close()
		If Form3.Visible = True Then Form3.Close()

		''0.0
		tbxInfoCamList.Text = " "

		''各デバイスの情報を作成する。
		For Resolution = 0 To clbxDeviceList.Items.Count - 1

			makeInfoCamlist(Resolution)

		Next

	End Sub

End Class
