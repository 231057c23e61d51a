Imports System.Drawing.Imaging

''' <summary>AVI files: live recording and the image sequence of 動画作成.</summary>
Public Class AviTests

    ''' <summary>撮影 with the first stand-in camera on tile 1, enabled and checked for saving.</summary>
    Private Shared Function RecordingApp(cameras As Integer) As App
        Dim app = Started(cameras)
        Run(Sub() Click(app.F, "tsmGatImg_Click"))
        app.ChooseCamera(1, 0)
        Run(Sub()
                app.F.cbxCam1_Enable.Checked = True
                app.F.cbxSaveImg1.Checked = True
            End Sub)
        Return app
    End Function

    <Fact>
    Sub RecordsCheckedCameraForTheChosenTimeRateAndSize()
        Using app = RecordingApp(2)
            Run(Sub()
                    app.F.nudSaveAvi_time.Value = 2
                    app.F.nudSaveAvi_FrameRate.Value = 12
                    app.F.lbxResolutionAVI.SelectedIndex = 1
                End Sub)
            Dim left As String = Nothing
            app.WhileLive(Sub()
                              ' The label is read 1 s into the 2 s recording, so the remaining
                              ' time must be 0.x or 1.x seconds, as the pattern checked after the
                              ' loop requires.
                              After(1000, Sub() left = app.F.lblGatAvi_Mes.Text)
                              Click(app.F, "btnSaveAvi_live_Click")
                              ' The click returns only once recording has finished, so the
                              ' scheduled label read has to run while it is still pumping; the
                              ' live view must keep running afterwards.
                              Assert.Equal("撮影終了", app.F.lblGatAvi_Mes.Text)
                              Assert.True(app.F2.VideoSourcePlayer1.IsRunning)
                          End Sub)
            Assert.Matches("^撮影中  \(残り:[01]\.\d秒\)$", left)
            Dim info = AviInfo(Directory.GetFiles(Path.Combine(app.Folder, "Cam1"), "Cam1_*.avi").Single())
            ' AviInfo gives frames, width, height, rate and idx1 entries; items 1 to 3 must match
            ' the chosen list entry (640 x 480) and the 12 fps setting.
            Assert.Equal({640, 480, 12}, info.Skip(1).Take(3))
            Assert.InRange(info(0), 10, 80)
            ' The frame count in the main header has to agree with the number of 16-byte idx1
            ' entries, so the index covers every written frame.
            Assert.Equal(info(0), info(4))
        End Using
    End Sub

    <Fact>
    Sub SecondClickCancelsAndClosesTheFile()
        Using app = RecordingApp(1)
            Run(Sub()
                    app.F.nudSaveAvi_time.Value = 30
                    ' A 30 s recording is cancelled by a second click scheduled 1 s in; the outer
                    ' click must then return within 0.9 to 5 s rather than after 30 s.
                    After(1000, Sub() Click(app.F, "btnSaveAvi_live_Click"))
                    Dim clock = Stopwatch.StartNew()
                    Click(app.F, "btnSaveAvi_live_Click")
                    Assert.InRange(clock.ElapsedMilliseconds, 900, 5000)
                    Assert.Equal("撮影終了", app.F.lblGatAvi_Mes.Text)
                End Sub)
            Dim info = AviInfo(Directory.GetFiles(Path.Combine(app.Folder, "Cam1"), "*.avi").Single())
            ' With resolution and rate left as they were, the file is 320 x 240 at 5 fps; about 1
            ' s of capture gives a count inside 5 to 45.
            Assert.Equal({320, 240, 5}, info.Skip(1).Take(3))
            Assert.InRange(info(0), 5, 45)
        End Using
    End Sub

    Private Shared Function MovieApp(count As Integer) As App
        ' The JPEGs are written before the program starts, so the 動画作成 panel opened next already
        ' sees them in Cam1.
        Dim app = Started(2, Sub(folder) MakeImages(Path.Combine(folder, "Cam1"), count, ImageFormat.Jpeg, "jpg"))
        Run(Sub() Click(app.F, "tsmMakeAviExe_Click"))
        Return app
    End Function

    <Fact>
    Sub MakesAviFromImageSequence()
        Using app = MovieApp(6)
            Run(Sub()
                    ' Start and end default to the first and last file, 1 and 6 here.
                    Assert.Equal({1D, 6D}, {app.F.nudStartFile.Value, app.F.nudEndFile.Value})
                    app.F.nudStartFile.Value = 2
                    app.F.nudStep_MakeAvi.Value = 2
                    app.F.nudMakeAviZoom.Value = 50
                    app.F.nudAviFramRate.Value = 7
                    app.F.rbtnTimeStamp_LU.Checked = True
                    app.F.nudSize_TimeStamp.Value = 12
                    Click(app.F, "btnMakeAvi_Click")
                    ' Start 2 with step 2 takes files 2, 4 and 6 (3 frames). 50 % zoom halves 320
                    ' x 240 to 160 x 120. The output is named after the first file used.
                    Assert.Equal("Aviファイル作成完了 :img_002.avi (0.0GB)", app.F.lblMesMakeAvi.Text)
                    Assert.Equal(5, app.F.pbarMakeAvi.Value)
                End Sub)
            Dim file = Path.Combine(app.Folder, "Cam1", "img_002.avi")
            ' Files 2, 4 and 6.
            Assert.Equal({3, 160, 120, 7, 3}, AviInfo(file))
            ' The stamp is drawn in red at the top left; the image is gray there otherwise.
            Dim frame = IO.File.ReadAllBytes(file)
            ' "00db" tags an uncompressed frame chunk; the 8 bytes skipped are its id and size.
            Dim firstFrame = System.Text.Encoding.ASCII.GetString(frame).IndexOf("00db") + 8
            Dim stride = 160 * 3
            Dim red = Enumerable.Range(0, 50).Any(Function(row) Enumerable.Range(20, 100).Any(Function(x)
                                                                                                   ' Rows are stored bottom-up with 480 bytes per row
                                                                                                   ' (160 x 3, already a multiple of 4), so top row 25
                                                                                                   ' + row sits at index 119 - 25 - row. Bytes are in
                                                                                                   ' B, G, R order, so p + 2 is red and p + 1 is green.
                                                                                                   Dim p = firstFrame + (119 - 25 - row) * stride + x * 3
                                                                                                   Return frame(p + 2) > 180 AndAlso frame(p + 1) < 80
                                                                                               End Function))
            Assert.True(red)
        End Using
    End Sub

    <Fact>
    Sub CropsToTrimingAreaAndFiltersGray()
        Using app = MovieApp(2)
            Run(Sub()
                    ' The crop at (100,80), 99 x 40, lies inside the white block, which spans
                    ' (100,80) to (200,160).
                    app.F.trimingFilter_cam(0).X = 100
                    app.F.trimingFilter_cam(0).Y = 80
                    app.F.trimingFilter_cam(0).Width = 99
                    app.F.trimingFilter_cam(0).Height = 40
                    app.F.nudStep_MakeAvi.Value = 1
                    app.F.rbtnFilter_thres.Checked = True
                    app.F.nudFilter_Threshold.Value = 200
                    Click(app.F, "btnMakeAvi_Click")
                End Sub)
            Dim file = Path.Combine(app.Folder, "Cam1", "img_001.avi")
            ' The odd width 99 comes out as 98. A 98-pixel row is 294 bytes, padded to 296.
            Assert.Equal({2, 98, 40, 5, 2}, AviInfo(file))
            Dim bytes = IO.File.ReadAllBytes(file)
            Dim firstFrame = System.Text.Encoding.ASCII.GetString(bytes).IndexOf("00db") + 8
            ' The crop lies inside the white block, which the threshold keeps white (rows of 296 bytes).
            Assert.Equal(255, bytes(firstFrame + 20 * 296 + 150))
            ' An odd width that reaches the image's right edge.
            Run(Sub()
                    ' 221 + 99 = 320, so the area ends exactly at the right edge and must still
                    ' give 98 x 40.
                    app.F.trimingFilter_cam(0).X = 221
                    app.F.trimingFilter_cam(0).Width = 99
                    Click(app.F, "btnMakeAvi_Click")
                End Sub)
            Assert.Equal({2, 98, 40}, AviInfo(file).Take(3))
        End Using
    End Sub

    <Fact>
    Sub SingleImageAndEmptyFolder()
        Using app = MovieApp(1)
            Run(Sub()
                    Click(app.F, "btnMakeAvi_Click")
                    Assert.Equal("Aviファイル作成完了 :img_001.avi (0.0GB)", app.F.lblMesMakeAvi.Text)
                    ' Folder 2 holds no images, so the second run reports an error and leaves the
                    ' Cam1 file as the first run wrote it.
                    app.F.nudCamFolderNo.Value = 2
                    Click(app.F, "btnMakeAvi_Click")
                    Assert.Equal("Aviファイル作成エラー ", app.F.lblMesMakeAvi.Text)
                End Sub)
            Assert.Equal(1, AviInfo(Path.Combine(app.Folder, "Cam1", "img_001.avi"))(0))
        End Using
    End Sub

    <Fact>
    Sub UnreadableImageEndsTheFileAfterTheFramesBefore()
        Using app = MovieApp(3)
            ' Replacing the second file with text makes it unreadable; the file must keep only
            ' frame 1, written before the failure.
            IO.File.WriteAllText(Path.Combine(app.Folder, "Cam1", "img_002.jpg"), "not an image")
            Run(Sub()
                    app.F.nudStep_MakeAvi.Value = 1
                    Click(app.F, "btnMakeAvi_Click")
                    Assert.Equal("Aviファイル作成エラー ", app.F.lblMesMakeAvi.Text)
                End Sub)
            Assert.Equal(1, AviInfo(Path.Combine(app.Folder, "Cam1", "img_001.avi"))(0))
        End Using
    End Sub

    <Fact>
    Sub SecondClickStopsAndKeepsWhatWasWritten()
        Using app = MovieApp(8)
            Run(Sub()
                    app.F.nudStep_MakeAvi.Value = 1
                    ' The second click is scheduled 1 ms ahead, so it runs while the first is
                    ' still converting. The run stops early yet still reports completion, with 1
                    ' to 7 of the 8 frames written.
                    After(1, Sub() Click(app.F, "btnMakeAvi_Click"))
                    Click(app.F, "btnMakeAvi_Click")
                    Assert.StartsWith("Aviファイル作成完了 :img_001.avi", app.F.lblMesMakeAvi.Text)
                End Sub)
            Assert.InRange(AviInfo(Path.Combine(app.Folder, "Cam1", "img_001.avi"))(0), 1, 7)
        End Using
    End Sub
End Class
