' Holds the main capture form's state and designer controls: the camera device, frame-rate
' stopwatch, trimming, filter, AVI-making and save-file settings, plus WithEvents controls whose
' events can be bound with Handles clauses.
Option Explicit On
Imports AForge.Video.DirectShow

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    Private meTitle As String
    Private ts As TimeSpan
    ''' <summary>
    ''' Short, so a panel number must stay within -32768 to 32767; it starts at 0.
    ''' </summary>
    Public dispPnlNo As Short

    Public img_Form3 As Image


    Dim infoSystem As _infoSystem


#Region "AREA Form_Variable for Triming function"
    Public trimingFilter_cam_tmp As _Triming_Filter             'フォーマット３のメトリクスに展開されるtrimingFilter_camの情報(trimingMonitor_cam_tmpは0～9)
    ''' <summary>
    ''' Defaults to False, so AVI making stays off until this is set.
    ''' </summary>
    Private flgMakeAvi_Enable As Boolean

    Public trimingMonitor_cam_tmp As _Triming_Filter            'フォーマット３のメトリクスに展開されるmonitorTriming_camの情報(trimingMonitor_cam_tmpは0～9)

#End Region


    Private filterControl As _FilterControl

    Private DefaultVal_TbarFilter As _DefaultVal_TbarFilter

    Private infoMakeAvi As _makeAvi
    Public InfoSaveFile As _InfoSaveFile
    Private dispPbx_off As Point
#Region "used AFORGE_DLL,参考　http://www.aforgenet.com/framework/samples/video.html"
#End Region

    ''' <summary>
    ''' Starts as Nothing; it must be created before any Start or Elapsed call.
    ''' </summary>
    Private sw_FrameRate As Stopwatch                                   'FPS計測


    Private PropertyCam As _PropertyCam


    ''' <summary>
    ''' Nothing until a DirectShow capture device is assigned; any use before then raises
    ''' NullReferenceException.
    ''' </summary>
    Private _videoSource As VideoCaptureDevice

    ''' <summary>
    ''' Also False by default, so live AVI saving is off until enabled.
    ''' </summary>
    Public SaveAvi_live_Enable As Boolean

    Private components As System.ComponentModel.IContainer

    Friend WithEvents gbxInfoCamList As GroupBox
    Friend WithEvents tbxInfoCamList As TextBox
    Friend WithEvents Timer3 As Timer
    Friend WithEvents btnTriming_Monitor_Reset As Button
    Friend WithEvents lblMesMakeAvi As Label
    Friend WithEvents nudFileNo_Filter_ As NumericUpDown
    Friend WithEvents Label39 As Label
    Friend WithEvents Label45 As Label
    Friend WithEvents nudMakeAvi_SizeLimit As NumericUpDown
    Friend WithEvents Label40 As Label
    Friend WithEvents lblMes_triming As Label
    Friend WithEvents lblMes_FilterColor As Label
    Friend WithEvents lblMes_FilterGray As Label
    Friend WithEvents GroupBox3 As GroupBox
    Friend WithEvents Label46 As Label
    Friend WithEvents nudFilter_Singma As NumericUpDown

End Class
