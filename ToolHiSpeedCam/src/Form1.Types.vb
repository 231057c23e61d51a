' Declares the value-type records that Form1 uses for camera devices, camera property ranges,
' image filter settings, trimming regions, multi-display slots, recording options and saved-file
' settings. The types hold data only and have no methods. Several nest others by value: CamInfo
' contains _saveAvi, __multiDisp contains _Triming_Filter, and _makeAvi contains _TimeStamp and
' _FilterPara. Because they are Structures, assigning one copies its fields, while reference
' fields such as the capture device, images, arrays and strings still point at the same objects.
Imports AForge.Video.DirectShow

Partial Public Class Form1
    Inherits Form


#Region "<< デクラメーター >>"

#Region "Device"
    Public Structure _saveAvi
        ''' <summary>
        ''' Holds the AForge DirectShow capture device, which is Nothing in a new CamInfo until a
        ''' device object is assigned.
        ''' </summary>
        Public videoSource As VideoCaptureDevice
    End Structure

    Private Structure _PropertyCam
        Public Exposure As _PropertyCam_sub
        Public Focus As _PropertyCam_sub
        Public Iris As _PropertyCam_sub
        Public Pan As _PropertyCam_sub
        Public Roll As _PropertyCam_sub
        Public Tilt As _PropertyCam_sub
        Public Zoom As _PropertyCam_sub
    End Structure

    ''' <summary>
    ''' One record per camera property, grouping its current value with the minimum, maximum, step
    ''' size and default that bound it.
    ''' </summary>
    Private Structure _PropertyCam_sub
        Public val As Integer
        Public minValue As Integer
        Public maxValue As Integer
        Public stepSize As Integer
        Public defaultValue As Integer
        Public controlFlag As Boolean
    End Structure

#End Region

#Region "関数「timerSave_Elapsed」のタイマー"


#End Region

#Region "Filter"
    '---<<フィルター>>

    Public Structure _FilterPara
        ''' <summary>
        ''' Each flag turns one filter on or off independently of the others, and every flag starts
        ''' False in a new instance.
        ''' </summary>
        Public GrayFilter, edgeFilter, thresFilter As Boolean
        Public GammaFilter As Boolean     ' ガンマ
        Public ContrastFilter As Boolean  ' コントラスト
        Public BrightnessFilter As Boolean    ' 明るさ
        Public scFilter As Boolean     'ｻｲｽﾞ比率

        Public ThthresholdHi As Short    'スレッショールド上限
        Public ThthresholdLo As Short    'スレッショールド下限
        Public Sigma As Double        'エッジ
        Public Threshold As Short      'スレッショールド上限

        Public sc As Single         'サイズ比率
        Public Grayscale_R, Grayscale_G, Grayscale_B As Single  'グレースケール用パラメーター（0〜1）

        Public Gamma As Double     ' ガンマ
        Public Contrast As Short  ' コントラスト
        Public Brightness As Short    ' 明るさ

        Public Gamma_Busy As Boolean     ' ガンマ
        Public Contrast_Busy As Boolean  ' コントラスト
        Public Brightness_Busy As Boolean    ' 明るさ
        Public FilterSc_Busy As Boolean
    End Structure

    Public Structure _FilterControl
        ''' <summary>
        ''' This array is Nothing in a new instance until an array is assigned, so indexing it
        ''' before then throws.
        ''' </summary>
        Public imgBuff() As System.Drawing.Image
        Public No_Start As Short
        Public No_End As Short
        Public changeNo As Short
    End Structure

    Public Structure _DefaultVal_TbarFilter
        ''' <summary>
        ''' Gamma is a Short here but a Double in _FilterPara, so moving a default value between
        ''' them goes through a numeric conversion.
        ''' </summary>
        Public Gamma As Short         ' ガンマ
        Public Contrast As Short      ' コントラスト
        Public Brightness As Short    ' 明るさ
        Public FilterSc As Short
    End Structure


    Public Structure _Triming_Filter
        Public posMouseDown As System.Drawing.Point
        Public posMouseUp As System.Drawing.Point
        Public X As Short       '　画像上のパラメーター［0=全体　１＝指定位置］　Ｘスタート位置
        Public Y As Short       '　画像上のパラメーター［0=全体　１＝指定位置］　Ｙスタート位置
        Public Width As Short    '　画像上のパラメーター［実寸　X+width]]]
        Public Height As Short   '　画像上のパラメーター［実寸]]　Y+Height

        Public ImgFilter_Original As System.Drawing.Image
    End Structure
#End Region

#Region "表示管理"
    Public Structure __multiDisp
        ''' <summary>
        ''' Embedded by value, so changing the trimming settings of one display entry leaves other
        ''' copies of that entry unchanged.
        ''' </summary>
        Public infoTriming As _Triming_Filter
        Public enable As Boolean
        Public camNo As Short
        Public dispNo As Short
        Public setting As Boolean
    End Structure

#End Region

#Region "録画"
    Public Structure _makeAvi
        Public Fileextetion As String
        Public Files As String()

        Public TimeStamp As _TimeStamp
        Public Filter As _FilterPara
    End Structure

    Public Structure _TimeStamp
        Public NON, LD, LU As Boolean
        Public size As Short
        Public col As Color
    End Structure

#End Region

#Region "System"
    Public Structure CamInfo
        Public saveAvi As _saveAvi
        Public flgEnable As Boolean
        Public flgStart As Boolean
    End Structure

    Public Structure _infoSystem
#Region "Gyro"

#End Region

#Region "保存フォルダー"
        Public folderPath As String
#End Region

    End Structure

    Public Structure _InfoSaveFile
        Public strFileType As String    'ファイルタイプ

        Public FileType As System.Drawing.Imaging.ImageFormat
        Public saveFileNum As Short
        Public saveFileNum_CountUp As Short

        Public start As Boolean     'スタートフラグ

    End Structure

#End Region
#End Region

End Class
