' Copies or moves the selected list view rows whose type column matches a resource string into a
' folder picked in a folder browser, and provides string helpers for capitalizing, removing a
' substring and stripping digits and special characters. Copy and move follow the same sequence.
' They check the selection, seed the folder browser from AppConfig.UiSettings.LastCopyPath and
' save the choice back, show a frmProgress window, then settle each name conflict through
' dlgFileOverwriteConfirm and write a result into the row. Conflict choices live in method-local
' flags, so an "all" choice lasts for one run only. Move also drops moved rows and then prunes
' folder rows. CleanFileName depends on IsSpecialCharacter for its character tests.
Partial Public Class frmMainForm
    Inherits System.Windows.Forms.Form

#Region " Rename / Copy / Move functions "
    ''' <summary>
    ''' Copies every qualifying selected row's file into the chosen folder, leaves the rows in place
    ''' and writes a per-row result into the column tagged by ResolveString(39329893).
    ''' </summary>
    Private Sub CopySelectedFiles()
        Dim objItem As ListViewItem
        Dim strFileNamePath As String
        Dim strFileName As String
        Dim strPath As String
        Dim strDestFolder As String
        Dim intPos As Integer
        Dim intCopied As Integer
        Dim intFiles As Integer

        ' An empty selection ends the method before the folder browser opens, so LastCopyPath is
        ' left unchanged.
        If GetFileListView().SelectedItems.Count = 0 Then
            MsgBox("No files selected")
            Exit Sub
        End If

        ' Once any of these is set, the conflict dialog is not shown again in this run. Later
        ' conflicts are handled by the first set flag, in the order SkipAll, ReplaceAll,
        ' KeepBoth.
        Dim blnSkipAll As Boolean = False
        Dim blnReplaceAll As Boolean = False
        Dim blnKeepBoth As Boolean = False

        ' The copy and move paths share LastCopyPath, so a folder chosen for either one preselects
        ' the browser for both.
        If Len(AppConfig.UiSettings.LastCopyPath) > 0 Then
            GetFolderBrowserDialog().SelectedPath = AppConfig.UiSettings.LastCopyPath
        End If
        Dim dlt As DialogResult = GetFolderBrowserDialog().ShowDialog()

        ' Cancel also clears SelectedPath, so the next open starts from the saved setting rather
        ' than from the cancelled browse.
        If dlt = Windows.Forms.DialogResult.Cancel Then
            GetFolderBrowserDialog().SelectedPath = String.Empty
            Exit Sub
        End If
        ' An empty path without Cancel skips all work silently and leaves the cursor and status
        ' bar as they were.
        If GetFolderBrowserDialog().SelectedPath.Length > 0 Then
            AppConfig.UiSettings.LastCopyPath = GetFolderBrowserDialog().SelectedPath
            Me.Cursor = System.Windows.Forms.Cursors.WaitCursor
            GetStatusBar().Text = "Files selected to be copied to " & GetFolderBrowserDialog().SelectedPath & "..."
            Application.DoEvents()
            strFileNamePath = String.Empty
            strFileName = String.Empty
            strPath = String.Empty
            strDestFolder = String.Empty
            intPos = 0
            intCopied = 0
            intFiles = 0
            Dim currentListViewItem As ListViewItem
            For Each currentListViewItem In GetFileListView().Items
                If currentListViewItem.SubItems(GetTypeColumnHeader().Index).Text = ResourceStringReader.ResolveString(39329711) Then
                    intFiles += 1
                End If
            Next
            Dim fpwCopyProgress As New frmProgress()
            fpwCopyProgress.WindowTitleText = "Copy Progress"
            ' Maximum counts every selected row, but the bar only advances for rows that pass the
            ' type test below. With 5 selected rows of which 3 match, the bar ends at 3 of 5.
            fpwCopyProgress.Maximum = GetFileListView().SelectedItems.Count
            fpwCopyProgress.UpdateProgress(0)
            fpwCopyProgress.UpdateStatus("Starting Copy")
            fpwCopyProgress.Show()
            fpwCopyProgress.BringToFront()
            Application.DoEvents()
            For Each objItem In GetFileListView().SelectedItems

                ' Columns are found by their tag on every access, so this works whatever order the
                ' columns are in. Rows whose type text differs from ResolveString(39329711) are
                ' passed over without any status change.
                If objItem.SubItems(FileHelpers.FindColumnIndexByTag(GetFileListView(), ResourceStringReader.ResolveString(39329814))).Text = ResourceStringReader.ResolveString(39329711) Then
                    strPath = FileHelpers.GetParentFolder(objItem.SubItems(FileHelpers.FindColumnIndexByTag(GetFileListView(), ResourceStringReader.ResolveString(39329848))).Text)
                    strFileName = FileHelpers.GetFileNameFromPath(objItem.SubItems(FileHelpers.FindColumnIndexByTag(GetFileListView(), ResourceStringReader.ResolveString(39329848))).Text)
                    strDestFolder = GetFolderBrowserDialog().SelectedPath
                    fpwCopyProgress.UpdateStatus("Copying " & strFileName & ResourceStringReader.ResolveString(39333913))
                    Try
                        Dim blnFileCopied As Boolean = False
                        Dim blnFileCopySkipped As Boolean = False
                        Dim blnFileReplaced As Boolean = False
                        Dim blnFileRenamed As Boolean = False
                        ' The source path is the full text of the column tagged
                        ' ResolveString(39329848). The destination is always the chosen folder
                        ' plus the source's bare file name.
                        Dim fiSource As New System.IO.FileInfo(objItem.SubItems(FileHelpers.FindColumnIndexByTag(GetFileListView(), ResourceStringReader.ResolveString(39329848))).Text)
                        If My.Computer.FileSystem.FileExists(strDestFolder & "\" & strFileName) Then
                            ' The dialog appears only while no "all" flag is set. After one is
                            ' chosen, later conflicts skip this block and use the branches below.
                            If Not blnSkipAll AndAlso Not blnReplaceAll AndAlso Not blnKeepBoth Then
                                Dim fiTarget As New System.IO.FileInfo(strDestFolder & "\" & strFileName)
                                Dim dlgOverwriteConfirm As New dlgFileOverwriteConfirm()
                                dlgOverwriteConfirm.FullFileName = fiSource.FullName
                                dlgOverwriteConfirm.CopySize = fiSource.Length.ToString() & " bytes"
                                dlgOverwriteConfirm.CopyDate = fiSource.CreationTime.ToShortDateString() & " " & fiSource.CreationTime.ToShortTimeString()
                                dlgOverwriteConfirm.ReplaceSize = fiTarget.Length.ToString() & " bytes"
                                dlgOverwriteConfirm.ReplaceDate = fiTarget.CreationTime.ToShortDateString() & " " & fiTarget.CreationTime.ToShortTimeString()
                                dlgOverwriteConfirm.ShowDialog()
                                ' Result 4 skips only this file, and 8 also sets SkipAll. Result 2
                                ' replaces only this file, and 6 also sets ReplaceAll. Result 10
                                ' sets KeepBoth and copies under a name from MakeUniqueFileName.
                                ' Any other value sets no flag, so the file is left untouched.
                                If dlgOverwriteConfirm.dlgResult = 4 Then
                                    blnFileCopySkipped = True
                                ElseIf dlgOverwriteConfirm.dlgResult = 2 Then
                                    ' The old target is deleted first because FileInfo.CopyTo with
                                    ' only a path throws when the destination already exists.
                                    My.Computer.FileSystem.DeleteFile(strDestFolder & "\" & strFileName)
                                    fiSource.CopyTo(strDestFolder & "\" & strFileName)
                                    blnFileReplaced = True
                                ElseIf dlgOverwriteConfirm.dlgResult = 8 Then
                                    blnSkipAll = True
                                    blnFileCopySkipped = True
                                ElseIf dlgOverwriteConfirm.dlgResult = 6 Then
                                    blnReplaceAll = True
                                    My.Computer.FileSystem.DeleteFile(strDestFolder & "\" & strFileName)
                                    fiSource.CopyTo(strDestFolder & "\" & strFileName)
                                    blnFileReplaced = True
                                ElseIf dlgOverwriteConfirm.dlgResult = 10 Then
                                    blnKeepBoth = True
                                    fiSource.CopyTo(strDestFolder & "\" & MakeUniqueFileName(strDestFolder, strFileName))
                                    blnFileRenamed = True
                                End If
                                ' The dialog is disposed here only when ShowDialog returned
                                ' normally. An exception from the copy above jumps straight to the
                                ' Catch.
                                dlgOverwriteConfirm.Dispose()
                            ElseIf blnSkipAll Then
                                blnFileCopySkipped = True
                            ElseIf blnReplaceAll Then
                                My.Computer.FileSystem.DeleteFile(strDestFolder & "\" & strFileName)
                                fiSource.CopyTo(strDestFolder & "\" & strFileName)
                                blnFileReplaced = True
                            ElseIf blnKeepBoth Then
                                fiSource.CopyTo(strDestFolder & "\" & MakeUniqueFileName(strDestFolder, strFileName))
                                blnFileRenamed = True
                            End If
                        Else
                            ' No conflict, so this is a plain copy. CopyTo can still throw, for
                            ' example on access errors, and the Catch reports that.
                            fiSource.CopyTo(strDestFolder & "\" & strFileName)
                            blnFileCopied = True
                        End If
                        ' The jump goes past the Catch to iCont3. A skipped file therefore still
                        ' counts toward the progress bar but not toward intPos.
                        If blnFileCopySkipped Then
                            objItem.SubItems(FileHelpers.FindColumnIndexByTag(GetFileListView(), ResourceStringReader.ResolveString(39329893))).Text = "Copy Skipped"
                            GoTo iCont3    'do not process
                        End If
                        ' Reached when the dialog closed with an unhandled result. The row keeps
                        ' its previous status text and intPos does not change.
                        If Not blnFileCopied AndAlso Not blnFileReplaced AndAlso Not blnFileRenamed Then
                            GoTo iCont
                        End If
                        If blnFileCopied Then
                            objItem.SubItems(FileHelpers.FindColumnIndexByTag(GetFileListView(), ResourceStringReader.ResolveString(39329893))).Text = "Copied"
                        ElseIf blnFileReplaced Then
                            objItem.SubItems(FileHelpers.FindColumnIndexByTag(GetFileListView(), ResourceStringReader.ResolveString(39329893))).Text = ResourceStringReader.ResolveString(39333951)
                        ElseIf blnFileRenamed Then
                            objItem.SubItems(FileHelpers.FindColumnIndexByTag(GetFileListView(), ResourceStringReader.ResolveString(39329893))).Text = "Renamed/Copied"
                        End If
                        ' intPos counts only files actually written (copied, replaced or renamed),
                        ' and the final status bar text reports it.
                        intPos += 1
iCont:
                    Catch exFileError As Exception
                        MsgBox("Error copying " & strFileName & ": " & exFileError.Message)
                    End Try
iCont3:
                    ' intCopied counts every processed matching row, whether it was skipped,
                    ' failed or succeeded, so it tracks the position of the progress bar.
                    intCopied += 1
                    fpwCopyProgress.UpdateProgress(intCopied)
                    Application.DoEvents()
                    ' Cancel is checked once per file, after that file's work is done. Files
                    ' copied before the cancel stay in the destination.
                    If fpwCopyProgress.IsCancelled Then
                        If fpwCopyProgress.ConfirmCancel(ResourceStringReader.ResolveString(39334133)) Then
                            Exit For
                        End If
                    End If
                End If
                Application.DoEvents()
            Next

            GetFileListView().EndUpdate()
            fpwCopyProgress.Close()
            Me.Cursor = System.Windows.Forms.Cursors.Arrow
            ' Str puts a leading space before non-negative numbers (Str(3) is " 3"), and Trim
            ' removes it.
            GetStatusBar().Text = "Copied " & Trim(Str(intPos)) & " files"
            Application.DoEvents()
        End If
    End Sub

    ''' <summary>
    ''' Moves the qualifying selected files into the chosen folder, removes their rows, then removes
    ''' folder rows that no longer exist or hold no top-level files.
    ''' </summary>
    Private Sub MoveSelectedFiles()
        Dim objItem As ListViewItem
        Dim strFileNamePath As String
        Dim strFileName As String
        Dim strPath As String
        Dim strDestFolder As String
        Dim intPos As Integer
        Dim intMoved As Integer
        Dim intFiles As Integer

        If GetFileListView().SelectedItems.Count = 0 Then
            MsgBox("No files selected")
            Exit Sub
        End If

        Dim blnSkipAll As Boolean = False
        Dim blnReplaceAll As Boolean = False
        Dim blnKeepBoth As Boolean = False

        If Len(AppConfig.UiSettings.LastCopyPath) > 0 Then
            GetFolderBrowserDialog().SelectedPath = AppConfig.UiSettings.LastCopyPath
        End If
        Dim dlt As DialogResult = GetFolderBrowserDialog().ShowDialog()

        If dlt = Windows.Forms.DialogResult.Cancel Then
            GetFolderBrowserDialog().SelectedPath = String.Empty
            Exit Sub
        End If
        If GetFolderBrowserDialog().SelectedPath.Length > 0 Then
            AppConfig.UiSettings.LastCopyPath = GetFolderBrowserDialog().SelectedPath
            Me.Cursor = System.Windows.Forms.Cursors.WaitCursor
            GetStatusBar().Text = "Files selected to be moved to " & GetFolderBrowserDialog().SelectedPath & "..."
            Application.DoEvents()
            strFileNamePath = String.Empty
            strFileName = String.Empty
            strPath = String.Empty
            strDestFolder = String.Empty
            intPos = 0
            intMoved = 0
            intFiles = 0
            Dim currentListViewItem As ListViewItem
            For Each currentListViewItem In GetFileListView().Items
                If currentListViewItem.SubItems(GetTypeColumnHeader().Index).Text = ResourceStringReader.ResolveString(39329711) Then
                    intFiles += 1
                End If
            Next
            Dim fpwMoveProgress As New frmProgress()
            fpwMoveProgress.WindowTitleText = "Move Progress"
            fpwMoveProgress.Maximum = GetFileListView().SelectedItems.Count
            fpwMoveProgress.UpdateProgress(0)
            fpwMoveProgress.UpdateStatus("Starting Copy")
            fpwMoveProgress.Show()
            fpwMoveProgress.BringToFront()
            Application.DoEvents()
            ' Repainting is suspended while rows are removed during the loop. The EndUpdate after
            ' the folder pruning restores it.
            GetFileListView().BeginUpdate()
            For Each objItem In GetFileListView().SelectedItems

                If objItem.SubItems(FileHelpers.FindColumnIndexByTag(GetFileListView(), ResourceStringReader.ResolveString(39329814))).Text = ResourceStringReader.ResolveString(39329711) Then
                    strPath = FileHelpers.GetParentFolder(objItem.SubItems(FileHelpers.FindColumnIndexByTag(GetFileListView(), ResourceStringReader.ResolveString(39329848))).Text)
                    strFileName = FileHelpers.GetFileNameFromPath(objItem.SubItems(FileHelpers.FindColumnIndexByTag(GetFileListView(), ResourceStringReader.ResolveString(39329848))).Text)
                    strDestFolder = GetFolderBrowserDialog().SelectedPath
                    fpwMoveProgress.UpdateStatus("Moving " & strFileName & ResourceStringReader.ResolveString(39333913))
                    Try
                        Dim blnFileMoved As Boolean = False
                        Dim blnFileMoveSkipped As Boolean = False
                        Dim blnFileReplaced As Boolean = False
                        Dim blnFileRenamed As Boolean = False
                        Dim fiSource As New System.IO.FileInfo(objItem.SubItems(FileHelpers.FindColumnIndexByTag(GetFileListView(), ResourceStringReader.ResolveString(39329848))).Text)
                        If My.Computer.FileSystem.FileExists(strDestFolder & "\" & strFileName) Then
                            If Not blnSkipAll AndAlso Not blnReplaceAll AndAlso Not blnKeepBoth Then
                                Dim fiTarget As New System.IO.FileInfo(strDestFolder & "\" & strFileName)
                                Dim dlgOverwriteConfirm As New dlgFileOverwriteConfirm()
                                dlgOverwriteConfirm.FullFileName = fiSource.FullName
                                dlgOverwriteConfirm.CopySize = fiSource.Length.ToString() & " bytes"
                                dlgOverwriteConfirm.CopyDate = fiSource.CreationTime.ToShortDateString() & " " & fiSource.CreationTime.ToShortTimeString()
                                dlgOverwriteConfirm.ReplaceSize = fiTarget.Length.ToString() & " bytes"
                                dlgOverwriteConfirm.ReplaceDate = fiTarget.CreationTime.ToShortDateString() & " " & fiTarget.CreationTime.ToShortTimeString()
                                dlgOverwriteConfirm.ShowDialog()
                                If dlgOverwriteConfirm.dlgResult = 4 Then
                                    blnFileMoveSkipped = True
                                ElseIf dlgOverwriteConfirm.dlgResult = 2 Then
                                    ' The existing target is deleted before MoveTo because
                                    ' FileInfo.MoveTo with only a path throws when the destination
                                    ' exists.
                                    My.Computer.FileSystem.DeleteFile(strDestFolder & "\" & strFileName)
                                    fiSource.MoveTo(strDestFolder & "\" & strFileName)
                                    objItem.Remove()
                                    blnFileReplaced = True
                                ElseIf dlgOverwriteConfirm.dlgResult = 8 Then
                                    blnSkipAll = True
                                    blnFileMoveSkipped = True
                                ElseIf dlgOverwriteConfirm.dlgResult = 6 Then
                                    blnReplaceAll = True
                                    My.Computer.FileSystem.DeleteFile(strDestFolder & "\" & strFileName)
                                    fiSource.MoveTo(strDestFolder & "\" & strFileName)
                                    blnFileReplaced = True
                                ElseIf dlgOverwriteConfirm.dlgResult = 10 Then
                                    blnKeepBoth = True
                                    ' The file keeps its original name at the source but takes the
                                    ' MakeUniqueFileName result at the destination.
                                    fiSource.MoveTo(strDestFolder & "\" & MakeUniqueFileName(strDestFolder, strFileName))
                                    blnFileRenamed = True
                                End If
                                dlgOverwriteConfirm.Dispose()
                            ElseIf blnSkipAll Then
                                blnFileMoveSkipped = True
                            ElseIf blnReplaceAll Then
                                My.Computer.FileSystem.DeleteFile(strDestFolder & "\" & strFileName)
                                fiSource.MoveTo(strDestFolder & "\" & strFileName)
                                blnFileReplaced = True
                            ElseIf blnKeepBoth Then
                                fiSource.MoveTo(strDestFolder & "\" & MakeUniqueFileName(strDestFolder, strFileName))
                                blnFileRenamed = True
                            End If
                        Else
                            fiSource.MoveTo(strDestFolder & "\" & strFileName)
                            blnFileMoved = True
                        End If

                        If blnFileMoveSkipped Then
                            objItem.SubItems(FileHelpers.FindColumnIndexByTag(GetFileListView(), ResourceStringReader.ResolveString(39329893))).Text = "Copy Skipped"
                            GoTo iCont3    'do not process
                        End If

                        ' An unhandled dialog result leaves both the file and its row where they
                        ' are.
                        If Not blnFileMoved AndAlso Not blnFileReplaced AndAlso Not blnFileRenamed Then
                            GoTo iCont
                        End If
                        ' The row is dropped because the file no longer exists at the path shown
                        ' in it.
                        objItem.Remove()
                        intPos += 1
iCont:
                    Catch exFileError As Exception
                        MsgBox("Error moving " & strFileName & ": " & exFileError.Message)
                    End Try
iCont3:
                    intMoved += 1
                    fpwMoveProgress.UpdateProgress(intMoved)
                    Application.DoEvents()
                    If fpwMoveProgress.IsCancelled Then
                        If fpwMoveProgress.ConfirmCancel(ResourceStringReader.ResolveString(39334133)) Then
                            Exit For
                        End If
                    End If
                End If
                Application.DoEvents()
            Next

            Dim strItemType As String
            Dim objCurItem As ListViewItem

            ' Folder rows are those whose type matches ResolveString(39323611). GetFiles() looks
            ' only at the top level, so a folder holding only subfolders is also removed, and so is
            ' a folder that no longer exists.
            For Each objCurItem In GetFileListView().Items
                strItemType = objCurItem.SubItems(FileHelpers.FindColumnIndexByTag(GetFileListView(), ResourceStringReader.ResolveString(39329814))).Text
                If strItemType = ResourceStringReader.ResolveString(39323611) Then
                    ' Folder rows take their path from the column at GetColumnHeader1().Index, not
                    ' from a tag lookup as file rows do.
                    Dim strFullPath As String = objCurItem.SubItems(GetColumnHeader1().Index).Text
                    Dim dirScan As New System.IO.DirectoryInfo(strFullPath)
                    ' OrElse keeps GetFiles from running on a missing directory, where it would
                    ' throw DirectoryNotFoundException.
                    If Not dirScan.Exists OrElse dirScan.GetFiles().Length = 0 Then
                        objCurItem.Remove()
                    End If
                End If
            Next

            GetFileListView().EndUpdate()
            fpwMoveProgress.Close()
            Me.Cursor = System.Windows.Forms.Cursors.Arrow
            ' The count covers only files actually moved. Skipped, failed and unanswered conflicts
            ' are excluded.
            GetStatusBar().Text = "Moved " & Trim(Str(intPos)) & " files"
            Application.DoEvents()
        End If
    End Sub
#End Region

#Region " Capitalize / RemoveString functions "

    ''' <summary>
    ''' Uppercases the first character with the current culture and keeps the rest unchanged, so
    ''' "hello world" becomes "Hello world". Len treats Nothing as zero, so both Nothing and ""
    ''' return an empty string.
    ''' </summary>
    Public Function StringCapitalize(ByVal strInputString As String) As String
        If Len(strInputString) = 0 Then Return String.Empty
        Dim strNewString As String = Microsoft.VisualBasic.Strings.Left(strInputString, 1).ToUpper() + _
                            Microsoft.VisualBasic.Right(strInputString, strInputString.Length - 1)

        Return strNewString

    End Function

    ''' <summary>
    ''' Removes only the first case-insensitive occurrence of strStringToRemove.
    ''' RemoveString("abcabc", "BC") gives "aabc". A Nothing input throws at .Length.
    ''' </summary>
    Public Function RemoveString(ByVal strInputString As String, ByVal strStringToRemove As String) As String
        Dim strParsedString As String = String.Empty
        Dim strComparisonString As String = String.Empty
        Dim intOccurencesIterate As Integer = 0
        Dim iCount As Integer
        For iCount = 1 To strInputString.Length Step 1
            ' Each pass takes a window as wide as the search string starting at the current
            ' position. Near the end Mid returns fewer characters.
            strComparisonString = Mid(strInputString, iCount, strStringToRemove.Length)
            If (LCase(strComparisonString) = LCase(strStringToRemove)) And intOccurencesIterate = 0 Then
                ' Adding length minus one here, plus the loop's own step, moves past the whole
                ' match. In "abcabc" with "BC", a match at 2 continues at 4.
                iCount = iCount + (strStringToRemove.Length - 1)
                intOccurencesIterate += 1
            Else
                ' A short window means the remaining tail cannot match, so it is appended whole
                ' and the scan stops. For "abcabc", position 6 yields "c".
                If Len(strComparisonString) < strStringToRemove.Length Then
                    strParsedString = strParsedString & strComparisonString
                    Exit For
                ElseIf Len(strComparisonString) = strStringToRemove.Length Then
                    ' Otherwise only one character is kept, because the next window starts one
                    ' position later.
                    strParsedString = strParsedString & Mid(strInputString, iCount, 1)
                End If
            End If
        Next

        Return strParsedString

    End Function

#End Region

    ''' <summary>
    ''' With includePeriod True, removes every ASCII digit and every character IsSpecialCharacter
    ''' accepts, then trims. With False, removes only the leading run of digits followed by the
    ''' leading run of special characters.
    ''' </summary>
    Private Function CleanFileName(ByVal strFileName As String, ByVal includePeriod As Boolean) As String
        Dim strExtension As String = String.Empty
        If includePeriod Then
            For n As Integer = 1 To Len(strFileName) Step 1
                ' Codes 48 to 57 are the ASCII digits 0 to 9, so "07 Intro" keeps " Intro", which
                ' Trim reduces to "Intro".
                If (Asc(Mid(strFileName, n, 1)) > 47 And Asc(Mid(strFileName, n, 1)) < 58) Or IsSpecialCharacter(Mid(strFileName, n, 1)) Then
                    Continue For
                Else
                    strExtension = strExtension + Mid(strFileName, n, 1)
                End If
            Next
            Return Trim(strExtension)
        Else
            For n As Integer = 1 To Len(strFileName) Step 1
                If (Asc(Mid(strFileName, n, 1)) > 47 And Asc(Mid(strFileName, n, 1)) < 58) Then Continue For
                ' n is the first non-digit position, so everything from n onward is kept,
                ' including later digits. "01 Track 2" reduces to "Track 2".
                strExtension = Strings.Right(strFileName, Len(strFileName) - (n - 1))
                For x As Integer = 1 To Len(strExtension) Step 1
                    ' At the first non-special character, the text from there is trimmed and
                    ' becomes the result.
                    If Not IsSpecialCharacter(Mid(strExtension, x, 1)) Then
                        strExtension = Trim(Strings.Right(strExtension, Len(strExtension) - (x - 1)))
                        GoTo ExitLoop
                    End If
                Next
                ' Reached when everything after the digits is special. The untrimmed remainder is
                ' then returned as it is.
                Exit For
            Next
ExitLoop:
            ' An empty result means the name had only digits or was empty, so the input is
            ' returned unchanged. "123" returns "123".
            If Len(strExtension) = 0 Then
                Return strFileName
            Else
                Return strExtension
            End If
        End If
    End Function

    ''' <summary>
    ''' Returns True when the character equals any of 20 resolved resource strings. Because Or does
    ''' not short-circuit, all 20 are resolved on every call, once per character during
    ''' CleanFileName.
    ''' </summary>
    Private Function IsSpecialCharacter(ByVal strCharacter As String) As Boolean
        If strCharacter = ResourceStringReader.ResolveString(39337747) Or strCharacter = ResourceStringReader.ResolveString(39337755) _
        Or strCharacter = ResourceStringReader.ResolveString(39337763) Or strCharacter = ResourceStringReader.ResolveString(39337771) _
        Or strCharacter = ResourceStringReader.ResolveString(39325423) Or strCharacter = ResourceStringReader.ResolveString(39337779) _
        Or strCharacter = ResourceStringReader.ResolveString(39337787) Or strCharacter = ResourceStringReader.ResolveString(39337923) _
        Or strCharacter = ResourceStringReader.ResolveString(39337931) Or strCharacter = ResourceStringReader.ResolveString(39337939) _
        Or strCharacter = ResourceStringReader.ResolveString(39337947) Or strCharacter = ResourceStringReader.ResolveString(39337955) _
        Or strCharacter = ResourceStringReader.ResolveString(39337963) Or strCharacter = ResourceStringReader.ResolveString(39337971) _
        Or strCharacter = ResourceStringReader.ResolveString(39337979) Or strCharacter = ResourceStringReader.ResolveString(39327149) _
        Or strCharacter = ResourceStringReader.ResolveString(39337859) Or strCharacter = ResourceStringReader.ResolveString(39337867) _
        Or strCharacter = ResourceStringReader.ResolveString(39327092) Or strCharacter = ResourceStringReader.ResolveString(39337875) Then
            Return True
        Else
            Return False
        End If
    End Function

End Class
