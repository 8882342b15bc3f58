' Reads text values for the system default locale through the Windows locale API and shows several
' of them to the user. GetLocaleString does the lookup in two calls, one for the size and one to
' fill a buffer. The public helpers each choose a locale item number and pass it through.
' ShowLocaleReport joins several lookups into message boxes whose captions come from
' ResourceStringReader. No state is kept between calls.
Option Explicit On

Module LocaleInfo


    Public Declare Function GetThreadLocale Lib "kernel32" () As Long

    Public Declare Function GetSystemDefaultLCID Lib "kernel32" () As Integer

    ''' <summary>
    ''' The ByVal String lets the API fill a buffer the caller has already sized, and cchData gives
    ''' that buffer's length in characters.
    ''' </summary>
    Public Declare Function GetLocaleInfoA Lib "kernel32" ( _
        ByVal Locale As Int32, ByVal LCType As Int32, _
        ByVal lpLCData As String, ByVal cchData As Int32) _
        As Int32

    ''' <summary>
    ''' Returns the text of one locale item, or an empty string when either API call returns 0, so
    ''' callers cannot tell a failed lookup from an empty value.
    ''' </summary>
    Function GetLocaleString(ByVal Locale As Integer, _
      ByVal LCType As Integer) As String
        Dim sBuffer As String = String.Empty, sTemp As String = String.Empty
        Dim iStrLen As Integer
        ' The buffer starts empty, so the length passed is 0, which asks the API only for the size
        ' needed, counting the terminating null character.
        iStrLen = GetLocaleInfoA(Locale, LCType, sBuffer, Len(sBuffer))
        If iStrLen Then
            ' For example, a first result of 9 gives nine spaces, room for eight characters plus
            ' the null.
            sBuffer = Space(iStrLen)
            iStrLen = GetLocaleInfoA(Locale, LCType, _
              sBuffer, Len(sBuffer))
            If iStrLen Then
                ' Drops the trailing null that the count included, so a result of 9 yields an
                ' 8-character string.
                sTemp = Left(sBuffer, iStrLen - 1)
            End If
        End If
        Return sTemp
    End Function

    ''' <summary>
    ''' Returns locale item 31 of the system default locale, or an empty string if the lookup fails.
    ''' </summary>
    Public Function GetShortDatePattern() As String
        Dim sLCID As Long
        Dim sTemp As String
        sLCID = GetSystemDefaultLCID()
        sTemp = GetLocaleString(sLCID, 31)
        Return sTemp

    End Function

    ''' <summary>
    ''' Returns locale item 29 of the system default locale, or an empty string if the lookup fails.
    ''' </summary>
    Public Function GetDateSeparator() As String
        Dim sLCID As Long
        Dim sTemp As String
        sLCID = GetSystemDefaultLCID()
        sTemp = GetLocaleString(sLCID, 29)
        Return sTemp
    End Function

    ''' <summary>
    ''' Shows one message box per item, each a resource caption followed by the looked-up value.
    ''' </summary>
    Public Sub ShowLocaleReport()
        Dim rtn As String
        Dim sLCID As Long
        Dim sTemp As String
        sLCID = GetSystemDefaultLCID()
        MsgBox(ResourceStringReader.ResolveString(39346576) & GetLocaleString(sLCID, 1))
        MsgBox(ResourceStringReader.ResolveString(39346596) & GetLocaleString(sLCID, 2))

        MsgBox(ResourceStringReader.ResolveString(39346244) & GetLocaleString(sLCID, 4097))

        'These values & explanations may be obtained from
        'Publishing Date and Time Formats in MSDN
        sTemp = GetLocaleString(sLCID, 4099)
        ' Only these three exact patterns get a follow-up message, so any other time format shows
        ' nothing here.
        If sTemp = "hh:mm:ss" Then
            MsgBox(ResourceStringReader.ResolveString(39346279), , Nothing)
        ElseIf sTemp = "hh:mm:ss tt" Then
            MsgBox(ResourceStringReader.ResolveString(39346199), , Nothing)
        ElseIf sTemp = "HH:mm:ss" Then
            MsgBox(ResourceStringReader.ResolveString(39346383), , Nothing)
        End If

        'These values & explanations may be obtained from
        'Publishing Date and Time Formats in MSDN
        MsgBox(ResourceStringReader.ResolveString(39346431) & GetLocaleString(sLCID, 32))
        ' Reads item 4099 again, so the second group of messages checks the same value against the
        ' same three patterns.
        rtn = GetLocaleString(sLCID, 4099)
        If rtn = "hh:mm:ss" Then
            MsgBox(ResourceStringReader.ResolveString(39346335), , Nothing)
        ElseIf rtn = "hh:mm:ss tt" Then
            MsgBox(ResourceStringReader.ResolveString(39350095), , Nothing)
        ElseIf rtn = "HH:mm:ss" Then
            MsgBox(ResourceStringReader.ResolveString(39350143), , Nothing)
        End If

        MsgBox(ResourceStringReader.ResolveString(39350063) & GetLocaleString(sLCID, 31))
        MsgBox(ResourceStringReader.ResolveString(39350222) & GetLocaleString(sLCID, 36))
        MsgBox(ResourceStringReader.ResolveString(39350257) & GetLocaleString(sLCID, 29))


    End Sub

End Module
