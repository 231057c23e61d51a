Imports System.Drawing.Imaging

''' <summary>The 動画作成 settings panels on image files in Cam1, previewed in Form3.</summary>
Public Class MovieSettingsTests

    ''' <summary>
    ''' Writes count PNG images into Cam1 before start-up and picks PNG as the extension the movie
    ''' panels read, so each panel has that many files to show.
    ''' </summary>
    Private Shared Function ImagesApp(count As Integer) As App
        Dim app = Started(2, Sub(folder) MakeImages(Path.Combine(folder, "Cam1"), count, ImageFormat.Png, "png"))
        Run(Sub() app.F.rbtnExtentionPNG_MakeAvi.Checked = True)
        Return app
    End Function

    Private Shared Function Shown(app As App) As Bitmap
        Return CType(app.F3.pbxImgTriming.Image, Bitmap)
    End Function

    <Fact>
    Sub TrimingStoresTheDraggedAreaAndShowsTheCrop()
        Using app = ImagesApp(3)
            Run(Sub()
                    Click(app.F, "tsmMakeAviTriming_Click")
                    Assert.Equal(2S, app.F.dispPnlNo)
                    Assert.True(app.F3.Visible)
                    Assert.Equal(New Size(320, 240), Shown(app).Size)
                    ' File numbers start at 1, so with three images number 4 shows the no-image
                    ' message and 3 clears it.
                    app.F.nudFileNo_Filter.Value = 4
                    Assert.Equal("画像ファイルがありません", app.F.lblMes_triming.Text)
                    app.F.nudFileNo_Filter.Value = 3
                    Assert.Equal("", app.F.lblMes_triming.Text)
                    Dim box = app.F3.pbxImgTriming
                    Dim x0 = box.Width \ 2, y0 = box.Height \ 2
                    Drag(app.F3, New Point(x0, y0), New Point(x0 + box.Width \ 4, y0 + box.Height \ 8))
                    Dim area = app.F.trimingFilter_cam(0)
                    ' The stored area is in image pixels, scaled by 320/box.Width; with a 640-wide
                    ' box, x0 = 320 gives X = 160.
                    Assert.Equal(CShort(Math.Round(x0 * 320 / box.Width)), area.X)
                    ' In image pixels the drag spans about 80 by 30, which these ranges contain.
                    Assert.InRange(area.Width, 40S, 84S)
                    Assert.InRange(area.Height, 15S, 35S)
                    ' The drawn frame is pure red, so a pixel on its left edge reads 255, 0, 0.
                    Assert.Equal(Color.FromArgb(255, 0, 0), Shown(app).GetPixel(area.X, area.Y + 5))
                    Dim drawn = Shown(app)
                    ' With flgWrite_Triming on, mouse_Move replaces the preview and disposes the
                    ' old bitmap, while the stored original survives.
                    app.F.flgWrite_Triming = True
                    CallPrivate(app.F3, "mouse_Move", Nothing, EventArgs.Empty)
                    app.F.flgWrite_Triming = False
                    Assert.True(Disposed(drawn))
                    Assert.False(Disposed(area.ImgFilter_Original))
                    ' Button2 shows the crop, sized exactly to the stored area.
                    Click(app.F, "Button2_Click")
                    Assert.Equal(New Size(area.Width, area.Height), Shown(app).Size)
                End Sub)
        End Using
    End Sub

    <Fact>
    Sub ColourBarsUpdateThePreviewFromTheChangedStage()
        Using app = ImagesApp(2)
            Run(Sub()
                    Click(app.F, "tsmMakeAviPropetr_Click")
                    Assert.Equal(3S, app.F.dispPnlNo)
                    Dim stages = CType(Field(Field(app.F, "filterControl"), "imgBuff"), Image())
                    Dim gammaStage = stages(1)
                    ' Brightness comes after gamma, so changing it reuses the gamma stage rather
                    ' than rebuilding it.
                    app.F.tbarBrightness.Value = 50
                    ' Gamma 1.5 by default: 255 * (100/255)^(1/1.5) = 137, then brightness + 50.
                    Assert.Same(gammaStage, stages(1))
                    Assert.Equal(187, Shown(app).GetPixel(10, 10).R)
                    ' The bar reads gamma times 100, so 100 is gamma 1.0: 100 stays 100, plus
                    ' brightness 50 gives 150, and stage 1 is rebuilt.
                    app.F.tbarFilterGamma.Value = 100
                    Assert.NotSame(gammaStage, stages(1))
                    Assert.Equal(150, Shown(app).GetPixel(10, 10).R)
                    app.F.nudFileNo_FilterColor.Value = 3
                    Assert.Equal("画像がありません。", app.F.lblMes_FilterColor.Text)
                    Click(app.F, "btnFilterParaReset_Click")
                    Assert.Equal({150, 0, 0, 0}, {app.F.tbarFilterGamma.Value, app.F.tbarBrightness.Value, app.F.tbarFilterContrast.Value, app.F.tbarFilter_sc.Value})
                End Sub)
        End Using
    End Sub

    <Fact>
    Sub GrayFiltersShowThresholdAndEdges()
        Using app = ImagesApp(2)
            Run(Sub()
                    Click(app.F, "tsmMakeAviFiletrGary_Click")
                    Assert.Equal(4S, app.F.dispPnlNo)
                    app.F.rbtnFilter_Gray.Checked = True
                    app.F.rbtnBT601.Checked = True
                    Assert.Equal(PixelFormat.Format8bppIndexed, Shown(app).PixelFormat)
                    Assert.Equal(100, Shown(app).GetPixel(10, 10).R)
                    app.F.rbtnFilter_thres.Checked = True
                    ' A pixel turns white when it is at least the threshold: 100 against 101 gives
                    ' 0, against 100 gives 255.
                    app.F.nudFilter_Threshold.Value = 101
                    Assert.Equal(0, Shown(app).GetPixel(10, 10).R)
                    app.F.nudFilter_Threshold.Value = 100
                    Assert.Equal(255, Shown(app).GetPixel(10, 10).R)
                    Assert.Equal(255, Shown(app).GetPixel(150, 120).R)
                    app.F.rbtnFilter_edge.Checked = True
                    ' With sigma 0.9 flat areas stay 0 and only a band near x 96 to 103 on row 120
                    ' turns white.
                    app.F.nudFilter_Singma.Value = 0.9D
                    Dim edges = Shown(app)
                    Assert.Equal(0, edges.GetPixel(10, 10).R)
                    Assert.Equal(0, edges.GetPixel(150, 120).R)
                    Assert.True(Enumerable.Range(96, 8).Any(Function(x) edges.GetPixel(x, 120).R = 255))
                    ' Number 3 is past the two images, so the preview keeps the last edge image
                    ' instead of changing.
                    app.F.nudFileNo_Filter_.Value = 3
                    Assert.Same(edges, Shown(app))
                End Sub)
        End Using
    End Sub
End Class
