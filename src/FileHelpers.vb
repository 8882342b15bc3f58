' Gathers unrelated helpers for a Windows Forms program: loading an image into memory, classifying
' extensions, naming the OS and a newly reported drive, slicing backslash paths, filling and
' searching ListView and ComboBox controls, and converting seconds to and from delimited time
' text. The methods do not call each other, and each works only on its arguments. The one
' exception is AutoCompleteComboBox, whose Static variable keeps the previous text across every
' call and every combo box. The path helpers scan characters with 1-based Mid and treat only the
' backslash as a separator. Several helpers report problems with a message box instead of
' throwing.
Option Explicit On
Option Strict Off

Imports System.IO
Imports VB = Microsoft.VisualBasic
Imports System.Runtime.InteropServices

Friend Module FileHelpers
    ''' <summary>
    ''' Members take the values 0 to 6 in declaration order, so the integer returned by GetDriveType
    ''' maps to them by position, and ToString in GetDriveTypeName yields the member name.
    ''' </summary>
    Private Enum DriveKind
        DRV_UNKNOWN
        DRV_NO_ROOT_DIR
        DRV_REMOVABLE
        DRV_FIXED
        DRV_REMOTE
        DRV_CDROM
        DRV_RAMDISK
    End Enum

    ''' <summary>
    ''' Sequential layout matches the first three 32-bit fields of the block that a device-change
    ''' message's LParam points to; GetDriveTypeName reads only this much first to learn the device
    ''' type.
    ''' </summary>
    <StructLayout(LayoutKind.Sequential)> _
    Private Structure DeviceBroadcastHeader
        Dim Size As Int32
        Dim DeviceType As Int32
        Dim Reserved As Int32
    End Structure

    ''' <summary>
    ''' Same three leading fields, followed by a 32-bit mask with one bit per drive letter and a
    ''' 16-bit flags field; GetDriveTypeName maps bit 0 to A.
    ''' </summary>
    <StructLayout(LayoutKind.Sequential)> _
    Private Structure VolumeBroadcast
        Dim Size As Int32
        Dim DeviceType As Int32
        Dim Reserved As Int32
        Dim UnitMask As Int32
        Dim Flags As Short
    End Structure

    ''' <summary>
    ''' The Int32 argument is taken as the address of a null-terminated UTF-16 string;
    ''' CreateUnicodeString uses these two imports to measure such a string and copy it into managed
    ''' memory.
    ''' </summary>
    Private Declare Unicode Function lstrlenW Lib "kernel32" (ByVal lpString As Int32) As Int32
    Private Declare Unicode Function lstrcpyW Lib "kernel32" (ByVal lpString1 As String, ByVal lpString2 As Int32) As Int32
    Private Declare Auto Function GetDriveType Lib "kernel32.dll" (ByVal nDrive As String) As DriveKind

    ' Load An Image From File As An Image (don't lock file)
    Public Function LoadImageFile(ByVal Filename As String) As Image
        ' Every byte is copied to an array and the FileStream is closed before decoding starts;
        ' Convert.ToInt32 throws OverflowException for files above Int32.MaxValue bytes.
        Dim FS As New FileStream(Filename, FileMode.Open, FileAccess.Read)
        ' VB array bounds are inclusive, so the buffer holds Length + 1 bytes and Read fills all
        ' but the last, which stays zero.
        Dim Data(Convert.ToInt32(FS.Length)) As Byte
        FS.Read(Data, 0, Convert.ToInt32(FS.Length))
        FS.Close()

        ' The MemoryStream is left open because an Image created from a stream keeps reading from
        ' it while the image is in use.
        Dim MS As New MemoryStream(Data)
        Dim img As Image = Image.FromStream(MS)
        Return img
    End Function

    Public Function IsImageExtension(ByVal fnext As String) As Boolean

        ' A path or a bare extension such as ".jpg" gives its extension.
        Dim fnlcas As String = LCase(Path.GetExtension(fnext))


        ' Lower-casing makes the test case-insensitive, but the extension must equal one of these
        ' 17 entries exactly. So ".JPG" matches, ".jpeg" and ".tiff" do not, and a name with no
        ' extension gives False.
        If fnlcas = ".emf" Or fnlcas = ".bmp" Or fnlcas = ".exif" Or fnlcas = ".jpg" Or fnlcas = ".gif" Or fnlcas = ".tif" Or fnlcas = ".png" Or fnlcas = ".wmf" Or fnlcas = ".odd" Or fnlcas = ".bm" Or fnlcas = ".gf" Or fnlcas = ".pcx" Or fnlcas = ".tg" Or fnlcas = ".jif" Or fnlcas = ".jp" Or fnlcas = ".pp" Or fnlcas = ".tf" Then
            Return True

        End If
        Return False

    End Function

    ''' <summary>
    ''' Maps Environment.OSVersion's platform and version numbers to a display name, and any
    ''' combination not listed keeps "Unknown", for example NT 6.3 or 10.0. Example: Win32NT 6.1
    ''' gives "Windows 7".
    ''' </summary>
    Friend Function GetWindowsVersionName() As String
        Dim str As String
        Dim intMinor As Integer
        str = "Unknown"

        Select Case System.Environment.OSVersion.Platform
            Case System.PlatformID.Win32S
                str = "Windows 3.1"
            Case System.PlatformID.Win32Windows
                'These values could change in future releases of the .NET framework'

                intMinor = System.Environment.OSVersion.Version.Minor
                Select Case intMinor
                    Case 0
                        str = "Windows 95"
                    Case 10
                        If System.Environment.OSVersion.Version.Build = 2222 Then
                            str = "Windows 98 Second Edition"
                        Else
                            str = "Windows 98"
                        End If
                    Case 90
                        str = "Windows Me"
                End Select
            Case System.PlatformID.Win32NT
                'These values could change in future releases of the .NET framework'
                'and are hard-coded because of an incomplete enumeration'
                Select Case System.Environment.OSVersion.Version.Major
                    Case 3
                        str = "Windows NT 3.51"
                    Case 4
                        str = "Windows NT 4.0"
                    Case 5
                        Select Case System.Environment.OSVersion.Version.Minor
                            Case 0
                                str = "Windows 2000"
                            Case 1
                                str = "Windows XP"
                            Case 2

                                str = "Windows XP Pro"
                        End Select

                    Case 6
                        Select Case System.Environment.OSVersion.Version.Minor
                            Case 0
                                str = "Windows Vista"
                            Case 1
                                str = "Windows 7"
                            Case 2
                                str = "Windows 8"
                        End Select
                End Select
            Case System.PlatformID.WinCE
                str = "Windows CE"
            Case System.PlatformID.Unix
                str = "Unix"
        End Select
        Return str
    End Function

    Public Function GetDriveTypeName(ByVal Message As System.Windows.Forms.Message, ByVal DriveLabelType As Integer) As String

        Dim vol As DeviceBroadcastHeader
        vol = CType(Marshal.PtrToStructure(Message.LParam, GetType(DeviceBroadcastHeader)), _
            DeviceBroadcastHeader)
        ' Only device type 2 goes on to the volume layout. Any other type, or a mask with no bit
        ' set, reaches End Function without a Return and yields Nothing.
        If (vol.DeviceType = 2) Then
            Dim driveNumber As Integer = 65
            Dim udb As VolumeBroadcast = _
                CType(Marshal.PtrToStructure(Message.LParam, GetType(VolumeBroadcast)), _
                    VolumeBroadcast)

            ' On a little-endian machine GetBytes puts the low byte first, so BitArray index 0 is
            ' the lowest bit and the loop walks from A upward, stopping at the first set bit.
            ' Example: UnitMask 8 sets bit 3, so driveNumber is 68 and the result is "D:\ [" plus
            ' the GetDriveType member name, such as "D:\ [DRV_CDROM". Only the lowest lettered
            ' drive is reported.
            Dim mask As New System.Collections.BitArray(System.BitConverter.GetBytes(udb.UnitMask))
            For Each bit As Boolean In mask
                If (bit) Then
                    Dim driveletter As String = VB.Chr(driveNumber)
                    Return driveletter & ":\ [" & GetDriveType(driveletter & ":\").ToString()
                End If
                driveNumber = (driveNumber + 1)
            Next bit
        End If

    End Function

    ''' <summary>
    ''' Rewrites sBase one character at a time: "{" and "&amp;" become "@", each backslash is
    ''' doubled, and "$" gets a leading backslash. Example: "a{b\c$" gives "a@b\\c\$". An empty or
    ''' Nothing string gives an empty result because Len returns 0.
    ''' </summary>
    Public Function SanitizeFileName(ByVal sBase As String) As String
        Dim GenUnicode As String = String.Empty
        For j As Integer = 1 To Len(sBase)
            If Mid(sBase, j, 1) = "{" Then
                GenUnicode &= "@"
            ElseIf Mid(sBase, j, 1) = "&" Then
                GenUnicode &= "@"
            ElseIf Mid(sBase, j, 1) = "\" Then
                GenUnicode &= "\\"
            ElseIf Mid(sBase, j, 1) = "$" Then
                GenUnicode &= "\$"
            ElseIf Mid(sBase, j, 1) = "" Then
                GenUnicode &= ""
            ElseIf Mid(sBase, j, 1) = "Ø" Then
                GenUnicode &= ""
            ElseIf Mid(sBase, j, 1) = "Ã¢" Then
                GenUnicode &= "a"
            ElseIf Mid(sBase, j, 1) = "Ã£" Then
                GenUnicode &= "a"
            ElseIf Mid(sBase, j, 1) = "Ã " Then
                GenUnicode &= ""
            Else
                GenUnicode &= Mid(sBase, j, 1)
            End If
        Next
        Return GenUnicode
    End Function

    ''' <summary>
    ''' Chooses a fixed suffix by magnitude, with thresholds at one thousand, one million and one
    ''' billion; below 1000, negatives included, only "00:00:" is returned. mySec is TSec with at
    ''' least two digits, so 2500 gives "2500" &amp; "00:" = "250000:".
    ''' </summary>
    Public Function FormatFileSize(ByVal TSec As Long) As String
        Dim mySec As String = String.Format("{0:00}", TSec)
        If TSec < 1000 Then
            Return "00:00:"

        ElseIf TSec >= 1000 And TSec < 1000000 Then
            Return mySec & "00:"

        ElseIf TSec >= 1000000 And TSec < 1000000000 Then
            Return mySec & "00"
        ElseIf TSec >= 1000000000 Then

            Return mySec & "0000"


        Else
            Return "000000"
        End If
    End Function

    ''' <summary>
    ''' Nothing means Dir$ found no matching file; otherwise a DataSet is always returned, possibly
    ''' empty or partly filled.
    ''' </summary>
    Public Function LoadXmlDataSet(ByVal XMLFilename As String) As DataSet

        If Len(Dir$(XMLFilename, vbNormal)) <= 0 Then
            Return Nothing
        End If
        Dim myDataSet As New DataSet
        Try
            ' Read XML document into DataSet 
            Dim settings As New System.Xml.XmlReaderSettings()
            ' DTD declarations are skipped, and with no resolver no external entity or schema file
            ' is fetched while parsing.
            settings.DtdProcessing = System.Xml.DtdProcessing.Ignore
            settings.XmlResolver = Nothing
            Using fs As New FileStream(XMLFilename, FileMode.Open, FileAccess.Read)
                Using reader As System.Xml.XmlReader = System.Xml.XmlReader.Create(fs, settings)
                    ' Auto reads an inline schema if one is present, otherwise it infers tables
                    ' and columns from the element structure.
                    myDataSet.ReadXml(reader, XmlReadMode.Auto)
                End Using
            End Using
        Catch ex As Exception
            ' Any failure, including a malformed document, only shows a message box, and the
            ' DataSet is still returned with whatever was read before the error.
            MsgBox("Erro acessando o arquivo XML " & XMLFilename)
        End Try


        Return myDataSet
    End Function

    ''' <summary>
    ''' Strips prefixes by keeping a fixed number of trailing characters, and strings with neither
    ''' prefix come back unchanged. Example: "[\abcLxyz1" keeps its last 5 characters, "Lxyz1",
    ''' which start with "L", so "xyz1" is returned; a "{L}" string keeps only its last 7
    ''' characters.
    ''' </summary>
    Public Function TrimPathPrefix(ByVal NomeXML As String) As String
        If Len(NomeXML) = 0 Then
            Return String.Empty
        End If
        If Left(NomeXML, 2) = "[\" Then

            NomeXML = Right(NomeXML, 5)
            If Left(NomeXML, 1) = "L" Then
                NomeXML = Right(NomeXML, 4)
            End If

        ElseIf Left(NomeXML, 3) = "{L}" Then
            NomeXML = Right(NomeXML, 7)
        End If

        Return NomeXML
    End Function

    ''' <summary>
    ''' intIDDetalhe must be the address of a null-terminated UTF-16 string in native memory. Its
    ''' measured length sizes a buffer of null characters, and lstrcpyW then gets that buffer as
    ''' destination and the address as source.
    ''' </summary>
    Public Function CreateUnicodeString(ByVal intIDDetalhe As Integer) As String
        Dim strIDUnico As String = New String(Chr(0), lstrlenW(intIDDetalhe))
        lstrcpyW(strIDUnico, intIDDetalhe)
        Return strIDUnico
    End Function

    ''' <summary>
    ''' Collects every item FindItemWithText reports, restarting one past the previous hit, into a
    ''' 1-based VB Collection. partialSearch is passed as FindItemWithText's second argument, which
    ''' decides whether subitems are searched; the text test itself is a case-insensitive prefix
    ''' match.
    ''' </summary>
    Public Function FindAllListItems(ByVal ListViewSearch As System.Windows.Forms.ListView, ByVal ItemText As String, ByVal fullMatchOnly As Boolean, ByVal partialSearch As Boolean) As Microsoft.VisualBasic.Collection

        Dim brepeat As Boolean = True


        Dim FoundListItems As New Microsoft.VisualBasic.Collection

        Dim il As Integer = 0
        Do While (brepeat = True)

            Dim myListItem As ListViewItem = Nothing
            If ListViewSearch.Items.Count > 0 Then

                myListItem = ListViewSearch.FindItemWithText(ItemText, partialSearch, il)


            End If
            If Not myListItem Is Nothing Then
                il = myListItem.Index + 1

                ' Prefix match plus equal length means the item text equals ItemText apart from
                ' case. Example: items "ab", "abc", "x" with text "ab" yield only "ab" here, and
                ' both "ab" and "abc" otherwise.
                If fullMatchOnly Then
                    If Len(myListItem.Text) = Len(ItemText) Then
                        FoundListItems.Add(myListItem)
                    End If
                Else
                    FoundListItems.Add(myListItem)
                End If


            Else
                brepeat = False
            End If
            ' FindItemWithText throws when the start index equals the item count, so the loop must
            ' end once the last item has matched; an empty list stops on the first pass.
            If il = ListViewSearch.Items.Count Then

                Exit Do
            End If
        Loop
        Return FoundListItems
    End Function

    ''' <summary>
    ''' The pad count uses the trimmed length while the untrimmed str is appended, so surrounding
    ''' spaces widen the result. A string already at or past Total comes back unchanged, never cut.
    ''' Example: ("42", 5) gives "   42".
    ''' </summary>
    Public Function PadLeftWithSpaces(ByVal str As String, ByVal Total As Integer) As String
        Dim funcstr As String = String.Empty
        For i As Integer = 1 To Total - Len(Trim(str))
            funcstr += " "
        Next
        funcstr += str
        Return funcstr
    End Function

    ''' <summary>
    ''' A Total of zero or less gives an empty string, and ("ab", 3) gives "ababab".
    ''' </summary>
    Public Function RepeatString(ByVal str As String, ByVal Total As Integer) As String
        Dim funcstr As String = String.Empty
        For i As Integer = 1 To Total
            funcstr += str
        Next
        Return funcstr
    End Function


    ''' <summary>
    ''' Only "Ç" is replaced, with "C"; every other character, spaces included, is copied unchanged.
    ''' </summary>
    Public Function RemoveSpaces(ByVal sBase As String) As String
        Dim GenUnicode As String = String.Empty
        For j As Integer = 1 To sBase.Length
            If Mid(sBase, j, 1) = "Ç" Then
                GenUnicode &= "C"
            Else
                GenUnicode &= Mid(sBase, j, 1)
            End If
        Next
        Return GenUnicode
    End Function

    ''' <summary>
    ''' Counts how many characters of the shorter string occur in the longer one and gives the
    ''' result as a percentage of the longer string's length. Each position of the longer string
    ''' counts once, and on equal lengths s2 is treated as the shorter. Returns as soon as the
    ''' running figure reaches percent, otherwise the final figure.
    ''' </summary>
    Public Function GetMatchPercent(ByVal s1 As String, _
 ByVal s2 As String, ByVal percent As Integer) As Integer
        Dim LS1 As String = IIf(s1.Length < s2.Length, s1, s2)
        Dim LS2 As String = IIf(s1.Length < s2.Length, s2, s1)
        Dim strLEV As String = String.Empty
        ' The upper bound is LS2.Length, so positions are indexed 1-based like Mid.
        Dim bIsDup(LS2.Length) As Boolean
        Dim totS As Integer
        Dim bflagPerc As Integer
        For i As Integer = 1 To LS1.Length
            Dim ls As String = Mid(LS1, i, 1)
            For j As Integer = 1 To LS2.Length
                Dim otherChar As String = Mid(LS2, j, 1)
                If LCase(otherChar) = LCase(ls) Then
                    ' A position already counted is skipped, and the inner loop keeps looking
                    ' further along LS2 for the same character.
                    If Not bIsDup(j) Then
                        totS += 1
                        strLEV += ls
                        Try
                            ' Integer / Integer gives a Double, which is rounded on assignment
                            ' because Option Strict is off. Example: s1 "abc", s2 "abd", percent
                            ' 80 gives 33.3 stored as 33 for "a", then 66.7 stored as 67 for "b",
                            ' and no match for "d", so 67 is returned. Two empty strings skip both
                            ' loops and give 0.
                            bflagPerc = (totS / LS2.Length) * 100
                        Catch ex As Exception
                            MsgBox("Levextence, error " & ex.Message)
                        End Try
                        If bflagPerc >= percent Then

                            Return bflagPerc
                        Else
                            bIsDup(j) = True

                            Exit For
                        End If
                    End If
                End If
            Next
        Next

        Return bflagPerc

    End Function

    ''' <summary>
    ''' Appends each backslash-separated part of strDir to sAppname, creates any missing level and
    ''' returns the final path. ZeroBar False skips element 0, which suits a leading backslash.
    ''' Example: ("C:\App", "\data\logs", False) splits into "", "data", "logs" and returns
    ''' "C:\App\data\logs".
    ''' </summary>
    Public Function CreateDirectoryPath(ByVal sAppname As String, ByVal strDir As String, ByVal ZeroBar As Boolean) As String

        Dim stringbar As String = strDir

        Dim dirsplit As String() = stringbar.Split("\"c)
        Dim pathbase As String = sAppname
        Dim xi As Integer = 1
        If ZeroBar Then
            xi = 0
        End If
        For i As Integer = xi To dirsplit.Length - 1
            Dim DirName As String = dirsplit(i)
            DirName = DirName.Replace("\", String.Empty)
            pathbase &= "\" & DirName
            Dim dirinfo As New System.IO.DirectoryInfo(pathbase)
            If Not dirinfo.Exists Then
                dirinfo.Create()
            End If
        Next
        Return pathbase
    End Function

    ''' <summary>
    ''' Splits at the last backslash: "C:\a\b.txt" gives "C:\a".
    ''' </summary>
    Public Function GetParentFolder(ByVal longpath As String) As String
        Dim str As String = String.Empty
        ' A backslash at position 1 yields an empty result, and "C:\" gives "C:"; with no
        ' backslash the empty str is returned.
        For i As Integer = Len(longpath) To 1 Step -1
            If Mid(longpath, i, 1) = "\" Then
                Return Microsoft.VisualBasic.Left(longpath, i - 1)


            End If

        Next
        Return str
    End Function

    ''' <summary>
    ''' Returns the text after the last backslash: "C:\a\b.txt" gives "b.txt", while a trailing
    ''' backslash or no backslash gives an empty string.
    ''' </summary>
    Public Function GetNameAfterLastSlash(ByVal path As String) As String
        Dim str As String = String.Empty
        For i As Integer = path.Length To 1 Step -1
            If Mid(path, i, 1) = "\" Then
                str = Microsoft.VisualBasic.Right(path, Len(path) - i)

                Exit For
            End If
        Next
        Return str
    End Function

    ''' <summary>
    ''' Takes the last backslash-separated part of completepath and returns Folder from the first
    ''' place that text appears, matching plain substrings, not whole segments. Example: "C:\x\docs"
    ''' and "D:\backup\docs\2020" find "docs" at position 11 and give "docs\2020". No match gives
    ''' empty, and a completepath ending in a backslash makes the name empty, which matches at
    ''' position 1 and returns all of Folder.
    ''' </summary>
    Public Function GetPathTail(ByVal completepath As String, ByVal Folder As String) As String

        Dim dirsplit As String() = completepath.Split("\"c)

        Dim sName As String = dirsplit(dirsplit.Length - 1)

        Dim strretPathNoBase As String = String.Empty
        For i As Integer = 1 To Folder.Length
            If Microsoft.VisualBasic.Mid(Folder, i, Len(sName)) = sName Then
                strretPathNoBase = Microsoft.VisualBasic.Right(Folder, Len(Folder) - (i - 1))

                Exit For
            End If
        Next

        Return strretPathNoBase
    End Function

    ''' <summary>
    ''' Scans backward counting backslashes and returns what follows the NumDirTot-th one from the
    ''' end. Example: ("C:\a\b\c.txt", 2) gives "b\c.txt".
    ''' </summary>
    Public Function GetSuffixAfterNthFromEnd(ByVal path As String, ByVal NumDirTot As Integer) As String
        Dim num As Integer = 0
        Dim str As String = String.Empty
        Dim len As Integer = Microsoft.VisualBasic.Len(path)
        Dim i As Integer
        For i = len To 1 Step -1

            If Mid(path, i, 1) = "\" Then
                num += 1
                If num = NumDirTot Then


                    Exit For
                End If
            End If

        Next
        ' With fewer separators, or NumDirTot below 1, the loop ends with i at 0 and the whole
        ' path is returned.
        str = Microsoft.VisualBasic.Right(path, len - i)

        Return str
    End Function

    ''' <summary>
    ''' Copies the path from the start up to and including the numlines-th backslash; with fewer
    ''' backslashes, or numlines below 1, the whole path is copied. Example: ("C:\a\b\c", 2) gives
    ''' "C:\a\".
    ''' </summary>
    Public Function TruncateAfterNthSeparator(ByVal path As String, ByVal numlines As Integer) As String
        Dim str As String = String.Empty
        Dim num As Integer = 0

        For i As Integer = 1 To Len(path)

            If Mid(path, i, 1) = "\" Then
                str += "\"
                num += 1
                If num = numlines Then
                    Exit For
                End If
            Else
                str += Mid(path, i, 1)
            End If
        Next


        Return str
    End Function

    ''' <summary>
    ''' Split keeps empty pieces, so the count is the number of backslashes plus one: "C:\a\" gives
    ''' 3 and an empty string gives 1.
    ''' </summary>
    Public Function CountPathSegments(ByVal path As String) As Integer

        Dim ssplit As String() = path.Split(New Char() {"\"c})
        Return ssplit.Length
    End Function

    ''' <summary>
    ''' Splits at the last backslash; no backslash gives an empty string.
    ''' </summary>
    Public Function GetFileNameFromPath(ByVal path As String) As String

        ' A path ending in a backslash also gives an empty string, since nothing follows it.
        For i As Integer = Len(path) To 1 Step -1
            If Mid(path, i, 1) = "\" Then

                Return Microsoft.VisualBasic.Right(path, Len(path) - i)

            End If
        Next
        Return String.Empty
    End Function

    ''' <summary>
    ''' Returns the upper-cased first character only when it is a letter A to Z: "c:\x" gives "C"
    ''' and "1:\x" gives an empty string. Paths starting with "\\" return empty before that test.
    ''' </summary>
    Public Function GetCapitalizedInitial(ByVal str As String) As String

        If Left(str, 2) = "\\" Then

            Return String.Empty
        End If

        Dim slet As String = UCase(Left(str, 1))

        If Asc(slet) >= 65 And Asc(slet) <= 90 Then
            Return slet


        End If

        Return String.Empty
    End Function

    ''' <summary>
    ''' Tag is an Object compared late-bound with the string, and the first matching column's index
    ''' is returned. With no match a message box is shown and -1 is returned.
    ''' </summary>
    Public Function FindColumnIndexByTag(ByVal listview1 As System.Windows.Forms.ListView, ByVal strfind As String) As Integer

        For i As Integer = 0 To listview1.Columns.Count - 1
            If listview1.Columns(i).Tag = strfind Then


                Return listview1.Columns.Item(i).Index
            End If
        Next
        MsgBox("a coluna" & strfind)
        Return -1

    End Function

    ''' <summary>
    ''' Starts the program named in FileName with the quoted Path, choosing arguments by a trailing
    ''' backslash and by bHex. Start does not wait, so True means only that the process started.
    ''' </summary>
    Public Function OpenInExplorer(ByVal Path As String, ByVal bHex As Boolean) As Boolean
        Dim sPath As String = """" & Path & """"

        Try
            Dim proc As New System.Diagnostics.Process
            proc.StartInfo.FileName = "hh.exe"
            If Microsoft.VisualBasic.Right(Path, 1) = "\" Then
                proc.StartInfo.Arguments = "" & sPath

            Else
                If Not bHex Then
                    proc.StartInfo.Arguments = ":\- " & sPath
                Else
                    proc.StartInfo.Arguments = "ms-its:mk:@MSITStore:ayuda.chm::\HexEdit\index.html" & sPath
                End If
            End If
            proc.Start()
            Return True
        Catch ex As Exception
            ' Only an exception with exactly this message text shows a box. In every other case
            ' the Catch falls through to End Function, so any failure returns False.
            If ex.Message = "No se puede encontrar el archivo especificado" Then
                MsgBox("Hex editor not available")
                Return False
            End If
        End Try
    End Function

    ''' <summary>
    ''' Starts the program named in FileName with the quoted MsgPath as its argument; from OS major
    ''' version 6 on, shell execution is turned off. Any exception is rethrown, so the result is
    ''' True or an exception.
    ''' </summary>
    Public Function StartProcessQuietly(ByVal MsgPath As String) As Boolean
        Dim sPath As String = """" & MsgPath & """"
        Try
            Dim proc As New System.Diagnostics.Process
            proc.StartInfo.FileName = "Outlook.exe"
            If System.Environment.OSVersion.Version.Major >= 6 Then
                proc.StartInfo.UseShellExecute = False
                proc.StartInfo.Verb = "open"
            End If

            proc.StartInfo.Arguments = sPath
            proc.Start()
            Return True
        Catch ex As Exception
            Throw ex
        End Try
    End Function

    ''' <summary>
    ''' oNode is late-bound: element 0 becomes the item text and elements 1 to Count - 1 become
    ''' subitems. An ImageIndex of -1 maps to image 0; any other value is used as given.
    ''' </summary>
    Public Sub AddLateBoundRow(ByVal pouter As System.Windows.Forms.ListView, ByVal oNode As Object, ByVal forecolor As System.Drawing.Color, ByVal ImageIndex As Integer)
        Dim llistBase As New ListViewItem
        llistBase.Text = oNode(0)
        llistBase.ForeColor = forecolor
        Try

            If ImageIndex <> -1 Then
                llistBase.ImageIndex = ImageIndex
            Else
                llistBase.ImageIndex = 0

            End If
        Catch ex As Exception
            Throw ex
        End Try

        For i As Integer = 1 To oNode.Count - 1
            llistBase.SubItems.Add(oNode(i))
        Next
        pouter.Items.Add(llistBase)
    End Sub

    ''' <summary>
    ''' Runs on each text change of cmb, and the Static t keeps the previous text across every call
    ''' and combo box. When the text grows by one character, or its first character differs from
    ''' t's, FindString selects the first item starting with it and highlights the completed tail.
    ''' Returns True only when an item was selected.
    ''' </summary>
    Public Function AutoCompleteComboBox(ByRef cmb As System.Windows.Forms.ComboBox) As Boolean
        Static t As String
        Dim mycomb As ComboBox = cmb
        If mycomb.Items.Count > 0 Then
            If mycomb.Text = Nothing Then
                Return False
            End If

            cmb.BeginUpdate()
            ' While t is still Nothing, InStr returns 1 for an empty search string, so the first
            ' typed character already qualifies. While t holds the marker text, neither branch
            ' runs.
            If (((InStr(1, mycomb.Text, t, CompareMethod.Text) <> 0) And _
                        VB.Len(t) = (VB.Len(mycomb.Text) - 1)) Or _
                    ((Microsoft.VisualBasic.Left(mycomb.Text, 1) <> Microsoft.VisualBasic.Left(t, 1)) And _
                        t <> Nothing)) And t <> CStr(597L) Then
                Dim s As String = mycomb.Text
                'select partial found words for multiple times
                Dim len As Long = Microsoft.VisualBasic.Len(s)
                Dim i As Long = mycomb.FindString(s)
                If i <> -1 Then
                    AutoCompleteComboBox = True
                    ' t holds the marker while SelectedIndex changes Text, so a call made during
                    ' that change leaves t alone. Example: t "ap", text "app" and an item "apple"
                    ' select "apple", SelectionStart 3 and SelectionLength 2 highlight "le", and t
                    ' becomes "app".
                    t = CStr(597L)
                    'find & see the matched part
                    mycomb.SelectedIndex = CInt(i)
                    Dim slen As Long = VB.Len(mycomb.Text) - len

                    Dim tmp As String = s
                    mycomb.SelectionStart = CInt(len)
                    mycomb.SelectionLength = CInt(slen)
                    t = tmp
                End If
            ElseIf (t <> CStr(597L)) Then
                ' Otherwise t records the current text as the baseline for the next call, for
                ' example after a deletion.
                t = mycomb.Text
            End If
            cmb.EndUpdate()
        End If
        mycomb = Nothing
    End Function

    ''' <summary>
    ''' Adds nsec to the zero Date and formats the time of day, so whole days are dropped: 90061
    ''' gives the same as 3661. Hours appear only when non-zero, minutes always. Example: (3725,
    ''' ":") gives "01:02:05", and (125, "") falls back to "/" and gives "02/05". A negative nsec
    ''' makes AddSeconds throw, so "00" is returned.
    ''' </summary>
    Public Function FormatSecondsAsTime(ByVal nsec As Integer, ByVal sDelim As String) As String
        Dim strRetor As String = String.Empty
        If Microsoft.VisualBasic.Len(sDelim) = 0 Then
            sDelim = "/"
        End If
        Dim oDateBase As Date
        Dim str1 As String
        Dim str2 As String
        Dim str3 As String

        Try
            oDateBase = oDateBase.AddSeconds(nsec)
            str1 = Format(oDateBase.Hour, "00")
            str2 = Format(oDateBase.Minute, "00")
            str3 = Format(oDateBase.Second, "00")
            If str1 <> "00" Then
                strRetor = str1 & sDelim
            End If

            If str2 <> "00" Then
                strRetor = strRetor & str2 & sDelim

            Else
                strRetor = strRetor & "00" & sDelim


            End If
            strRetor += str3


            Return strRetor
        Catch ex As Exception
            Return "00"

        End Try

    End Function

    ''' <summary>
    ''' Splits on "/" into at most three parts and parses them as a time with CDate, so each part
    ''' must be in range. "45" gives 45, "2/5" gives 125, "1/2/5" gives 3725, and "75" fails to
    ''' parse and gives 0. Splitting a non-null string yields at least one part, so tot is 1 to 3.
    ''' </summary>
    Public Function ParseTimeToSeconds(ByVal str As String) As Integer
        Dim sDelim As String = "/"
        Dim vDelim() As Char = sDelim.ToCharArray
        Dim words() As String = Nothing
        words = str.Split(vDelim, 3)

        Dim tot As Integer = words.Length

        Dim str1 As Integer = 0
        Dim str2 As Integer = 0
        Dim str3 As Integer = 0
        Try
            If tot = 1 Then
                Dim dt As Date = CDate("01/01/0001 01:01:" & str)
                str3 = dt.Second

                Return str3
            ElseIf tot = 2 Then
                Dim dt As Date = CDate("01/01/0001 01:" & Replace(str, sDelim, ":"))
                str3 = dt.Second
                str2 = dt.Minute
                Dim trep As Integer = ((str2 * 60) + str3)


                Return trep
            ElseIf tot = 3 Then
                Dim dt As Date = CDate("01/01/0001 " & Replace(str, sDelim, ":"))
                str3 = dt.Second
                str2 = dt.Minute
                str1 = dt.Hour

                Dim trep As Integer = (str1 * 3600) + (str2 * 60) + str3


                Return trep

            End If
        Catch ex As Exception
            Return 0

        End Try


    End Function

    ''' <summary>
    ''' FindNodeIndex is resolved on oClicked at run time and receives oClicked itself plus Tag. An
    ''' index other than -1 selects an element of oListe. An indexing failure is swallowed and, like
    ''' -1, gives Nothing, but a missing FindNodeIndex member raises outside the Try.
    ''' </summary>
    Public Function LookupItemText(ByVal oClicked As Object, ByVal oListe As Object, ByVal Tag As String) As String
        Dim iFoundIdx As Integer = oClicked.FindNodeIndex(oClicked, Tag)
        If iFoundIdx <> -1 Then
            Try
                Return oListe(iFoundIdx)
            Catch ex As Exception
            End Try
        End If
        Return Nothing
    End Function

End Module
