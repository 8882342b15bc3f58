Imports Microsoft.Win32

''' <summary>
''' Writes and reads the program's settings under a key of the current user's registry.
''' </summary>
Public Class RegistryAccess

    Private m_strKeyPath As String

    Public Sub New(ByVal strKeyPath As String)
        m_strKeyPath = strKeyPath
    End Sub

    Public Sub WriteSetting(ByVal strSection As String, ByVal strKey As String, ByVal objValue As Object)
        Using regKey As RegistryKey = Microsoft.Win32.Registry.CurrentUser.CreateSubKey(m_strKeyPath & "\" & strSection)
            regKey.SetValue(strKey, objValue)
        End Using
    End Sub

    ''' <summary>
    ''' The stored value, or objDefault where nothing was written.
    ''' </summary>
    Public Function ReadSetting(ByVal strSection As String, ByVal strKey As String, ByVal objDefault As Object) As Object
        Using regKey As RegistryKey = Microsoft.Win32.Registry.CurrentUser.OpenSubKey(m_strKeyPath & "\" & strSection)
            If regKey Is Nothing Then Return objDefault
            Return regKey.GetValue(strKey, objDefault)
        End Using
    End Function

End Class

Public NotInheritable Class RegistryConstants
    Public Shared ReadOnly APP_SUBKEY As String = Application.ProductName
End Class
