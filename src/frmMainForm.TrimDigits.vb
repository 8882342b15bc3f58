' Strips runs of digits from the start or the end of the selected files' names and renames the
' files on disk to match. Both routines share one flow. They filter the selected list items by a
' column value, compute the new name with character scans that also drop neighbouring characters
' IsSpecialCharacter accepts, and move the file within its own folder. They then log the rename
' and write the new path, name and status back into the item's columns. The form-level
' booFileListDirtyFlag and the count of successful renames decide whether
' SetListviewItemAfterFileAction is called once at the end.
#Region " Option Statements "

Option Explicit On

#End Region

Imports System.IO
Imports System.Drawing
Imports System.Windows.Forms
Imports Microsoft.VisualBasic


Partial Public Class frmMainForm
    Inherits System.Windows.Forms.Form

#Region " Form Code "


    ''' <summary>
    ''' Removes leading digits, plus any special characters that follow them, from each eligible
    ''' selected file, e.g. "01 - Song.mp3" becomes "Song.mp3".
    ''' </summary>
    Private Sub TrimLeadingDigitsOfSelectedFiles()
        If GetFileListView().SelectedItems.Count = 0 Then
            MsgBox("Please select one or more items to rename.")
            Exit Sub
        End If

        Me.Cursor = Cursors.WaitCursor

        Dim strCurrentName As String = String.Empty
        Dim strOldFilePath As String = String.Empty
        Dim strTemp As String = String.Empty
        Dim TempPath As String = String.Empty

        GetStatusBar().Text = "Renaming Files..."
        Me.Cursor = Cursors.WaitCursor
        System.Windows.Forms.Application.DoEvents()

        Dim iCount As Integer = 0
        Dim blPerformFileListUpdate As Boolean = False

        For Each TempLoopItem As Object In GetFileListView().SelectedItems
            ' Only items whose column, found by a tag resolved from resources, equals another
            ' resolved value are renamed; every other selected item is skipped but still pumps
            ' messages below.
            If TempLoopItem.SubItems(FileHelpers.FindColumnIndexByTag(GetFileListView(), ResourceStringReader.ResolveString(39329814))).Text = ResourceStringReader.ResolveString(39329711) Then
                strOldFilePath = TempLoopItem.SubItems(FileHelpers.FindColumnIndexByTag(GetFileListView(), ResourceStringReader.ResolveString(39329848))).Text
                strCurrentName = TempLoopItem.SubItems(FileHelpers.FindColumnIndexByTag(GetFileListView(), ResourceStringReader.ResolveString(39330094))).Text
                Dim blDigitsFound As Boolean = False

                ' First, we get rid of the front of the name if it
                ' starts with digits
                For p As Integer = 1 To Len(strCurrentName)
                    ' Character codes 48 to 57 are "0" to "9", so this keeps scanning while the
                    ' name starts with digits.
                    If Asc(Mid$(strCurrentName, p, 1)) > 47 And _
                       Asc(Mid$(strCurrentName, p, 1)) < 58 Then
                        blDigitsFound = True
                    Else
                        If blDigitsFound Then
                            ' At the first non-digit after digits, Right keeps the name from
                            ' position p onward; for "01 - Song.mp3", p is 3 and this gives "-
                            ' Song.mp3".
                            strTemp = Trim$(Microsoft.VisualBasic.Right(strCurrentName, Len(strCurrentName) - (p - 1)))
                            ' Skips special characters after the digits. For "- Song.mp3", the
                            ' first character IsSpecialCharacter rejects is where the name is cut,
                            ' giving "Song.mp3" whether or not the space counts as special.
                            For f As Integer = 1 To Len(strTemp)
                                If IsSpecialCharacter(Mid$(strTemp, f, 1)) Then
                                    blDigitsFound = True
                                Else
                                    strTemp = Trim$(Microsoft.VisualBasic.Right(strTemp, Len(strTemp) - (f - 1)))
                                    ' Leaves both loops at once with the finished name, bypassing
                                    ' the Exit For below.
                                    GoTo Hop_One_WasFound
                                End If
                            Next
                            ' Reached only when every character after the digits is special, so
                            ' strTemp keeps those characters.
                            Exit For
                        Else
                            ' The name does not start with a digit, so blDigitsFound stays False
                            ' and the file is not renamed.
                            strTemp = strCurrentName
                            Exit For
                        End If
                    End If
                Next

