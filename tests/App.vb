Imports ToolHiSpeedCam.My

''' <summary>
''' The program as it starts: Form1's default instance shown in a fresh working folder, with a
''' number of stand-in cameras and no licence file, its messages answered.
''' </summary>
Class App
    Implements IDisposable

    Public ReadOnly Folder As String
    Public Messages As List(Of String)

    Sub New(cameras As Integer, Optional prepare As Action(Of String) = Nothing)
        Folder = Path.Combine(Path.GetTempPath(), "hsc-" & Guid.NewGuid().ToString("N"))
        Directory.CreateDirectory(Folder)
        If prepare IsNot Nothing Then prepare(Folder)
        Environment.SetEnvironmentVariable("AFORGE_STUB_CAMERAS", cameras.ToString())
        Run(Sub()
                Directory.SetCurrentDirectory(Folder)
                Messages = AnswerDialogs()
                F.Show()
                Pump(200)
                StopAnswering()
            End Sub)
    End Sub

    ReadOnly Property F As Form1
        Get
            Return MyProject.Forms.Form1
        End Get
    End Property

    ReadOnly Property F2 As Form2
        Get
            Return MyProject.Forms.Form2
        End Get
    End Property

    ReadOnly Property F3 As Form3
        Get
            Return MyProject.Forms.Form3
        End Get
    End Property

    ''' <summary>What Form1_Load does once the licence check has passed.</summary>
    Sub BehindLicence()
        Run(Sub()
                F.dispPnlNo = 0
                F.setDispPnl(F.dispPnlNo)
                CallPrivate(F, "dispCamInfo", 0S)
                F.clbxDeviceList.SetItemChecked(0, False)
                F.Timer1.Interval = 300
                F.Timer2.Interval = 3000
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
            Directory.Delete(Folder, True)
        Catch ex As IOException
        End Try
    End Sub
End Class
