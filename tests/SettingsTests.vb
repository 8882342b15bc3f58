Public Class SettingsTests

    <Fact>
    Public Sub EulaAgreementWrittenByRegistryAccessReadsBack()
        Dim strKey As String = AppConstants.REGISTRY_KEY_ROOT & "\" & RegistryConstants.APP_SUBKEY & "Test"
        Dim regSettings As New RegistryAccess(strKey)
        regSettings.WriteSetting("Section", "Agreed", False)
        Using regKey = Microsoft.Win32.Registry.CurrentUser.OpenSubKey(strKey & "\Section")
            Assert.Equal("False", CStr(regKey.GetValue("Agreed")))
        End Using
        Microsoft.Win32.Registry.CurrentUser.DeleteSubKeyTree(strKey)
    End Sub

End Class
