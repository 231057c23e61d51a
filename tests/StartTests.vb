''' <summary>
''' Checks start-up without a licence file, where the program shows the licence message, disables
''' the toolbar, offers the two AVI resolutions and creates Cam1 to Cam9, while App(0) shows only
''' the resolution-list message.
''' </summary>
Public Class StartTests

    <Fact>
    Sub StartsRestrictedWithoutLicence()
        Using app As New App(2)
            Assert.Contains("ライセンスの異常", app.Messages)
            Run(Sub()
                    Assert.False(app.F.ToolStrip1.Enabled)
                    Assert.Equal({"320×240", "640×480"}, app.F.lbxResolutionAVI.Items.Cast(Of String)())
                End Sub)
            For i = 1 To 9
                Assert.True(Directory.Exists(Path.Combine(app.Folder, "Cam" & i)))
            Next
        End Using
    End Sub

    <Fact>
    Sub WarnsWithoutCamera()
        Using app As New App(0)
            Assert.Equal({"カメラ　解像度リスト数　オーバー"}, app.Messages)
        End Using
    End Sub
End Class
