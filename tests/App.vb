Imports ToolHiSpeedCam.My

''' <summary>
''' The program as it starts: Form1's default instance shown in a fresh working folder, with a
''' number of stand-in cameras and no licence file, its messages answered.
''' </summary>
Class App
    Implements IDisposable

    Public ReadOnly Folder As String
    Public Messages As List(Of String)
    Private ReadOnly ownsFolder As Boolean

    Sub New(cameras As Integer, Optional prepare As Action(Of String) = Nothing, Optional folder As String = Nothing)
        ownsFolder = folder Is Nothing
        Me.Folder = If(folder, Path.Combine(Path.GetTempPath(), "hsc-" & Guid.NewGuid().ToString("N")))
        Directory.CreateDirectory(Me.Folder)
        If prepare IsNot Nothing Then prepare(Me.Folder)
        Environment.SetEnvironmentVariable("AFORGE_STUB_CAMERAS", cameras.ToString())
        Run(Sub()
                Directory.SetCurrentDirectory(Me.Folder)
                Messages = AnswerDialogs()
                F.Show()
                Pump(200)
                StopAnswering()
            End Sub)
    End Sub

    ReadOnly Property F As Form1
        Get
            Return OnUi(MyProject.Forms.Form1)
        End Get
    End Property

    ReadOnly Property F2 As Form2
        Get
            Return OnUi(MyProject.Forms.Form2)
        End Get
    End Property

    ReadOnly Property F3 As Form3
        Get
            Return OnUi(MyProject.Forms.Form3)
        End Get
    End Property

    ''' <summary>The state a passing licence check leaves: the toolbar as it was, and the rest of Form1_Load.</summary>
    Sub BehindLicence()
        Run(Sub()
                F.ToolStrip1.Enabled = True
                F.dispPnlNo = 0
                F.setDispPnl(F.dispPnlNo)
                CallPrivate(F, "dispCamInfo", 0S)
                F.clbxDeviceList.SetItemChecked(0, False)
                F.TopMost = True
                F.Timer1.Interval = 300
                F.Timer2.Interval = 3000
                If F.cbxDelFile_auto.Checked Then F.Timer2.Start() Else F.Timer2.Stop()
            End Sub)
    End Sub

    ''' <summary>Runs work on the UI thread with message boxes answered; returns their texts.</summary>
    Function Answered(work As Action, Optional answer As Action(Of Form) = Nothing) As List(Of String)
        Dim seen As List(Of String) = Nothing
        Run(Sub()
                seen = AnswerDialogs(answer)
                Try
                    work()
                    Pump(100)
                Finally
                    StopAnswering()
                End Try
            End Sub)
        Return seen
    End Function

    Sub Dispose() Implements IDisposable.Dispose
        Run(Sub()
                AnswerDialogs()
                Try
                    F.Close()
                Finally
                    StopAnswering()
                    F2.Dispose()
                    F3.Dispose()
                    F.Dispose()
                    Directory.SetCurrentDirectory(Path.GetTempPath())
                End Try
            End Sub)
        Try
            If ownsFolder Then Directory.Delete(Folder, True)
        Catch ex As IOException
        End Try
    End Sub
End Class