Hop_One_WasFound:

                ' Falls back to the current name rather than moving the file to a blank name.
                If Len(strTemp) = 0 Then strTemp = strCurrentName

                If blDigitsFound Then
                    blPerformFileListUpdate = True

                    Try
                        TempPath = FileHelpers.GetParentFolder(TempLoopItem.SubItems(FileHelpers.FindColumnIndexByTag(GetFileListView(), ResourceStringReader.ResolveString(39329848))).Text)
                        Dim TempFile As New FileInfo(strOldFilePath)
                        ' A move within the same parent folder acts as a rename; if it throws, for
                        ' example because the target name exists, the Catch records the message on
                        ' the item and the loop continues.
                        TempFile.MoveTo(TempPath & "\" & Trim(strTemp))

                        iCount += 1

                        ' The log call runs before the status column is overwritten, so it
                        ' receives the item's previous status text.
                        Me.UpdateLogFile(TempPath & "\" & Trim(strTemp), strOldFilePath, TempLoopItem.SubItems(FileHelpers.FindColumnIndexByTag(GetFileListView(), ResourceStringReader.ResolveString(39329893))).Text)
                        TempLoopItem.SubItems(FileHelpers.FindColumnIndexByTag(GetFileListView(), ResourceStringReader.ResolveString(39329848))).Text = TempPath & "\" & Trim(strTemp)
                        TempLoopItem.SubItems(FileHelpers.FindColumnIndexByTag(GetFileListView(), ResourceStringReader.ResolveString(39330094))).Text = Trim(strTemp)
                        TempLoopItem.SubItems(FileHelpers.FindColumnIndexByTag(GetFileListView(), ResourceStringReader.ResolveString(39329893))).Text = "File Renamed"
                        booFileListDirtyFlag = True
                    Catch Exp As Exception
                        TempLoopItem.SubItems(FileHelpers.FindColumnIndexByTag(GetFileListView(), ResourceStringReader.ResolveString(39329893))).Text = "File Rename Failed: " & Exp.Message.ToString
                        ' The item's Tag keeps the failure message alongside the status column
                        ' text.
                        TempLoopItem.Tag = Exp.Message.ToString
                    End Try
                End If
            End If
            Application.DoEvents()
        Next

        ' booFileListDirtyFlag lives on the form and may already be True from earlier work; the
        ' local flag limits the refresh to runs where this routine found a name to change.
        If booFileListDirtyFlag Then
            If blPerformFileListUpdate Then
                SetListviewItemAfterFileAction(iCount)
            End If
        End If


        Try
            ' Shows the first selected item's name after renaming; the Catch clears the box if
            ' that read fails.
            GetTextBox35().Text = GetFileListView().SelectedItems(0).SubItems(FileHelpers.FindColumnIndexByTag(GetFileListView(), ResourceStringReader.ResolveString(39330094))).Text
        Catch ex As Exception
            GetTextBox35().Text = String.Empty
        End Try

        GetStatusBar().Text = String.Empty

        Me.Cursor = Cursors.Arrow
        System.Windows.Forms.Application.DoEvents()
    End Sub

    ''' <summary>
    ''' Removes trailing digits before the extension, plus special characters before them, from each
    ''' eligible selected file, e.g. "Song 02.mp3" becomes "Song.mp3".
    ''' </summary>
    Private Sub TrimTrailingDigitsOfSelectedFiles()
        If GetFileListView().SelectedItems.Count = 0 Then
            MsgBox("Please select one or more items to rename.")
            Exit Sub
        End If

        Me.Cursor = Cursors.WaitCursor

        Dim strCurrentName As String = String.Empty
        Dim strOldFilePath As String = String.Empty
        Dim strTemp As String = String.Empty
        Dim TempPath As String = String.Empty

        GetStatusBar().Text = "Renaming Files..."
        Me.Cursor = Cursors.WaitCursor
        System.Windows.Forms.Application.DoEvents()

        Dim iCount As Integer = 0
        Dim blPerformFileListUpdate As Boolean = False

        For Each TempLoopItem As Object In GetFileListView().SelectedItems
            If TempLoopItem.SubItems(FileHelpers.FindColumnIndexByTag(GetFileListView(), ResourceStringReader.ResolveString(39329814))).Text = ResourceStringReader.ResolveString(39329711) Then
                strOldFilePath = TempLoopItem.SubItems(FileHelpers.FindColumnIndexByTag(GetFileListView(), ResourceStringReader.ResolveString(39329848))).Text
                strCurrentName = TempLoopItem.SubItems(FileHelpers.FindColumnIndexByTag(GetFileListView(), ResourceStringReader.ResolveString(39330094))).Text
                Dim blDigitsFound As Boolean = False
                Dim intLastPeriod As Integer = 0
                Dim strExtension As String = String.Empty

                ' First, we get rid of the back of the name if it
                ' ends with digits
                For p As Integer = Len(strCurrentName) To 1 Step -1
                    If Mid$(strCurrentName, p, 1) = "." Then
                        intLastPeriod = p - 1
                        strExtension = Microsoft.VisualBasic.Right(strCurrentName, Len(strCurrentName) - intLastPeriod)
                        Exit For
                    End If
                Next


                ' Walks left from the character just before the extension while it is a digit. For
                ' "Song 02.mp3", positions 7 and 6 are digits and position 5 is the space.
                For p As Integer = intLastPeriod To 1 Step -1
                    If Asc(Mid$(strCurrentName, p, 1)) > 47 And _
                       Asc(Mid$(strCurrentName, p, 1)) < 58 Then
                        blDigitsFound = True
                    Else
                        ' Keeps the name up to and including the first non-digit, trims it and
                        ' re-adds the extension: Trim("Song ") & ".mp3" gives "Song.mp3".
                        strTemp = Trim$(Microsoft.VisualBasic.Left(strCurrentName, p)) & strExtension
                        ' Steps left through strTemp past special characters. At the first
                        ' character IsSpecialCharacter rejects, the name is cut after it and the
                        ' extension is appended again; for "Song.mp3", f starts at 4 on "g" and
                        ' the name is unchanged.
                        For f As Integer = p - 1 To 1 Step -1
                            If IsSpecialCharacter(Mid$(strTemp, f, 1)) Then
                                blDigitsFound = True
                            Else
                                strTemp = Trim$(Microsoft.VisualBasic.Left(strTemp, f)) & strExtension
                                GoTo Hop_One_WasFound
                            End If
                        Next
                        Exit For
                    End If
                Next

Hop_One_WasFound:

                ' True when trailing digits were found, or when the scan above hit a special
                ' character; only then is the file moved.
                If blDigitsFound Then
                    blPerformFileListUpdate = True

                    Try
                        TempPath = FileHelpers.GetParentFolder(TempLoopItem.SubItems(FileHelpers.FindColumnIndexByTag(GetFileListView(), ResourceStringReader.ResolveString(39329848))).Text)
                        Dim TempFile As New FileInfo(strOldFilePath)
                        ' Same in-folder rename as the leading-digit routine, with failures
                        ' reported in the item's status column and Tag.
                        TempFile.MoveTo(TempPath & "\" & Trim(strTemp))

                        iCount += 1

                        Me.UpdateLogFile(TempPath & "\" & Trim(strTemp), strOldFilePath, TempLoopItem.SubItems(FileHelpers.FindColumnIndexByTag(GetFileListView(), ResourceStringReader.ResolveString(39329893))).Text)
                        TempLoopItem.SubItems(FileHelpers.FindColumnIndexByTag(GetFileListView(), ResourceStringReader.ResolveString(39329848))).Text = TempPath & "\" & Trim(strTemp)
                        TempLoopItem.SubItems(FileHelpers.FindColumnIndexByTag(GetFileListView(), ResourceStringReader.ResolveString(39330094))).Text = Trim(strTemp)
                        TempLoopItem.SubItems(FileHelpers.FindColumnIndexByTag(GetFileListView(), ResourceStringReader.ResolveString(39329893))).Text = "File Renamed"
                        booFileListDirtyFlag = True
                    Catch Exp As Exception
                        TempLoopItem.SubItems(FileHelpers.FindColumnIndexByTag(GetFileListView(), ResourceStringReader.ResolveString(39329893))).Text = "File Rename Failed: " & Exp.Message.ToString
                        TempLoopItem.Tag = Exp.Message.ToString
                    End Try
                End If
            End If
            Application.DoEvents()
        Next

        If booFileListDirtyFlag Then
            If blPerformFileListUpdate Then
                ' The refresh receives the number of files actually renamed in this run.
                SetListviewItemAfterFileAction(iCount)
            End If
        End If


        Try
            GetTextBox35().Text = GetFileListView().SelectedItems(0).SubItems(FileHelpers.FindColumnIndexByTag(GetFileListView(), ResourceStringReader.ResolveString(39330094))).Text
        Catch ex As Exception
            GetTextBox35().Text = String.Empty
        End Try

        GetStatusBar().Text = String.Empty

        Me.Cursor = Cursors.Arrow
        System.Windows.Forms.Application.DoEvents()
    End Sub


#End Region

End Class
