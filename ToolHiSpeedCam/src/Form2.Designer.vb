<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Form2
    Inherits System.Windows.Forms.Form

    'フォームがコンポーネントの一覧をクリーンアップするために dispose をオーバーライドします。
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Windows フォーム デザイナーで必要です。
    Private components As System.ComponentModel.IContainer

    'メモ: 以下のプロシージャは Windows フォーム デザイナーで必要です。
    'Windows フォーム デザイナーを使用して変更できます。  
    'コード エディターを使って変更しないでください。
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.VideoSourcePlayer4 = New AForge.Controls.VideoSourcePlayer()
        Me.VideoSourcePlayer3 = New AForge.Controls.VideoSourcePlayer()
        Me.VideoSourcePlayer2 = New AForge.Controls.VideoSourcePlayer()
        Me.VideoSourcePlayer1 = New AForge.Controls.VideoSourcePlayer()
        Me.VideoSourcePlayer5 = New AForge.Controls.VideoSourcePlayer()
        Me.VideoSourcePlayer6 = New AForge.Controls.VideoSourcePlayer()
        Me.VideoSourcePlayer7 = New AForge.Controls.VideoSourcePlayer()
        Me.VideoSourcePlayer8 = New AForge.Controls.VideoSourcePlayer()
        Me.VideoSourcePlayer9 = New AForge.Controls.VideoSourcePlayer()
        Me.pbxImgTriming1 = New System.Windows.Forms.PictureBox()
        Me.pbxImgTriming2 = New System.Windows.Forms.PictureBox()
        Me.pbxImgTriming3 = New System.Windows.Forms.PictureBox()
        CType(Me.pbxImgTriming1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pbxImgTriming2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pbxImgTriming3, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'VideoSourcePlayer4
        '
        Me.VideoSourcePlayer4.Font = New System.Drawing.Font("MS UI Gothic", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.VideoSourcePlayer4.Location = New System.Drawing.Point(14, 136)
        Me.VideoSourcePlayer4.Name = "VideoSourcePlayer4"
        Me.VideoSourcePlayer4.Size = New System.Drawing.Size(120, 120)
        Me.VideoSourcePlayer4.TabIndex = 101
        Me.VideoSourcePlayer4.Text = "VideoSourcePlayer4"
        Me.VideoSourcePlayer4.VideoSource = Nothing
        '
        'VideoSourcePlayer3
        '
        Me.VideoSourcePlayer3.Font = New System.Drawing.Font("MS UI Gothic", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.VideoSourcePlayer3.Location = New System.Drawing.Point(292, 10)
        Me.VideoSourcePlayer3.Name = "VideoSourcePlayer3"
        Me.VideoSourcePlayer3.Size = New System.Drawing.Size(120, 120)
        Me.VideoSourcePlayer3.TabIndex = 100
        Me.VideoSourcePlayer3.Text = "VideoSourcePlayer3"
        Me.VideoSourcePlayer3.VideoSource = Nothing
        '
        'VideoSourcePlayer2
        '
        Me.VideoSourcePlayer2.Font = New System.Drawing.Font("MS UI Gothic", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.VideoSourcePlayer2.Location = New System.Drawing.Point(142, 10)
        Me.VideoSourcePlayer2.Name = "VideoSourcePlayer2"
        Me.VideoSourcePlayer2.Size = New System.Drawing.Size(120, 120)
        Me.VideoSourcePlayer2.TabIndex = 99
        Me.VideoSourcePlayer2.Text = "VideoSourcePlayer2"
        Me.VideoSourcePlayer2.VideoSource = Nothing
        '
        'VideoSourcePlayer1
        '
        Me.VideoSourcePlayer1.Font = New System.Drawing.Font("MS UI Gothic", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.VideoSourcePlayer1.Location = New System.Drawing.Point(14, 10)
        Me.VideoSourcePlayer1.Name = "VideoSourcePlayer1"
        Me.VideoSourcePlayer1.Size = New System.Drawing.Size(120, 120)
        Me.VideoSourcePlayer1.TabIndex = 98
        Me.VideoSourcePlayer1.Text = "VideoSourcePlayer1"
        Me.VideoSourcePlayer1.VideoSource = Nothing
        '
        'VideoSourcePlayer5
        '
        Me.VideoSourcePlayer5.Font = New System.Drawing.Font("MS UI Gothic", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.VideoSourcePlayer5.Location = New System.Drawing.Point(142, 136)
        Me.VideoSourcePlayer5.Name = "VideoSourcePlayer5"
        Me.VideoSourcePlayer5.Size = New System.Drawing.Size(120, 120)
        Me.VideoSourcePlayer5.TabIndex = 105
        Me.VideoSourcePlayer5.Text = "VideoSourcePlayer5"
        Me.VideoSourcePlayer5.VideoSource = Nothing
        '
        'VideoSourcePlayer6
        '
        Me.VideoSourcePlayer6.Font = New System.Drawing.Font("MS UI Gothic", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.VideoSourcePlayer6.Location = New System.Drawing.Point(290, 136)
        Me.VideoSourcePlayer6.Name = "VideoSourcePlayer6"
        Me.VideoSourcePlayer6.Size = New System.Drawing.Size(120, 120)
        Me.VideoSourcePlayer6.TabIndex = 104
        Me.VideoSourcePlayer6.Text = "VideoSourcePlayer6"
        Me.VideoSourcePlayer6.VideoSource = Nothing
        '
        'VideoSourcePlayer7
        '
        Me.VideoSourcePlayer7.Font = New System.Drawing.Font("MS UI Gothic", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.VideoSourcePlayer7.Location = New System.Drawing.Point(12, 263)
        Me.VideoSourcePlayer7.Name = "VideoSourcePlayer7"
        Me.VideoSourcePlayer7.Size = New System.Drawing.Size(120, 120)
        Me.VideoSourcePlayer7.TabIndex = 103
        Me.VideoSourcePlayer7.Text = "VideoSourcePlayer7"
        Me.VideoSourcePlayer7.VideoSource = Nothing
        '
        'VideoSourcePlayer8
        '
        Me.VideoSourcePlayer8.Font = New System.Drawing.Font("MS UI Gothic", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.VideoSourcePlayer8.Location = New System.Drawing.Point(140, 263)
        Me.VideoSourcePlayer8.Name = "VideoSourcePlayer8"
        Me.VideoSourcePlayer8.Size = New System.Drawing.Size(120, 120)
        Me.VideoSourcePlayer8.TabIndex = 102
        Me.VideoSourcePlayer8.Text = "VideoSourcePlayer8"
        Me.VideoSourcePlayer8.VideoSource = Nothing
        '
        'VideoSourcePlayer9
        '
        Me.VideoSourcePlayer9.Font = New System.Drawing.Font("MS UI Gothic", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.VideoSourcePlayer9.Location = New System.Drawing.Point(290, 263)
        Me.VideoSourcePlayer9.Name = "VideoSourcePlayer9"
        Me.VideoSourcePlayer9.Size = New System.Drawing.Size(120, 120)
        Me.VideoSourcePlayer9.TabIndex = 107
        Me.VideoSourcePlayer9.Text = "VideoSourcePlayer9"
        Me.VideoSourcePlayer9.VideoSource = Nothing
        '
        'pbxImgTriming1
        '
        Me.pbxImgTriming1.Location = New System.Drawing.Point(459, 12)
        Me.pbxImgTriming1.Name = "pbxImgTriming1"
        Me.pbxImgTriming1.Size = New System.Drawing.Size(90, 82)
        Me.pbxImgTriming1.TabIndex = 108
        Me.pbxImgTriming1.TabStop = False
        '
        'pbxImgTriming2
        '
        Me.pbxImgTriming2.Location = New System.Drawing.Point(572, 12)
        Me.pbxImgTriming2.Name = "pbxImgTriming2"
        Me.pbxImgTriming2.Size = New System.Drawing.Size(83, 82)
        Me.pbxImgTriming2.TabIndex = 109
        Me.pbxImgTriming2.TabStop = False
        '
        'pbxImgTriming3
        '
        Me.pbxImgTriming3.Location = New System.Drawing.Point(466, 122)
        Me.pbxImgTriming3.Name = "pbxImgTriming3"
        Me.pbxImgTriming3.Size = New System.Drawing.Size(83, 82)
        Me.pbxImgTriming3.TabIndex = 110
        Me.pbxImgTriming3.TabStop = False
        '
        'Form2
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(731, 419)
        Me.Controls.Add(Me.pbxImgTriming3)
        Me.Controls.Add(Me.pbxImgTriming2)
        Me.Controls.Add(Me.pbxImgTriming1)
        Me.Controls.Add(Me.VideoSourcePlayer9)
        Me.Controls.Add(Me.VideoSourcePlayer5)
        Me.Controls.Add(Me.VideoSourcePlayer6)
        Me.Controls.Add(Me.VideoSourcePlayer7)
        Me.Controls.Add(Me.VideoSourcePlayer8)
        Me.Controls.Add(Me.VideoSourcePlayer4)
        Me.Controls.Add(Me.VideoSourcePlayer3)
        Me.Controls.Add(Me.VideoSourcePlayer2)
        Me.Controls.Add(Me.VideoSourcePlayer1)
        Me.Name = "Form2"
        Me.Text = "Form2"
        CType(Me.pbxImgTriming1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pbxImgTriming2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pbxImgTriming3, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents VideoSourcePlayer4 As AForge.Controls.VideoSourcePlayer
    Friend WithEvents VideoSourcePlayer3 As AForge.Controls.VideoSourcePlayer
    Friend WithEvents VideoSourcePlayer2 As AForge.Controls.VideoSourcePlayer
    Friend WithEvents VideoSourcePlayer1 As AForge.Controls.VideoSourcePlayer
    Friend WithEvents VideoSourcePlayer5 As AForge.Controls.VideoSourcePlayer
    Friend WithEvents VideoSourcePlayer6 As AForge.Controls.VideoSourcePlayer
    Friend WithEvents VideoSourcePlayer7 As AForge.Controls.VideoSourcePlayer
    Friend WithEvents VideoSourcePlayer8 As AForge.Controls.VideoSourcePlayer
    Friend WithEvents VideoSourcePlayer9 As AForge.Controls.VideoSourcePlayer
    Friend WithEvents pbxImgTriming1 As PictureBox
    Friend WithEvents pbxImgTriming2 As PictureBox
    Friend WithEvents pbxImgTriming3 As PictureBox
End Class
