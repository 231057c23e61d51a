' Builds an AVI video from the still images in a numbered camera folder, and drives the filter
' preview for the same folders. getInfoCam fills infoMakeAvi.Files and sets the start and end
' spinners. makeAvi then opens each chosen file, crops it with the camera's trim rectangle, and
' sends it through the colour or gray filter chain. It scales the result onto one canvas, stamps
' the file name on it and appends it to an AForge AVIWriter, stopping at the range end, at the
' size limit or when asked to stop. Slider and radio handlers store settings in infoMakeAvi.Filter
' and redraw the preview through setImg_Filter. Application.DoEvents lets clicks and slider moves
' arrive mid-work, so stop and busy flags control what runs.
Imports AForge.Video.VFW
Imports System.IO

Partial Public Class Form1

    ''' <summary>
    ''' The same button both starts and stops a build. A first click runs makeAvi inside this
    ''' handler. While that runs, the DoEvents calls in its loop let a second click re-enter this
    ''' handler with flgMakeAvi_Enable already True. That second call skips straight to the reset
    ''' below and sets flgMakeAvi_Stop, which the loop sees after its current frame.
    ''' </summary>
    Private Sub btnMakeAvi_Click(sender As Object, e As EventArgs) Handles btnMakeAvi.Click
        If flgMakeAvi_Enable = False Then
            flgMakeAvi_Stop = False
            btnMakeAvi.Text = "動画ファイル(AVI)作成中断"
            btnMakeAvi.BackColor = Color.Red

            flgMakeAvi_Enable = True
            ' The trimming preview is closed and its flag cleared so the preview cannot change the
            ' trim rectangle or file list while frames are being read.
            Form3.Close()
            flgTriming_Enable = False

            lblMesMakeAvi.Text = ""
            ' Lets the red button and the cleared message repaint before the long build starts.
            Application.DoEvents()

            ' The spinner is 1-based: 1 is folder Cam1, and 1 is subtracted before calling
            ' makeAvi, which indexes the writer array from 0.
            Dim camNo As Int16 = Convert.ToInt16(nudCamFolderNo.Value)

            Dim flgFileSizeOver As Boolean = False
            Dim retSize As Int64 = 0
            Try
                Dim fileNameAvi As String

                ' The AVI is named after the first selected frame and saved in that camera's
                ' folder. For example, a start file named frame1.jpg in Cam2 gives
                ' Cam2\frame1.avi.
                fileNameAvi = infoSystem.folderPath & "\Cam" & camNo.ToString & "\" & System.IO.Path.GetFileNameWithoutExtension(infoMakeAvi.Files(Convert.ToInt32(nudStartFile.Value - 1))) & ".avi"
                retSize = makeAvi(camNo - 1, infoMakeAvi.Fileextetion, Convert.ToInt16(nudStep_MakeAvi.Value), fileNameAvi, flgFileSizeOver)
            Catch ex As Exception
            End Try
            ' makeAvi returns 0 on every early exit and error path, and an exception here also
            ' leaves retSize at 0, so 0 is read as failure.
            If retSize = 0 Then
                lblMesMakeAvi.Text = "Aviファイル作成エラー "
            Else
                If flgFileSizeOver = True Then
                    ' Sizes are shown in decimal gigabytes with one decimal place. For example,
                    ' 2,345,000,000 bytes is shown as 2.3GB.
                    lblMesMakeAvi.Text = "Aviファイル作成中断（FileSizeOver） :" & System.IO.Path.GetFileNameWithoutExtension(infoMakeAvi.Files(Convert.ToInt32(nudStartFile.Value - 1))) & ".avi (" & (retSize / 1000000000).ToString("F1") & "GB)"
                Else
                    lblMesMakeAvi.Text = "Aviファイル作成完了 :" & System.IO.Path.GetFileNameWithoutExtension(infoMakeAvi.Files(Convert.ToInt32(nudStartFile.Value - 1))) & ".avi (" & (retSize / 1000000000).ToString("F1") & "GB)"
                End If
            End If
        End If
        ' Runs after a finished build and after a stop click alike. It sets the stop flag,
        ' restores the button and clears flgMakeAvi_Enable so the next click starts a new build.
        flgMakeAvi_Stop = True
        btnMakeAvi.Text = "動画ファイル(AVI)作成"
        btnMakeAvi.BackColor = System.Drawing.SystemColors.Control
        flgMakeAvi_Enable = False
    End Sub

    ''' <summary>
    ''' Writes the selected frame range to fileNameAVI and returns the file's length in bytes, or 0
    ''' if the range is empty, inverted or an error occurs. flgFileSizeOver is set to True only when
    ''' writing ended because the size limit was passed. camNo indexes _AVwriter, but the crop
    ''' rectangle is taken from the camera spinner.
    ''' </summary>
    Public Function makeAvi(camNo As Int16, extention As String, stepVal As Int16, fileNameAVI As String, ByRef flgFileSizeOver As Boolean) As Int64
        Dim fi As FileInfo = New FileInfo(fileNameAVI)
        ' The limit is in decimal gigabytes (1 GB = 1,000,000,000 bytes), matching the size check
        ' in the loop.
        Dim maxFileSizeGB As Single = Convert.ToSingle(nudMakeAvi_SizeLimit.Value)
        Dim fileSizeGB As Single = 0

        Dim sizeAvi As New Drawing.Size

        Dim imgs As Drawing.Image = Nothing

        Dim bmp As Drawing.Bitmap = Nothing
        Dim gr As System.Drawing.Graphics = Nothing
        Dim posTimeStamp As New Drawing.Point

        Dim _pen As New Drawing.Pen(infoMakeAvi.TimeStamp.col, 2)
        ' The Font(String, Single) constructor treats the stamp size as points.
        Dim _font As New Drawing.Font("ＭＳ Ｐゴシック", infoMakeAvi.TimeStamp.size)
        Dim _sb As New Drawing.SolidBrush(infoMakeAvi.TimeStamp.col)
        Dim strFrameInfo As String

        Dim fileIndex As Int16

        Try
            ' A file left from an earlier build is removed first, so the size check and the
            ' returned length describe only the new file. Errors while deleting are ignored.
            System.IO.File.Delete(fileNameAVI)
        Catch ex As Exception
        End Try

        ' Rounds the crop width and height down to even, for example 639 x 481 becomes 638 x 480,
        ' so a crop that reaches the image's right or bottom edge stays inside the image. This
        ' edits the stored trim rectangle itself, so the change stays after this call.
        With trimingFilter_cam(Convert.ToInt32(nudCamFolderNo.Value - 1))
            If 1 = .Width Mod 2 Then
                .Width -= 1
            End If
            If 1 = .Height Mod 2 Then
                .Height -= 1
            End If
        End With
        ' The rectangle is copied after rounding, so every frame uses the same even-sized crop.
        Dim clipRect As New Rectangle(trimingFilter_cam(Convert.ToInt32(nudCamFolderNo.Value - 1)).X, trimingFilter_cam(Convert.ToInt32(nudCamFolderNo.Value - 1)).Y, trimingFilter_cam(Convert.ToInt32(nudCamFolderNo.Value - 1)).Width, trimingFilter_cam(Convert.ToInt32(nudCamFolderNo.Value - 1)).Height)

        Try
            ' An end value of 0 is what getInfoCam leaves when the folder has no matching files.
            If nudEndFile.Value = 0 Then
                makeAvi = 0
                Exit Function
            End If
            If nudEndFile.Value < nudStartFile.Value Then
                makeAvi = 0
                Exit Function
            End If
            ' One writer slot is kept per camera. A new writer replaces whatever the slot held.
            _AVwriter(camNo) = New AVIWriter()
            ' The rate is set before Open, which writes it into the stream header.
            _AVwriter(camNo).FrameRate = Convert.ToInt32(nudAviFramRate.Value)
            Try
                ' The first frame is opened only to find the output size after cropping and zoom.
                ' It is released right after.
                imgs = System.Drawing.Image.FromFile(infoMakeAvi.Files(Convert.ToInt32(nudStartFile.Value - 1)))
                ' The crop is applied only when the trim rectangle has positive width and height;
                ' otherwise each frame is used whole.
                If (0 < clipRect.Width And 0 < clipRect.Height) Then
                    Dim tmpBitmap As Bitmap = imgs
                    imgs = tmpBitmap.Clone(clipRect, tmpBitmap.PixelFormat)
                    tmpBitmap.Dispose()
                End If

                ' The size is the cropped size times the zoom percent. For example, a 638 x 480
                ' crop at 50% gives a 319 x 240 video. Convert.ToInt32 rounds halves to the
                ' nearest even number.
                sizeAvi.Width = Convert.ToInt32(imgs.Width * (nudMakeAviZoom.Value / 100))
                sizeAvi.Height = Convert.ToInt32(imgs.Height * (nudMakeAviZoom.Value / 100))
                _AVwriter(camNo).Open(fileNameAVI, sizeAvi.Width, sizeAvi.Height)


                ' One canvas of the output size is reused for every frame. Each source frame is
                ' scaled onto it, and the canvas is what the writer receives.
                bmp = New Drawing.Bitmap(sizeAvi.Width, sizeAvi.Height)
                gr = System.Drawing.Graphics.FromImage(bmp)
            Catch ex As Exception
                lblMesMakeAvi.Text = "動画作成中にエラー発生 (FileNo." & fileIndex & ")"
                imgs.Dispose()
                makeAvi = 0
                Exit Function
            Finally
                imgs.Dispose()
            End Try


            ' The bar runs over 0-based file indices, the same values the loop variable takes.
            pbarMakeAvi.Minimum = Convert.ToInt32(nudStartFile.Value - 1)
            pbarMakeAvi.Maximum = Convert.ToInt32(nudEndFile.Value - 1)


            ' An index outside 0 to 3 leaves the Graphics object's default interpolation.
            Select Case lbzMakeAvi_ZoomMode.SelectedIndex
                Case 0
                    gr.InterpolationMode = System.Drawing.Drawing2D.InterpolationMode.HighQualityBicubic
                Case 1
                    gr.InterpolationMode = System.Drawing.Drawing2D.InterpolationMode.HighQualityBilinear
                Case 2
                    gr.InterpolationMode = System.Drawing.Drawing2D.InterpolationMode.NearestNeighbor
                Case 3
                    gr.InterpolationMode = System.Drawing.Drawing2D.InterpolationMode.High
            End Select

            'タイムスタンプ描画ポイント
            If rbtnTimeStamp_LU.Checked Then
                ' Text is placed 50 pixels in from the left edge. For the lower-left choice it
                ' starts 50 pixels above the bottom, so a 240-pixel-high video draws it at y =
                ' 190.
                posTimeStamp.X = 50
                posTimeStamp.Y = 50
            ElseIf rbtnTimeStamp_LD.Checked Then
                posTimeStamp.X = 50
                posTimeStamp.Y = sizeAvi.Height - 50
            End If

            ' The spinners are 1-based and the loop is 0-based. For example, start 1, end 10 and
            ' step 3 read indices 0, 3, 6 and 9.
            For fileIndex = Convert.ToInt16(nudStartFile.Value - 1) To Convert.ToInt16(nudEndFile.Value - 1) Step stepVal
                Try
                    ' Each frame is reloaded from disk and cropped with the same rectangle as the
                    ' first frame.
                    imgs = System.Drawing.Image.FromFile(infoMakeAvi.Files(fileIndex))
                    If (0 < clipRect.Width And 0 < clipRect.Height) Then
                        Dim tmpBitmap As Bitmap = imgs
                        imgs = tmpBitmap.Clone(clipRect, tmpBitmap.PixelFormat)
                        tmpBitmap.Dispose()
                    End If
                    ' The Non button selects the colour chain. Any other choice sends the frame
                    ' through the gray chain. The unfiltered frame is released once a filter has
                    ' made a new image from it.
                    Dim imgUnfiltered As Drawing.Image = imgs
                    If rbtnfilter_Non.Checked Then
                        imgs = exeFilter_Color(imgs)
                    Else
                        imgs = exeFilter_Gray(imgs)
                    End If
                    If imgUnfiltered IsNot imgs Then imgUnfiltered.Dispose()

                    ' The filtered frame is stretched over the whole canvas, which draws over the
                    ' previous frame and its stamp.
                    gr.DrawImage(imgs, 0, 0, sizeAvi.Width, sizeAvi.Height)

                    'タイムスタンプ描画
                    If rbtnTimeStamp_NON.Checked = False Then
                        ' The stamp text is the source file's name without its extension.
                        strFrameInfo = System.IO.Path.GetFileNameWithoutExtension(infoMakeAvi.Files(fileIndex))

                        gr.DrawString(strFrameInfo, _font, _sb, posTimeStamp.X, posTimeStamp.Y)
                    End If
                    _AVwriter(camNo).AddFrame(bmp)
                Catch ex As Exception
                    ' On a frame error, the writer is closed, the function returns 0 and the
                    ' caller reports failure.
                    lblMesMakeAvi.Text = "動画作成中にエラー発生 (FileNo." & fileIndex & ")"
                    imgs.Dispose()
                    ' The frames written so far are kept in a finished file.
                    _AVwriter(camNo).Close()
                    makeAvi = 0
                    Exit Function
                Finally
                    imgs.Dispose()
                End Try

                pbarMakeAvi.Value = fileIndex

                ' A stop request from a second button click ends the loop. The file is still
                ' closed below and its length returned.
                If flgMakeAvi_Stop = True Then
                    flgMakeAvi_Stop = False
                    flgMakeAvi_Enable = False
                    Exit For
                End If
                ' FileInfo caches the length, so Refresh is needed to see the bytes written by
                ' AddFrame.
                fi.Refresh()
                ' The check comes after each frame is added, so the finished file can pass the
                ' limit by up to one frame. For example, a 2 GB limit with a file at 2,000,400,000
                ' bytes ends the loop.
                fileSizeGB = CType(fi.Length / 1000000000, Single)
                If fileSizeGB > maxFileSizeGB Then
                    flgFileSizeOver = True
                    Exit For
                End If

                lblMesMakeAvi.Text = "FileSize:" & fileSizeGB.ToString("F2") & "GB"
                ' Lets the stop click, label and progress bar update between frames.
                Application.DoEvents()
            Next

            ' The bar is filled to the end even when the loop stopped early.
            pbarMakeAvi.Value = Convert.ToInt32(nudEndFile.Value - 1)

            ' Closing the writer finishes the file so that its length and contents are final.
            _AVwriter(camNo).Close()
        Catch ex As Exception
            lblMesMakeAvi.Text = "動画作成中にエラー発生 (FileNo." & fileIndex & ")"
            imgs.Dispose()
            makeAvi = 0
            Exit Function
        Finally
            ' These run on every exit, including the Exit Function paths, so the drawing objects
            ' are released once per call.
            _pen.Dispose()
            _font.Dispose()
            _sb.Dispose()
            gr?.Dispose()
            bmp?.Dispose()
        End Try

        ' The length is read after Close, so it covers the finished file. A size-limit stop also
        ' reaches this line.
        fi.Refresh()
        makeAvi = fi.Length

    End Function

    ''' <summary>
    ''' Preview chain that caches each stage in imgBuff: 0 source, 1 gamma, 2 contrast, 3
    ''' brightness, 4 saturation. changeNo names the first stage whose input changed, and earlier
    ''' stages are reused. Saturation is always redone. For example, a contrast move sets changeNo
    ''' 2, so buffers 0 and 1 are reused and 2 to 4 are rebuilt. A rebuilt stage 1 to 3 releases
    ''' the image it replaces; stage 4 is the one handed out.
    ''' </summary>
    Private Function exeFilterFast_Col(fileNo As Int16, ByRef img As Drawing.Image) As Boolean
        Application.DoEvents()
        ' fileNo is 1-based. Values below 1, or a missing stage buffer array, return False and
        ' leave img unchanged.
        If IsNothing(filterControl.imgBuff) Or 1 > fileNo Then
            exeFilterFast_Col = False
            Exit Function
        End If
        If IsNothing(infoMakeAvi.Files) Then
            exeFilterFast_Col = False
            Exit Function
        End If

        Dim fileCnt As Int16

        '入力画像
        If IsNothing(filterControl.imgBuff(0)) Or filterControl.changeNo = 0 Then
            Try
                ' If the file cannot be opened, the function returns False and the cached stages
                ' stay as they were.
                filterControl.imgBuff(0) = System.Drawing.Image.FromFile(infoMakeAvi.Files(fileNo - 1))
            Catch ex As Exception
                exeFilterFast_Col = False
                Exit Function
            End Try
        End If

        Application.DoEvents()
        '-----------------------------------------
        'gamma補正
        '-----------------------------------------
        If filterControl.changeNo < 2 Or IsNothing(filterControl.imgBuff(1)) Then
            Dim gammaCorrection As New AForge.Imaging.Filters.GammaCorrection(infoMakeAvi.Filter.Gamma)
            fileCnt = 1
            filterControl.imgBuff(fileCnt)?.Dispose()
            filterControl.imgBuff(fileCnt) = gammaCorrection.Apply(filterControl.imgBuff(0)) '入力画像                    
        End If

        Application.DoEvents()
        '-----------------------------------------------------------
        'コントラスト補正
        '   Contrast ・・・ -255～255の範囲のコントラスト補正値
        '-----------------------------------------------------------
        If filterControl.changeNo < 3 Or IsNothing(filterControl.imgBuff(2)) Then
            Dim ContrastCorrection = New AForge.Imaging.Filters.ContrastCorrection(infoMakeAvi.Filter.Contrast)
            fileCnt = 2
            filterControl.imgBuff(fileCnt)?.Dispose()
            filterControl.imgBuff(fileCnt) = ContrastCorrection.Apply(filterControl.imgBuff(1)) '入力画像
        End If

        Application.DoEvents()
        '---------------------------------------
        'ブライトネス補正
        '   Brightness  ・・・  -255～255の範囲のブライトネス補正値
        '---------------------------------------
        If filterControl.changeNo < 4 Or IsNothing(filterControl.imgBuff(3)) Then
            Dim brightnessCorrection = New AForge.Imaging.Filters.BrightnessCorrection(infoMakeAvi.Filter.Brightness)
            fileCnt = 3
            filterControl.imgBuff(fileCnt)?.Dispose()
            filterControl.imgBuff(fileCnt) = brightnessCorrection.Apply(filterControl.imgBuff(2)) 'フィルタ前の画像
        End If

        Application.DoEvents()
        '------------------------------------------------------------------------
        '彩度補正
        'SaturationCorrection (Single)
        '-1以上1以下の範囲で指定します。0を指定すると、画像は変化しません。
        '-----------------------------------------------------------------------
        Dim SaturationCorrection As New AForge.Imaging.Filters.SaturationCorrection(infoMakeAvi.Filter.sc)
        ' Stage 4 is rebuilt on every call, because the saturation stage takes stage 3 as input.
        fileCnt = 4
        '最終画像反映
        filterControl.imgBuff(fileCnt) = SaturationCorrection.Apply(filterControl.imgBuff(3)) 'フィルタ前の画像
        ' The final stage is handed to the caller, so the buffer and the displayed picture hold
        ' the same image.
        img = filterControl.imgBuff(fileCnt)

        '-----------------------------------------------------------------------

        exeFilterFast_Col = True

    End Function

    ''' <summary>
    ''' Applies the gray chain to one frame for makeAvi. Grayscale runs when any of the three flags
    ''' is set, because the edge and threshold filters that follow work on its gray output. Edge
    ''' detection takes priority over threshold. The input image is never released here, and with no
    ''' flag set the same image is returned, which is why the caller compares references before
    ''' disposing.
    ''' </summary>
    Private Function exeFilter_Gray(img As Drawing.Image) As Drawing.Image
        Try
            If infoMakeAvi.Filter.GrayFilter Or infoMakeAvi.Filter.edgeFilter Or infoMakeAvi.Filter.thresFilter Then
                ' The option's text turns red while its filter runs, and DoEvents repaints it.
                rbtnFilter_Gray.ForeColor = Color.Red
                Application.DoEvents()

                ' The weights come from the BT.709 or BT.601 buttons below.
                Dim Grayscale As New AForge.Imaging.Filters.Grayscale(infoMakeAvi.Filter.Grayscale_R, infoMakeAvi.Filter.Grayscale_G, infoMakeAvi.Filter.Grayscale_B)
                img = Grayscale.Apply(img)

                rbtnFilter_Gray.ForeColor = SystemColors.HighlightText
            End If

            '------------------------------------------------------------------------
            'スレッショルド・フィルタ
            'Threshold (Int32)モノクロ画像の閾値を指定する。閾値以上の輝度の画素は白色にする。デフォルト值は 128
            '-----------------------------------------------------------------------
            If infoMakeAvi.Filter.edgeFilter Then
                rbtnFilter_edge.ForeColor = Color.Red
                Application.DoEvents()

                ' The gray intermediate is released once the edge image is made from it, so only
                ' the result stays alive.
                Dim CannyEdgeDetector As New AForge.Imaging.Filters.CannyEdgeDetector(infoMakeAvi.Filter.ThthresholdLo, infoMakeAvi.Filter.ThthresholdHi, infoMakeAvi.Filter.Sigma)
                Dim grayImg As Drawing.Image = img
                img = CannyEdgeDetector.Apply(img)
                grayImg.Dispose()

                rbtnFilter_edge.ForeColor = SystemColors.HighlightText
            ElseIf infoMakeAvi.Filter.thresFilter Then
                rbtnFilter_thres.ForeColor = Color.Red
                Application.DoEvents()

                ' Pixels at or above the threshold become white and the rest black.
                Dim Threshold As New AForge.Imaging.Filters.Threshold(infoMakeAvi.Filter.Threshold)
                Dim grayImg As Drawing.Image = img
                img = Threshold.Apply(img)
                grayImg.Dispose()

                rbtnFilter_thres.ForeColor = SystemColors.HighlightText
            End If

        Catch ex As Exception
            ' On a filter error the most recent image is returned, which may still be the caller's
            ' input.
            Return img
        End Try

        Return img
    End Function
    ''' <summary>
    ''' Runs gamma, contrast, brightness and saturation in that order on one frame and returns a new
    ''' image. It matches the stages of exeFilterFast_Col but keeps no cache, so every frame goes
    ''' through all four filters.
    ''' </summary>
    Private Function exeFilter_Color(img As Drawing.Image) As Drawing.Image
        '-----------------------------------------
        'gamma補正
        '-----------------------------------------
        Dim gammaCorrection1 As New AForge.Imaging.Filters.GammaCorrection(infoMakeAvi.Filter.Gamma)
        ' Gamma is the first stage, so its output is always a new image and the caller's input is
        ' never released here.
        img = gammaCorrection1.Apply(img) '入力画像                    
        ' Each later stage releases the one before it; the caller keeps the input image.
        Dim prevStage As Drawing.Image = img
        '-----------------------------------------------------------
        'コントラスト補正
        '   Contrast ・・・ -255～255の範囲のコントラスト補正値
        '-----------------------------------------------------------
        Dim ContrastCorrection1 = New AForge.Imaging.Filters.ContrastCorrection(infoMakeAvi.Filter.Contrast)
        img = ContrastCorrection1.Apply(img) '入力画像
        prevStage.Dispose()
        prevStage = img
        '---------------------------------------
        'ブライトネス補正
        '   Brightness  ・・・  -255～255の範囲のブライトネス補正値
        '---------------------------------------
        Dim brightnessCorrection1 = New AForge.Imaging.Filters.BrightnessCorrection(infoMakeAvi.Filter.Brightness)
        img = brightnessCorrection1.Apply(img) 'フィルタ前の画像
        prevStage.Dispose()
        prevStage = img
        '------------------------------------------------------------------------
        '彩度補正
        'SaturationCorrection (Single)
        '-1以上1以下の範囲で指定します。0を指定すると、画像は変化しません。
        '-----------------------------------------------------------------------
        Dim SaturationCorrection As New AForge.Imaging.Filters.SaturationCorrection(infoMakeAvi.Filter.sc)
        '最終画像反映
        img = SaturationCorrection.Apply(img) 'フィルタ前の画像
        ' Only the saturation output survives; each intermediate has been released.
        prevStage.Dispose()

        Return img
    End Function

    ''' <summary>
    ''' camNo is 0-based and maps to folder Cam1, Cam2 and so on. Returns Nothing with no folder
    ''' path or a negative index. Frames follow the order of this array, sorted by file name.
    ''' </summary>
    Private Function getInfoFolderCam(camNo As Int16, extention As String) As String()
        ' With no base folder set there is nothing to list.
        If IsNothing(infoSystem.folderPath) Then
            Return Nothing
        End If
        ' The camera folder is built as folderPath\Cam plus camNo + 1. For example, camNo 0 lists
        ' folderPath\Cam1.
        Dim fnameCam1 As String = infoSystem.folderPath & "\Cam"
        Dim files() As String = Nothing

        ' A negative index returns Nothing without touching the disk.
        If camNo < 0 Then
            Return files
        End If

        ' A three-letter extension pattern also matches longer extensions that start with it, so
        ' "*.tif" picks up .tiff files as well.
        ' The folder is given with the system's own separator, so that the paths returned open
        ' with Image.FromFile too (Mono maps "\" for System.IO, not for GDI+).
        files = Directory.GetFiles((fnameCam1 & (camNo + 1).ToString).Replace("\", Path.DirectorySeparatorChar), "*." & extention)
        ' Sorted by name, the order Windows lists them in; Mono lists a folder in no set order.
        Array.Sort(files)

        ' Directory.GetFiles throws if the folder is missing; callers catch that.
        Return files

    End Function

    ''' <summary>
    ''' Refreshes the file list for the selected camera and extension and resets the range spinners.
    ''' Both spinners are first set to 0, so an empty or missing folder leaves end at 0, which
    ''' makeAvi rejects.
    ''' </summary>
    Private Sub getInfoCam()
        nudStartFile.Minimum = 0
        nudStartFile.Maximum = 0
        nudStartFile.Value = 0

        nudEndFile.Minimum = 0
        nudEndFile.Maximum = 0
        nudEndFile.Value = 0

        Try
            '動画作成の為のファイル
            infoMakeAvi.Files = getInfoFolderCam(Convert.ToInt16(nudCamFolderNo.Value - 1), infoMakeAvi.Fileextetion)
            If infoMakeAvi.Files(0) = Nothing Then
                Exit Sub
            End If
            If Not IsNothing(infoMakeAvi.Files) Then
                ' With files present, the range becomes 1 to the file count, starting at the first
                ' file and ending at the last.
                If 0 < infoMakeAvi.Files.Length Then
                    nudStartFile.Minimum = 1
                    nudStartFile.Maximum = infoMakeAvi.Files.Length
                    nudStartFile.Value = 1
                    nudEndFile.Minimum = 1
                    nudEndFile.Maximum = infoMakeAvi.Files.Length
                    nudEndFile.Value = infoMakeAvi.Files.Length
                End If
            End If
        Catch ex As Exception
        End Try


    End Sub

    Private Sub nudCamFolderNo_ValueChanged(sender As Object, e As EventArgs) Handles nudCamFolderNo.ValueChanged
        ' Changing camera reloads the list, then shows the selected image in the trimming preview.
        getInfoCam()
        dispImg_Triming()
    End Sub

    Private Sub rbtnExtentionJPG_MakeAvi_CheckedChanged(sender As Object, e As EventArgs) Handles rbtnExtentionJPG_MakeAvi.CheckedChanged
        ' CheckedChanged also fires on the button being unchecked, so only the newly checked
        ' extension is stored and the list reloaded.
        If rbtnExtentionJPG_MakeAvi.Checked Then
            infoMakeAvi.Fileextetion = "jpg"
            getInfoCam()
        End If
    End Sub

    Private Sub rbtnExtentionTIF_MakeAvi_CheckedChanged(sender As Object, e As EventArgs) Handles rbtnExtentionTIF_MakeAvi.CheckedChanged
        If rbtnExtentionTIF_MakeAvi.Checked Then
            infoMakeAvi.Fileextetion = "tif"
            getInfoCam()
        End If
    End Sub

    Private Sub rbtnExtentionPNG_MakeAvi_CheckedChanged(sender As Object, e As EventArgs) Handles rbtnExtentionPNG_MakeAvi.CheckedChanged
        If rbtnExtentionPNG_MakeAvi.Checked Then
            infoMakeAvi.Fileextetion = "png"
            getInfoCam()
        End If
    End Sub
    ''' <summary>
    ''' Redraws the colour preview from the file chosen in nudFileNo_FilterColor. Nothing is done
    ''' while no list exists or it is empty.
    ''' </summary>
    Private Sub setImg_Filter()
        If IsNothing(infoMakeAvi.Files) Then
            Exit Sub
        End If
        If 0 < infoMakeAvi.Files.Length Then
            Dim fileNo As Int16 = Convert.ToInt16(nudFileNo_FilterColor.Value)
            Dim retFilter As Boolean

            ' The Image property is passed ByRef, so Visual Basic writes the returned image back
            ' into the picture box after the call.
            retFilter = exeFilterFast_Col(fileNo, Form3.pbxImgTriming.Image)
            If retFilter Then
                ' On success the preview title shows the name of the range's start file.
                Form3.Text = System.IO.Path.GetFileNameWithoutExtension(infoMakeAvi.Files(Convert.ToInt32(nudStartFile.Value - 1)))
            Else
                Form3.Text = ""
            End If
        End If
        Application.DoEvents()

    End Sub

    Private Sub rbtnTimeStamp_NON_CheckedChanged(sender As Object, e As EventArgs) Handles rbtnTimeStamp_NON.CheckedChanged
        ' These flags mirror the radio choice. makeAvi reads the radio buttons themselves when
        ' placing the stamp.
        If rbtnTimeStamp_NON.Checked Then
            infoMakeAvi.TimeStamp.NON = True
            infoMakeAvi.TimeStamp.LD = False
            infoMakeAvi.TimeStamp.LU = False
        End If
    End Sub

    Private Sub rbtnTimeStamp_LU_CheckedChanged(sender As Object, e As EventArgs) Handles rbtnTimeStamp_LU.CheckedChanged
        If rbtnTimeStamp_LU.Checked Then
            infoMakeAvi.TimeStamp.NON = False
            infoMakeAvi.TimeStamp.LD = False
            infoMakeAvi.TimeStamp.LU = True
        End If
    End Sub

    Private Sub rbtnTimeStamp_LD_CheckedChanged(sender As Object, e As EventArgs) Handles rbtnTimeStamp_LD.CheckedChanged
        If rbtnTimeStamp_LD.Checked Then
            infoMakeAvi.TimeStamp.NON = False
            infoMakeAvi.TimeStamp.LD = True
            infoMakeAvi.TimeStamp.LU = False
        End If
    End Sub

    Private Sub nudSize_TimeStamp_ValueChanged(sender As Object, e As EventArgs) Handles nudSize_TimeStamp.ValueChanged
        ' The size is read when makeAvi creates its font, so it applies to the next build.
        infoMakeAvi.TimeStamp.size = Convert.ToInt16(nudSize_TimeStamp.Value)
    End Sub

    Private Sub lbxCol_TimeStamp_SelectedIndexChanged(sender As Object, e As EventArgs) Handles lbxCol_TimeStamp.SelectedIndexChanged
        ' The list index maps to a colour used for both the stamp brush and pen. Any other index
        ' keeps the previous colour.
        Select Case lbxCol_TimeStamp.SelectedIndex
            Case 0
                infoMakeAvi.TimeStamp.col = Color.Red
            Case 1
                infoMakeAvi.TimeStamp.col = Color.Green
            Case 2
                infoMakeAvi.TimeStamp.col = Color.Blue
            Case 3
                infoMakeAvi.TimeStamp.col = Color.White
            Case 4
                infoMakeAvi.TimeStamp.col = Color.Gray
            Case 5
                infoMakeAvi.TimeStamp.col = Color.Black
        End Select
    End Sub

    Private Sub rbtnFilter_Gray_CheckedChanged(sender As Object, e As EventArgs) Handles rbtnFilter_Gray.CheckedChanged
        ' Each filter option sets its own flag and clears the other three, then redraws the
        ' preview.
        If rbtnFilter_Gray.Checked Then
            infoMakeAvi.Filter.GrayFilter = True
            infoMakeAvi.Filter.edgeFilter = False
            infoMakeAvi.Filter.thresFilter = False
            infoMakeAvi.Filter.scFilter = False
            setImg_Filter()
        End If
    End Sub

    Private Sub rbtnFilter_edge_CheckedChanged(sender As Object, e As EventArgs) Handles rbtnFilter_edge.CheckedChanged
        If rbtnFilter_edge.Checked Then
            infoMakeAvi.Filter.GrayFilter = False
            infoMakeAvi.Filter.edgeFilter = True
            infoMakeAvi.Filter.thresFilter = False
            infoMakeAvi.Filter.scFilter = False

            setImg_Filter()
        End If
    End Sub
    Private Sub rbtnFilter_thres_CheckedChanged(sender As Object, e As EventArgs) Handles rbtnFilter_thres.CheckedChanged
        ' This handler has no Checked test, so it also runs when the option is being unchecked.
        infoMakeAvi.Filter.GrayFilter = False
        infoMakeAvi.Filter.edgeFilter = False
        infoMakeAvi.Filter.thresFilter = True
        infoMakeAvi.Filter.scFilter = False

        setImg_Filter()

    End Sub
    Private Sub rbtnFilter_sc_CheckedChanged(sender As Object, e As EventArgs)
        infoMakeAvi.Filter.GrayFilter = False
        infoMakeAvi.Filter.edgeFilter = False
        infoMakeAvi.Filter.thresFilter = False
        infoMakeAvi.Filter.scFilter = True

        setImg_Filter()
    End Sub
    Private Sub rbtnfilter_Non_CheckedChanged(sender As Object, e As EventArgs) Handles rbtnfilter_Non.CheckedChanged
        ' Clearing all flags means exeFilter_Gray would return frames unchanged. makeAvi uses this
        ' button's Checked state to pick the colour chain.
        infoMakeAvi.Filter.GrayFilter = False
        infoMakeAvi.Filter.edgeFilter = False
        infoMakeAvi.Filter.thresFilter = False
        infoMakeAvi.Filter.scFilter = False

        setImg_Filter()
    End Sub

    Private Sub nudFilter_Threshold_ValueChanged(sender As Object, e As EventArgs) Handles nudFilter_Threshold.ValueChanged

        ' The gray parameters are stored for exeFilter_Gray, then Filter_gray is called.
        infoMakeAvi.Filter.Threshold = Convert.ToInt16(nudFilter_Threshold.Value)
        Filter_gray()
    End Sub
    Private Sub nudFilter_ThHi_ValueChanged(sender As Object, e As EventArgs) Handles nudFilter_ThHi.ValueChanged
        infoMakeAvi.Filter.ThthresholdHi = Convert.ToInt16(nudFilter_ThHi.Value)
        Filter_gray()
    End Sub

    Private Sub nudFilter_ThLo_ValueChanged(sender As Object, e As EventArgs) Handles nudFilter_ThLo.ValueChanged
        infoMakeAvi.Filter.ThthresholdLo = Convert.ToInt16(nudFilter_ThLo.Value)
        Filter_gray()
    End Sub

    Private Sub nudFilter_Singma_ValueChanged(sender As Object, e As EventArgs) Handles nudFilter_Singma.ValueChanged
        infoMakeAvi.Filter.Sigma = Convert.ToDouble(nudFilter_Singma.Value)
        Filter_gray()
    End Sub

    Private Sub rbtnBT709_CheckedChanged(sender As Object, e As EventArgs) Handles rbtnBT709.CheckedChanged
        If rbtnBT709.Checked Then
            ' BT.709 luma weights for the Grayscale filter, summing to 1.
            infoMakeAvi.Filter.Grayscale_R = 0.2125
            infoMakeAvi.Filter.Grayscale_G = 0.7154
            infoMakeAvi.Filter.Grayscale_B = 0.0721
            Filter_gray()
        End If
    End Sub

    Private Sub rbtnBT601_CheckedChanged(sender As Object, e As EventArgs) Handles rbtnBT601.CheckedChanged
        If rbtnBT601.Checked Then
            ' BT.601 luma weights, also summing to 1.
            infoMakeAvi.Filter.Grayscale_R = 0.299
            infoMakeAvi.Filter.Grayscale_G = 0.587
            infoMakeAvi.Filter.Grayscale_B = 0.114
            Filter_gray()
        End If

    End Sub

    Private Sub tbarFilterGamma_ValueChanged(sender As Object, e As EventArgs) Handles tbarFilterGamma.ValueChanged
        ' setImg_Filter calls DoEvents, so another ValueChanged can arrive while the chain runs.
        ' The busy flag skips it instead of starting a nested redraw.
        If infoMakeAvi.Filter.Gamma_Busy = True Then
            Exit Sub
        End If

        infoMakeAvi.Filter.Gamma_Busy = True
        ' changeNo 1 rebuilds gamma and every later stage from the cached source.
        filterControl.changeNo = 1

        ' The slider is in hundredths. For example, 150 gives a gamma of 1.5.
        infoMakeAvi.Filter.Gamma = tbarFilterGamma.Value / 100

        lblGammaVal.Text = infoMakeAvi.Filter.Gamma
        setImg_Filter()
        infoMakeAvi.Filter.Gamma_Busy = False
    End Sub

    Private Sub tbarFilterContrast_ValueChanged(sender As Object, e As EventArgs) Handles tbarFilterContrast.ValueChanged
        If infoMakeAvi.Filter.Contrast_Busy = True Then
            Exit Sub
        End If

        infoMakeAvi.Filter.Contrast_Busy = True
        ' changeNo 2 keeps the source and gamma buffers and rebuilds contrast onward.
        filterControl.changeNo = 2

        infoMakeAvi.Filter.Contrast = tbarFilterContrast.Value

        lblContrastVal.Text = infoMakeAvi.Filter.Contrast
        setImg_Filter()
        infoMakeAvi.Filter.Contrast_Busy = False
    End Sub

    Private Sub tbarBrightness_ValueChanged(sender As Object, e As EventArgs) Handles tbarBrightness.ValueChanged
        If infoMakeAvi.Filter.Brightness_Busy = True Then
            Exit Sub
        End If

        infoMakeAvi.Filter.Brightness_Busy = True
        ' changeNo 3 rebuilds only brightness and saturation.
        filterControl.changeNo = 3

        infoMakeAvi.Filter.Brightness = tbarBrightness.Value

        lblBrightnessVal.Text = infoMakeAvi.Filter.Brightness
        setImg_Filter()
        infoMakeAvi.Filter.Brightness_Busy = False
    End Sub
    Private Sub tbarFilter_sc_ValueChanged(sender As Object, e As EventArgs) Handles tbarFilter_sc.ValueChanged
        If infoMakeAvi.Filter.FilterSc_Busy = True Then
            Exit Sub
        End If

        infoMakeAvi.Filter.FilterSc_Busy = True
        ' changeNo 4 reuses stages 0 to 3 and redoes only saturation.
        filterControl.changeNo = 4

        ' The slider is in hundredths, so 50 gives 0.5 and -100 gives -1.
        infoMakeAvi.Filter.sc = tbarFilter_sc.Value / 100

        lblFilter_scVal.Text = infoMakeAvi.Filter.sc
        setImg_Filter()
        infoMakeAvi.Filter.FilterSc_Busy = False
    End Sub
    Private Sub Button3_Click(sender As Object, e As EventArgs) Handles Button3.Click
        ' Reloads the trimming preview for the current camera and file number.
        dispImg_Triming()
    End Sub
    ''' <summary>
    ''' Shows the selected image of the current camera in Form3 and returns True, or False if it is
    ''' missing or unreadable. The folder is listed again on each call instead of using
    ''' infoMakeAvi.Files.
    ''' </summary>
    Private Function dispImg_Triming() As Object
        Dim files() As String

        Try
            '動画作成の為のファイル
            files = getInfoFolderCam(Convert.ToInt16(nudCamFolderNo.Value - 1), infoMakeAvi.Fileextetion)
            ' nudFileNo_Filter is 1-based, so a value above the file count means there is no such
            ' image. The message goes to whichever panel dispPnlNo shows.
            If files.Length < nudFileNo_Filter.Value Then
                Select Case dispPnlNo
                    Case _frmKind.frmKind_trimingImg
                        lblMes_triming.Text = "画像ファイルがありません"
                    Case _frmKind.frmKind_Color
                        lblMes_FilterColor.Text = "画像ファイルがありません"
                    Case _frmKind.frmKind_Gray
                        lblMes_FilterGray.Text = "画像ファイルがありません"
                End Select
                Return False
            Else
                Select Case dispPnlNo
                    Case _frmKind.frmKind_trimingImg
                        lblMes_triming.Text = ""
                    Case _frmKind.frmKind_Color
                        lblMes_FilterColor.Text = ""
                    Case _frmKind.frmKind_Gray
                        lblMes_FilterGray.Text = ""
                End Select
            End If

            img_Form3 = System.Drawing.Image.FromFile(files(Convert.ToInt32(nudFileNo_Filter.Value - 1)))
            ' The loaded image is also stored as this camera's unfiltered original on its trim
            ' entry.
            trimingFilter_cam(Convert.ToInt32(nudCamFolderNo.Value - 1)).ImgFilter_Original = img_Form3

            Form3.pbxImgTriming.Image = img_Form3
            If Form3.Visible = False Then
                Form3.Show()
                ' Switching TopMost on and off brings the main form back in front of the newly
                ' shown preview.
                TopMost = True
                TopMost = False
            End If

            ' Marks the trimming preview as active. btnMakeAvi_Click clears this and closes Form3
            ' before building.
            flgTriming_Enable = True

            Return True
        Catch ex As Exception
            Return False
        End Try

    End Function


End Class
