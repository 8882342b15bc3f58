' Walks a directory tree depth-first, collecting files whose names match one pattern inside
' subdirectories matching another. Patterns and the start directory come from the constructor or
' the paired getter and setter methods, and Initialize applies defaults and runs the walk. Results
' accumulate in two parallel lists of lowercase names and paths. IsImageFile is a separate shared
' extension check.
Imports System.IO

Public NotInheritable Class FileSearcher

#Region " Private Declarations "

    Private mSourceDirectory As DirectoryInfo
    Private mFileSpec As String
    Private mDirSpec As String
    ''' <summary>
    ''' Each found file adds one entry to both lists, so index i refers to the same file in each.
    ''' Neither list is cleared, so a second Initialize appends to earlier results.
    ''' </summary>
    Private mFileNames As New ArrayList
    Private mFoundFiles As New ArrayList

#End Region

#Region " Constructors "

    Public Sub New()
    End Sub

    ''' <summary>
    ''' No search happens until Initialize is called.
    ''' </summary>
    Public Sub New(ByVal sourceDirectory As DirectoryInfo, Optional ByVal fileSpec As String = "*.*", Optional ByVal dirSpec As String = "*")
        Me.mSourceDirectory = sourceDirectory
        Me.mFileSpec = fileSpec
        Me.mDirSpec = dirSpec
    End Sub

#End Region

#Region " Public Properties "

    Public Function Directory() As DirectoryInfo
        Return Me.mSourceDirectory
    End Function

    Public Sub Directory(ByVal sourceDirectory As DirectoryInfo)
        Me.mSourceDirectory = sourceDirectory
    End Sub

    Public Function SubdirectoryFilter() As String
        Return Me.mDirSpec
    End Function

    Public Sub SubdirectoryFilter(ByVal dirSpec As String)
        Me.mDirSpec = dirSpec
    End Sub
    Public Function FilePattern() As String
        Return mFileSpec
    End Function

    Public Sub FilePattern(ByVal fileSpec As String)
        Me.mFileSpec = fileSpec
    End Sub

    ''' <summary>
    ''' Returns the live list, so caller changes alter the searcher's results.
    ''' </summary>
    Public Function FileNames() As ArrayList
        Return Me.mFileNames
    End Function

    Public Function FoundFiles() As ArrayList
        Return Me.mFoundFiles
    End Function
#End Region

#Region " Public Method "

    ''' <summary>
    ''' A Nothing directory keeps the one set earlier, and if none was ever set an ArgumentException
    ''' is thrown. Nothing patterns fall back to resolved defaults, while empty strings are kept as
    ''' given.
    ''' </summary>
    Public Sub Initialize(ByVal sourceDirectory As DirectoryInfo, ByVal fileSpec As String, ByVal dirSpec As String)

        If Not IsNothing(sourceDirectory) Then Me.mSourceDirectory = sourceDirectory
        If IsNothing(mSourceDirectory) Then
            Throw New ArgumentException(ResourceStringReader.ResolveString(39323071), ResourceStringReader.ResolveString(39322722))
        End If

        If IsNothing(fileSpec) Then
            Me.mFileSpec = ResourceStringReader.ResolveString(39322738)
        Else
            Me.mFileSpec = fileSpec
        End If

        If IsNothing(dirSpec) Then
            Me.mDirSpec = ResourceStringReader.ResolveString(39322748)
        Else
            Me.mDirSpec = dirSpec
        End If

        Me.GetDirectoryData(Me.mSourceDirectory)

    End Sub

    Public Shared Function IsImageFile(ByVal file As FileInfo) As Boolean
        ' Compares the lowercased extension, which includes its leading dot, with a fixed set of
        ' resolved strings. A Nothing file fails when Extension is read.
        Select Case file.Extension.ToLower

            Case ResourceStringReader.ResolveString(39322628), _
                 ResourceStringReader.ResolveString(39322641), _
                 ResourceStringReader.ResolveString(39322650), _
                 ResourceStringReader.ResolveString(39322663), _
                 ResourceStringReader.ResolveString(39322672), _
                 ResourceStringReader.ResolveString(39322685), _
                 ResourceStringReader.ResolveString(39322822), _
                 ResourceStringReader.ResolveString(39322835), _
                 ResourceStringReader.ResolveString(39322844), _
                 ResourceStringReader.ResolveString(39322857)
                Return True

            Case Else
                Return False

        End Select

    End Function

#End Region

#Region " Private Methods "

    Private Sub GetDirectoryData(ByVal sourceDirectory As DirectoryInfo)
        Try
            Dim str As String = sourceDirectory.FullName
            Dim InnerArray As New ArrayList
            ' GetFiles returns only direct children; deeper levels come from the recursion below.
            InnerArray.AddRange(sourceDirectory.GetFiles(Me.mFileSpec))

            For i As Integer = 0 To InnerArray.Count - 1
                Dim g As String = LCase(InnerArray(i).Name)
                Me.mFileNames.Add(g)
                Me.mFoundFiles.Add(str & ResourceStringReader.ResolveString(39322866) & InnerArray(i).ToString())
                ' Lets the UI handle pending messages during long scans, so event handlers can run
                ' in the middle of the walk.
                Application.DoEvents()
            Next
        Catch UA As UnauthorizedAccessException
        End Try

        ' An access-denied listing is skipped without error. A failure to list files still lets
        ' subdirectories be tried, while a failure to list subdirectories ends this branch.
        Try
            Dim currentDir As DirectoryInfo
            ' Only subdirectories matching mDirSpec are entered, so a non-matching folder hides
            ' everything beneath it.
            For Each currentDir In sourceDirectory.GetDirectories(Me.mDirSpec)
                Me.GetDirectoryData(currentDir)
            Next
        Catch UA As UnauthorizedAccessException
        End Try
    End Sub

#End Region

End Class
