''' <summary>
''' Lets the user drag a rectangle over a full-screen, stretched camera image to choose a trimming
''' region. The region is stored in the Form1.trimingFilter_cam entry selected by
''' Form1.nudCamFolderNo. mouse_Down records the start point and sets Form1.flgWrite_Triming. Each
''' mouse_Move then redraws a red rectangle on a fresh clone of ImgFilter_Original and saves the
''' region in original-image pixels via calcOriginalPos. mouse_up clears the flag. dispImg_Trimng
''' later crops the original to the saved region and shows the result.
''' </summary>
Public Class Form3
    Structure _GetPixcel
        Public posMouseDown As Point
        Public ImgFilter_Original As Image
    End Structure
    Public getPixcel_cam(8) As _GetPixcel
    Public getPixcel_Enable As Boolean = False

    Private Sub Form3_Closing(sender As Object, e As System.ComponentModel.CancelEventArgs) Handles Me.Closing
        ' Closing releases Form1.img_Form3 as well as this form's picture box.
        Form1.img_Form3.Dispose()
        pbxImgTriming.Dispose()
    End Sub
    Private Sub Form3_Load(sender As Object, e As EventArgs) Handles Me.Load
        Dim i As Int16
        Dim Height As Integer
        Dim Width As Integer

        Me.Text = "動画作成用" & "　トリミング"

        Me.MaximizeBox = False
        Me.MinimizeBox = False

        ' The picture box fills the screen and stretches the image, so screen points differ from
        ' image pixels; calcOriginalPos rescales them.
        Height = Screen.PrimaryScreen.Bounds.Height
        Width = Screen.PrimaryScreen.Bounds.Width
        Me.Size = New Size(Width, Height)

        Me.pbxImgTriming.Location = New Point(0, 0)
        Me.pbxImgTriming.Size = New Size(Width, Height)
        pbxImgTriming.SizeMode = PictureBoxSizeMode.StretchImage

        With Form1
            ' Every camera entry starts with equal down and up points, so calcOriginalPos returns
            ' False and nothing is drawn until a real drag.
            For i = 0 To .trimingFilter_cam.Length - 1
                .trimingFilter_cam(i).posMouseDown = New Point(0, 0)
                .trimingFilter_cam(i).posMouseUp = New Point(0, 0)

            Next
        End With

    End Sub

    Private Sub form_SizeChanged(ByVal sender As Object, _
     ByVal e As System.EventArgs) Handles Me.SizeChanged

        Dim ctl As Control = DirectCast(sender, Control)
        Console.WriteLine("フォームのサイズが{0}x{1}に変更されました", _
            ctl.Width, ctl.Height)

        ' Keeping the box at the form size keeps the scale factors in calcOriginalPos in step with
        ' what is displayed.
        Me.pbxImgTriming.Size = New Size(Me.Size.Width, Me.Size.Height)

    End Sub

    Private Sub mouse_Move(ByVal sender As Object, ByVal e As System.EventArgs) Handles pbxImgTriming.MouseMove
        Try
            With Form1
                Dim pos As Point
                Dim g As Graphics
                Dim p As Pen
                Dim X, Y, Width, Height As Int16

                ' Drawing needs trimming enabled and a drag in progress; mouse_Down sets that flag
                ' and mouse_up clears it.
                If Not .flgTriming_Enable Then
                    Exit Sub
                End If
                If Not .flgWrite_Triming Then
                    Exit Sub
                End If
                pos = MousePosition
                ' The spin value is 1-based, so subtracting 1 gives the array index. The box sits
                ' at (0,0), so form client points equal box points.
                .trimingFilter_cam(Form1.nudCamFolderNo.Value - 1).posMouseUp = Me.PointToClient(pos)
                ' Drawing on a fresh copy each move keeps the original unmarked and shows only the
                ' current rectangle. The copy drawn on the previous move is released.
                Dim drawnImg As Image = pbxImgTriming.Image
                pbxImgTriming.Image = .trimingFilter_cam(Form1.nudCamFolderNo.Value - 1).ImgFilter_Original.Clone
                If drawnImg IsNot .trimingFilter_cam(Form1.nudCamFolderNo.Value - 1).ImgFilter_Original Then drawnImg?.Dispose()

                g = Graphics.FromImage(pbxImgTriming.Image)
                p = New Pen(Color.Red, 1)
                If calcOriginalPos(X, Y, Width, Height) Then
                    g.DrawRectangle(p, X, Y, Width, Height)
                    .trimingFilter_cam_tmp.X = X
                    .trimingFilter_cam_tmp.Y = Y
                    .trimingFilter_cam_tmp.Width = Width
                    .trimingFilter_cam_tmp.Height = Height

                    ' The same rectangle goes to the shared tmp entry and the current camera
                    ' entry; dispImg_Trimng crops with the latter.
                    .trimingFilter_cam(Form1.nudCamFolderNo.Value - 1).X = X
                    .trimingFilter_cam(Form1.nudCamFolderNo.Value - 1).Y = Y
                    .trimingFilter_cam(Form1.nudCamFolderNo.Value - 1).Width = Width
                    .trimingFilter_cam(Form1.nudCamFolderNo.Value - 1).Height = Height

                End If
                p.Dispose()
                g.Dispose()
                Me.Refresh()
            End With
        Catch ex As Exception
        End Try
    End Sub

    Private Sub mouse_up(sender As Object, e As System.EventArgs) Handles pbxImgTriming.MouseUp

        With Form1
            If Not .flgTriming_Enable Then
                Exit Sub
            End If

            ' The rectangle saved by the last move stays as the result.
            .flgWrite_Triming = False

        End With

    End Sub
    Private Sub mouse_Down(sender As Object, e As System.EventArgs) Handles pbxImgTriming.MouseDown
        Dim pos As Point

        pos = MousePosition
        With Form1
            ' Until the first move, posMouseUp still holds the previous drag's end point.
            .trimingFilter_cam(Form1.nudCamFolderNo.Value - 1).posMouseDown = Me.PointToClient(pos)
            .flgWrite_Triming = True
        End With
    End Sub

    ''' <summary>
    ''' Example: down (100,50), up (40,80) gives X=40, Y=50, W=60, H=30. With a 1920-pixel-wide
    ''' image in a 960-pixel box, scaleX is 2, so X=80 and W=120, rounded back into Int16.
    ''' </summary>
    Public Function calcOriginalPos(ByRef X As Int16, ByRef Y As Int16, ByRef Width As Int16, ByRef Height As Int16)

        With Form1.trimingFilter_cam(Form1.nudCamFolderNo.Value - 1)
            ' Only an exact click is rejected; a purely horizontal or vertical drag passes with a
            ' zero height or width.
            If (.posMouseDown.X = .posMouseUp.X) And (.posMouseDown.Y = .posMouseUp.Y) Then
                X = 0
                Y = 0
                Width = 0
                Height = 0
                Return False
            End If

            ' Taking the smaller coordinate yields the top-left corner whichever way the drag
            ' went.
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

            ' Original pixels per displayed pixel on each axis.
            Dim scaleX As Single = .ImgFilter_Original.Width / pbxImgTriming.Width
            Dim scaleY As Single = .ImgFilter_Original.Height / pbxImgTriming.Height

            X = X * scaleX
            Y = Y * scaleY
            Width = Width * scaleX
            Height = Height * scaleY

        End With
        Return True
    End Function
    Public Sub dispImg_Trimng()
        ' トリミング矩形を作成

        Try
            With Form1.trimingFilter_cam(Form1.nudCamFolderNo.Value - 1)

                Dim bmp As Bitmap = .ImgFilter_Original
                ' A rectangle reaching outside the bitmap makes Clone throw, and the Catch below
                ' ignores it.
                Dim rect As New Rectangle(.X, .Y, .Width, .Height)

                ' 画像のトリミング部分を抜き出す (dstも内部で作成される)
                Dim dst As Bitmap = bmp.Clone(rect, bmp.PixelFormat)

                Dim drawnImg As Image = pbxImgTriming.Image
                pbxImgTriming.Image = dst
                If drawnImg IsNot bmp Then drawnImg?.Dispose()
                ' After this the entry's original bitmap is disposed, so it must be replaced
                ' before any further drawing or cropping.
                bmp.Dispose()
            End With
        Catch ex As Exception

        End Try

    End Sub
End Class
