Imports ToolJaltalorBase

''' <summary>The library's plain calls.</summary>
Public Class LibraryTests

    <Fact>
    Sub SavesAndLoadsShiftJisText()
        Dim file = Path.GetTempFileName()
        Dim enc As New EncryFile()
        ' saveData appends a newline and writes Shift_JIS bytes, so the file holds the encoded
        ' text plus the line break and nothing else.
        Assert.True(enc.saveData(file, "保存フォルダー,Cam1"))
        Assert.Equal(System.Text.Encoding.GetEncoding("Shift_JIS").GetBytes("保存フォルダー,Cam1" & Environment.NewLine), IO.File.ReadAllBytes(file))
        Dim text As String = Nothing
        Assert.True(enc.loadData(file, text))
        Assert.Equal("保存フォルダー,Cam1" & Environment.NewLine, text)
        ' A missing file, and a save into a folder that does not exist, both give False instead of
        ' an exception.
        Assert.False(enc.loadData(file & ".missing", text))
        Assert.False(enc.saveData(Path.Combine(file & ".missing", "x.txt"), "x"))
    End Sub

    <Fact>
    Sub EncryptedSettingsNeedTheirPassword()
        Dim file = Path.GetTempFileName()
        Dim enc As New EncryFile()
        Assert.True(enc.saveConf_Encry(file, "a,1" & vbCrLf, "test-only"))
        Assert.DoesNotContain("a,1", IO.File.ReadAllText(file))
        Dim text As String = Nothing
        Assert.True(enc.loadConf_Encry(file, text, "test-only"))
        Assert.Equal("a,1" & vbCrLf, text)
        ' A wrong password still returns True but yields empty text, so callers must check the
        ' text, not only the result.
        Assert.True(enc.loadConf_Encry(file, text, "other"))
        Assert.Equal("", text)
    End Sub

    <Fact>
    Sub RandomWholeNumbersCoverMinToMax()
        Dim b As New Base()
        ' Over 300 draws both bounds of intRnd appear, so the range includes both ends.
        Dim seen = Enumerable.Range(0, 300).Select(Function(i) b.intRnd(1, 3)).Distinct().OrderBy(Function(v) v)
        Assert.Equal({1, 2, 3}, seen)
    End Sub
End Class