Module AppSteps
    ''' <summary>The program started, then taken behind the licence check.</summary>
    Function Started(cameras As Integer, Optional prepare As Action(Of String) = Nothing, Optional folder As String = Nothing) As App
        Dim app As New App(cameras, prepare, folder)
        app.BehindLicence()
        Return app
    End Function

    ''' <summary>Opens tile N's device dialog (btnCamNLayout) and chooses stand-in camera index.</summary>
    <Runtime.CompilerServices.Extension>
    Sub ChooseCamera(app As App, tile As Integer, index As Integer)
        app.Answered(Sub() Click(app.F, "btnCam" & tile & "Layout_Click"),
                     Sub(dialog)
                         CType(dialog.Controls("devicesList"), ListBox).SelectedIndex = index
                         CType(dialog.Controls("okButton"), Button).PerformClick()
                     End Sub)
    End Sub

    ''' <summary>
    ''' Clicks ライブ開始 and runs work from inside the live loop once frames flow; when until holds
    ''' (polled while the loop runs, 10 s at most) it clicks the button again to stop.
    ''' </summary>
    <Runtime.CompilerServices.Extension>
    Sub WhileLive(app As App, work As Action, Optional until As Func(Of Boolean) = Nothing)
        Dim failure As Exception = Nothing
        Dim clock As New Stopwatch
        Dim stopLive As Action = Sub()
                                     If app.F.btmCamLive.Text = "ライブ停止" Then Click(app.F, "btmCamLive_Click")
                                 End Sub
        Dim poll As Action = Nothing
        poll = Sub()
                   If until Is Nothing OrElse until() OrElse clock.ElapsedMilliseconds > 10000 Then
                       stopLive()
                   Else
                       After(100, poll)
                   End If
               End Sub
        Run(Sub()
                After(800, Sub()
                               Try
                                   work()
                                   clock.Start()
                                   poll()
                               Catch ex As Exception
                                   failure = ex
                                   stopLive()
                               End Try
                           End Sub)
                Click(app.F, "btmCamLive_Click")
            End Sub)
        If failure IsNot Nothing Then Throw New Exception(failure.Message, failure)
    End Sub
End Module

Module Files
    ''' <summary>Writes count 320x240 images img_001.. into folder: gray 100 with a white block at (100,80)-(200,160).</summary>
    Sub MakeImages(folder As String, count As Integer, format As Imaging.ImageFormat, ext As String)
        Directory.CreateDirectory(folder)
        For i = 1 To count
            Using bmp As New Bitmap(320, 240, Imaging.PixelFormat.Format24bppRgb)
                Using g = Graphics.FromImage(bmp)
                    g.Clear(Color.FromArgb(100, 100, 100))
                    g.FillRectangle(Brushes.White, 100, 80, 100, 80)
                End Using
                bmp.Save(Path.Combine(folder, String.Format("img_{0:000}.{1}", i, ext)), format)
            End Using
        Next
    End Sub

    ''' <summary>Drags the real mouse (xdotool) between two client points of a form.</summary>
    Sub Drag(form As Control, fromPoint As Point, toPoint As Point)
        Dim a = form.PointToScreen(fromPoint), b = form.PointToScreen(toPoint)
        For Each args In {$"mousemove {a.X} {a.Y}", "mousedown 1", $"mousemove {(a.X + b.X) \ 2} {(a.Y + b.Y) \ 2}", $"mousemove {b.X} {b.Y}", "mouseup 1"}
            Using p = Process.Start(New ProcessStartInfo("xdotool", args) With {.UseShellExecute = False})
                p.WaitForExit()
            End Using
            Pump(150)
        Next
    End Sub

    ''' <summary>Frame count, width, height and rate from an AVI file's headers, and the idx1 entries.</summary>
    Function AviInfo(file As String) As Integer()
        Dim bytes = IO.File.ReadAllBytes(file)
        Dim text = System.Text.Encoding.ASCII.GetString(bytes)
        Dim avih = text.IndexOf("avih") + 8, strh = text.IndexOf("strh") + 8, idx1 = text.LastIndexOf("idx1")
        Assert.Equal("RIFF", text.Substring(0, 4))
        Assert.Equal(bytes.Length - 8, BitConverter.ToInt32(bytes, 4))
        Return {BitConverter.ToInt32(bytes, avih + 16), BitConverter.ToInt32(bytes, avih + 32), BitConverter.ToInt32(bytes, avih + 36),
                BitConverter.ToInt32(bytes, strh + 24), BitConverter.ToInt32(bytes, idx1 + 4) \ 16}
    End Function
End Module
