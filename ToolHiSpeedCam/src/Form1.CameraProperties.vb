' Lists the DirectShow video input devices, shows the camera-control ranges and current values of
' one chosen device, sends the user's edits back to a device, and arranges the camera grid buttons
' and their check boxes. dispCamInfo fills the device list, reads seven properties (Exposure,
' Focus, Iris, Pan, Roll, Tilt, Zoom) into PropertyCam and into the NumericUpDowns and labels,
' then calls SetTbar, which copies the stored ranges into the trackbars. The ValueChanged handlers
' send edits through setProperty to the first checked list entry, and loadingCamInfo keeps them
' quiet while dispCamInfo fills the controls. The layout radio buttons apply the same grid index
' to Form2 and to this form through setLayout. Option Strict Off allows the implicit narrowing
' used here, from Decimal and Double to Integer.
Option Strict Off

Imports AForge.Video.DirectShow

Partial Public Class Form1
    Inherits Form

    ' Set while dispCamInfo loads a camera's ranges and values into the controls.
    Private loadingCamInfo As Boolean

    ''' <summary>
    ''' Rebuilds clbxDeviceList from a fresh device enumeration, then loads the properties of device
    ''' camNo. A negative camNo does nothing, not even a list refresh. A camNo at or past the device
    ''' count refreshes the list and stops there.
    ''' </summary>
    Private Sub dispCamInfo(ByVal camNo As Int16)

        If 0 <= camNo Then
            ' List positions follow this enumeration's order, so entry i names device i.
            ' setProperty enumerates again and relies on the order staying the same.
            Dim VideoCaptureDeviceList As FilterInfoCollection _
            = New AForge.Video.DirectShow.FilterInfoCollection(FilterCategory.VideoInputDevice)

            clbxDeviceList.Items.Clear()
            For i As Integer = 0 To VideoCaptureDeviceList.Count - 1
                clbxDeviceList.Items.Add(VideoCaptureDeviceList(i).Name)
            Next i

            ' The device is opened only after this check, so an entry left from a list filled
            ' before a camera was unplugged reads nothing.
            If camNo < VideoCaptureDeviceList.Count Then
                Dim vcd As VideoCaptureDevice = New VideoCaptureDevice(VideoCaptureDeviceList(camNo).MonikerString)

                ' Runs before the range block. Each control's Value below is taken from the
                ' PropertyCam .val fields as they stand after this call.
                GetCameraProperty(camNo)

                ' setProperty sends later changes to the first checked entry. Clearing the list
                ' above leaves camNo as the only checked one.
                clbxDeviceList.SetItemChecked(camNo, True)

                ' Narrowing a range can clamp a control's Value; the handlers ignore that while
                ' loading, so the value just read is neither overwritten nor sent back.
                loadingCamInfo = True
                Try
                    ' GetCameraPropertyRange writes min, max, step, default and flags into the
                    ' PropertyCam fields by reference. It returns False when the device doesn't
                    ' support the property. The same pattern repeats for the six properties below.
                    If vcd.GetCameraPropertyRange(CameraControlProperty.Exposure, PropertyCam.Exposure.minValue, PropertyCam.Exposure.maxValue, PropertyCam.Exposure.stepSize, PropertyCam.Exposure.defaultValue, PropertyCam.Exposure.controlFlag) Then
                        ' Maximum is set before Minimum. NumericUpDown moves the other bound when
                        ' one crosses it, so the pair always ends at the device range, whatever
                        ' the previous camera's range was. Example: old range 0..255, new range
                        ' -13..-1; Maximum = -1 pulls Minimum to -1, then Minimum = -13.
                        Me.NudExposureVal.Maximum = PropertyCam.Exposure.maxValue
                        Me.NudExposureVal.Minimum = PropertyCam.Exposure.minValue
                        Me.NudExposureVal.Increment = PropertyCam.Exposure.stepSize
                        ' Only placeholders 0 and 1 are used, so the step, default and flags
                        ' arguments are ignored. Example: min -13 and max -1 give "(min: -13  max:
                        ' -1)" plus a line break, because each number is right-aligned in four
                        ' characters.
                        Me.lblRangeExposure.Text = String.Format("(min:{0,4:N0}  max:{1,4:N0})",
                                               PropertyCam.Exposure.minValue, PropertyCam.Exposure.maxValue, PropertyCam.Exposure.stepSize, PropertyCam.Exposure.defaultValue, PropertyCam.Exposure.controlFlag) & vbCrLf

                        ' Setting Value shows the camera's own value; NudExposureVal_ValueChanged
                        ' sends nothing while loadingCamInfo is set. Value must lie within the
                        ' range just set; otherwise it throws, and the Catch below skips every
                        ' later property and SetTbar.
                        Me.NudExposureVal.Value = PropertyCam.Exposure.val
                        NudExposureVal.Visible = True
                        Me.lblRangeExposure.Visible = True

                    Else
                        ' Zeroing both bounds makes SetTbar see min = max and hide this property's
                        ' trackbar. The .val field is left as it was.
                        PropertyCam.Exposure.minValue = 0
                        PropertyCam.Exposure.maxValue = 0
                        NudExposureVal.Visible = False
                        Me.lblRangeExposure.Visible = False

                    End If

                    If vcd.GetCameraPropertyRange(CameraControlProperty.Focus, PropertyCam.Focus.minValue, PropertyCam.Focus.maxValue, PropertyCam.Focus.stepSize, PropertyCam.Focus.defaultValue, PropertyCam.Focus.controlFlag) Then
                        Me.nudFocusVal.Maximum = PropertyCam.Focus.maxValue
                        Me.nudFocusVal.Minimum = PropertyCam.Focus.minValue
                        Me.nudFocusVal.Increment = PropertyCam.Focus.stepSize
                        Me.lblRangeFocus.Text = String.Format("(min:{0,4:N0}  max:{1,4:N0})",
                                               PropertyCam.Focus.minValue, PropertyCam.Focus.maxValue, PropertyCam.Focus.stepSize, PropertyCam.Focus.defaultValue, PropertyCam.Focus.controlFlag) & vbCrLf

                        Me.nudFocusVal.Value = PropertyCam.Focus.val
                        nudFocusVal.Visible = True
                        Me.lblRangeFocus.Visible = True

                    Else
                        PropertyCam.Focus.minValue = 0
                        PropertyCam.Focus.maxValue = 0
                        nudFocusVal.Visible = False
                        Me.lblRangeFocus.Visible = False

                    End If


                    If vcd.GetCameraPropertyRange(CameraControlProperty.Iris, PropertyCam.Iris.minValue, PropertyCam.Iris.maxValue, PropertyCam.Iris.stepSize, PropertyCam.Iris.defaultValue, PropertyCam.Iris.controlFlag) Then
                        Me.nudIrisVal.Maximum = PropertyCam.Iris.maxValue
                        Me.nudIrisVal.Minimum = PropertyCam.Iris.minValue
                        Me.nudIrisVal.Increment = PropertyCam.Iris.stepSize
                        Me.lblRangeIris.Text = String.Format("(min:{0,4:N0}  max:{1,4:N0})",
                                               PropertyCam.Iris.minValue, PropertyCam.Iris.maxValue, PropertyCam.Iris.stepSize, PropertyCam.Iris.defaultValue, PropertyCam.Iris.controlFlag) & vbCrLf

                        Me.nudIrisVal.Value = PropertyCam.Iris.val
                        nudIrisVal.Visible = True
                        Me.lblRangeIris.Visible = True

                    Else
                        PropertyCam.Iris.minValue = 0
                        PropertyCam.Iris.maxValue = 0
                        nudIrisVal.Visible = False
                        Me.lblRangeIris.Visible = False

                    End If


                    If vcd.GetCameraPropertyRange(CameraControlProperty.Pan, PropertyCam.Pan.minValue, PropertyCam.Pan.maxValue, PropertyCam.Pan.stepSize, PropertyCam.Pan.defaultValue, PropertyCam.Pan.controlFlag) Then
                        Me.nudPanVal.Maximum = PropertyCam.Pan.maxValue
                        Me.nudPanVal.Minimum = PropertyCam.Pan.minValue
                        Me.nudPanVal.Increment = PropertyCam.Pan.stepSize
                        Me.lblRangePan.Text = String.Format("(min:{0,4:N0}  max:{1,4:N0})",
                                               PropertyCam.Pan.minValue, PropertyCam.Pan.maxValue, PropertyCam.Pan.stepSize, PropertyCam.Pan.defaultValue, PropertyCam.Pan.controlFlag) & vbCrLf

                        Me.nudPanVal.Value = PropertyCam.Pan.val
                        nudPanVal.Visible = True
                        Me.lblRangePan.Visible = True

                    Else
                        PropertyCam.Pan.minValue = 0
                        PropertyCam.Pan.maxValue = 0
                        nudPanVal.Visible = False
                        Me.lblRangePan.Visible = False

                    End If

                    If vcd.GetCameraPropertyRange(CameraControlProperty.Roll, PropertyCam.Roll.minValue, PropertyCam.Roll.maxValue, PropertyCam.Roll.stepSize, PropertyCam.Roll.defaultValue, PropertyCam.Roll.controlFlag) Then
                        Me.nudRollVal.Maximum = PropertyCam.Roll.maxValue
                        Me.nudRollVal.Minimum = PropertyCam.Roll.minValue
                        Me.nudRollVal.Increment = PropertyCam.Roll.stepSize
                        Me.lblRangeRoll.Text = String.Format("(min:{0,4:N0}  max:{1,4:N0})",
                                               PropertyCam.Roll.minValue, PropertyCam.Roll.maxValue, PropertyCam.Roll.stepSize, PropertyCam.Roll.defaultValue, PropertyCam.Roll.controlFlag) & vbCrLf
                        Me.nudRollVal.Value = PropertyCam.Roll.val
                        nudRollVal.Visible = True
                        Me.lblRangeRoll.Visible = True

                    Else
                        PropertyCam.Roll.minValue = 0
                        PropertyCam.Roll.maxValue = 0
                        nudRollVal.Visible = False
                        Me.lblRangeRoll.Visible = False

                    End If

                    If vcd.GetCameraPropertyRange(CameraControlProperty.Tilt, PropertyCam.Tilt.minValue, PropertyCam.Tilt.maxValue, PropertyCam.Tilt.stepSize, PropertyCam.Tilt.defaultValue, PropertyCam.Tilt.controlFlag) Then
                        Me.nudTiltVal.Maximum = PropertyCam.Tilt.maxValue
                        Me.nudTiltVal.Minimum = PropertyCam.Tilt.minValue
                        Me.nudTiltVal.Increment = PropertyCam.Tilt.stepSize
                        Me.lblRangeTilt.Text = String.Format("(min:{0,4:N0}  max:{1,4:N0})",
                                               PropertyCam.Tilt.minValue, PropertyCam.Tilt.maxValue, PropertyCam.Tilt.stepSize, PropertyCam.Tilt.defaultValue, PropertyCam.Tilt.controlFlag) & vbCrLf

                        Me.nudTiltVal.Value = PropertyCam.Tilt.val
                        nudTiltVal.Visible = True
                        Me.lblRangeTilt.Visible = True

                    Else
                        PropertyCam.Tilt.minValue = 0
                        PropertyCam.Tilt.maxValue = 0
                        nudTiltVal.Visible = False
                        Me.lblRangeTilt.Visible = False

                    End If

                    If vcd.GetCameraPropertyRange(CameraControlProperty.Zoom, PropertyCam.Zoom.minValue, PropertyCam.Zoom.maxValue, PropertyCam.Zoom.stepSize, PropertyCam.Zoom.defaultValue, PropertyCam.Zoom.controlFlag) Then
                        Me.nudZoomVal.Maximum = PropertyCam.Zoom.maxValue
                        Me.nudZoomVal.Minimum = PropertyCam.Zoom.minValue
                        Me.nudZoomVal.Increment = PropertyCam.Zoom.stepSize
                        Me.lblRangeZoom.Text = String.Format("(min:{0,4:N0}  max:{1,4:N0})",
                                               PropertyCam.Zoom.minValue, PropertyCam.Zoom.maxValue, PropertyCam.Zoom.stepSize, PropertyCam.Zoom.defaultValue, PropertyCam.Zoom.controlFlag) & vbCrLf

                        Me.nudZoomVal.Value = PropertyCam.Zoom.val
                        nudZoomVal.Visible = True
                        lblRangeZoom.Visible = True

                    Else
                        PropertyCam.Zoom.minValue = 0
                        PropertyCam.Zoom.maxValue = 0
                        nudZoomVal.Visible = False
                        lblRangeZoom.Visible = False

                    End If

                    ' Runs only after all seven ranges are stored, so it reads the new bounds,
                    ' including the zeros written for unsupported properties. If an exception
                    ' leaves the Try early, the trackbars keep the ranges of the previously shown
                    ' camera.
                    SetTbar()


                Catch ex As Exception
                End Try
                ' Sits outside the Try, and the Catch takes every Exception, so the flag is
                ' cleared whether or not loading failed. Without this, every later edit would be
                ' ignored.
                loadingCamInfo = False

            End If
        End If

    End Sub


    ''' <summary>
    ''' Copies each stored min/max pair from PropertyCam into its TrackBar, with one tick per unit.
    ''' A bar is shown only when its range holds more than one value. Only the ranges change here;
    ''' any bar Value outside a new range is clamped by TrackBar itself. An exception in any line
    ''' skips the remaining bars without a message.
    ''' </summary>
    Private Sub SetTbar()

        Try

            ' Maximum goes before Minimum for the same reason as with the NumericUpDowns: TrackBar
            ' pushes the other bound along when one crosses it.
            tbarExposure.Maximum = PropertyCam.Exposure.maxValue
            tbarExposure.Minimum = PropertyCam.Exposure.minValue
            tbarExposure.TickFrequency = 1
            ' A property zeroed by dispCamInfo gives 0 = 0 and is hidden. So is a supported
            ' property whose device range is a single value.
            tbarExposure.Visible = Not (PropertyCam.Exposure.minValue = PropertyCam.Exposure.maxValue)

            tbarFocus.Maximum = PropertyCam.Focus.maxValue
            tbarFocus.Minimum = PropertyCam.Focus.minValue
            tbarFocus.TickFrequency = 1
            tbarFocus.Visible = Not (PropertyCam.Focus.minValue = PropertyCam.Focus.maxValue)

            tbarIris.Maximum = PropertyCam.Iris.maxValue
            tbarIris.Minimum = PropertyCam.Iris.minValue
            tbarIris.TickFrequency = 1
            tbarIris.Visible = Not (PropertyCam.Iris.minValue = PropertyCam.Iris.maxValue)

            tbarPan.Maximum = PropertyCam.Pan.maxValue
            tbarPan.Minimum = PropertyCam.Pan.minValue
            tbarPan.TickFrequency = 1
            tbarPan.Visible = Not (PropertyCam.Pan.minValue = PropertyCam.Pan.maxValue)

            tbarRoll.Maximum = PropertyCam.Roll.maxValue
            tbarRoll.Minimum = PropertyCam.Roll.minValue
            tbarRoll.TickFrequency = 1
            tbarRoll.Visible = Not (PropertyCam.Roll.minValue = PropertyCam.Roll.maxValue)

            tbarTilt.Maximum = PropertyCam.Tilt.maxValue
            tbarTilt.Minimum = PropertyCam.Tilt.minValue
            tbarTilt.TickFrequency = 1
            tbarTilt.Visible = Not (PropertyCam.Tilt.minValue = PropertyCam.Tilt.maxValue)

            tbarZoom.Maximum = PropertyCam.Zoom.maxValue
            tbarZoom.Minimum = PropertyCam.Zoom.minValue
            tbarZoom.TickFrequency = 1
            tbarZoom.Visible = Not (PropertyCam.Zoom.minValue = PropertyCam.Zoom.maxValue)

            ' Processes pending window messages so the changed bars repaint before control returns
            ' to dispCamInfo.
            Application.DoEvents()
        Catch ex As Exception

        End Try


    End Sub


    ''' <summary>
    ''' Loads the clicked device into the property panel, unless dispPnlNo is 0, in which case the
    ''' click is undone.
    ''' </summary>
    Private Sub clbxDeviceList_SelectedIndexChanged(sender As Object, e As EventArgs) Handles clbxDeviceList.SelectedIndexChanged
        Dim camNo As Int16
        ' SelectedIndex is -1 when nothing is selected; the value is narrowed implicitly to Int16.
        camNo = clbxDeviceList.SelectedIndex
        ' With dispPnlNo = 0, a selected entry is unchecked and deselected and nothing is loaded.
        ' When camNo is -1 this guard doesn't apply: dispCamInfo returns at its first test, and
        ' setData_TabPage still runs.
        If 0 = dispPnlNo And -1 < camNo Then
            Me.clbxDeviceList.SetItemChecked(camNo, False)
            Me.clbxDeviceList.SetSelected(camNo, False)
            Exit Sub
        End If
        dispCamInfo(camNo)

        ' Runs after dispCamInfo has refreshed the list, the check mark and the PropertyCam ranges
        ' and values.
        setData_TabPage()

    End Sub

    ''' <summary>
    ''' Each of the seven handlers follows this pattern. While dispCamInfo loads, it does nothing;
    ''' otherwise it stores the new value in PropertyCam and sends it to the checked device. The
    ''' Decimal Value is narrowed to Integer, rounding ties to even, so a fractional 2.5 would
    ''' become 2.
    ''' </summary>
    Private Sub NudExposureVal_ValueChanged(sender As Object, e As EventArgs) Handles NudExposureVal.ValueChanged
        If loadingCamInfo Then Exit Sub
        PropertyCam.Exposure.val = NudExposureVal.Value
        setProperty(CameraControlProperty.Exposure, PropertyCam.Exposure.val)
    End Sub

    Private Sub nudFocusVal_ValueChanged(sender As Object, e As EventArgs) Handles nudFocusVal.ValueChanged
        If loadingCamInfo Then Exit Sub
        PropertyCam.Focus.val = nudFocusVal.Value
        setProperty(CameraControlProperty.Focus, PropertyCam.Focus.val)
    End Sub

    Private Sub nudIrisVal_ValueChanged(sender As Object, e As EventArgs) Handles nudIrisVal.ValueChanged
        If loadingCamInfo Then Exit Sub
        PropertyCam.Iris.val = nudIrisVal.Value
        setProperty(CameraControlProperty.Iris, PropertyCam.Iris.val)
    End Sub

    Private Sub nudPanVal_ValueChanged(sender As Object, e As EventArgs) Handles nudPanVal.ValueChanged
        If loadingCamInfo Then Exit Sub
        PropertyCam.Pan.val = nudPanVal.Value
        setProperty(CameraControlProperty.Pan, PropertyCam.Pan.val)
    End Sub

    Private Sub nudRollVal_ValueChanged(sender As Object, e As EventArgs) Handles nudRollVal.ValueChanged
        If loadingCamInfo Then Exit Sub
        PropertyCam.Roll.val = nudRollVal.Value
        setProperty(CameraControlProperty.Roll, PropertyCam.Roll.val)
    End Sub

    Private Sub nudTiltVal_ValueChanged(sender As Object, e As EventArgs) Handles nudTiltVal.ValueChanged
        If loadingCamInfo Then Exit Sub
        PropertyCam.Tilt.val = nudTiltVal.Value
        setProperty(CameraControlProperty.Tilt, PropertyCam.Tilt.val)
    End Sub

    Private Sub nudZoomVal_ValueChanged(sender As Object, e As EventArgs) Handles nudZoomVal.ValueChanged
        If loadingCamInfo Then Exit Sub
        PropertyCam.Zoom.val = nudZoomVal.Value
        setProperty(CameraControlProperty.Zoom, PropertyCam.Zoom.val)
    End Sub


    ''' <summary>
    ''' Sends one camera-control value to the first checked entry in clbxDeviceList; with nothing
    ''' checked, nothing is sent. It enumerates the devices again and opens a new VideoCaptureDevice
    ''' by that index, so the index must still match the order used when the list was filled.
    ''' CameraControlFlags.None is passed with every value.
    ''' </summary>
    Private Sub setProperty(CameraControlProperty_ As CameraControlProperty, val As Integer)
        Dim camId As Int16
        camId = -1

        ' Only the first checked entry counts. dispCamInfo keeps exactly one checked by clearing
        ' the list before checking camNo.
        For I = 0 To clbxDeviceList.Items.Count - 1
            If clbxDeviceList.GetItemChecked(I) = True Then
                camId = I
                Exit For
            End If
        Next
        If camId <> -1 Then
            If 0 <= camId Then
                Dim VideoCaptureDeviceList As FilterInfoCollection _
                    = New AForge.Video.DirectShow.FilterInfoCollection(FilterCategory.VideoInputDevice)
                Dim vcd As VideoCaptureDevice = New VideoCaptureDevice(VideoCaptureDeviceList(camId).MonikerString)
                Try
                    ' Any exception from the device, such as a rejected or unsupported value, is
                    ' dropped without a message. The control then shows a value the camera may not
                    ' hold.
                    vcd.SetCameraProperty(CameraControlProperty_, val, CameraControlFlags.None)
                Catch ex As Exception

                End Try
            End If
        End If
    End Sub

    ''' <summary>
    ''' Arranges the nine cell buttons and their two check boxes for a grid chosen by layoutNo: 0 =
    ''' 1x1, 1 = 2x1, 2 = 2x2, 3 = 3x2, 4 = 3x3. Every cell starts parked off the form, and only the
    ''' cells used by the chosen case are moved into pnlLayout. For any other layoutNo,
    ''' CamLayout_Size stays 0x0 and all buttons stay parked with zero size.
    ''' </summary>
    Public Sub setLayout(ByVal layoutNo As Int16)
        Dim pos(7) As Point
        Dim CamLayout_Size As Size
        Dim CamLayout_Pos As New Point
        ' Form width + 10 is past the form's right edge, so a cell the chosen case doesn't place
        ' stays out of view. Its check boxes follow it there, because they are positioned relative
        ' to the button further down.
        CamLayout_Pos.X = Size.Width + 10
        CamLayout_Pos.Y = 0
        btnCam1Layout.Location = CamLayout_Pos
        btnCam2Layout.Location = CamLayout_Pos
        btnCam3Layout.Location = CamLayout_Pos
        btnCam4Layout.Location = CamLayout_Pos
        btnCam5Layout.Location = CamLayout_Pos
        btnCam6Layout.Location = CamLayout_Pos
        btnCam7Layout.Location = CamLayout_Pos
        btnCam8Layout.Location = CamLayout_Pos
        btnCam9Layout.Location = CamLayout_Pos
        cbxSaveImg1.Location = CamLayout_Pos
        cbxSaveImg2.Location = CamLayout_Pos
        cbxSaveImg3.Location = CamLayout_Pos
        cbxSaveImg4.Location = CamLayout_Pos
        cbxSaveImg5.Location = CamLayout_Pos
        cbxSaveImg6.Location = CamLayout_Pos
        cbxSaveImg7.Location = CamLayout_Pos
        cbxSaveImg8.Location = CamLayout_Pos
        cbxSaveImg9.Location = CamLayout_Pos


        ' This first raise is overridden by the later passes; the final z-order comes from the
        ' passes after the buttons are placed.
        cbxCam1_Enable.BringToFront()
        cbxCam2_Enable.BringToFront()
        cbxCam3_Enable.BringToFront()
        cbxCam4_Enable.BringToFront()
        cbxCam5_Enable.BringToFront()
        cbxCam6_Enable.BringToFront()
        cbxCam7_Enable.BringToFront()
        cbxCam8_Enable.BringToFront()
        cbxCam9_Enable.BringToFront()

        cbxSaveImg1.BringToFront()
        cbxSaveImg2.BringToFront()
        cbxSaveImg3.BringToFront()
        cbxSaveImg4.BringToFront()
        cbxSaveImg5.BringToFront()
        cbxSaveImg6.BringToFront()
        cbxSaveImg7.BringToFront()
        cbxSaveImg8.BringToFront()
        cbxSaveImg9.BringToFront()

        Dim bmpPos As Point

        Select Case layoutNo

            Case 0
                ' All cases start the first cell at (25, 50). A single cell takes the panel size
                ' less 15 in width and 30 in height.
                CamLayout_Size = New Size(pnlLayout.Size.Width - 15, pnlLayout.Size.Height - 30)
                btnCam1Layout.Location = New Point(25, 50)

                Exit Select
            Case 1
                ' CInt rounds ties to even; for example, a 816-wide panel gives (816 - 15) / 2 =
                ' 400.5, which becomes 400.
                CamLayout_Size = New Size(CInt((pnlLayout.Size.Width - 15) / 2), pnlLayout.Size.Height - 30)

                btnCam1Layout.Location = New Point(25, 50)
                btnCam2Layout.Location = New Point(btnCam1Layout.Location.X + CamLayout_Size.Width, btnCam1Layout.Location.Y)
                Exit Select
            Case 2
                ' Example: with pnlLayout at 815x630, each cell is 395x300 and the buttons sit at
                ' (25,50), (420,50), (25,350) and (420,350).
                CamLayout_Size = New Size(CInt((pnlLayout.Size.Width - 25) / 2), CInt((pnlLayout.Size.Height - 30) / 2))

                btnCam1Layout.Location = New Point(25, 50)
                btnCam2Layout.Location = New Point(btnCam1Layout.Location.X + CamLayout_Size.Width, btnCam1Layout.Location.Y)
                btnCam3Layout.Location = New Point(btnCam1Layout.Location.X, btnCam1Layout.Location.Y + CamLayout_Size.Height)
                btnCam4Layout.Location = New Point(btnCam2Layout.Location.X, btnCam3Layout.Location.Y)

                Exit Select
            Case 3
                ' Three columns and two rows. Each cell's position is chained from the one before
                ' it, so each column starts one cell width to the right of the previous column's
                ' X.
                CamLayout_Size = New Size(CInt((pnlLayout.Size.Width - 15) / 3), CInt((pnlLayout.Size.Height - 30) / 2))

                btnCam1Layout.Location = New Point(25, 50)
                btnCam2Layout.Location = New Point(btnCam1Layout.Location.X + CamLayout_Size.Width, btnCam1Layout.Location.Y)
                btnCam3Layout.Location = New Point(btnCam2Layout.Location.X + CamLayout_Size.Width, btnCam1Layout.Location.Y)


                btnCam4Layout.Location = New Point(btnCam1Layout.Location.X, btnCam1Layout.Location.Y + CamLayout_Size.Height)
                btnCam5Layout.Location = New Point(btnCam2Layout.Location.X, btnCam4Layout.Location.Y)
                btnCam6Layout.Location = New Point(btnCam3Layout.Location.X, btnCam4Layout.Location.Y)

                Exit Select
            Case 4
                ' Three rows of three. Row 3's Y is row 2's Y plus one cell height, so rounding in
                ' CamLayout_Size adds up across rows.
                CamLayout_Size = New Size(CInt((pnlLayout.Size.Width - 15) / 3), CInt((pnlLayout.Size.Height - 30) / 3))


                btnCam1Layout.Location = New Point(25, 50)
                btnCam2Layout.Location = New Point(CamLayout_Size.Width + btnCam1Layout.Location.X, btnCam1Layout.Location.Y)
                btnCam3Layout.Location = New Point(btnCam2Layout.Location.X + CamLayout_Size.Width, btnCam1Layout.Location.Y)

                btnCam4Layout.Location = New Point(btnCam1Layout.Location.X, btnCam1Layout.Location.Y + CamLayout_Size.Height)
                btnCam5Layout.Location = New Point(btnCam2Layout.Location.X, btnCam4Layout.Location.Y)
                btnCam6Layout.Location = New Point(btnCam3Layout.Location.X, btnCam4Layout.Location.Y)

                btnCam7Layout.Location = New Point(btnCam1Layout.Location.X, btnCam4Layout.Location.Y + CamLayout_Size.Height)
                btnCam8Layout.Location = New Point(btnCam2Layout.Location.X, btnCam7Layout.Location.Y)
                btnCam9Layout.Location = New Point(btnCam3Layout.Location.X, btnCam7Layout.Location.Y)
                Exit Select

        End Select
        ' Raised after placement, so each button is drawn above the panel's other controls; the
        ' check boxes are raised again after this.
        btnCam1Layout.BringToFront()
        btnCam2Layout.BringToFront()
        btnCam3Layout.BringToFront()
        btnCam4Layout.BringToFront()
        btnCam5Layout.BringToFront()
        btnCam6Layout.BringToFront()
        btnCam7Layout.BringToFront()
        btnCam8Layout.BringToFront()
        btnCam9Layout.BringToFront()

        ' The Double results are narrowed to Integer with ties to even. Example for a 395x300
        ' cell: Y = 150 + 12 = 162, and the enable box's X = 197.5 - 45 = 152.5, which becomes
        ' 152.
        bmpPos.Y = (CamLayout_Size.Height / 2) + 12
        bmpPos.X = (CamLayout_Size.Width / 2) - 45

        cbxCam1_Enable.Location = New Point(btnCam1Layout.Location.X + bmpPos.X, btnCam1Layout.Location.Y + bmpPos.Y)
        cbxCam2_Enable.Location = New Point(btnCam2Layout.Location.X + bmpPos.X, btnCam2Layout.Location.Y + bmpPos.Y)
        cbxCam3_Enable.Location = New Point(btnCam3Layout.Location.X + bmpPos.X, btnCam3Layout.Location.Y + bmpPos.Y)
        cbxCam4_Enable.Location = New Point(btnCam4Layout.Location.X + bmpPos.X, btnCam4Layout.Location.Y + bmpPos.Y)
        cbxCam5_Enable.Location = New Point(btnCam5Layout.Location.X + bmpPos.X, btnCam5Layout.Location.Y + bmpPos.Y)
        cbxCam6_Enable.Location = New Point(btnCam6Layout.Location.X + bmpPos.X, btnCam6Layout.Location.Y + bmpPos.Y)
        cbxCam7_Enable.Location = New Point(btnCam7Layout.Location.X + bmpPos.X, btnCam7Layout.Location.Y + bmpPos.Y)
        cbxCam8_Enable.Location = New Point(btnCam8Layout.Location.X + bmpPos.X, btnCam8Layout.Location.Y + bmpPos.Y)
        cbxCam9_Enable.Location = New Point(btnCam9Layout.Location.X + bmpPos.X, btnCam9Layout.Location.Y + bmpPos.Y)

        ' The save box shares the enable box's Y and sits right of center. For a 395-wide cell, X
        ' = 197.5 + 10 = 207.5, which becomes 208.
        bmpPos.X = CamLayout_Size.Width / 2 + 10
        cbxSaveImg1.Location = New Point(btnCam1Layout.Location.X + bmpPos.X, btnCam1Layout.Location.Y + bmpPos.Y)
        cbxSaveImg2.Location = New Point(btnCam2Layout.Location.X + bmpPos.X, btnCam2Layout.Location.Y + bmpPos.Y)
        cbxSaveImg3.Location = New Point(btnCam3Layout.Location.X + bmpPos.X, btnCam3Layout.Location.Y + bmpPos.Y)
        cbxSaveImg4.Location = New Point(btnCam4Layout.Location.X + bmpPos.X, btnCam4Layout.Location.Y + bmpPos.Y)
        cbxSaveImg5.Location = New Point(btnCam5Layout.Location.X + bmpPos.X, btnCam5Layout.Location.Y + bmpPos.Y)
        cbxSaveImg6.Location = New Point(btnCam6Layout.Location.X + bmpPos.X, btnCam6Layout.Location.Y + bmpPos.Y)
        cbxSaveImg7.Location = New Point(btnCam7Layout.Location.X + bmpPos.X, btnCam7Layout.Location.Y + bmpPos.Y)
        cbxSaveImg8.Location = New Point(btnCam8Layout.Location.X + bmpPos.X, btnCam8Layout.Location.Y + bmpPos.Y)
        cbxSaveImg9.Location = New Point(btnCam9Layout.Location.X + bmpPos.X, btnCam9Layout.Location.Y + bmpPos.Y)

        ' This second pass comes after the buttons were raised, so both check boxes end up above
        ' the button they overlap.
        cbxCam1_Enable.BringToFront()
        cbxCam2_Enable.BringToFront()
        cbxCam3_Enable.BringToFront()
        cbxCam4_Enable.BringToFront()
        cbxCam5_Enable.BringToFront()
        cbxCam6_Enable.BringToFront()
        cbxCam7_Enable.BringToFront()
        cbxCam8_Enable.BringToFront()
        cbxCam9_Enable.BringToFront()

        cbxSaveImg1.BringToFront()
        cbxSaveImg2.BringToFront()
        cbxSaveImg3.BringToFront()
        cbxSaveImg4.BringToFront()
        cbxSaveImg5.BringToFront()
        cbxSaveImg6.BringToFront()
        cbxSaveImg7.BringToFront()
        cbxSaveImg8.BringToFront()
        cbxSaveImg9.BringToFront()


        ' Sizes are applied last. The locations above were computed from CamLayout_Size, not from
        ' the buttons' current sizes, so this order doesn't change them. Parked buttons get the
        ' same size while off the form.
        btnCam1Layout.Size = CamLayout_Size
        btnCam2Layout.Size = CamLayout_Size
        btnCam3Layout.Size = CamLayout_Size
        btnCam4Layout.Size = CamLayout_Size
        btnCam5Layout.Size = CamLayout_Size
        btnCam6Layout.Size = CamLayout_Size
        btnCam7Layout.Size = CamLayout_Size
        btnCam8Layout.Size = CamLayout_Size
        btnCam9Layout.Size = CamLayout_Size

    End Sub


    ''' <summary>
    ''' CheckedChanged also fires when a radio button is unchecked; the Checked test limits the work
    ''' to the newly chosen layout. Form2 gets the layout number and is shown, then both forms apply
    ''' the same grid index so their cells match. lblMes gets a prompt asking the user to choose a
    ''' camera.
    ''' </summary>
    Private Sub rbtn_1x1_CheckedChanged(sender As Object, e As EventArgs) Handles rbtn_1x1.CheckedChanged
        If rbtn_1x1.Checked = True Then
            Form2.VideoSourcePlayerLayoutNo = 0
            Form2.Show()
            Form2.setLayout(0)
            Me.setLayout(0)
            lblMes.Text = "カメラを選択してください。"
        End If
    End Sub

    ''' <summary>
    ''' Same sequence for layout 1, two cells side by side.
    ''' </summary>
    Private Sub rbtn_2x1_CheckedChanged(sender As Object, e As EventArgs) Handles rbtn_2x1.CheckedChanged
        If rbtn_2x1.Checked = True Then
            Form2.VideoSourcePlayerLayoutNo = 1
            Form2.Show()
            Form2.setLayout(1)
            Me.setLayout(1)
            lblMes.Text = "カメラを選択してください。"

        End If
    End Sub

End Class
