Imports ToolJaltalorBase

''' <summary>The licence rules of the library, with a test-only name and password.</summary>
Public Class LicenseTests
    Const Password As String = "test-only-password"

    Private Shared Function Make(name As String, ver As String, copyLight As String) As License
        Return New License With {.SoftWareName = name, .Ver = ver, .CopyLight = copyLight}
    End Function

    ''' <summary>
    ''' Writes a licence for TestTool 1.2 into a new temp file and returns its path; isTrial and
    ''' count are stored in the file.
    ''' </summary>
    Private Shared Function Write(isTrial As Boolean, count As Short) As String
        Dim file = Path.GetTempFileName()
        Assert.True(Make("TestTool", "1.2", "test@example").MakeLicenseFile(file, Password, isTrial, count))
        Return file
    End Function

    <Fact>
    Sub LoadsOnlyForSameNameMajorVersionAndCopyright()
        Dim file = Write(False, 0)
        Assert.True(Make("TestTool", "1.2", "test@example").loadLicenseFile(file, Password))
        ' Only the major part of the version must match: 1.35 reads a file made for 1.2, while 2.2
        ' does not.
        Assert.True(Make("TestTool", "1.35", "test@example").loadLicenseFile(file, Password))
        Assert.False(Make("OtherTool", "1.2", "test@example").loadLicenseFile(file, Password))
        Assert.False(Make("TestTool", "2.2", "test@example").loadLicenseFile(file, Password))
        Assert.False(Make("TestTool", "1.2", "other@example").loadLicenseFile(file, Password))
        ' Unlike loadConf_Encry, a wrong password makes the load fail.
        Assert.False(Make("TestTool", "1.2", "test@example").loadLicenseFile(file, "wrong-password"))
        Assert.False(Make("TestTool", "1.2", "test@example").loadLicenseFile(file & ".missing", Password))
    End Sub

    <Fact>
    Sub TrialCountsDownAndRefusesAtZero()
        Dim lic = Make("TestTool", "1.2", "test@example")
        Assert.True(lic.loadLicenseFile(Write(True, 3), Password))
        Assert.True(lic.isTrial)
        ' Each call counts down once: 3 to 2 gives True, 2 to 1 gives True, and 1 to 0 gives
        ' False.
        Assert.True(lic.licenseControl())
        Assert.True(lic.licenseControl())
        Assert.False(lic.licenseControl())
        Assert.Equal(0S, lic.Trialcount)
    End Sub

    <Fact>
    Sub FullLicenceIsNotCounted()
        Dim lic = Make("TestTool", "1.2", "test@example")
        Assert.True(lic.loadLicenseFile(Write(False, 1), Password))
        ' A full licence keeps returning True even though its stored count is only 1.
        Assert.True(lic.licenseControl())
        Assert.True(lic.licenseControl())
    End Sub
End Class
