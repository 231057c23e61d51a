Imports AForge.Video.DirectShow

''' <summary>The 撮影 menu and the camera panels, with the stand-in cameras.</summary>
Public Class CaptureTests

    <Fact>
    Sub CameraPropertiesAreShownAndSent()
        Dim first As New VideoCaptureDevice("@device:stub:cam1")
        first.SetCameraProperty(CameraControlProperty.Zoom, 250, CameraControlFlags.None)
        Using app = Started(2)
            Run(Sub()
                    ' The first camera's own zoom, not the end of the new range that clamped the control.
                    Assert.Equal(250D, app.F.nudZoomVal.Value)
                    Click(app.F, "tsmGatImg_Click")
                    ' Selecting a device in the list checks it, loads its frame sizes (3 for the
                    ' second camera) and re-ranges the controls.
                    app.F.clbxDeviceList.SelectedIndex = 1
                    Assert.Equal(3, app.F.clbxFrame.Items.Count)
                    Assert.Equal(1, app.F.clbxDeviceList.CheckedIndices(0))
                    ' A trackbar is shown only for a property the camera reports: the second
                    ' camera has zoom but no iris.
                    Assert.True(app.F.tbarZoom.Visible)
                    Assert.False(app.F.tbarIris.Visible)
                    Assert.Equal(400, app.F.nudZoomVal.Maximum)
                    app.F.nudZoomVal.Value = 200
                    app.F.tbarFocus.Value = 120
                    ' Setting the trackbar value does not raise its event, so the scroll handler
                    ' is called directly to send focus 120 to the camera.
                    Click(app.F, "tbarFocus_Scroll")
                    ' Switching to the second tab must show the focus just sent in its numeric
                    ' box, with visibility again following the camera's properties.
                    app.F.TabControl1.SelectedIndex = 1
                    Pump(100)
                    Assert.Equal(120D, app.F.nudFocusVal.Value)
                    Assert.True(app.F.nudZoomVal.Visible)
                    Assert.False(app.F.nudRollVal.Visible)
                End Sub)
            ' A fresh device opened on the same moniker reads back zoom 200 and focus 120, proving
            ' the form wrote them to the second camera and left the first at 250.
            Dim cameras As New FilterInfoCollection(FilterCategory.VideoInputDevice)
            Dim cam As New VideoCaptureDevice(cameras(1).MonikerString)
            Dim zoom, focus As Integer
            cam.GetCameraProperty(CameraControlProperty.Zoom, zoom, Nothing)
            cam.GetCameraProperty(CameraControlProperty.Focus, focus, Nothing)
            Assert.Equal({200, 120}, {zoom, focus})
            first.GetCameraProperty(CameraControlProperty.Zoom, zoom, Nothing)
            Assert.Equal(250, zoom)
        End Using
    End Sub

    <Fact>
    Sub UnpluggedCamerasLeaveTheListUsable()
        Using app = Started(2)
            Run(Sub()
                    Click(app.F, "tsmGatImg_Click")
                    Environment.SetEnvironmentVariable(FilterInfoCollection.CountVariable, "1")
                    app.F.clbxDeviceList.SelectedIndex = 1
                    Assert.Equal(1, app.F.clbxDeviceList.Items.Count)
                    Environment.SetEnvironmentVariable(FilterInfoCollection.CountVariable, "0")
                    app.F.clbxDeviceList.SelectedIndex = 0
                    Assert.Equal(0, app.F.clbxDeviceList.Items.Count)
                    Click(app.F, "tsmGetImg_Triming_Click")
                    Assert.Equal(10S, app.F.dispPnlNo)
                End Sub)
        End Using
    End Sub

    <Fact>
    Sub PanelZeroUndoesASelection()
        Using app = Started(2)
            Run(Sub()
                    ' On panel 0, which BehindLicence sets, selecting a device must leave nothing
                    ' checked.
                    app.F.clbxDeviceList.SelectedIndex = 1
                    Assert.Equal(0, app.F.clbxDeviceList.CheckedItems.Count)
                End Sub)
        End Using
    End Sub

    <Fact>
    Sub CaptureMenuPicksLayoutFromCameraCount()
        Using app = Started(2)
            Run(Sub()
                    Click(app.F, "tsmGatImg_Click")
                    ' With two cameras, 撮影 picks 2 x 1 (layout 1), shows Form2, places the second
                    ' player at half of Form2's width less 15, and moves layout buttons past tile
                    ' 2 off Form1's right edge.
                    Assert.True(app.F.rbtn_2x1.Checked)
                    Assert.True(app.F2.Visible)
                    Assert.Equal(1S, app.F2.VideoSourcePlayerLayoutNo)
                    Assert.Equal(New Point((app.F2.Width - 15) \ 2, 0), app.F2.VideoSourcePlayer2.Location)
                    Assert.True(app.F.btnCam2Layout.Left < app.F.Width)
                    Assert.True(app.F.btnCam3Layout.Left > app.F.Width)
                    ' Choosing 3 x 3 switches Form2 to layout 4 and brings tile 9's button into
                    ' view.
                    app.F.rbtn_3x3.Checked = True
                    Assert.Equal(4S, app.F2.VideoSourcePlayerLayoutNo)
                    Assert.True(app.F.btnCam9Layout.Left < app.F.Width)
                End Sub)
        End Using
        ' Camera counts 1, 4, 6 and 9 must select layouts 0, 2, 3 and 4 respectively.
        For Each count In {1, 4, 6, 9}
            Using app = Started(count)
                Run(Sub() Click(app.F, "tsmGatImg_Click"))
                Run(Sub() Assert.Equal(If(count = 1, 0S, If(count = 4, 2S, If(count = 6, 3S, 4S))), app.F2.VideoSourcePlayerLayoutNo))
            End Using
        Next
    End Sub

    <Fact>
    Sub TileGetsTheChosenCamera()
        Using app = Started(2)
            Run(Sub() Click(app.F, "tsmGatImg_Click"))
            app.ChooseCamera(1, 1)
            Run(Sub()
                    Assert.Equal("@device:stub:cam2", app.F2.VideoSourcePlayer1.VideoSource.Source)
                    Assert.True(app.F.cbxCam1_Enable.Enabled)
                    Assert.True(app.F.btmCamLive.Enabled)
                End Sub)
        End Using
    End Sub

    <Fact>
    Sub LiveViewShowsMovingFramesAndStops()
        Using app = Started(2)
            Run(Sub() Click(app.F, "tsmGatImg_Click"))
            Run(Sub()
                    ' Going live with no tile enabled only shows a message.
                    Click(app.F, "btmCamLive_Click")
                    Assert.Equal("ライブするカメラを指定してください", app.F.lblMes.Text)
                End Sub)
            app.ChooseCamera(1, 0)
            app.ChooseCamera(2, 1)
            Run(Sub()
                    app.F.cbxCam1_Enable.Checked = True
                    app.F.cbxCam2_Enable.Checked = True
                End Sub)
            Dim first As Bitmap = Nothing, second As Bitmap = Nothing
            app.WhileLive(Sub()
                              ' Waits up to 2 s for the second player's first frame, since both
                              ' tiles start together.
                              Pump(2000, Function() app.F2.VideoSourcePlayer2.GetCurrentVideoFrame() IsNot Nothing)
                              Assert.Equal("ライブ停止", app.F.btmCamLive.Text)
                              Assert.True(app.F2.VideoSourcePlayer1.IsRunning)
                              first = app.F2.VideoSourcePlayer1.GetCurrentVideoFrame()
                              Pump(300)
                              second = app.F2.VideoSourcePlayer1.GetCurrentVideoFrame()
                              Assert.Matches("^\d+$", app.F.lblCamExeTime_total.Text)
                              Assert.Matches("^\d+$", app.F.lblCamExeTime_1.Text)
                          End Sub)
            ' Frames grabbed 300 ms apart differ at pixel (0,0), showing that live frames keep
            ' changing.
            Assert.NotEqual(first.GetPixel(0, 0), second.GetPixel(0, 0))
            Run(Sub()
                    ' After WhileLive's stop click, the button reads ライブ開始 again, the camera flag
                    ' is cleared and the player stops once messages are pumped.
                    Assert.Equal("ライブ開始", app.F.btmCamLive.Text)
                    Assert.False(app.F.infoCam(0).flgStart)
                    Pump(300)
                    Assert.False(app.F2.VideoSourcePlayer1.IsRunning)
                    ' Clicking a player toggles it between Form2's full size and its tile; Escape
                    ' also restores an enlarged player.
                    Click(app.F2, "VideoSourcePlayer2_Click")
                    Assert.Equal(app.F2.Size, app.F2.VideoSourcePlayer2.Size)
                    Click(app.F2, "VideoSourcePlayer2_Click")
                    Assert.NotEqual(app.F2.Size, app.F2.VideoSourcePlayer2.Size)
                    Click(app.F2, "VideoSourcePlayer1_Click")
                    CallPrivate(app.F2, "Form2_KeyDown", Nothing, New KeyEventArgs(Keys.Escape))
                    Assert.NotEqual(app.F2.Size, app.F2.VideoSourcePlayer1.Size)
                End Sub)
        End Using
    End Sub

    <Fact>
    Sub SavesImageSequenceWhileLive()
        Using app = Started(2)
            Run(Sub()
                    Click(app.F, "tsmGatImg_Click")
                    ' Saving before live only reports that live has not started.
                    Click(app.F, "btnSaveImg_Click")
                    Assert.Equal("ライブが開始されていません。", app.F.lblMes_GatImg.Text)
                End Sub)
            app.ChooseCamera(1, 0)
            Run(Sub()
                    app.F.cbxCam1_Enable.Checked = True
                    app.F.cbxSaveImg1.Checked = True
                    app.F.rbtnSaveFileType_PNG.Checked = True
                    app.F.numSaveImgFileNum.Value = 5
                End Sub)
            ' Live stops once InfoSaveFile.start turns False, which happens after the 5 requested
            ' PNGs are saved.
            app.WhileLive(Sub() Click(app.F, "btnSaveImg_Click"), Function() Not app.F.InfoSaveFile.start)
            Run(Sub()
                    Assert.Equal("撮影枚数： 5", app.F.lblMes_GatImg.Text)
                    ' The bitmap buffer for the first camera must be disposed after the loop
                    ' stops.
                    Assert.True(Disposed(CType(Field(app.F, "bmp"), Bitmap())(0)))
                End Sub)
            Dim files = Directory.GetFiles(Path.Combine(app.Folder, "Cam1"), "*.png")
            Assert.Equal(5, files.Length)
            Assert.Matches("Cam1_\d{6}_\d{6}_\d{3}\.png$", files(0))
            Using saved = Image.FromFile(files(0))
                Assert.Equal(New Size(320, 240), saved.Size)
            End Using
        End Using
    End Sub

    <Fact>
    Sub PartialViewShowsTheDrawnAreaOverTheChosenPlayer()
        Using app = Started(2)
            Run(Sub() Click(app.F, "tsmGatImg_Click"))
            app.ChooseCamera(1, 0)
            app.ChooseCamera(2, 1)
            Run(Sub()
                    app.F.cbxCam1_Enable.Checked = True
                    app.F.cbxCam2_Enable.Checked = True
                    Click(app.F, "tsmGetImg_Triming_Click")
                    Assert.Equal(10S, app.F.dispPnlNo)
                End Sub)
            Dim box As PictureBox = Nothing
            Run(Sub() box = app.F2.pbxImgTriming1)
            Dim shownAt As Point
            app.WhileLive(Sub()
                              ' The partial view uses camera 1 shown over player 2. The first
                              ' click enters setting mode: the box moves to Form2's origin and
                              ' shows the whole 320 x 240 frame.
                              app.F.rbtnMultiDisp_Ch1.Checked = True
                              app.F.nudCamNoMulitiDisp.Value = 1
                              app.F.nudMulitiDisp.Value = 2
                              app.F.cbxTriming_Monitor.Checked = True
                              Click(app.F, "btnTriming_Monitor_Click")
                              Assert.Equal("設定保存", app.F.btnTriming_Monitor.Text)
                              Assert.Equal(New Point(0, 0), box.Location)
                              Assert.Equal(New Size(320, 240), box.Image.Size)
                              ' The drag runs from 60 % to 80 % of the box width and 60 % to 75 %
                              ' of its height. It uses the real mouse, so Form1 must not cover the
                              ' start point.
                              Dim a As New Point(box.Width * 6 \ 10, box.Height * 6 \ 10), b As New Point(box.Width * 8 \ 10, box.Height * 3 \ 4)
                              Assert.False(app.F.Bounds.Contains(app.F2.PointToScreen(a)))
                              Drag(app.F2, a, b)
                              Dim area = app.F.infoMultiDisp_Tmp(0).infoTriming
                              ' The area starts near 192, 60 % of the 320-pixel frame. Its top
                              ' edge is drawn in pure red on the shown image.
                              Assert.InRange(area.X, 190S, 194S)
                              Assert.Equal(Color.FromArgb(255, 0, 0), CType(box.Image, Bitmap).GetPixel(area.X + 5, area.Y))
                              Click(app.F, "btnTriming_Monitor_Click")
                              Assert.Equal("設定開始", app.F.btnTriming_Monitor.Text)
                          End Sub,
                          Function()
                              ' Polling ends once the box shows only the saved area; the box's
                              ' location at that moment is recorded.
                              shownAt = box.Location
                              Return box.Image.Size = New Size(app.F.infoMultiDisp(0).infoTriming.Width, app.F.infoMultiDisp(0).infoTriming.Height)
                          End Function)
            Run(Sub()
                    Dim area = app.F.infoMultiDisp(0).infoTriming
                    Assert.True(app.F.infoMultiDisp(0).enable)
                    ' About 20 % of 320 (about 64) wide. After saving, the box sits over player 2,
                    ' the chosen player.
                    Assert.InRange(area.Width, 30S, 68S)
                    Assert.Equal(New Size(area.Width, area.Height), box.Image.Size)
                    Assert.Equal(app.F2.VideoSourcePlayer2.Location, shownAt)
                    ' Reset clears the pending setting; with live stopped, each later click only
                    ' reports that no camera is running, and nothing toggles.
                    Click(app.F, "btnTriming_Monitor_Reset_Click")
                    Assert.Equal("部分表示の設定を解除しました。", app.F.lblTrimingMonitor_Mes.Text)
                    Assert.False(app.F.infoMultiDisp_Tmp(0).enable)
                    Click(app.F, "btnTriming_Monitor_Click")
                    Assert.Equal("カメラが動作していません。", app.F.lblTrimingMonitor_Mes.Text)
                    Click(app.F, "btnTriming_Monitor_Click")
                    Assert.Equal("カメラが動作していません。", app.F.lblTrimingMonitor_Mes.Text)
                End Sub)
        End Using
    End Sub

    <Fact>
    Sub PartialViewReleasesReplacedFrames()
        Using app = Started(2)
            Run(Sub() Click(app.F, "tsmGatImg_Click"))
            app.ChooseCamera(1, 0)
            Run(Sub() app.F.cbxCam1_Enable.Checked = True)
            Dim first As Image = Nothing, polls = 0
            Dim cropReleased, frameReleased, lastCropKept As Boolean
            app.WhileLive(Sub()
                              ' The partial view is set directly to a 50 x 40 crop at (10,10) of
                              ' camera 1, skipping the drag.
                              app.F.infoMultiDisp(0).enable = True
                              app.F.infoMultiDisp(0).camNo = 1
                              app.F.infoMultiDisp(0).infoTriming = New Form1._Triming_Filter With {.posMouseUp = New Point(60, 50), .X = 10, .Y = 10, .Width = 50, .Height = 40}
                          End Sub,
                          Function()
                              Dim shown = app.F2.pbxImgTriming1.Image
                              ' Polls first wait for a crop and then for a different one, so the
                              ' change counted first shows whether the replaced crop was disposed.
                              If first Is Nothing OrElse shown Is first Then
                                  first = shown
                                  Return False
                              End If
                              polls += 1
                              If polls = 1 Then
                                  cropReleased = Disposed(first)
                                  ' Partly outside the 320 x 240 frame: no crop, and the grabbed frame is released.
                                  app.F.infoMultiDisp(0).infoTriming.X = 300
                                  Return False
                              End If
                              ' From the second change on, the frame grabbed for a crop that does
                              ' not fit must be disposed, while the image still shown stays
                              ' usable; the fourth change ends the loop.
                              frameReleased = Disposed(CType(Field(app.F2, "bmpOrg"), Bitmap))
                              lastCropKept = Not Disposed(shown)
                              Return polls = 4
                          End Function)
            Assert.Equal({True, True, True}, {cropReleased, frameReleased, lastCropKept})
        End Using
    End Sub

    <Fact>
    Sub CameraInfoListsControlsAndSizes()
        Using app = Started(2)
            Run(Sub()
                    Click(app.F, "カメラ情報ToolStripMenuItem_Click")
                    Dim text = app.F.tbxInfoCamList.Text
                    Assert.Equal(7S, app.F.dispPnlNo)
                    Assert.Contains("[Stub Camera 1]", text)
                    Assert.Contains("[Stub Camera 2]", text)
                    Assert.Contains("   Zoom", text)
                    Assert.DoesNotContain("Iris", text)
                    Assert.Contains("1,280 ×   720", text)
                    Assert.Contains("  800 ×   600", text)
                End Sub)
        End Using
    End Sub
End Class
