' Renames files shown in the form's file list view by moving each one to a new name in its own
' folder. One path inserts text into the name of each selected entry whose type column matches a
' resolved value; the other applies the name typed in a text box to the first selected entry. Both
' read the name, path and status from list-view sub-items located by column tag, move the file
' with FileInfo.MoveTo, log the old and new paths through UpdateLogFile, rewrite those sub-items
' and raise booFileListDirtyFlag so SetListviewItemAfterFileAction runs with the count of
' successful moves. The insert pass leaves the first selected item's name in the text box that the
' button handler then uses as its target name.
Partial Public Class frmMainForm
    Inherits System.Windows.Forms.Form

#Region " Method Code "

    ''' <summary>
    ''' Inserts strFind into each qualifying selected name. With booRemoveUntil set, the text goes
    ''' just before the last occurrence of a resolved marker character. Otherwise intOccurance is a
    ''' 0-based character position, and when a marker exists the position never goes past the point
    ''' just before it.
    ''' </summary>
    Private Sub InsertTextInSelectedFiles(ByVal strFind As String, ByVal intOccurance As Integer, ByVal booRemoveUntil As Boolean)

        If GetFileListView().SelectedItems.Count = 0 Then
            MsgBox(ResourceStringReader.ResolveString(39334294))
            Return
        End If

        ' DoEvents lets the wait cursor repaint before the loop blocks the UI thread.
        Me.Cursor = Cursors.WaitCursor : Application.DoEvents()

        Dim intModifiedFilesCount As Integer = 0

        Dim tempLVI As Object
        Dim strOldFileName As String = String.Empty
        Dim strFileName As String = String.Empty
        Dim strFolderPath As String = String.Empty

        ' The maximum counts every selected item, but c advances only for items that pass the type
        ' check, so the bar may stop short of full.
        GetMainProgressBar().Maximum = GetFileListView().SelectedItems.Count
        GetMainProgressBar().Visible = True
        Dim c As Integer = 0

        Dim strNewFileName As String
        Dim strTempFileName As String

        For Each tempLVI In GetFileListView().SelectedItems

            If tempLVI.SubItems(FileHelpers.FindColumnIndexByTag(GetFileListView(), ResourceStringReader.ResolveString(39329814))).Text = ResourceStringReader.ResolveString(39329711) Then

                strFolderPath = FileHelpers.GetParentFolder(tempLVI.SubItems(FileHelpers.FindColumnIndexByTag(GetFileListView(), ResourceStringReader.ResolveString(39329848))).Text)
                strFileName = FileHelpers.GetFileNameFromPath(tempLVI.SubItems(FileHelpers.FindColumnIndexByTag(GetFileListView(), ResourceStringReader.ResolveString(39329848))).Text)
                strOldFileName = FileHelpers.GetFileNameFromPath(tempLVI.SubItems(FileHelpers.FindColumnIndexByTag(GetFileListView(), ResourceStringReader.ResolveString(39329848))).Text)

                GetStatusBar().Text = ResourceStringReader.ResolveString(39338130) & strFileName & ResourceStringReader.ResolveString(39333913)


                Try

                    strNewFileName = String.Empty

                    Dim intLoop As Integer = 0

                    If booRemoveUntil Then
                        strTempFileName = String.Empty

                        ' Scans backwards for the marker; on a hit strTempFileName is replaced by
                        ' everything after it. Example: a 10-character name with the marker at 7
                        ' leaves intLoop at 7 and strTempFileName holding characters 8 to 10.
                        For intLoop = Len(strFileName) To 1 Step -1
                            strTempFileName &= Mid(strFileName, intLoop, 1)
                            If Mid(strFileName, intLoop, 1) = ResourceStringReader.ResolveString(39322432) Then
                                strTempFileName = Strings.Right(strFileName, Len(strFileName) - intLoop)
                                Exit For
                            End If
                        Next

                        ' For that example the result is characters 1 to 6, then strFind, the
                        ' marker, and characters 8 to 10.
                        strFileName = Strings.Left(strFileName, intLoop - 1) & strFind & ResourceStringReader.ResolveString(39322432) & strTempFileName

                        strNewFileName = strFolderPath & ResourceStringReader.ResolveString(39322866) & strFileName

                    Else

                        strTempFileName = String.Empty

                        Dim intOccuranceCount As Integer = 0

                        Dim intIndexFoundAt As Integer = 0

                        Dim booFoundIt As Boolean = False

                        ' Afterwards intOccuranceCount is the number of characters after the last
                        ' marker and intIndexFoundAt is the marker's position; with no marker the
                        ' count is the full length and the index stays 0.
                        For intLoop = Len(strFileName) To 1 Step -1
                            intOccuranceCount += 1
                            If Mid(strFileName, intLoop, 1) = ResourceStringReader.ResolveString(39322432) Then
                                intIndexFoundAt = intLoop
                                intOccuranceCount -= 1
                                Exit For
                            End If
                        Next

                        ' Copies the first intOccurance characters, stopping early at the position
                        ' just before the marker (Len minus count minus 1). Example: length 10
                        ' with the marker at 7 gives a count of 3 and a stop point of 6;
                        ' intOccurance 2 copies two characters, while 8 stops at 6 and sets
                        ' booFoundIt.
                        For intLoop = 1 To intOccurance
                            If intLoop = Len(strFileName) - (intOccuranceCount + 1) Then
                                booFoundIt = True
                                Exit For
                            End If
                            strTempFileName &= Mid(strFileName, intLoop, 1)
                        Next

                        ' Found places the text right before the marker: characters 1 to 6,
                        ' strFind, then the marker and the 3-character tail. Otherwise intLoop
                        ' ends at intOccurance + 1 and the text follows the first intOccurance
                        ' characters. An intOccurance of 0 leaves intLoop at 1 and prepends the
                        ' text.
                        If booFoundIt Then
                            strFileName = Strings.Left(strFileName, intIndexFoundAt - 1) & strFind & Strings.Right(strFileName, intOccuranceCount + 1)
                        Else
                            strFileName = strTempFileName & strFind & Strings.Right(strFileName, Len(strFileName) - (intLoop - 1))
                        End If

                        strNewFileName = strFolderPath & ResourceStringReader.ResolveString(39322866) & Trim$(strFileName)

                    End If

                    ' MoveTo within the same folder renames the file; if it throws, control goes
                    ' to the Catch with the counter and the name and path columns untouched.
                    Dim NewFileInfo As New System.IO.FileInfo(tempLVI.SubItems(FileHelpers.FindColumnIndexByTag(GetFileListView(), ResourceStringReader.ResolveString(39329848))).Text)
                    NewFileInfo.MoveTo(strNewFileName) ' Nope, can't rename, only move.

                    ' The count rises only after MoveTo returns, so it holds successful renames
                    ' only.
                    intModifiedFilesCount += 1

                    ' Update subitem info if filename change was successful

                    UpdateLogFile(strNewFileName, tempLVI.SubItems(FileHelpers.FindColumnIndexByTag(GetFileListView(), ResourceStringReader.ResolveString(39329848))).Text, tempLVI.SubItems(FileHelpers.FindColumnIndexByTag(GetFileListView(), ResourceStringReader.ResolveString(39329893))).Text)

                    ' UpdateLogFile above reads the old path from the path column, so these updates
                    ' must stay after it.
                    tempLVI.SubItems(FileHelpers.FindColumnIndexByTag(GetFileListView(), ResourceStringReader.ResolveString(39330094))).Text = strFileName
                    tempLVI.SubItems(FileHelpers.FindColumnIndexByTag(GetFileListView(), ResourceStringReader.ResolveString(39329848))).Text = strNewFileName
                    tempLVI.SubItems(FileHelpers.FindColumnIndexByTag(GetFileListView(), ResourceStringReader.ResolveString(39329893))).Text = ResourceStringReader.ResolveString(39339361)

                    booFileListDirtyFlag = True

                Catch ex As Exception
                    ' A failed item keeps its old name and path; the error also goes to its
                    ' tooltip, and the loop moves on.
                    tempLVI.SubItems(FileHelpers.FindColumnIndexByTag(GetFileListView(), ResourceStringReader.ResolveString(39329893))).Text = ResourceStringReader.ResolveString(39339374) & ex.Message.ToString
                    tempLVI.ToolTipText = ex.Message.ToString
                End Try

                ' Qualifying items advance the bar whether they succeeded or failed.
                c += 1
                GetMainProgressBar().Value = c

            End If

            Application.DoEvents()

        Next

        ' booFileListDirtyFlag is not cleared in this method, so a value left true from earlier
        ' also triggers the refresh.
        If booFileListDirtyFlag Then
            SetListviewItemAfterFileAction(intModifiedFilesCount)
        End If

        GetFileListView().EndUpdate()

        ' Copies the first selected item's name into the text box that ApplyFirstItemRename reads
        ' as its target; the selection check at the top keeps SelectedItems(0) valid.
        GetTextBox35().Text = GetFileListView().SelectedItems(0).SubItems(FileHelpers.FindColumnIndexByTag(GetFileListView(), ResourceStringReader.ResolveString(39330094))).Text

        Me.Cursor = Cursors.Arrow : GetMainProgressBar().Value = 0 : GetMainProgressBar().Visible = False : Application.DoEvents()
    End Sub

    ''' <summary>
    ''' Renames only the first selected item to the exact text in GetTextBox35 and keeps its folder,
    ''' using the same type check as the insert routine.
    ''' </summary>
    Private Sub ApplyFirstItemRename(ByVal sender As Object, ByVal e As System.EventArgs) Handles Button6.Click

        If GetFileListView().SelectedItems.Count = 0 Then
            MsgBox(ResourceStringReader.ResolveString(39337387))
            Return
        End If

        Dim intModifiedFilesCount As Integer = 0

        Dim tempLVI As Object = GetFileListView().SelectedItems(0)

        If tempLVI.SubItems(FileHelpers.FindColumnIndexByTag(GetFileListView(), ResourceStringReader.ResolveString(39329814))).Text = ResourceStringReader.ResolveString(39329711) Then

            Dim strOldFullPath As String = tempLVI.SubItems(FileHelpers.FindColumnIndexByTag(GetFileListView(), ResourceStringReader.ResolveString(39329848))).Text
            Dim strFolderPath As String = FileHelpers.GetParentFolder(tempLVI.SubItems(FileHelpers.FindColumnIndexByTag(GetFileListView(), ResourceStringReader.ResolveString(39329848))).Text)
            Dim strFileName As String = tempLVI.SubItems(FileHelpers.FindColumnIndexByTag(GetFileListView(), ResourceStringReader.ResolveString(39330094))).Text

            Dim strRenameSelection_Text As String = GetTextBox35().Text

            Try
                Dim NewFileInfo As New System.IO.FileInfo(tempLVI.SubItems(FileHelpers.FindColumnIndexByTag(GetFileListView(), ResourceStringReader.ResolveString(39329848))).Text)
                NewFileInfo.MoveTo(strFolderPath & ResourceStringReader.ResolveString(39322866) & strRenameSelection_Text) ' Rename
                intModifiedFilesCount += 1

                ' Update subitem info if filename change was successful
                UpdateLogFile(strFolderPath & ResourceStringReader.ResolveString(39322866) & Trim(strRenameSelection_Text), strOldFullPath, tempLVI.SubItems(FileHelpers.FindColumnIndexByTag(GetFileListView(), ResourceStringReader.ResolveString(39329893))).Text)

                ' The path column is overwritten below, so UpdateLogFile has to run first while it
                ' still holds the old path.
                tempLVI.SubItems(FileHelpers.FindColumnIndexByTag(GetFileListView(), ResourceStringReader.ResolveString(39330094))).Text = strRenameSelection_Text
                ' Path.GetExtension keeps the leading period, which Mid(..., 2) drops: "notes.txt"
                ' gives ".txt" and then "txt". A name with no extension leaves the column empty.
                tempLVI.SubItems(FileHelpers.FindColumnIndexByTag(GetFileListView(), ResourceStringReader.ResolveString(39330256))).Text = Mid(IO.Path.GetExtension(strRenameSelection_Text), 2)
                tempLVI.SubItems(FileHelpers.FindColumnIndexByTag(GetFileListView(), ResourceStringReader.ResolveString(39329848))).Text = strFolderPath & ResourceStringReader.ResolveString(39322866) & strRenameSelection_Text
                tempLVI.SubItems(FileHelpers.FindColumnIndexByTag(GetFileListView(), ResourceStringReader.ResolveString(39329893))).Text = ResourceStringReader.ResolveString(39339361)

                booFileListDirtyFlag = True
            Catch ex As Exception
                ' Unlike the batch routine, a failure is shown in a message box and the item's
                ' columns stay as they were.
                MsgBox(ResourceStringReader.ResolveString(39338159) & strFileName & ResourceStringReader.ResolveString(39325761) & ex.Message)
            End Try

            ' Set even when the move failed, so SetListviewItemAfterFileAction can then run with a
            ' count of 0.
            booFileListDirtyFlag = True

        End If

        Application.DoEvents()

        If booFileListDirtyFlag Then
            SetListviewItemAfterFileAction(intModifiedFilesCount)
        End If

        ' Clears the status bar; this handler writes no per-file progress text of its own.
        GetStatusBar().Text = String.Empty

        Me.Cursor = Cursors.Arrow : Application.DoEvents()
    End Sub

#End Region

End Class
