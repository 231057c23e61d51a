<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Form_License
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
        Me.gbxLicenseFile = New System.Windows.Forms.GroupBox()
        Me.btnSaveConfCSV = New System.Windows.Forms.Button()
        Me.btnMakeLicenseFile = New System.Windows.Forms.Button()
        Me.cbxLicenseAuth = New System.Windows.Forms.CheckBox()
        Me.Label35 = New System.Windows.Forms.Label()
        Me.nudLicenseTrial = New System.Windows.Forms.NumericUpDown()
        Me.gbxLicenseFile.SuspendLayout()
        CType(Me.nudLicenseTrial, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'gbxLicenseFile
        '
        Me.gbxLicenseFile.Controls.Add(Me.btnSaveConfCSV)
        Me.gbxLicenseFile.Controls.Add(Me.btnMakeLicenseFile)
        Me.gbxLicenseFile.Controls.Add(Me.cbxLicenseAuth)
        Me.gbxLicenseFile.Controls.Add(Me.Label35)
        Me.gbxLicenseFile.Controls.Add(Me.nudLicenseTrial)
        Me.gbxLicenseFile.Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.gbxLicenseFile.Location = New System.Drawing.Point(12, 12)
        Me.gbxLicenseFile.Name = "gbxLicenseFile"
        Me.gbxLicenseFile.Size = New System.Drawing.Size(190, 98)
        Me.gbxLicenseFile.TabIndex = 170
        Me.gbxLicenseFile.TabStop = False
        Me.gbxLicenseFile.Text = "LicenseFile"
        '
        'btnSaveConfCSV
        '
        Me.btnSaveConfCSV.Font = New System.Drawing.Font("MS UI Gothic", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.btnSaveConfCSV.Location = New System.Drawing.Point(97, 65)
        Me.btnSaveConfCSV.Name = "btnSaveConfCSV"
        Me.btnSaveConfCSV.Size = New System.Drawing.Size(71, 27)
        Me.btnSaveConfCSV.TabIndex = 169
        Me.btnSaveConfCSV.Text = "作成(CSV)"
        Me.btnSaveConfCSV.UseVisualStyleBackColor = True
        '
        'btnMakeLicenseFile
        '
        Me.btnMakeLicenseFile.Font = New System.Drawing.Font("MS UI Gothic", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.btnMakeLicenseFile.Location = New System.Drawing.Point(6, 64)
        Me.btnMakeLicenseFile.Name = "btnMakeLicenseFile"
        Me.btnMakeLicenseFile.Size = New System.Drawing.Size(68, 27)
        Me.btnMakeLicenseFile.TabIndex = 73
        Me.btnMakeLicenseFile.Text = "作成(暗号化)"
        Me.btnMakeLicenseFile.UseVisualStyleBackColor = True
        '
        'cbxLicenseAuth
        '
        Me.cbxLicenseAuth.AutoSize = True
        Me.cbxLicenseAuth.Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cbxLicenseAuth.Location = New System.Drawing.Point(6, 21)
        Me.cbxLicenseAuth.Name = "cbxLicenseAuth"
        Me.cbxLicenseAuth.Size = New System.Drawing.Size(96, 17)
        Me.cbxLicenseAuth.TabIndex = 166
        Me.cbxLicenseAuth.Text = "正規License"
        Me.cbxLicenseAuth.UseVisualStyleBackColor = True
        '
        'Label35
        '
        Me.Label35.AutoSize = True
        Me.Label35.Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label35.Location = New System.Drawing.Point(1, 43)
        Me.Label35.Name = "Label35"
        Me.Label35.Size = New System.Drawing.Size(57, 13)
        Me.Label35.TabIndex = 166
        Me.Label35.Text = "TrialNum"
        '
        'nudLicenseTrial
        '
        Me.nudLicenseTrial.Location = New System.Drawing.Point(60, 42)
        Me.nudLicenseTrial.Maximum = New Decimal(New Integer() {1000, 0, 0, 0})
        Me.nudLicenseTrial.Name = "nudLicenseTrial"
        Me.nudLicenseTrial.Size = New System.Drawing.Size(40, 20)
        Me.nudLicenseTrial.TabIndex = 166
        Me.nudLicenseTrial.Value = New Decimal(New Integer() {10, 0, 0, 0})
        '
        'Form2
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(211, 116)
        Me.Controls.Add(Me.gbxLicenseFile)
        Me.Name = "Form2"
        Me.Text = "Form2"
        Me.gbxLicenseFile.ResumeLayout(False)
        Me.gbxLicenseFile.PerformLayout()
        CType(Me.nudLicenseTrial, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents gbxLicenseFile As System.Windows.Forms.GroupBox
    Friend WithEvents btnSaveConfCSV As System.Windows.Forms.Button
    Friend WithEvents btnMakeLicenseFile As System.Windows.Forms.Button
    Friend WithEvents cbxLicenseAuth As System.Windows.Forms.CheckBox
    Friend WithEvents Label35 As System.Windows.Forms.Label
    Friend WithEvents nudLicenseTrial As System.Windows.Forms.NumericUpDown
End Class
