' Shows up to nine live camera feeds in a grid on a full-screen window, and lets the user drag a
' rectangle on a still frame to set a crop that is then cut from the live feed. Settings and
' per-camera state live on Form1: the enable and save checkboxes, the infoCam flags, and the
' infoMultiDisp and infoMultiDisp_Tmp slots for the three crop boxes. exeCamMain_Start assigns the
' video sources and starts the players. It then runs a paced loop on the calling thread that
' refreshes players, saves frames and updates crops until the camera flags are cleared or
' flgBusy_CamMain_Start is reset. setLayout places the players and crop boxes, and the mouse
' handlers turn a drag into a rectangle in source-image pixels through calcOriginalPos. Several
' methods act on the first infoMultiDisp_Tmp slot whose setting flag is set, so the slot in
' setting mode decides which crop box the mouse edits.
Imports System.ComponentModel

Public Class Form2


    ''' <summary>
    ''' Grid layout number, 0 to 4, that is restored by Escape, by leaving full-size view and by a
    ''' resize while the trimming monitor is off.
    ''' </summary>
    Public VideoSourcePlayerLayoutNo As Short
    ''' <summary>
    ''' True while a click has put one player alone at full size; each player click flips it.
    ''' </summary>
    Public IsFullSize As Boolean


    ''' <summary>
    ''' camNo, dispNo and chNo are refreshed by getInfoMultiDisp from the first infoMultiDisp_Tmp
    ''' slot in setting mode; chNo keeps its old value when no slot is in that mode.
    ''' </summary>
    Public camNo As Short
    Public dispNo As Short
    Public chNo As Short
    ''' <summary>
    ''' Point just past the form's right edge where setLayout parks controls that the chosen layout
    ''' does not show.
    ''' </summary>
    Private posDispOff As Point

    ''' <summary>
    ''' Set while exeCamMain_Start runs. A second call returns at once, and clearing it from
    ''' elsewhere ends the running loop at its next check.
    ''' </summary>
    Public flgBusy_CamMain_Start As Boolean = False

    ''' <summary>
    ''' Frame grabbed from a player and the crop cut from it, reused on each pass of the live loop
    ''' for each of the three crop boxes.
    ''' </summary>
    Private bmpOrg As Bitmap
    Private bmpNew As Bitmap

    ''' <summary>
    ''' When Form1's panel number is not 1, closing stops any live capture started from Form1,
    ''' restores its live button, and stops all nine players.
    ''' </summary>
    Private Sub Form2_Closing(sender As Object, e As CancelEventArgs) Handles MyBase.Closing
        '画面表示がシングルウィンドウの時、最小化を抑止する
        If Form1.dispPnlNo = 1 Then
            e.Cancel = True
            Exit Sub
        End If


        ' If any of the nine cameras is live, all flags are cleared so the loop in
        ' exeCamMain_Start sees no running camera, and Form1 is asked to stop capture.
        If Form1.infoCam(0).flgStart Or Form1.infoCam(1).flgStart Or Form1.infoCam(2).flgStart Or Form1.infoCam(3).flgStart _
            Or Form1.infoCam(4).flgStart Or Form1.infoCam(5).flgStart Or Form1.infoCam(6).flgStart Or Form1.infoCam(7).flgStart Or Form1.infoCam(8).flgStart Then
            Form1.btmCamLive.Enabled = True
            Form1.infoCam(0).flgStart = False
            Form1.infoCam(1).flgStart = False
            Form1.infoCam(2).flgStart = False
            Form1.infoCam(3).flgStart = False
            Form1.infoCam(4).flgStart = False
            Form1.infoCam(5).flgStart = False
            Form1.infoCam(6).flgStart = False
            Form1.infoCam(7).flgStart = False
            Form1.infoCam(8).flgStart = False
            Form1.btmCamLive.Text = "ライブ開始"

            Call Form1.exeCamMain_Stop()

        End If

        ' The players are stopped whether or not their flag was set, so a player running without a
        ' flag still ends when the form closes.
        VideoSourcePlayer1.Stop()
        VideoSourcePlayer2.Stop()
        VideoSourcePlayer3.Stop()
        VideoSourcePlayer4.Stop()
        VideoSourcePlayer5.Stop()
        VideoSourcePlayer6.Stop()
        VideoSourcePlayer7.Stop()
        VideoSourcePlayer8.Stop()
        VideoSourcePlayer9.Stop()

    End Sub

    ''' <summary>
    ''' Time since the start of the current live-loop pass, updated while exeCamMain_Start waits out
    ''' the frame period.
    ''' </summary>
    Private ts As TimeSpan
    ''' <summary>
    ''' Sizes the form to the primary screen's bounds, which raises SizeChanged when the size
    ''' differs and so lays the controls out for that size. The crop boxes stretch their image to
    ''' the box, which calcOriginalPos relies on when it scales positions by image size over box
    ''' size. All three temporary crop slots start disabled and out of setting mode.
    ''' </summary>
    Private Sub Form2_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Dim sizeH As Integer
        Dim sizeW As Integer
        sizeH = Screen.PrimaryScreen.Bounds.Height
        sizeW = Screen.PrimaryScreen.Bounds.Width

        Me.Size = New Size(sizeW, sizeH)

        Me.pbxImgTriming1.SizeMode = PictureBoxSizeMode.StretchImage
        Me.pbxImgTriming2.SizeMode = PictureBoxSizeMode.StretchImage
        Me.pbxImgTriming3.SizeMode = PictureBoxSizeMode.StretchImage

        Me.IsFullSize = False

        With Form1
            .infoMultiDisp_Tmp(0).enable = False
            .infoMultiDisp_Tmp(1).enable = False
            .infoMultiDisp_Tmp(2).enable = False

            .infoMultiDisp_Tmp(0).setting = False
            .infoMultiDisp_Tmp(1).setting = False
            .infoMultiDisp_Tmp(2).setting = False

        End With
        Form1.rbtnMultiDisp_Ch1.Checked = True

        Me.Text = "ライブ表示"

    End Sub

    ''' <summary>
    ''' Lays out players and crop boxes for a layout number: 0 is one cell, 1 is two columns, 2 is
    ''' 2x2, 3 is three columns by two rows, 4 is 3x3, and 10 shows only the crop box in setting
    ''' mode. Cells split the form size less 15 pixels across and 30 down. For a 1920x1080 form and
    ''' layout 4, each cell is 1905/3 = 635 by 1050/3 = 350, with columns at x 0, 635 and 1270 and
    ''' rows at y 0, 350 and 700.
    ''' </summary>
    Public Sub setLayout(layoutNo As Short)

        ' Refreshes chNo, camNo and dispNo from the slot in setting mode before the layout is
        ' rebuilt.
        Call getInfoMultiDisp()


        ' Every control is parked off to the right first, so only the cells that a layout
        ' positions below stay in view; players beyond the layout's count keep this spot.
        posDispOff.X = Me.Size.Width + 10
        posDispOff.Y = 0

        VideoSourcePlayer1.Location = posDispOff
        VideoSourcePlayer2.Location = posDispOff
        VideoSourcePlayer3.Location = posDispOff
        VideoSourcePlayer4.Location = posDispOff
        VideoSourcePlayer5.Location = posDispOff
        VideoSourcePlayer6.Location = posDispOff
        VideoSourcePlayer7.Location = posDispOff
        VideoSourcePlayer8.Location = posDispOff
        VideoSourcePlayer9.Location = posDispOff

        pbxImgTriming1.Location = posDispOff
        pbxImgTriming2.Location = posDispOff
        pbxImgTriming3.Location = posDispOff

        Dim sizePlayer As Size
        Select Case layoutNo
            Case 0
                sizePlayer = New Size(Me.Size.Width - 15, Me.Size.Height - 30)
                VideoSourcePlayer1.Location = New Point(0, 0)
            Case 1
                sizePlayer = New Size((Me.Size.Width - 15) / 2, Me.Size.Height - 30)
                VideoSourcePlayer1.Location = New Point(0, 0)
                VideoSourcePlayer2.Location = New Point((Me.Size.Width - 15) / 2, 0)
            Case 2
                sizePlayer = New Size((Me.Size.Width - 15) / 2, (Me.Size.Height - 30) / 2)
                VideoSourcePlayer1.Location = New Point(0, 0)
                VideoSourcePlayer2.Location = New Point((Me.Size.Width - 15) / 2, 0)
                VideoSourcePlayer3.Location = New Point(VideoSourcePlayer1.Location.X, (Me.Size.Height - 30) / 2)
                VideoSourcePlayer4.Location = New Point(VideoSourcePlayer2.Location.X, VideoSourcePlayer3.Location.Y)

            Case 3
                sizePlayer = New Size((Me.Size.Width - 15) / 3, (Me.Size.Height - 30) / 2)
                VideoSourcePlayer1.Location = New Point(0, 0)
                VideoSourcePlayer2.Location = New Point((Me.Size.Width - 15) / 3, 0)
                VideoSourcePlayer3.Location = New Point((Me.Size.Width - 15) * 2 / 3, 0)

                VideoSourcePlayer4.Location = New Point(VideoSourcePlayer1.Location.X, (Me.Size.Height - 30) / 2)
                VideoSourcePlayer5.Location = New Point(VideoSourcePlayer2.Location.X, VideoSourcePlayer4.Location.Y)
                VideoSourcePlayer6.Location = New Point(VideoSourcePlayer3.Location.X, VideoSourcePlayer4.Location.Y)

            Case 4
                sizePlayer = New Size((Me.Size.Width - 15) / 3, (Me.Size.Height - 30) / 3)
                VideoSourcePlayer1.Location = New Point(0, 0)

                VideoSourcePlayer2.Location = New Point((Me.Size.Width - 15) / 3, 0)

                VideoSourcePlayer3.Location = New Point((Me.Size.Width - 15) * 2 / 3, 0)

                VideoSourcePlayer4.Location = New Point(VideoSourcePlayer1.Location.X, (Me.Size.Height - 30) / 3)

                VideoSourcePlayer5.Location = New Point(VideoSourcePlayer2.Location.X, VideoSourcePlayer4.Location.Y)

                VideoSourcePlayer6.Location = New Point(VideoSourcePlayer3.Location.X, VideoSourcePlayer4.Location.Y)

                VideoSourcePlayer7.Location = New Point(VideoSourcePlayer1.Location.X, (Me.Size.Height - 30) * 2 / 3)
                VideoSourcePlayer8.Location = New Point(VideoSourcePlayer2.Location.X, VideoSourcePlayer7.Location.Y)
                VideoSourcePlayer9.Location = New Point(VideoSourcePlayer3.Location.X, VideoSourcePlayer7.Location.Y)

            ' Only the first slot in setting mode gets its box at the origin at full size; the
            ' players and the other boxes stay parked.
            Case 10 'トリミングモニタ用フル画面
                If Form1.infoMultiDisp_Tmp(0).setting Then
                    pbxImgTriming1.Location = New Point(0, 0)
                    pbxImgTriming1.Size = New Size(Me.Size.Width - 15, Me.Size.Height - 30)
                ElseIf Form1.infoMultiDisp_Tmp(1).setting Then
                    pbxImgTriming2.Location = New Point(0, 0)
                    pbxImgTriming2.Size = New Size(Me.Size.Width - 15, Me.Size.Height - 30)
                ElseIf Form1.infoMultiDisp_Tmp(2).setting Then
                    pbxImgTriming3.Location = New Point(0, 0)
                    pbxImgTriming3.Size = New Size(Me.Size.Width - 15, Me.Size.Height - 30)
                End If
            ' Any other number leaves sizePlayer as an empty Size, so for values below 10 every
            ' player and box is sized 0x0 and left parked.
            Case Else
        End Select

        ' Crop boxes take the cell size. setLocationPbxImg must run after the Select so that it
        ' copies the new player positions rather than the parked ones.
        If layoutNo < 10 Then
            pbxImgTriming1.Size = sizePlayer
            pbxImgTriming2.Size = sizePlayer
            pbxImgTriming3.Size = sizePlayer

            Call setLocationPbxImg()

        End If


        ' Layout 10 keeps the players' previous sizes, since they stay parked.
        If layoutNo < 10 Then
            VideoSourcePlayer1.Size = sizePlayer
            VideoSourcePlayer2.Size = sizePlayer
            VideoSourcePlayer3.Size = sizePlayer
            VideoSourcePlayer4.Size = sizePlayer
            VideoSourcePlayer5.Size = sizePlayer
            VideoSourcePlayer6.Size = sizePlayer
            VideoSourcePlayer7.Size = sizePlayer
            VideoSourcePlayer8.Size = sizePlayer
            VideoSourcePlayer9.Size = sizePlayer
        End If


    End Sub

    ''' <summary>
    ''' Starts each camera whose Form1 enable checkbox is both checked and enabled, setting its
    ''' infoCam flgStart first. Those flags choose which players the live loop refreshes, and they
    ''' keep that loop running.
    ''' </summary>
    Public Sub VideoSourcePlayer_Start()

        With Form1
            If .cbxCam1_Enable.Checked And .cbxCam1_Enable.Enabled Then
                .infoCam(0).flgStart = True
                VideoSourcePlayer1.Start()
            End If

            If .cbxCam2_Enable.Checked And .cbxCam2_Enable.Enabled Then
                .infoCam(1).flgStart = True
                VideoSourcePlayer2.Start()
            End If

            If .cbxCam3_Enable.Checked And .cbxCam3_Enable.Enabled Then
                .infoCam(2).flgStart = True
                VideoSourcePlayer3.Start()
            End If

            If .cbxCam4_Enable.Checked And .cbxCam4_Enable.Enabled Then
                .infoCam(3).flgStart = True
                VideoSourcePlayer4.Start()
            End If

            If .cbxCam5_Enable.Checked And .cbxCam5_Enable.Enabled Then
                .infoCam(4).flgStart = True
                VideoSourcePlayer5.Start()
            End If

            If .cbxCam6_Enable.Checked And .cbxCam6_Enable.Enabled Then
                .infoCam(5).flgStart = True
                VideoSourcePlayer6.Start()
            End If

            If .cbxCam7_Enable.Checked And .cbxCam7_Enable.Enabled Then
                .infoCam(6).flgStart = True
                VideoSourcePlayer7.Start()
            End If

            If .cbxCam8_Enable.Checked And .cbxCam8_Enable.Enabled Then
                .infoCam(7).flgStart = True
                VideoSourcePlayer8.Start()
            End If

            If .cbxCam9_Enable.Checked And .cbxCam9_Enable.Enabled Then
                .infoCam(8).flgStart = True
                VideoSourcePlayer9.Start()
            End If
        End With

    End Sub

    ''' <summary>
    ''' Clearing every flgStart makes the Loop While test in exeCamMain_Start fail at the end of its
    ''' current pass. The players are then stopped, and any exception from these steps is dropped.
    ''' </summary>
    Public Sub VideoSourcePlayer_Stop()
        Try
            With Form1
                Dim chNo As Short
                '強制終了
                For chNo = 0 To 8
                    .infoCam(chNo).flgStart = False
                Next
            End With

            VideoSourcePlayer1.Stop()
            VideoSourcePlayer2.Stop()
            VideoSourcePlayer3.Stop()
            VideoSourcePlayer4.Stop()
            VideoSourcePlayer5.Stop()
            VideoSourcePlayer6.Stop()
            VideoSourcePlayer7.Stop()
            VideoSourcePlayer8.Stop()
            VideoSourcePlayer9.Stop()

        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Moves the three crop boxes just past the form's right edge, out of view, without changing
    ''' their size.
    ''' </summary>
    Public Sub dispOffPbxImg()
        pbxImgTriming1.Location = New Point(Me.Width + 10, 0)
        pbxImgTriming2.Location = New Point(Me.Width + 10, 0)
        pbxImgTriming3.Location = New Point(Me.Width + 10, 0)
    End Sub

    ''' <summary>
    ''' Makes all three crop boxes visible wherever they are placed.
    ''' </summary>
    Public Sub debug_PbxImg()
        pbxImgTriming1.Visible = True
        pbxImgTriming2.Visible = True
        pbxImgTriming3.Visible = True
    End Sub

    ''' <summary>
    ''' Overlays each enabled crop box on the player cell named by its slot's dispNo, which counts
    ''' players from 1, so dispNo 3 puts the box at VideoSourcePlayer3. A dispNo of -1 sends the box
    ''' to the parking point, and a value with no matching case leaves the box where it was. Only
    ''' the first box is brought in front of the players.
    ''' </summary>
    Public Sub setLocationPbxImg()
        Application.DoEvents()

        If Form1.infoMultiDisp_Tmp(0).enable Then
            Select Case Form1.infoMultiDisp_Tmp(0).dispNo
                Case 1
                    pbxImgTriming1.Location = VideoSourcePlayer1.Location
                Case 2
                    pbxImgTriming1.Location = VideoSourcePlayer2.Location
                Case 3
                    pbxImgTriming1.Location = VideoSourcePlayer3.Location

                Case 4
                    pbxImgTriming1.Location = VideoSourcePlayer4.Location
                Case 5
                    pbxImgTriming1.Location = VideoSourcePlayer5.Location
                Case 6
                    pbxImgTriming1.Location = VideoSourcePlayer6.Location

                Case 7
                    pbxImgTriming1.Location = VideoSourcePlayer7.Location
                Case 8
                    pbxImgTriming1.Location = VideoSourcePlayer8.Location
                Case 9
                    pbxImgTriming1.Location = VideoSourcePlayer9.Location
                Case -1
                    pbxImgTriming1.Location = posDispOff
            End Select
            pbxImgTriming1.BringToFront()
        End If

        Application.DoEvents()
        If Form1.infoMultiDisp_Tmp(1).enable Then
            Select Case Form1.infoMultiDisp_Tmp(1).dispNo
                Case 1
                    pbxImgTriming2.Location = VideoSourcePlayer1.Location
                Case 2
                    pbxImgTriming2.Location = VideoSourcePlayer2.Location
                Case 3
                    pbxImgTriming2.Location = VideoSourcePlayer3.Location

                Case 4
                    pbxImgTriming2.Location = VideoSourcePlayer4.Location
                Case 5
                    pbxImgTriming2.Location = VideoSourcePlayer5.Location
                Case 6
                    pbxImgTriming2.Location = VideoSourcePlayer6.Location

                Case 7
                    pbxImgTriming2.Location = VideoSourcePlayer7.Location
                Case 8
                    pbxImgTriming2.Location = VideoSourcePlayer8.Location
                Case 9
                    pbxImgTriming2.Location = VideoSourcePlayer9.Location
                Case -1
                    pbxImgTriming2.Location = posDispOff
            End Select
        End If
        If Form1.infoMultiDisp_Tmp(2).enable Then
            Select Case Form1.infoMultiDisp_Tmp(2).dispNo
                Case 0
                Case 1
                    pbxImgTriming3.Location = VideoSourcePlayer1.Location
                Case 2
                    pbxImgTriming3.Location = VideoSourcePlayer2.Location
                Case 3
                    pbxImgTriming3.Location = VideoSourcePlayer3.Location

                Case 4
                    pbxImgTriming3.Location = VideoSourcePlayer4.Location
                Case 5
                    pbxImgTriming3.Location = VideoSourcePlayer5.Location
                Case 6
                    pbxImgTriming3.Location = VideoSourcePlayer6.Location

                Case 7
                    pbxImgTriming3.Location = VideoSourcePlayer7.Location
                Case 8
                    pbxImgTriming3.Location = VideoSourcePlayer8.Location
                Case 9
                    pbxImgTriming3.Location = VideoSourcePlayer9.Location
                Case -1
                    pbxImgTriming3.Location = posDispOff

            End Select
        End If

    End Sub

    ''' <summary>
    ''' Parks all nine players and all three crop boxes at one shared point, then moves the player
    ''' with the given zero-based index to the origin at the form's full size. An index outside 0 to
    ''' 8 leaves all of them parked, and setLayout restores the cell sizes when the grid returns.
    ''' </summary>
    Private Sub setFullSize(VideoSourcePlayer_No As Short)
        Dim posAll As Point
        posAll.Y = Me.Size.Width + 20
        posAll.X = 0
        VideoSourcePlayer1.Location = posAll
        VideoSourcePlayer2.Location = posAll
        VideoSourcePlayer3.Location = posAll
        VideoSourcePlayer4.Location = posAll
        VideoSourcePlayer5.Location = posAll
        VideoSourcePlayer6.Location = posAll
        VideoSourcePlayer7.Location = posAll
        VideoSourcePlayer8.Location = posAll
        VideoSourcePlayer9.Location = posAll
        pbxImgTriming1.Location = posAll
        pbxImgTriming2.Location = posAll
        pbxImgTriming3.Location = posAll

        Select Case VideoSourcePlayer_No
            Case 0
                VideoSourcePlayer1.Location = New Point(0, 0)
                VideoSourcePlayer1.Size = Me.Size
            Case 1
                VideoSourcePlayer2.Location = New Point(0, 0)
                VideoSourcePlayer2.Size = Me.Size
            Case 2
                VideoSourcePlayer3.Location = New Point(0, 0)
                VideoSourcePlayer3.Size = Me.Size
            Case 3
                VideoSourcePlayer4.Location = New Point(0, 0)
                VideoSourcePlayer4.Size = Me.Size
            Case 4
                VideoSourcePlayer5.Location = New Point(0, 0)
                VideoSourcePlayer5.Size = Me.Size
            Case 5
                VideoSourcePlayer6.Location = New Point(0, 0)
                VideoSourcePlayer6.Size = Me.Size
            Case 6
                VideoSourcePlayer7.Location = New Point(0, 0)
                VideoSourcePlayer7.Size = Me.Size
            Case 7
                VideoSourcePlayer8.Location = New Point(0, 0)
                VideoSourcePlayer8.Size = Me.Size
            Case 8
                VideoSourcePlayer9.Location = New Point(0, 0)
                VideoSourcePlayer9.Size = Me.Size
            Case Else
        End Select
    End Sub


    ''' <summary>
    ''' Escape restores the grid unless the trimming monitor is on, where layout 10 holds the view.
    ''' The handler is wired to the form and to every player, so the key works whichever of them has
    ''' focus.
    ''' </summary>
    Private Sub Form2_KeyDown(sender As Object, e As KeyEventArgs) Handles MyBase.KeyDown, VideoSourcePlayer1.KeyDown, VideoSourcePlayer2.KeyDown, VideoSourcePlayer3.KeyDown, VideoSourcePlayer4.KeyDown, VideoSourcePlayer5.KeyDown, VideoSourcePlayer6.KeyDown, VideoSourcePlayer7.KeyDown, VideoSourcePlayer8.KeyDown, VideoSourcePlayer9.KeyDown
        If Form1.flgMonitorTriming_Enable = False Then
            If e.KeyData = Keys.Escape Then
                Call setLayout()
            End If
        End If

    End Sub

    ''' <summary>
    ''' Used by Escape and by the player click handlers to return from full-size view to the grid
    ''' held in VideoSourcePlayerLayoutNo.
    ''' </summary>
    Private Sub setLayout()
        Dim layoutNo As Short
        If Form1.rbtn_1x1.Checked Then
            layoutNo = 0
        ElseIf Form1.rbtn_2x1.Checked Then
            layoutNo = 1
        ElseIf Form1.rbtn_2x2.Checked Then
            layoutNo = 2
        ElseIf Form1.rbtn_3x2.Checked Then
            layoutNo = 3
        ElseIf Form1.rbtn_3x3.Checked Then
            layoutNo = 4

        End If

        layoutNo = VideoSourcePlayerLayoutNo
        Call setLayout(layoutNo)

    End Sub

    ''' <summary>
    ''' A click on a player toggles between that player alone at full size and the grid. Each
    ''' handler passes its player's zero-based index, so VideoSourcePlayer1 passes 0. IsFullSize is
    ''' flipped after the call, so it records the view the click produced.
    ''' </summary>
    Private Sub VideoSourcePlayer1_Click(sender As Object, e As EventArgs) Handles VideoSourcePlayer1.Click
        If IsFullSize Then
            Call setLayout()
        Else
            Call setFullSize(0)
        End If
        IsFullSize = Not IsFullSize

    End Sub

    Private Sub VideoSourcePlayer2_Click(sender As Object, e As EventArgs) Handles VideoSourcePlayer2.Click
        If IsFullSize Then
            Call setLayout()
        Else
            Call setFullSize(1)
        End If
        IsFullSize = Not IsFullSize
    End Sub

    Private Sub VideoSourcePlayer3_Click(sender As Object, e As EventArgs) Handles VideoSourcePlayer3.Click
        If IsFullSize Then
            Call setLayout()
        Else
            Call setFullSize(2)
        End If
        IsFullSize = Not IsFullSize

    End Sub

    Private Sub VideoSourcePlayer4_Click(sender As Object, e As EventArgs) Handles VideoSourcePlayer4.Click
        If IsFullSize Then
            Call setLayout()
        Else
            Call setFullSize(3)
        End If
        IsFullSize = Not IsFullSize

    End Sub

    Private Sub VideoSourcePlayer5_Click(sender As Object, e As EventArgs) Handles VideoSourcePlayer5.Click
        If IsFullSize Then
            Call setLayout()
        Else
            Call setFullSize(4)
        End If
        IsFullSize = Not IsFullSize

    End Sub

    Private Sub VideoSourcePlayer6_Click(sender As Object, e As EventArgs) Handles VideoSourcePlayer6.Click
        If IsFullSize Then
            Call setLayout()
        Else
            Call setFullSize(5)
        End If
        IsFullSize = Not IsFullSize

    End Sub

    Private Sub VideoSourcePlayer7_Click(sender As Object, e As EventArgs) Handles VideoSourcePlayer7.Click
        If IsFullSize Then
            Call setLayout()
        Else
            Call setFullSize(6)
        End If
        IsFullSize = Not IsFullSize

    End Sub

    Private Sub VideoSourcePlayer8_Click(sender As Object, e As EventArgs) Handles VideoSourcePlayer8.Click
        If IsFullSize Then
            Call setLayout()
        Else
            Call setFullSize(7)
        End If
        IsFullSize = Not IsFullSize

    End Sub

    Private Sub VideoSourcePlayer9_Click(sender As Object, e As EventArgs) Handles VideoSourcePlayer9.Click
        If IsFullSize Then
            Call setLayout()
        Else
            Call setFullSize(8)
        End If
        IsFullSize = Not IsFullSize

    End Sub

    ''' <summary>
    ''' Every resize redoes the layout for the new form size: layout 10 while Form1's trimming
    ''' monitor flag is on, otherwise the stored grid.
    ''' </summary>
    Private Sub Form2_SizeChanged(sender As Object, e As EventArgs) Handles Me.SizeChanged
        Dim fm As Control = CType(sender, Control)
        Console.WriteLine("フォームのサイズが{0}x{1}に変更されました",
            fm.Width,
            fm.Height)

        If Form1.flgMonitorTriming_Enable Then
            setLayout(10)
        Else
            setLayout(VideoSourcePlayerLayoutNo)
        End If

    End Sub
    ''' <summary>
    ''' While the left button is held during a trimming drag, this records the cursor as the drag
    ''' end and puts a fresh copy of the slot's still frame in the box. It then draws the rectangle
    ''' in red on that copy and stores the rectangle in the slot for dispImg_Trimng and the live
    ''' crop.
    ''' </summary>
    Private Sub mouse_Move(sender As Object, e As EventArgs) Handles pbxImgTriming1.MouseMove, pbxImgTriming2.MouseMove, pbxImgTriming3.MouseMove
        Dim findPbx As Short
        If (Control.MouseButtons And Windows.Forms.MouseButtons.Left) = Windows.Forms.MouseButtons.Left Or (Control.MouseButtons And Windows.Forms.MouseButtons.Left) = Windows.Forms.MouseButtons.Left Then
            ' The first temporary slot in setting mode is edited; with none in that mode, findPbx
            ' stays 0.
            If Form1.infoMultiDisp_Tmp(0).setting Then
                findPbx = 0
            ElseIf Form1.infoMultiDisp_Tmp(1).setting Then
                findPbx = 1
            ElseIf Form1.infoMultiDisp_Tmp(2).setting Then
                findPbx = 2
            End If

            Try
                With Form1
                    ' Nothing is drawn unless the trimming monitor is on and mouse_Down has
                    ' started a drag that mouse_up has not yet ended.
                    If .flgMonitorTriming_Enable = False Then Exit Sub
                    If .flgMonitorWrite_Triming = False Then Exit Sub

                    Dim posMouseUp As Point
                    ' Cursor.Position is in screen coordinates; PointToClient turns it into
                    ' form-client coordinates, the same basis mouse_Down uses for the drag start.
                    posMouseUp = Cursor.Position
                    .infoMultiDisp_Tmp(findPbx).infoTriming.posMouseUp = Me.PointToClient(posMouseUp)

                    Dim g As Graphics
                    g = Nothing
                    ' The image shown now is kept so it can be released after the new clone
                    ' replaces it.
                    Dim drawnImg As Image = If(findPbx = 0, Me.pbxImgTriming1.Image, If(findPbx = 1, Me.pbxImgTriming2.Image, Me.pbxImgTriming3.Image))
                    If findPbx = 0 Then
                        Me.pbxImgTriming1.Image = .infoMultiDisp_Tmp(findPbx).infoTriming.ImgFilter_Original.Clone
                        g = Graphics.FromImage(Me.pbxImgTriming1.Image)
                    ElseIf findPbx = 1 Then
                        Me.pbxImgTriming2.Image = .infoMultiDisp_Tmp(findPbx).infoTriming.ImgFilter_Original.Clone
                        g = Graphics.FromImage(Me.pbxImgTriming2.Image)
                    ElseIf findPbx = 2 Then
                        Me.pbxImgTriming3.Image = .infoMultiDisp_Tmp(findPbx).infoTriming.ImgFilter_Original.Clone
                        g = Graphics.FromImage(Me.pbxImgTriming3.Image)
                    End If
                    ' The copy drawn on the previous move is released; the original is kept.
                    If drawnImg IsNot .infoMultiDisp_Tmp(findPbx).infoTriming.ImgFilter_Original Then drawnImg?.Dispose()

                    ' calcOriginalPos returns the rectangle in still-frame pixels. The clone has
                    ' the still frame's size, so the rectangle is drawn in those same pixels and
                    ' StretchImage scales both onto the box together. Nothing is drawn or stored
                    ' when the drag has not moved.
                    Dim pen_Solid As New Pen(Color.Red, 1)
                    Dim X, Y, Width, Height As Short
                    With .infoMultiDisp_Tmp(findPbx).infoTriming
                        If calcOriginalPos(X, Y, Width, Height) Then
                            g.DrawRectangle(pen_Solid, X, Y, Width, Height)

                            .X = X
                            .Y = Y
                            .Width = Width
                            .Height = Height

                            .X = X
                            .Y = Y
                            .Width = Width
                            .Height = Height
                        End If
                    End With
                    pen_Solid.Dispose()

                    g.Dispose()

                    ' Repaints so the new drawing shows during the drag. Any exception in this
                    ' block is dropped, and the next move tries again.
                    Me.Refresh()
                End With
            Catch ex As Exception

            End Try

        End If
    End Sub
    ''' <summary>
    ''' Ends the drag; posMouseUp keeps the last position recorded by mouse_Move.
    ''' </summary>
    Private Sub mouse_up(sender As Object, e As EventArgs) Handles pbxImgTriming1.MouseUp, pbxImgTriming2.MouseUp, pbxImgTriming3.MouseUp
        With Form1
            If .flgMonitorTriming_Enable Then
                .flgMonitorWrite_Triming = False
            End If
        End With
    End Sub

    ''' <summary>
    ''' Starts a drag on the crop box of the first slot in setting mode. The cursor, in form-client
    ''' coordinates, becomes the drag start, and the write flag lets mouse_Move draw.
    ''' </summary>
    Private Sub mouse_Down(sender As Object, e As EventArgs) Handles pbxImgTriming1.MouseDown, pbxImgTriming2.MouseDown, pbxImgTriming3.MouseDown
        Dim findPbx As Short
        Call getInfoMultiDisp()

        If Form1.infoMultiDisp_Tmp(0).setting Then
            findPbx = 0
        ElseIf Form1.infoMultiDisp_Tmp(1).setting Then
            findPbx = 1
        ElseIf Form1.infoMultiDisp_Tmp(2).setting Then
            findPbx = 2
        End If


        Dim pos As Point
        pos = Cursor.Position
        With Form1
            .infoMultiDisp_Tmp(findPbx).infoTriming.posMouseDown = Me.PointToClient(pos)
            .flgMonitorWrite_Triming = True
        End With

    End Sub

    ''' <summary>
    ''' Turns the drag start and end into a rectangle in still-frame pixels and returns True, or
    ''' returns False with all four outputs 0 when both points match. Corners are ordered with the
    ''' smaller coordinate and the absolute difference, then scaled. Example: down (100,50) and up
    ''' (40,150) give X 40, Y 50, Width 60, Height 100. With a 1920x1080 still in a 960x540 box both
    ''' factors are 2, giving 80, 100, 120 and 200.
    ''' </summary>
    Public Function calcOriginalPos(ByRef X As Short, ByRef Y As Short, ByRef Width As Short, ByRef Height As Short)
        Call getInfoMultiDisp()
        Dim chNo As Short
        If Form1.infoMultiDisp_Tmp(0).setting Then
            chNo = 0
        ElseIf Form1.infoMultiDisp_Tmp(1).setting Then
            chNo = 1
        ElseIf Form1.infoMultiDisp_Tmp(2).setting Then
            chNo = 2
        End If

        ' The points are form-client coordinates used as box coordinates; the two match while
        ' layout 10 holds the box at the form origin.
        With Form1.infoMultiDisp_Tmp(chNo).infoTriming
            If .posMouseDown.X = .posMouseUp.X And .posMouseDown.Y = .posMouseUp.Y Then
                X = 0
                Y = 0
                Width = 0
                Height = 0
                Return False
            End If

            If .posMouseDown.X < .posMouseUp.X Then
                X = .posMouseDown.X
            Else
                X = .posMouseUp.X
            End If
            If .posMouseDown.Y < .posMouseUp.Y Then
                Y = .posMouseDown.Y
            Else
                Y = .posMouseUp.Y
            End If

            Width = Math.Abs(.posMouseDown.X - .posMouseUp.X)
            Height = Math.Abs(.posMouseDown.Y - .posMouseUp.Y)


            ' The zoom factors are Single, and assigning the products back to Short rounds them to
            ' whole pixels.
            Dim Zoom_Width, Zoom_Height As Single
            If chNo = 0 Then
                Zoom_Width = .ImgFilter_Original.Width / pbxImgTriming1.Width
                Zoom_Height = .ImgFilter_Original.Height / pbxImgTriming1.Height
            ElseIf chNo = 1 Then
                Zoom_Width = .ImgFilter_Original.Width / pbxImgTriming2.Width
                Zoom_Height = .ImgFilter_Original.Height / pbxImgTriming2.Height
            ElseIf chNo = 2 Then
                Zoom_Width = .ImgFilter_Original.Width / pbxImgTriming3.Width
                Zoom_Height = .ImgFilter_Original.Height / pbxImgTriming3.Height
            End If


            X = X * Zoom_Width
            Y = Y * Zoom_Height
            Width = Width * Zoom_Width
            Height = Height * Zoom_Height

            Return True
        End With
    End Function

    ''' <summary>
    ''' Cuts the stored rectangle out of the still frame of the slot in setting mode and shows the
    ''' crop in that slot's box. Bitmap.Clone throws when the rectangle is empty or outside the
    ''' frame; the exception is dropped and the box keeps its image. This method sets the shared
    ''' chNo field, not a local variable.
    ''' </summary>
    Public Sub dispImg_Trimng()
        Call getInfoMultiDisp()
        If Form1.infoMultiDisp_Tmp(0).setting Then
            chNo = 0
        ElseIf Form1.infoMultiDisp_Tmp(1).setting Then
            chNo = 1
        ElseIf Form1.infoMultiDisp_Tmp(2).setting Then
            chNo = 2
        End If

        Try

            With Form1.infoMultiDisp_Tmp(chNo).infoTriming
                Dim bmp As Bitmap
                bmp = .ImgFilter_Original

                Dim bmp2 As Bitmap
                Dim rect As Rectangle
                rect = New Rectangle(.X, .Y, .Width, .Height)
                bmp2 = bmp.Clone(rect, bmp.PixelFormat)
                ' The crop goes to the slot in setting mode; the original stays for later drags.
                If chNo = 0 Then
                    pbxImgTriming1.Image = bmp2
                ElseIf chNo = 1 Then
                    pbxImgTriming2.Image = bmp2
                ElseIf chNo = 2 Then
                    pbxImgTriming3.Image = bmp2
                End If

            End With

        Catch ex As Exception

        End Try

    End Sub

    ''' <summary>
    ''' Returns the index of the first temporary slot in setting mode and copies its camNo and
    ''' dispNo into the form's fields. With no slot in setting mode, chNo keeps its previous value
    ''' and the fields are read from that slot.
    ''' </summary>
    Public Function getInfoMultiDisp() As Short
        With Form1
            If .infoMultiDisp_Tmp(0).setting Then
                chNo = 0
            ElseIf .infoMultiDisp_Tmp(1).setting Then
                chNo = 1
            ElseIf .infoMultiDisp_Tmp(2).setting Then
                chNo = 2
            End If

            camNo = .infoMultiDisp_Tmp(chNo).camNo
            dispNo = .infoMultiDisp_Tmp(chNo).dispNo

        End With

        Return chNo

    End Function


    ''' <summary>
    ''' Runs live capture on the calling thread until no camera's flgStart is set or
    ''' flgBusy_CamMain_Start is reset. Each pass either processes window messages or refreshes the
    ''' running players. It then hands each player to Form1.exeCam_SaveFile, updates the three live
    ''' crops, counts saved frames, and waits out the rest of the frame period set by nudCam_fs.
    ''' </summary>
    Public Sub exeCamMain_Start()

        ' A call made while a loop is already running returns at once, for example a call from an
        ' event handled inside the loop's DoEvents.
        If flgBusy_CamMain_Start Then
            Exit Sub
        End If
        flgBusy_CamMain_Start = True


        Dim sw_totalTime As New Stopwatch
        sw_totalTime.Start()

        Dim sw_Disp As New Stopwatch
        Dim chNo As Short
        Dim flgFirst As Boolean = False


        With Form1

            Call VideoSourcePlayer_Start()

            ' Reports a start that took longer than 5000 ms.
            If 5000 < sw_totalTime.ElapsedMilliseconds Then
                .lblMes_GatImg.Text = "起動 TimeOut " & sw_totalTime.ElapsedMilliseconds
            End If


            ' Each camera's flgEnable mirrors whether its enable checkbox is enabled. The layout,
            ' enable and save controls are then locked for the session.
            .infoCam(0).flgEnable = .cbxCam1_Enable.Enabled
            .infoCam(1).flgEnable = .cbxCam2_Enable.Enabled
            .infoCam(2).flgEnable = .cbxCam3_Enable.Enabled
            .infoCam(3).flgEnable = .cbxCam4_Enable.Enabled
            .infoCam(4).flgEnable = .cbxCam5_Enable.Enabled
            .infoCam(5).flgEnable = .cbxCam6_Enable.Enabled
            .infoCam(6).flgEnable = .cbxCam7_Enable.Enabled
            .infoCam(7).flgEnable = .cbxCam8_Enable.Enabled
            .infoCam(8).flgEnable = .cbxCam9_Enable.Enabled

            Call .btnCamLayout_Enable(False)
            Call .cbxCam_Enable(False)
            Call .cbxSaveImg_Enable(False)
            ' Set here, flgFirst keeps the frame-rate label grey on the first pass.
            flgFirst = True

            VideoSourcePlayer1.VideoSource = .infoVideoSource_Live(0)
            VideoSourcePlayer2.VideoSource = .infoVideoSource_Live(1)
            VideoSourcePlayer3.VideoSource = .infoVideoSource_Live(2)
            VideoSourcePlayer4.VideoSource = .infoVideoSource_Live(3)
            VideoSourcePlayer5.VideoSource = .infoVideoSource_Live(4)
            VideoSourcePlayer6.VideoSource = .infoVideoSource_Live(5)
            VideoSourcePlayer7.VideoSource = .infoVideoSource_Live(6)
            VideoSourcePlayer8.VideoSource = .infoVideoSource_Live(7)
            VideoSourcePlayer9.VideoSource = .infoVideoSource_Live(8)


            ' Crop boxes are placed over their player cells before the loop starts.
            Call setLocationPbxImg()


            Dim timeDateSt, timeDateEd As Date
            Dim numDrawing As Integer
            Dim rect As Rectangle

            rect = New Rectangle()

            sw_Disp.Start()


            Do
                ' sw_totalTime is restarted on every pass and measures that pass for pacing.
                timeDateSt = DateTime.Now

                sw_totalTime.Reset()
                sw_totalTime.Start()


                numDrawing = 0
                ' The label turns red when the previous pass had no spare time before its frame
                ' deadline, which is when flgFirst was cleared at the end of that pass.
                If flgFirst Then
                    .lblCam_fs.BackColor = System.Drawing.SystemColors.ControlDark
                Else
                    .lblCam_fs.BackColor = Color.Red
                End If


                ' About every 300 ms a pass processes window messages instead of refreshing the
                ' players. That is the only point where clicks, key presses, close requests and
                ' stop buttons can run.
                If 300 < sw_Disp.ElapsedMilliseconds Then
                    Try
                        'この関数を通らない限り、スレッドは止められない。
                        Application.DoEvents()
                        If Not flgBusy_CamMain_Start Then Exit Do
                    Catch ex As Exception
                        .lblMes_GatImg.Text = "再描画失敗"
                    End Try
                    sw_Disp.Reset()
                    sw_Disp.Start()

                Else
                    ' Otherwise each running player is repainted; index 0 maps to
                    ' VideoSourcePlayer1 and index 8 to VideoSourcePlayer9.
                    For chNo = 0 To 8
                        If .infoCam(chNo).flgStart Then
                            Select Case chNo
                                Case 0
                                    VideoSourcePlayer1.Refresh()
                                Case 1
                                    VideoSourcePlayer2.Refresh()
                                Case 2
                                    VideoSourcePlayer3.Refresh()
                                Case 3
                                    VideoSourcePlayer4.Refresh()
                                Case 4
                                    VideoSourcePlayer5.Refresh()
                                Case 5
                                    VideoSourcePlayer6.Refresh()
                                Case 6
                                    VideoSourcePlayer7.Refresh()
                                Case 7
                                    VideoSourcePlayer8.Refresh()
                                Case 8
                                    VideoSourcePlayer9.Refresh()
                            End Select
                        End If
                    Next
                End If

                ' Each camera index is passed with its player and its save checkbox. The busy flag
                ' is checked between cameras, so once it is cleared no further camera is handled
                ' in the pass.
                Call .exeCam_SaveFile(0, VideoSourcePlayer1, .cbxSaveImg1.Checked)


                If Not flgBusy_CamMain_Start Then Exit Do
                Call .exeCam_SaveFile(1, VideoSourcePlayer2, .cbxSaveImg2.Checked)


                If Not flgBusy_CamMain_Start Then Exit Do
                Call .exeCam_SaveFile(2, VideoSourcePlayer3, .cbxSaveImg3.Checked)


                If Not flgBusy_CamMain_Start Then Exit Do
                Call .exeCam_SaveFile(3, VideoSourcePlayer4, .cbxSaveImg4.Checked)


                If Not flgBusy_CamMain_Start Then Exit Do
                Call .exeCam_SaveFile(4, VideoSourcePlayer5, .cbxSaveImg5.Checked)


                If Not flgBusy_CamMain_Start Then Exit Do
                Call .exeCam_SaveFile(5, VideoSourcePlayer6, .cbxSaveImg6.Checked)


                If Not flgBusy_CamMain_Start Then Exit Do
                Call .exeCam_SaveFile(6, VideoSourcePlayer7, .cbxSaveImg7.Checked)


                If Not flgBusy_CamMain_Start Then Exit Do
                Call .exeCam_SaveFile(7, VideoSourcePlayer8, .cbxSaveImg8.Checked)


                If Not flgBusy_CamMain_Start Then Exit Do
                Call .exeCam_SaveFile(8, VideoSourcePlayer9, .cbxSaveImg9.Checked)


                If Not flgBusy_CamMain_Start Then Exit Do
                ' The live crop uses infoMultiDisp, not the temporary slots the mouse edits. It
                ' runs only for a slot that is enabled and not in setting mode.
                If .infoMultiDisp(0).enable And .infoMultiDisp(0).setting = False Then

                    With .infoMultiDisp(0).infoTriming
                        ' Both drag points at the same spot with X 0, as when no drag has been
                        ' recorded, means no area is set and nothing is cropped.
                        If .posMouseUp.X = .posMouseDown.X And .posMouseUp.Y = .posMouseDown.Y And .posMouseUp.X = 0 Then

                        Else
                            'マウス操作により手動で範囲選択した場合の制御
                            Select Case ToolHiSpeedCam.Form1.infoMultiDisp(0).camNo
                                ' camNo counts players from 1, so camNo 1 reads
                                ' VideoSourcePlayer1.
                                Case 1
                                    bmpOrg = VideoSourcePlayer1.GetCurrentVideoFrame()
                                Case 2
                                    bmpOrg = VideoSourcePlayer2.GetCurrentVideoFrame()
                                Case 3
                                    bmpOrg = VideoSourcePlayer3.GetCurrentVideoFrame()
                                Case 4
                                    bmpOrg = VideoSourcePlayer4.GetCurrentVideoFrame()
                                Case 5
                                    bmpOrg = VideoSourcePlayer5.GetCurrentVideoFrame()
                                Case 6
                                    bmpOrg = VideoSourcePlayer6.GetCurrentVideoFrame()
                                Case 7
                                    bmpOrg = VideoSourcePlayer7.GetCurrentVideoFrame()
                                Case 8
                                    bmpOrg = VideoSourcePlayer8.GetCurrentVideoFrame()
                                Case 9
                                    bmpOrg = VideoSourcePlayer9.GetCurrentVideoFrame()
                            End Select
                            Try
                                ' The rectangle is in source-frame pixels, as computed by
                                ' calcOriginalPos. Bitmap.Clone throws when the rectangle falls
                                ' outside the frame, and the Catch then releases the grabbed
                                ' frame and leaves the previous crop on screen.
                                rect = New Rectangle(.X, .Y, .Width, .Height)
                                bmpNew = bmpOrg.Clone(rect, bmpOrg.PixelFormat)
                                Dim shownCrop As Image = pbxImgTriming1.Image
                                pbxImgTriming1.Image = bmpNew
                                ' The crop shown before is released; the still frames kept for setting
                                ' the area are not.
                                If shownCrop IsNot .ImgFilter_Original And shownCrop IsNot Form1.infoMultiDisp_Tmp(0).infoTriming.ImgFilter_Original Then shownCrop?.Dispose()
                                ' The grabbed frame is released once the crop is taken; the crop
                                ' now belongs to the box.
                                bmpOrg.Dispose()

                            Catch ex As Exception
                                bmpOrg?.Dispose()
                            End Try
                        End If
                    End With

                End If

                ' The same crop steps run for the second slot and its box.
                If .infoMultiDisp(1).enable And .infoMultiDisp(1).setting = False Then
                    With .infoMultiDisp(1).infoTriming
                        If .posMouseUp.X = .posMouseDown.X And .posMouseUp.Y = .posMouseDown.Y And .posMouseUp.X = 0 Then

                        Else
                            'マウス操作により手動で範囲選択した場合の制御
                            Select Case ToolHiSpeedCam.Form1.infoMultiDisp(1).camNo
                                Case 1
                                    bmpOrg = VideoSourcePlayer1.GetCurrentVideoFrame()
                                Case 2
                                    bmpOrg = VideoSourcePlayer2.GetCurrentVideoFrame()
                                Case 3
                                    bmpOrg = VideoSourcePlayer3.GetCurrentVideoFrame()
                                Case 4
                                    bmpOrg = VideoSourcePlayer4.GetCurrentVideoFrame()
                                Case 5
                                    bmpOrg = VideoSourcePlayer5.GetCurrentVideoFrame()
                                Case 6
                                    bmpOrg = VideoSourcePlayer6.GetCurrentVideoFrame()
                                Case 7
                                    bmpOrg = VideoSourcePlayer7.GetCurrentVideoFrame()
                                Case 8
                                    bmpOrg = VideoSourcePlayer8.GetCurrentVideoFrame()
                                Case 9
                                    bmpOrg = VideoSourcePlayer9.GetCurrentVideoFrame()
                            End Select
                            Try
                                rect = New Rectangle(.X, .Y, .Width, .Height)
                                bmpNew = bmpOrg.Clone(rect, bmpOrg.PixelFormat)
                                Dim shownCrop As Image = pbxImgTriming2.Image
                                pbxImgTriming2.Image = bmpNew
                                If shownCrop IsNot .ImgFilter_Original And shownCrop IsNot Form1.infoMultiDisp_Tmp(1).infoTriming.ImgFilter_Original Then shownCrop?.Dispose()
                                bmpOrg.Dispose()

                            Catch ex As Exception
                                bmpOrg?.Dispose()
                            End Try
                        End If
                    End With
                End If

                ' The same crop steps run for the third slot and its box.
                If .infoMultiDisp(2).enable And .infoMultiDisp(2).setting = False Then
                    With .infoMultiDisp(2).infoTriming
                        If .posMouseUp.X = .posMouseDown.X And .posMouseUp.Y = .posMouseDown.Y And .posMouseUp.X = 0 Then

                        Else
                            Select Case Form1.infoMultiDisp(2).camNo
                                Case 1
                                    bmpOrg = VideoSourcePlayer1.GetCurrentVideoFrame()
                                Case 2
                                    bmpOrg = VideoSourcePlayer2.GetCurrentVideoFrame()
                                Case 3
                                    bmpOrg = VideoSourcePlayer3.GetCurrentVideoFrame()
                                Case 4
                                    bmpOrg = VideoSourcePlayer4.GetCurrentVideoFrame()
                                Case 5
                                    bmpOrg = VideoSourcePlayer5.GetCurrentVideoFrame()
                                Case 6
                                    bmpOrg = VideoSourcePlayer6.GetCurrentVideoFrame()
                                Case 7
                                    bmpOrg = VideoSourcePlayer7.GetCurrentVideoFrame()
                                Case 8
                                    bmpOrg = VideoSourcePlayer8.GetCurrentVideoFrame()
                                Case 9
                                    bmpOrg = VideoSourcePlayer9.GetCurrentVideoFrame()
                            End Select
                            Try

                                rect = New Rectangle(.X, .Y, .Width, .Height)
                                bmpNew = bmpOrg.Clone(rect, bmpOrg.PixelFormat)
                                Dim shownCrop As Image = pbxImgTriming3.Image
                                pbxImgTriming3.Image = bmpNew
                                If shownCrop IsNot .ImgFilter_Original And shownCrop IsNot Form1.infoMultiDisp_Tmp(2).infoTriming.ImgFilter_Original Then shownCrop?.Dispose()
                                bmpOrg.Dispose()

                            Catch ex As Exception
                                bmpOrg?.Dispose()
                            End Try
                        End If
                    End With
                End If

                ' Time spent in the pass up to here, before any waiting.
                .lblCamExeTime_1.Text = sw_totalTime.ElapsedMilliseconds

                ' While a save run is active, each pass counts as one saved frame. Reaching
                ' saveFileNum ends the run, clamps the count to the target, and unlocks the
                ' frame-rate and count inputs.
                If .InfoSaveFile.start Then
                    .InfoSaveFile.saveFileNum_CountUp += 1


                    .lblMes_GatImg.Text = "撮影枚数： " & .InfoSaveFile.saveFileNum_CountUp
                    If .InfoSaveFile.saveFileNum <= .InfoSaveFile.saveFileNum_CountUp Then
                        .InfoSaveFile.start = False
                        .btnSaveImg.BackColor = System.Drawing.SystemColors.Control
                        .InfoSaveFile.saveFileNum_CountUp = .InfoSaveFile.saveFileNum

                        .nudCam_fs.Enabled = True
                        .numSaveImgFileNum.Enabled = True
                    End If
                End If

                Dim past_Millseconds_Rcv As Integer
                ' Frame period in ms minus the elapsed time, less 5 ms left for the spin below. At
                ' 30 frames per second with 10 ms used, 1000/30 - 10 - 5 = 18.3, stored as 18, so
                ' the thread sleeps 18 ms. A pass already past its period gives a negative value
                ' and no sleep.
                past_Millseconds_Rcv = 1000 / .nudCam_fs.Value - sw_totalTime.ElapsedMilliseconds - 5
                If 0 < past_Millseconds_Rcv Then
                    Threading.Thread.Sleep(past_Millseconds_Rcv)
                End If

                ' Spins until the full period has elapsed. numDrawing counts the turns, and
                ' because the body runs at least once it is 1 when the deadline had already
                ' passed.
                Do
                    numDrawing += 1
                    timeDateEd = DateTime.Now()
                    ts = timeDateEd - timeDateSt
                Loop While 1000 / .nudCam_fs.Value > sw_totalTime.ElapsedMilliseconds

                Dim sleep_Millseconds As Integer = 1000 / .nudCam_fs.Value
                sw_totalTime.Stop()
                .lblCamExeTime_total.Text = sw_totalTime.ElapsedMilliseconds
                ' More than one spin turn means the pass finished early, so the label stays grey
                ' on the next pass; a single turn means the pass overran and the label turns red.
                If 1 < numDrawing Then
                    flgFirst = True
                Else

                    flgFirst = False
                End If
                sw_totalTime.Reset()
            Loop While .infoCam(0).flgStart Or .infoCam(1).flgStart Or .infoCam(2).flgStart Or .infoCam(3).flgStart Or .infoCam(4).flgStart Or .infoCam(5).flgStart Or .infoCam(6).flgStart Or .infoCam(7).flgStart Or .infoCam(8).flgStart


            ' Clearing the busy flag lets a later call start a new loop.
            flgBusy_CamMain_Start = False


        End With
    End Sub


End Class
