''' <summary>
''' Writes a cmo.lic license file in the current directory through Form1.lic, using the checkbox and
''' trial-count settings.
''' </summary>
Public Class Form_License
    Private Sub btnMakeLicenseFile_Click_1(sender As Object, e As EventArgs) Handles btnMakeLicenseFile.Click
        Dim cword As String
        cword = System.IO.Directory.GetCurrentDirectory() & "\" & "cmo.lic"

        Form1.lic.MakeLicenseFile(cword, "LICENSE_KEY_PLACEHOLDER", Not cbxLicenseAuth.Checked, CShort(nudLicenseTrial.Value))
    End Sub

End Class
