Imports System
Imports Microsoft.Win32


''' <summary>
''' Reads, writes and deletes one value under HKEY_LOCAL_MACHINE; set the path and value name first.
''' </summary>
Public NotInheritable Class RegistrySettings


#Region " Local Methods "

    Private _fullyQualifiedKey As String
    Private _value As String
    Private _defaultValue As Object
    Private _createIfNotExisting As Boolean

    Public Sub New()
    End Sub

    Public Sub SetRegistryPath(ByVal Value As String)
        _fullyQualifiedKey = Value
    End Sub

    Public Sub SetValueName(ByVal Value As String)
        _value = Value
    End Sub

    Public Sub SetDefaultValue(ByVal Value As Object)
        _defaultValue = Value
    End Sub

    Public Sub SetCreateIfMissing(ByVal Value As Boolean)
        _createIfNotExisting = Value
    End Sub

    ''' <summary>
    ''' Returns Nothing for a missing key unless creation is enabled; otherwise returns the stored
    ''' value, or the default when the value is absent.
    ''' </summary>
    Public Function Read() As Object
        Dim regKey As Microsoft.Win32.RegistryKey
        regKey = Microsoft.Win32.Registry.LocalMachine.OpenSubKey(_fullyQualifiedKey, False)
        ' If regKey is Nothing, the key doesn't exist; otherwise, read the queried value.
        If Not _createIfNotExisting AndAlso regKey Is Nothing Then Return Nothing
        If regKey Is Nothing Then
            CreateSubKey()
            regKey = Microsoft.Win32.Registry.LocalMachine.OpenSubKey(_fullyQualifiedKey, False)
        End If
        Read = regKey.GetValue(_value, _defaultValue)
        regKey.Close()
    End Function

    ''' <summary>
    ''' A missing key is always created before writing.
    ''' </summary>
    Public Sub Write(ByVal value As Object)
        ' Open the key passed as argument.
        Dim regKey As Microsoft.Win32.RegistryKey
        regKey = Microsoft.Win32.Registry.LocalMachine.OpenSubKey(_fullyQualifiedKey, True)
        ' Does the key exist?
        If regKey Is Nothing Then
            ' No, create it.
            CreateSubKey()
            regKey = Microsoft.Win32.Registry.LocalMachine.OpenSubKey(_fullyQualifiedKey, True)
        End If
        ' Write the value passed as argument
        regKey.SetValue(_value, value)
        ' Close the Registry.
        regKey.Close()
    End Sub

    ''' <summary>
    ''' A missing key or a missing value does nothing.
    ''' </summary>
    Public Sub Delete()
        ' Open the key passed as argument.
        Dim regKey As Microsoft.Win32.RegistryKey
        regKey = Microsoft.Win32.Registry.LocalMachine.OpenSubKey(_fullyQualifiedKey, True)
        ' Is the key null?
        If Not regKey Is Nothing Then
            ' No, delete the value.
            regKey.DeleteValue(_value, False)
            ' Close the Registry.
            regKey.Close()
        End If
    End Sub

    ''' <summary>
    ''' The new key is closed at once; callers reopen it with the access they need.
    ''' </summary>
    Private Sub CreateSubKey()
        ' Create a new key as argument.
        Dim regKey As Microsoft.Win32.RegistryKey
        regKey = Microsoft.Win32.Registry.LocalMachine.CreateSubKey(_fullyQualifiedKey)
        ' Close the Registry.
        regKey.Close()
    End Sub


#End Region

End Class
