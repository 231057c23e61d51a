Imports ToolJaltalorBase

''' <summary>環境 (save folder, deleting files), cmo.cnf, ヘルプ, the trial end and Form_License.</summary>
Public Class SettingsTests

    ''' <summary>
    ''' Creates each named file in folder with the text x; the content does not matter, only the
    ''' name and extension.
    ''' </summary>
    Private Shared Sub Touch(folder As String, ParamArray names() As String)
        For Each name In names
            IO.File.WriteAllText(Path.Combine(folder, name), "x")
        Next
    End Sub

    ''' <summary>
    ''' Number of files in folder that match pattern, such as *.jpg.
    ''' </summary>
    Private Shared Function Count(folder As String, pattern As String) As Integer
        Return Directory.GetFiles(folder, pattern).Length
    End Function

    <Fact>
    Sub ChosenSaveFolderGetsCamFoldersAndFilesAreDeleted()
        ' A new folder with a unique name, so it starts empty.
        Dim other = Path.Combine(Path.GetTempPath(), "hsc-save-" & Guid.NewGuid().ToString("N"))
        Directory.CreateDirectory(other)
        Using app = Started(2)
            ' Opens the settings panel and presses the folder button; the second action answers
            ' the folder dialog by setting SelectedPath to the new folder.
            app.Answered(Sub()
                             Click(app.F, "環境設定ToolStripMenuItem_Click")
                             Click(app.F, "btnSetting_FolderPath_Click")
                         End Sub,
                         Sub(dialog) app.F.FolderBrowserDialog1.SelectedPath = other)
            Run(Sub() Assert.Equal("保存先：" & other, app.F.lblSystemsetting.Text))
            ' Choosing a save folder creates Cam1 to Cam9 inside it.
            For i = 1 To 9
                Assert.True(Directory.Exists(Path.Combine(other, "Cam" & i)))
            Next
            ' Only the ticked kinds, jpg and avi, are removed, from every Cam folder: a.jpg and
            ' d.avi in Cam1 and again in Cam9 make 4, while the tif, png and txt files stay.
            Touch(Path.Combine(other, "Cam1"), "a.jpg", "b.tif", "c.png", "d.avi", "e.txt")
            Touch(Path.Combine(other, "Cam9"), "a.jpg", "d.avi")
            Run(Sub()
                    app.F.cbxDel_JPG.Checked = True
                    app.F.cbxDel_TIFF.Checked = False
                    app.F.cbxDel_PNG.Checked = False
                    app.F.cbxDel_AVI.Checked = True
                    Click(app.F, "btnDelFile_Click")
                    Assert.Equal("ファイル消去完了  (消去数：4)", app.F.lblMes_setting.Text)
                End Sub)
            Assert.Equal({"b.tif", "c.png", "e.txt"}, Directory.GetFiles(Path.Combine(other, "Cam1")).Select(Function(f) Path.GetFileName(f)).OrderBy(Function(f) f))
            Assert.Empty(Directory.GetFiles(Path.Combine(other, "Cam9")))
        End Using
        Directory.Delete(other, True)
    End Sub

    <Fact>
    Sub AutomaticDeletionKeepsSaveMaxLessOne()
        Using app = Started(2)
            Dim cam1 = Path.Combine(app.Folder, "Cam1"), cam2 = Path.Combine(app.Folder, "Cam2")
            Touch(cam1, "1.jpg", "2.jpg", "3.jpg", "4.jpg", "5.jpg", "1.png", "2.png")
            Touch(cam2, "1.jpg")
            Run(Sub()
                    app.F.cbxDel_JPG.Checked = True
                    app.F.cbxDel_PNG.Checked = True
                    ' Automatic deletion keeps nudSaveMax - 1 = 2 files per kind per folder: Cam1
                    ' drops 3 of its 5 jpg and keeps both png, and Cam2 keeps its one jpg, for a
                    ' count of 3.
                    app.F.nudSaveMax.Value = 3
                    app.F.cbxDelFile_auto.Checked = True
                    Assert.True(app.F.Timer2.Enabled)
                    ' Timer2 does the work, so messages are pumped for up to 3.6 seconds until the
                    ' message label fills.
                    Pump(3600, Function() app.F.lblMes_setting.Text <> "")
                    Assert.Equal("ファイル消去完了  (消去数：3)", app.F.lblMes_setting.Text)
                    app.F.cbxDelFile_auto.Checked = False
                    Assert.False(app.F.Timer2.Enabled)
                End Sub)
            Assert.Equal({2, 2, 1}, {Count(cam1, "*.jpg"), Count(cam1, "*.png"), Count(cam2, "*.jpg")})
        End Using
    End Sub

    <Fact>
    Sub SettingsAreSavedOnCloseAndRead()
        ' Each setting below goes into cmo.cnf in the folder when the program closes at the end of
        ' the Using block.
        Dim folder = Path.Combine(Path.GetTempPath(), "hsc-conf-" & Guid.NewGuid().ToString("N"))
        Using app = Started(2, folder:=folder)
            Run(Sub()
                    app.F.nudSaveMax.Value = 7
                    app.F.cbxDel_PNG.Checked = True
                    app.F.rbtnBT601.Checked = True
                    app.F.rbtnFilter_edge.Checked = True
                    app.F.nudFilter_ThHi.Value = 60
                    app.F.tbarFilterGamma.Value = 120
                    app.F.nudMakeAviZoom.Value = 80
                    app.F.rbtnTimeStamp_LD.Checked = True
                    app.F.lbxCol_TimeStamp.SelectedIndex = 3
                    app.F.nudSaveAvi_time.Value = 9
                    app.F.rbtnExtentionTIF_MakeAvi.Checked = True
                    app.F.rbtnSaveFileTYpe_TIF.Checked = True
                    app.F.nudCam_fs.Value = 12
                    app.F.nudStep_MakeAvi.Value = 3
                    app.F.nudMakeAvi_SizeLimit.Value = 3.6D
                End Sub)
        End Using
        Assert.True(IO.File.Exists(Path.Combine(folder, "cmo.cnf")))
        ' A second start on the same folder reads cmo.cnf back; at start-up the label shows the
        ' bare folder path, without the prefix it has after choosing one.
        Using app As New App(2, folder:=folder)
            Run(Sub()
                    Assert.Equal(folder, app.F.lblSystemsetting.Text)
                    Assert.Equal({7D, 60D, 80D, 9D, 12D, 3D, 3.6D}, {app.F.nudSaveMax.Value, app.F.nudFilter_ThHi.Value, app.F.nudMakeAviZoom.Value, app.F.nudSaveAvi_time.Value, app.F.nudCam_fs.Value, app.F.nudStep_MakeAvi.Value, app.F.nudMakeAvi_SizeLimit.Value})
                    Assert.Equal({True, True, True, True, True, True}, {app.F.cbxDel_PNG.Checked, app.F.rbtnBT601.Checked, app.F.rbtnFilter_edge.Checked, app.F.rbtnTimeStamp_LD.Checked, app.F.rbtnExtentionTIF_MakeAvi.Checked, app.F.rbtnSaveFileTYpe_TIF.Checked})
                    Assert.Equal(120, app.F.tbarFilterGamma.Value)
                    Assert.Equal(3, app.F.lbxCol_TimeStamp.SelectedIndex)
                End Sub)
        End Using
        Directory.Delete(folder, True)
    End Sub

    <Fact>
    Sub BadSettingsLineStopsReadingAndKeepsEarlierLines()
        ' The FilterVal line has abc where a number is read: values before it (7, 60, 30, 0.5) are
        ' kept, the threshold stays 100, and the MakeAvi line after it is never read, so the step
        ' stays 5.
        Dim settings = "DelFile_auto,False,7" & vbCrLf & "FilterVal,60,30,0.5,abc" & vbCrLf & "MakeAvi,3" & vbCrLf
        ' The setup action writes this text as cmo.cnf with the program's own password before the
        ' program starts.
        Using app As New App(2, Sub(folder) Assert.True(New EncryFile().saveConf_Encry(Path.Combine(folder, "cmo.cnf"), settings, Form1.password_Conf)))
            Run(Sub()
                    Assert.Equal({7D, 60D, 30D, 0.5D}, {app.F.nudSaveMax.Value, app.F.nudFilter_ThHi.Value, app.F.nudFilter_ThLo.Value, app.F.nudFilter_Singma.Value})
                    Assert.Equal(100D, app.F.nudFilter_Threshold.Value)
                    Assert.Equal(5D, app.F.nudStep_MakeAvi.Value)
                End Sub)
        End Using
    End Sub

    <Fact>
    Sub HelpShowsNameVersionAndContact()
        Using app = Started(2)
            ' Help shows one message: name, version and contact on three lines.
            Assert.Equal({"Camモニター" & vbCrLf & "Ver.0.11" & vbCrLf & "support@vendor.example"},
                         app.Answered(Sub() Click(app.F, "ToolStripLabel3_Click")))
        End Using
    End Sub

    <Fact>
    Sub TrialEndStopsEverything()
        Using app = Started(2)
            ' Sets up a running state, with the image panel open, start on and panel 2, then one
            ' Timer3 tick hits the trial end and shows exactly one message.
            Dim seen = app.Answered(Sub()
                                        Click(app.F, "tsmGatImg_Click")
                                        app.F.InfoSaveFile.start = True
                                        app.F.dispPnlNo = 2
                                        Assert.True(app.F2.Visible)
                                        CallPrivate(app.F, "Timer3_Tick", app.F.Timer3, EventArgs.Empty)
                                    End Sub)
            Assert.Equal({"試用制限を超えました。" & vbCrLf & "ご購入をお願いします。"}, seen)
            ' The trial end undoes every part of that state and also disables the toolbar.
            Run(Sub()
                    Assert.False(app.F.ToolStrip1.Enabled)
                    Assert.False(app.F.InfoSaveFile.start)
                    Assert.False(app.F2.Visible)
                    Assert.Equal(0S, app.F.dispPnlNo)
                End Sub)
        End Using
    End Sub

    <Fact>
    Sub LicenceDialogWritesAFileThisProgramDoesNotAccept()
        Dim folder = Path.Combine(Path.GetTempPath(), "hsc-lic-" & Guid.NewGuid().ToString("N"))
        Using app = Started(2, folder:=folder)
            Run(Sub()
                    Dim dialog = ToolHiSpeedCam.My.MyProject.Forms.Form_License
                    dialog.Show()
                    ' Unticking cbxLicenseAuth makes the dialog write a trial licence with count 4
                    ' as cmo.lic in the app's folder.
                    dialog.cbxLicenseAuth.Checked = False
                    dialog.nudLicenseTrial.Value = 4
                    Click(dialog, "btnMakeLicenseFile_Click_1")
                    dialog.Close()
                End Sub)
        End Using
        Dim file = Path.Combine(folder, "cmo.lic")
        Dim lic As New License With {.SoftWareName = "Camモニター", .Ver = "0.11", .CopyLight = "support@vendor.example"}
        ' The file opens with this key as a trial with count 4, but not with password_Conf, and a
        ' new start on the folder reports the licence message.
        Assert.True(lic.loadLicenseFile(file, "LICENSE_KEY_PLACEHOLDER"))
        Assert.True(lic.isTrial)
        Assert.Equal(4S, lic.Trialcount)
        Assert.False(lic.loadLicenseFile(file, Form1.password_Conf))
        Using app As New App(2, folder:=folder)
            Assert.Contains("ライセンスの異常", app.Messages)
        End Using
        Directory.Delete(folder, True)
    End Sub
End Class
