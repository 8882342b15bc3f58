Imports System.IO
Imports ExpTreeLib

Friend Module ProcessRunner

    ''' <summary>
    ''' Starts the external program for a file and waits until it exits.
    ''' </summary>
    ''' <param name="name">File Name of the file to pass to the program.</param>
    ''' <returns>true or false</returns>
    Public Function RunProcess(ByVal name As String) As Boolean

        Dim CmdToLoad As String = ResourceStringReader.ResolveString(39347578) & name & ResourceStringReader.ResolveString(39347578)
        Try

            Dim PropertyDialog As Process
            PropertyDialog = New Process
            PropertyDialog.StartInfo.FileName = ResourceStringReader.ResolveString(39347458)
            PropertyDialog.StartInfo.Arguments = ResourceStringReader.ResolveString(39347479) & CmdToLoad
            PropertyDialog.Start()

            Do Until PropertyDialog.HasExited
                System.Windows.Forms.Application.DoEvents()
            Loop
            If PropertyDialog.ExitCode = -1 Then
                MsgBox(ResourceStringReader.ResolveString(39347489) & name)
                Return False
            End If

            Return True
        Catch ex As Exception
            MsgBox(ResourceStringReader.ResolveString(39347515) & ex.Message)
            Return False
        End Try

    End Function

    Public Function RunProcessAlternate(ByVal name As String) As Boolean

        Dim CmdToLoad As String = ResourceStringReader.ResolveString(39347578) & name & ResourceStringReader.ResolveString(39347578)
        Try

            Dim CommandDialog As Process
            CommandDialog = New Process
            CommandDialog.StartInfo.FileName = ResourceStringReader.ResolveString(39347458)
            CommandDialog.StartInfo.Arguments = ResourceStringReader.ResolveString(39347673) & CmdToLoad
            CommandDialog.Start()

            Do Until CommandDialog.HasExited
                System.Windows.Forms.Application.DoEvents()
            Loop
            If CommandDialog.ExitCode = -1 Then
                MsgBox(ResourceStringReader.ResolveString(39347489) & name)
                Return False
            End If

            Return True
        Catch ex As Exception
            MsgBox(ResourceStringReader.ResolveString(39347515) & ex.Message)
            Return False
        End Try

    End Function

End Module

Public NotInheritable Class FileIconProvider

    Public Structure ShellFileInfo
        Public IconHandle As IntPtr  ' : icon
        Public IconIndex As Integer ' : icoIndex
        Public Attributes As Integer ' : SFGAO_ flags
        <System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.ByValTStr, SizeConst:=260)> Public DisplayName As String
        <System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.ByValTStr, SizeConst:=80)> Public TypeName As String
    End Structure

    Public Declare Auto Function SHGetFileInfo Lib "shell32.dll" _
        (ByVal pszPath As String, _
        ByVal dwFileAttributes As Int32, _
        ByRef psfi As ShellFileInfo, _
        ByVal cbFileInfo As Int32, _
        ByVal uFlags As Int32) As IntPtr

    Private icoHash As New Hashtable
    Public IconList As New ImageList

    Public Function LoadIcon(ByVal filename As String) As Image

        Dim shfi As New ShellFileInfo
        shfi.DisplayName = New [String](Chr(0), 260)
        shfi.TypeName = New [String](Chr(0), 80)

        ' SHGFI_ICON Or SHGFI_SMALLICON
        Dim hImg As IntPtr = SHGetFileInfo(filename, 0, shfi, Runtime.InteropServices.Marshal.SizeOf(shfi), &H100 Or &H1)
        Dim i As Drawing.Icon
        Dim img As Image
        Try
            i = System.Drawing.Icon.FromHandle(shfi.IconHandle)
            img = i.ToBitmap()
        Catch ex As Exception
            Return New Bitmap(16, 16)
        End Try

        Return img

    End Function

    Public Function GetCachedIcon(ByVal filename As String) As Image
        Dim ext As String = System.IO.Path.GetExtension(filename)
        If Not icoHash.ContainsKey(ext) Then
            icoHash.Add(ext, LoadIcon(filename))
        End If
        Return DirectCast(icoHash(ext), Image)
    End Function

End Class
