' Fills a camera-info text box with each camera's supported controls and video modes, and saves
' and restores the form's settings as text. It also stops capture and closes the viewer forms when
' Timer3 fires, clears the partial-display (trimming) setup, and previews a grayscale-filtered
' frame. makeString_SaveConf and loadString_Conf form a pair: each settings line is a key followed
' by comma-separated values, and the loader reads each value by its position. So the order of
' fields under each key must stay the same in both methods. The methods share form-level state,
' such as PropertyCam, infoMultiDisp, infoMakeAvi, Form2 and Form3.
Imports AForge.Video.DirectShow

Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    Private Sub makeInfoCamlist(ByVal camNo As Int16)
        If camNo >= 0 Then
            Dim DevicesCapture = New AForge.Video.DirectShow.FilterInfoCollection(AForge.Video.DirectShow.FilterCategory.VideoInputDevice)
            Dim cam As New AForge.Video.DirectShow.VideoCaptureDevice(DevicesCapture.Item(camNo).MonikerString)

            Dim infoSize() As VideoCapabilities = cam.VideoCapabilities
            tbxInfoCamList.Text &= "[" & DevicesCapture(camNo).Name & "]" & vbCrLf
            ' Any exception from here on is swallowed, and the text box keeps whatever was
            ' appended before the failure.
            Try

                ' Each range query writes its min, max, step, default and flags into the matching
                ' PropertyCam fields, so those fields hold the values of the last camera queried.
                ' A False result leaves the property name out of the list.
                If cam.GetCameraPropertyRange(AForge.Video.DirectShow.CameraControlProperty.Exposure, _
                                              PropertyCam.Exposure.minValue, PropertyCam.Exposure.maxValue, _
                                              PropertyCam.Exposure.stepSize, PropertyCam.Exposure.defaultValue, _
                                              PropertyCam.Exposure.controlFlag) Then
                    tbxInfoCamList.Text &= "   Exposure" & vbCrLf
                End If
                If cam.GetCameraPropertyRange(AForge.Video.DirectShow.CameraControlProperty.Iris, _
                                              PropertyCam.Iris.minValue, PropertyCam.Iris.maxValue, _
                                              PropertyCam.Iris.stepSize, PropertyCam.Iris.defaultValue, _
                                              PropertyCam.Iris.controlFlag) Then
                    tbxInfoCamList.Text &= "   Iris" & vbCrLf
                End If

                If cam.GetCameraPropertyRange(AForge.Video.DirectShow.CameraControlProperty.Pan, _
                                              PropertyCam.Pan.minValue, PropertyCam.Pan.maxValue, _
                                              PropertyCam.Pan.stepSize, PropertyCam.Pan.defaultValue, _
                                              PropertyCam.Pan.controlFlag) Then
                    tbxInfoCamList.Text &= "   Pan" & vbCrLf
                End If


                If cam.GetCameraPropertyRange(AForge.Video.DirectShow.CameraControlProperty.Roll, _
                                              PropertyCam.Roll.minValue, PropertyCam.Roll.maxValue, _
                                              PropertyCam.Roll.stepSize, PropertyCam.Roll.defaultValue, _
                                              PropertyCam.Roll.controlFlag) Then
                    tbxInfoCamList.Text &= "   Roll" & vbCrLf
                End If


                If cam.GetCameraPropertyRange(AForge.Video.DirectShow.CameraControlProperty.Tilt, _
                                              PropertyCam.Tilt.minValue, PropertyCam.Tilt.maxValue, _
                                              PropertyCam.Tilt.stepSize, PropertyCam.Tilt.defaultValue, _
                                              PropertyCam.Tilt.controlFlag) Then
                    tbxInfoCamList.Text &= "   Tilt" & vbCrLf
                End If

                If cam.GetCameraPropertyRange(AForge.Video.DirectShow.CameraControlProperty.Zoom, _
                                              PropertyCam.Zoom.minValue, PropertyCam.Zoom.maxValue, _
                                              PropertyCam.Zoom.stepSize, PropertyCam.Zoom.defaultValue, _
                                              PropertyCam.Zoom.controlFlag) Then
                    tbxInfoCamList.Text &= "   Zoom" & vbCrLf
                End If
                tbxInfoCamList.Text &= vbCrLf
                ' The header's column widths roughly match the row format below, so the values
                ' line up under their titles.
                tbxInfoCamList.Text &= "   " & String.Format("{0,5}×{1,5} {2,3} {3,9} ", "Width", "Height", "Bit", "FrameRate(Max)") & vbCrLf

                For Each Cap As VideoCapabilities In infoSize
                    ' N0 adds group separators and drops decimals. A 640×480, 24-bit, 30 fps mode
                    ' gives "  640 ×   480   24          30", and a width of 1920 becomes "1,920",
                    ' which still fits in five characters.
                    Dim buf As String = String.Format("{0,5:N0} × {1,5:N0}  {2,3:N0}  {3,10:N0}", Cap.FrameSize.Width, Cap.FrameSize.Height, Cap.BitCount, Cap.MaximumFrameRate)

                    tbxInfoCamList.Text &= "   " & buf & vbCrLf
                Next
                tbxInfoCamList.Text &= vbCrLf
                ' Lets the form repaint the text appended so far before the method returns.
                Application.DoEvents()

            Catch ex As Exception
            End Try

        End If

    End Sub
    ''' <summary>
    ''' Returns the text through the ByRef str. On an exception it returns False, and str is left as
    ''' the caller passed it. Booleans are written as "True" or "False" by string concatenation, and
    ''' some lines end with a comma, which gives an empty last field that the loader never reads.
    ''' </summary>
    Private Function makeString_SaveConf(ByRef str As String) As Boolean
        Dim res As Boolean = True
        Dim sb As System.Text.StringBuilder = New System.Text.StringBuilder()
        Try

            ' The loader keeps only field 1 of this line, so the path comes back only up to its
            ' first comma.
            sb.Append("infoSystem.folderPath" & "," & infoSystem.folderPath & vbCrLf)
            sb.Append("DelFile_auto" & "," & cbxDelFile_auto.Checked & "," & nudSaveMax.Value & vbCrLf)
            sb.Append("DelFile" & "," & cbxDel_JPG.Checked & "," & cbxDel_TIFF.Checked & "," & cbxDel_PNG.Checked & "," & cbxDel_AVI.Checked & vbCrLf)

            ' The four filter radio states are saved together, and the loader restores them in the
            ' same order.
            sb.Append("Filter_Gray" & "," & rbtnFilter_Gray.Checked & "," & rbtnFilter_edge.Checked & "," & rbtnFilter_thres.Checked & "," & rbtnfilter_Non.Checked & "," & vbCrLf)
            sb.Append("BT" & "," & rbtnBT709.Checked & "," & rbtnBT601.Checked & vbCrLf)
            sb.Append("FilterVal" & "," & nudFilter_ThHi.Value & "," & nudFilter_ThLo.Value & "," & nudFilter_Singma.Value & "," & nudFilter_Threshold.Value & vbCrLf)
            sb.Append("FilterColor" & "," & nudFileNo_FilterColor.Value & "," & tbarFilterGamma.Value & "," & tbarFilterContrast.Value & "," & tbarBrightness.Value & "," & tbarFilter_sc.Value & vbCrLf)

            sb.Append("MakeAviZoom" & "," & nudMakeAviZoom.Value & "," & nudAviFramRate.Value & "," & lbzMakeAvi_ZoomMode.SelectedIndex & "," & vbCrLf)
            sb.Append("TimeStamp" & "," & rbtnTimeStamp_NON.Checked & "," & rbtnTimeStamp_LU.Checked & "," & rbtnTimeStamp_LD.Checked & "," & nudSize_TimeStamp.Value & "," & lbxCol_TimeStamp.SelectedIndex & vbCrLf)

            sb.Append("GatAvi" & "," & nudSaveAvi_FrameRate.Value & "," & nudSaveAvi_time.Value & "," & vbCrLf)

            sb.Append("gbxSelectFolderCam" & "," & rbtnExtentionJPG_MakeAvi.Checked & "," & rbtnExtentionTIF_MakeAvi.Checked & "," & rbtnExtentionPNG_MakeAvi.Checked & "," & vbCrLf)
            sb.Append("gbxGatImg" & "," & rbtnSaveFileType_Jpg.Checked & "," & rbtnSaveFileTYpe_TIF.Checked & "," & rbtnSaveFileType_PNG.Checked & "," & nudCam_fs.Value & "," & numSaveImgFileNum.Value & "," & vbCrLf)
            sb.Append("MakeAvi" & "," & nudStep_MakeAvi.Value & vbCrLf)
            sb.Append("MakeAvi_SizeLimit" & "," & nudMakeAvi_SizeLimit.Value & "," & vbCrLf)

            str = sb.ToString()

        Catch ex As Exception
            res = False
        End Try
        Return res
    End Function
    ''' <summary>
    ''' Splits the text into lines and each line into fields, then dispatches on field 0. Empty
    ''' lines and unknown keys match no Case and are skipped. The first exception stops the whole
    ''' loop and returns False, but controls set before it keep their new values. The exception can
    ''' come from a missing field, unparsable text, or a value outside a control's range.
    ''' </summary>
    Private Function loadString_Conf(ByVal str As String) As Boolean
        Dim buf() As String = Split(str, vbCrLf)
        Dim dbuf() As String

        Dim i As Int16
        Dim res As Boolean = True
        Try
            For i = 0 To buf.Length - 1
                dbuf = Split(buf(i), ",")
                Select Case dbuf(0)
                    Case "infoSystem.folderPath"
                        infoSystem.folderPath = dbuf(1)
                    Case "DelFile_auto"
                        ' VB converts the text "True" or "False" to Boolean here. Any other text
                        ' throws InvalidCastException, which the Catch below turns into a False
                        ' result.
                        cbxDelFile_auto.Checked = dbuf(1)
                        nudSaveMax.Value = Int32.Parse(dbuf(2))
                    Case "DelFile"
                        cbxDel_JPG.Checked = dbuf(1)
                        cbxDel_TIFF.Checked = dbuf(2)
                        cbxDel_PNG.Checked = dbuf(3)
                        cbxDel_AVI.Checked = dbuf(4)


                    Case "Filter_Gray"

                        rbtnFilter_Gray.Checked = dbuf(1)
                        rbtnFilter_edge.Checked = dbuf(2)
                        rbtnFilter_thres.Checked = dbuf(3)
                        rbtnfilter_Non.Checked = dbuf(4)
                    Case "BT"
                        rbtnBT709.Checked = dbuf(1)
                        rbtnBT601.Checked = dbuf(2)
                    Case "FilterVal"

                        ' Decimal.Parse and the saving side's Decimal-to-text conversion both use
                        ' the current culture, so the text reads back the same way on the same
                        ' machine.
                        nudFilter_ThHi.Value = Decimal.Parse(dbuf(1))
                        nudFilter_ThLo.Value = Decimal.Parse(dbuf(2))
                        nudFilter_Singma.Value = Decimal.Parse(dbuf(3))
                        nudFilter_Threshold.Value = Decimal.Parse(dbuf(4))

                    Case "FilterColor"
                        nudFileNo_FilterColor.Value = Decimal.Parse(dbuf(1))
                        tbarFilterGamma.Value = Int32.Parse(dbuf(2))
                        tbarFilterContrast.Value = Int32.Parse(dbuf(3))
                        tbarBrightness.Value = Int32.Parse(dbuf(4))
                        tbarFilter_sc.Value = Int32.Parse(dbuf(5))


                    Case "MakeAviZoom"
                        ' Int32.Parse accepts only whole-number text, so these values must have
                        ' been saved without a fractional part. Something like "2.5" throws and
                        ' ends the load.
                        nudMakeAviZoom.Value = Int32.Parse(dbuf(1))
                        nudAviFramRate.Value = Int32.Parse(dbuf(2))
                        lbzMakeAvi_ZoomMode.SelectedIndex = Int32.Parse(dbuf(3))

                    Case "TimeStamp"
                        rbtnTimeStamp_NON.Checked = dbuf(1)
                        rbtnTimeStamp_LU.Checked = dbuf(2)
                        rbtnTimeStamp_LD.Checked = dbuf(3)
                        nudSize_TimeStamp.Value = Int32.Parse(dbuf(4))
                        lbxCol_TimeStamp.SelectedIndex = Int32.Parse(dbuf(5))

                    Case "GatAvi"

                        nudSaveAvi_FrameRate.Value = Int32.Parse(dbuf(1))
                        nudSaveAvi_time.Value = Int32.Parse(dbuf(2))
                    Case "gbxSelectFolderCam"
                        rbtnExtentionJPG_MakeAvi.Checked = dbuf(1)
                        rbtnExtentionTIF_MakeAvi.Checked = dbuf(2)
                        rbtnExtentionPNG_MakeAvi.Checked = dbuf(3)
                    Case "gbxGatImg"
                        rbtnSaveFileType_Jpg.Checked = dbuf(1)
                        rbtnSaveFileTYpe_TIF.Checked = dbuf(2)
                        rbtnSaveFileType_PNG.Checked = dbuf(3)
                        nudCam_fs.Value = Int32.Parse(dbuf(4))
                        numSaveImgFileNum.Value = Int32.Parse(dbuf(5))

                    Case "MakeAvi"
                        nudStep_MakeAvi.Value = Int32.Parse(dbuf(1))
                    Case "MakeAvi_SizeLimit"
                        ' The parsed Single is widened to Decimal when it is assigned to the
                        ' control.
                        nudMakeAvi_SizeLimit.Value = Single.Parse(dbuf(1))

                End Select

            Next


        Catch ex As Exception
            res = False
        End Try

        Return res
    End Function
    ''' <summary>
    ''' Clears the save flag and stops capture first. It then resets the main panel to 0, stops all
    ''' nine players on Form2 and closes Form2 and Form3. Finally it disables the toolbar and shows
    ''' a message that the trial limit has been exceeded and asks the user to purchase.
    ''' </summary>
    Private Sub Timer3_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer3.Tick

        InfoSaveFile.start = False
        exeCamMain_Stop()

        dispPnlNo = 0
        setDispPnl(dispPnlNo)
        Form2.VideoSourcePlayer1.Stop()
        Form2.VideoSourcePlayer2.Stop()
        Form2.VideoSourcePlayer3.Stop()
        Form2.VideoSourcePlayer4.Stop()
        Form2.VideoSourcePlayer5.Stop()
        Form2.VideoSourcePlayer6.Stop()
        Form2.VideoSourcePlayer7.Stop()
        Form2.VideoSourcePlayer8.Stop()
        Form2.VideoSourcePlayer9.Stop()

        Form2.Close()
        Form3.Close()
        ' With the toolbar disabled, none of its items can be used after the message.
        ToolStrip1.Enabled = False

        MsgBox("試用制限を超えました。" & vbCrLf & _
               "ご購入をお願いします。", , "お願い")
    End Sub

    Private Sub btnTriming_Monitor_Reset_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnTriming_Monitor_Reset.Click
        Triming_Monitor_Reset()
    End Sub
    ''' <summary>
    ''' Resets all three channels (0 to 2): their temporary flags are cleared, and their trimming
    ''' rectangle starts at the origin with the full size of the original filtered image. The labels
    ''' are rewritten on each pass, so they end up showing the last channel whose size could be
    ''' read. If reading a channel's original image throws, its old width and height stay and the
    ''' error is ignored. After the loop the channel and camera selectors are enabled again, and
    ''' Form2 gets the layout chosen by the radio buttons.
    ''' </summary>
    Private Sub Triming_Monitor_Reset()

        For i As Int16 = 0 To 2
            infoMultiDisp_Tmp(i).enable = False
            infoMultiDisp_Tmp(i).setting = False
            infoMultiDisp_Tmp(i).dispNo = -1

            infoMultiDisp_Tmp(i).infoTriming.X = 0
            infoMultiDisp_Tmp(i).infoTriming.Y = 0
            infoMultiDisp(i).infoTriming.X = 0
            infoMultiDisp(i).infoTriming.Y = 0

            Try
                ' For a 640×480 original the rectangle becomes (0,0,640,480), and the labels read
                ' "(0,0)" and "640x480".
                infoMultiDisp(i).infoTriming.Width = infoMultiDisp_Tmp(i).infoTriming.ImgFilter_Original.Width
                infoMultiDisp(i).infoTriming.Height = infoMultiDisp_Tmp(i).infoTriming.ImgFilter_Original.Height

                lblTrimingMonitor_pos.Text = "(" & infoMultiDisp(i).infoTriming.X & "," & infoMultiDisp(i).infoTriming.Y & ")"
                lblTrimingMonitor_size.Text = infoMultiDisp(i).infoTriming.Width & "x" & infoMultiDisp(i).infoTriming.Height

            Catch ex As Exception
            End Try


        Next
        cbxTriming_Monitor.Checked = False
        rbtnMultiDisp_Ch1.Enabled = True
        rbtnMultiDisp_Ch2.Enabled = True
        rbtnMultiDisp_Ch3.Enabled = True

        nudCamNoMulitiDisp.Enabled = True
        nudMulitiDisp.Enabled = True


        tsddGetImg.Enabled = True
        tsddMakeMovi.Enabled = True
        Dim no As Int16
        ' Maps 1x1, 2x1, 2x2, 3x2 and 3x3 to the layouts 0 to 4. If none is checked, no keeps its
        ' default of 0, the 1x1 layout.
        If rbtn_1x1.Checked = True Then
            no = 0
        ElseIf rbtn_2x1.Checked = True Then
            no = 1
        ElseIf rbtn_2x2.Checked = True Then
            no = 2
        ElseIf rbtn_3x2.Checked = True Then
            no = 3

        ElseIf rbtn_3x3.Checked = True Then
            no = 4
        End If
        ' The number is stored on Form2 before setLayout is called, so Form2 keeps the same value
        ' it applies.
        Form2.VideoSourcePlayerLayoutNo = no
        Form2.setLayout(no)
        lblTrimingMonitor_Mes.Text = "部分表示の設定を解除しました。"

    End Sub
    Private Sub nudFileNo_Filter__ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles nudFileNo_Filter_.ValueChanged
        Filter_gray()
    End Sub
    ''' <summary>
    ''' The file number is 1-based. With 10 files, the value 10 loads Files(9) and the value 11
    ''' returns early. If Files is Nothing, reading Length throws and the method also returns. A
    ''' value of 0 passes the check and indexes -1 below, outside the Try.
    ''' </summary>
    Private Sub Filter_gray()
        Dim img As Image
        Try
            If infoMakeAvi.Files.Length < nudFileNo_Filter_.Value Then
                Exit Sub
            End If
        Catch ex As Exception
            Exit Sub
        End Try


        ' Image.FromFile keeps the file locked until the image is disposed.
        img = Image.FromFile(infoMakeAvi.Files(nudFileNo_Filter_.Value - 1))
        Dim imgLoaded As Image = img
        img = exeFilter_Gray(img)
        ' The loaded file is released once the filter has made a new image from it.
        If imgLoaded IsNot img Then imgLoaded.Dispose()
        Form3.pbxImgTriming.Image = img

    End Sub

    ''' <summary>
    ''' Disposes the designer's component container only on an explicit dispose. The Finally ensures
    ''' the base class is always disposed, even if that call throws.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()>
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

End Class
