Imports Microsoft.Win32

''' <summary>
''' Writes the program's settings under a key of the current user's registry.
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

End Class

Public NotInheritable Class RegistryConstants
    Public Shared ReadOnly APP_SUBKEY As String = Application.ProductName
End Class
