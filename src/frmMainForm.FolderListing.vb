' Fills the main file list from the folder picked in the directory tree, keeps a stack of shell
' items for the Back button, and moves selected files into folders that mirror their source paths.
' RefreshFileList turns the tree selection into AppConfig.UiSettings.CurrentPath, clears the list
' view, runs a FileSearcher over that path and tries to add a row for each entry found. It calls
' Application.DoEvents between entries, so the shared IsNavigating flag it checks each pass can
' end the loop early. BuildNavigationStack, PushNavigationEntry, PushNavigationPath and
' NavigateBack all work on NavigationStack and keep Button1's Enabled state in step with it.
' MoveSelectedFilesToReplicatedFolders settles name clashes through a confirmation dialog whose
' "all" choices hold for the rest of the batch, and RemoveEmptyFolders relies on a recursive walk
' whose counters are Static locals.
#Region "Imports statements"
Imports System.IO
Imports Microsoft.Win32
Imports Microsoft.VisualBasic.FileIO
Imports ExpTreeLib
#End Region ' Imports statements

Partial Public Class frmMainForm
    Inherits System.Windows.Forms.Form

#Region "Fields"
#End Region '"Fields"

#Region "Directory Methods"

#Region "Command Button Methods"
    ''' <summary>
    ''' Rebuilds the file list for the current tree selection. It shows progress in the status bar,
    ''' the main progress bar and Button2's caption, and puts every one of them back once the loop
    ''' ends.
    ''' </summary>
    Private Sub RefreshFileList(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click, ToolStripMenuItem1.Click
        Dim item As ListViewItem

        ' The wait cursor and the DoEvents calls let the cursor and status text repaint before the
        ' long search blocks the UI thread.
        Cursor = Cursors.WaitCursor
        Application.DoEvents()
        Dim collector As New FileCollector
        Dim intCnt As Int32 = 0
        Dim intCurrCnt As Int32
        Dim FilNam As String
        Dim intPos As Int32
        Application.DoEvents()

        'Make sure the node that we wish to refresh matches the name of the node selected in the treeview and the name of the node in the path
        If GetDirectoryTree().SelectedItem.TypeName = ResourceStringReader.ResolveString(39339472) Then
            ' For this item type the path is rebuilt from the desktop directory path rather than
            ' read from the item. The parent folder is trimmed with the segment count, and the
            ' separator and the item's display name are appended.
            FilNam = CShItem.DesktopDirectoryPath
            intPos = FileHelpers.CountPathSegments(FilNam)
            FilNam = FileHelpers.GetSuffixAfterNthFromEnd(FileHelpers.GetParentFolder(FilNam), intPos - 1)
            FilNam = FilNam & ResourceStringReader.ResolveString(39322866) & GetDirectoryTree().SelectedItem.DisplayName
            AppConfig.UiSettings.CurrentPath = FilNam
        ElseIf GetDirectoryTree().SelectedItem.TypeName = ResourceStringReader.ResolveString(39339486) Then
            AppConfig.UiSettings.CurrentPath = GetDirectoryTree().SelectedItem.Path
        ElseIf GetDirectoryTree().SelectedItem.TypeName = ResourceStringReader.ResolveString(39339506) Then
            AppConfig.UiSettings.CurrentPath = GetDirectoryTree().SelectedItem.Path
        Else
            AppConfig.UiSettings.CurrentPath = GetDirectoryTree().SelectedItem.Path
        End If

        'Set start time
        LastRefreshTime = System.DateTime.Now


        GetStatusBar().Text = ResourceStringReader.ResolveString(39339086)

        Application.DoEvents()

        ' BeginUpdate stops repainting until EndUpdate, after the loop, so rows can be cleared and
        ' added without flicker.
        GetFileListView().BeginUpdate()
        ' The rows are copied into an ArrayList first, because removing items while enumerating
        ' the live Items collection would invalidate the enumerator.
        For Each item In New ArrayList(GetFileListView().Items)
            item.Remove()
        Next


        ' The list is now empty, so any earlier selection count no longer applies. The limit
        ' checks further down compare against this counter.
        If AppConfig.TotalSelectedFiles > 0 Then AppConfig.TotalSelectedFiles = 0

        GetStatusBar().Text = ResourceStringReader.ResolveString(39334908) & AppConfig.UiSettings.CurrentPath & ResourceStringReader.ResolveString(39334799)

        Application.DoEvents()

        Dim objDir As New FileSearcher(New System.IO.DirectoryInfo(AppConfig.UiSettings.CurrentPath), ResourceStringReader.ResolveString(39322738), ResourceStringReader.ResolveString(39322748))


        ' FoundFiles must be filled before its Count is read for the progress bar maximum. The
        ' loop below indexes the same collection, so Value never goes past Maximum.
        objDir.Initialize(Nothing, AppConfig.FileFilter, Nothing)
        GetMainProgressBar().Maximum = objDir.FoundFiles().Count
        GetMainProgressBar().Visible = True

        ' FreeFile gives the next unused file number. Opening in Output mode creates or empties
        ' the file, so content left from an earlier run is gone before the length check after the
        ' loop.
        Dim fn As Integer = FreeFile()
        FileOpen(fn, AppConstants.AppPath & ResourceStringReader.ResolveString(39334809), OpenMode.Output)

        ' The caption changed here goes back to its normal text after the loop.
        GetButton2().Text = ResourceStringReader.ResolveString(39334859)


        ' LastDisplayName holds the parent folder of the previous entry. A new folder header is
        ' considered only when the parent changes, so a run of consecutive entries in one folder
        ' shares a single header.
        Dim LastDisplayName As String = String.Empty
        Dim Display_name As String = String.Empty
        Dim Disk_name As String = String.Empty
        Dim strFilePath As String = String.Empty

        intCurrCnt = 0
        For intIdx As Integer = intCurrCnt To objDir.FoundFiles().Count - 1
            ' Checked at the top of every pass. The DoEvents calls in the loop let other handlers
            ' run and set the flag, which ends the listing with the rows added so far.
            If IsNavigating Then Exit For
            strFilePath = CStr(objDir.FoundFiles()(intIdx))
            Display_name = FileHelpers.GetParentFolder(strFilePath)

            'Check to see if the display name has changed.
            If Display_name <> LastDisplayName Then
                LastDisplayName = Display_name
                'update the status line
                GetStatusBar().Text = ResourceStringReader.ResolveString(39334465) & Display_name

                ' Disk_name comes from the same call as Display_name. It is kept for every later
                ' entry until the parent folder changes, and each row of the group is added under
                ' it.
                Disk_name = FileHelpers.GetParentFolder(strFilePath)

                ' A header row for the folder is added only when DragDropHint matches this
                ' resource text. Otherwise the rows go in without headers.
                If DragDropHint = ResourceStringReader.ResolveString(39333540) Then
                    AddFileListItem(True, Disk_name, strFilePath, False, False)
                End If

                Application.DoEvents()
            End If
            Try
                ' Building the shell item can throw for an unreadable entry. The outer Catch then
                ' still adds a plain row with a Nothing Tag, so the entry stays visible.
                Dim csiCshItm As New CShItem(strFilePath)
                If csiCshItm.IsFolder Then

                    ' When a folder row is refused, GoTo jumps to the label just inside the Try,
                    ' which skips the tagging. Tagging the last row would otherwise touch whatever
                    ' row happened to be last.
                    If AddFileListItem(False, Disk_name, strFilePath, True, False) = False Then GoTo theend
                    Try
                        ' The Tag goes on the last row, on the assumption that AddFileListItem
                        ' appends the row it just added at the end.
                        GetFileListView().Items(GetFileListView().Items.Count - 1).Tag = csiCshItm
                    Catch ex As Exception
                        GetFileListView().Items(GetFileListView().Items.Count - 1).Tag = Nothing
                    End Try
                Else
                    ' File rows are tagged only when AddFileListItem reports that a row was added.
                    If AddFileListItem(False, Disk_name, strFilePath, False, False) Then
                        Try
                            GetFileListView().Items(GetFileListView().Items.Count - 1).Tag = csiCshItm
                        Catch ex As Exception
                            GetFileListView().Items(GetFileListView().Items.Count - 1).Tag = Nothing
                        End Try
                    End If
                End If
theend:
            Catch ex As Exception
                AddFileListItem(False, Disk_name, strFilePath, False, False)
                GetFileListView().Items(GetFileListView().Items.Count - 1).Tag = Nothing
            End Try
            ' Counts entries processed, whether or not a row was added. This is the number shown
            ' in the final status message.
            intCnt += 1

            GetMainProgressBar().Value = intIdx
            Application.DoEvents()
            ' The limit uses floating-point division. With a setting value of 1000 the loop stops
            ' at 500 selected files; with 1001 the limit is 500.5, so it stops only at 501.
            If AppConfig.TotalSelectedFiles >= AppConstants.SettingValues(8) / 2 Then Exit For
        Next
        GetFileListView().EndUpdate()
        FileClose(fn)

        UpdateProgressInfo()
        LastSearchTime = System.DateTime.Now
        'Calculate elapsed time
        Dim tsSpan As System.TimeSpan = LastSearchTime.Subtract(LastRefreshTime)
        ' CInt rounds to the nearest whole second, halves to even, so 2.5 seconds is shown as 2
        ' and 3.5 as 4.
        Dim StringTotalElapsedTime As String = FileHelpers.FormatSecondsAsTime(CInt(tsSpan.TotalSeconds), ResourceStringReader.ResolveString(39322452))

        GetStatusBar().Text = String.Empty

        ' The output file opened before the loop is offered to the user only if it exists and is
        ' not empty. Answering Yes opens it with StartProcessQuietly.
        If (File.Exists(AppConstants.AppPath & ResourceStringReader.ResolveString(39334809))) Then
            If (FileLen(AppConstants.AppPath & ResourceStringReader.ResolveString(39334809))) > 0 Then
                Dim result As DialogResult = _
                    MsgBox(ResourceStringReader.ResolveString(39334478), MsgBoxStyle.YesNo, ResourceStringReader.ResolveString(39334430))
                If result = DialogResult.Yes Then
                    FileHelpers.StartProcessQuietly(AppConstants.AppPath & ResourceStringReader.ResolveString(39334809))
                End If
            End If
        End If
        Cursor = Cursors.Arrow
        GetMainProgressBar().Value = 0
        GetMainProgressBar().Visible = False

        GetButton2().Text = ResourceStringReader.ResolveString(39328199)
        ' Clearing the flag here means a stop request from this run cannot cut short the next
        ' refresh.
        IsNavigating = False

        ' The same half-limit test as inside the loop decides whether the status reports the
        ' limit, as a Double such as 500 or 500.5, or the entry count and elapsed time.
        If AppConfig.TotalSelectedFiles >= AppConstants.SettingValues(8) / 2 Then
            GetStatusBar().Text = ResourceStringReader.ResolveString(39334452) _
                        & (AppConstants.SettingValues(8) / 2).ToString() _
                        & ResourceStringReader.ResolveString(39334608)
        Else
            If intCnt > 0 Then
                GetStatusBar().Text = intCnt & ResourceStringReader.ResolveString(39334544) _
                    & StringTotalElapsedTime
            Else
                GetStatusBar().Text = String.Empty
            End If
        End If

        Application.DoEvents()
        objDir = Nothing
    End Sub

    Private Sub OnGoBackClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles Button1.Click
        NavigateBack()
    End Sub

    ''' <summary>
    ''' Pushes any object. NavigateBack casts entries to CShItem, so callers must push shell items.
    ''' The Back button's state comes from the caller, not from the stack size.
    ''' </summary>
    Private Sub PushNavigationEntry(ByVal eItem As Object, _
    ByVal blnFlag As Boolean)
        NavigationStack.Push(eItem)
        GetButton1().Enabled = blnFlag
    End Sub

    ''' <summary>
    ''' Replaces the whole stack with the chain leading to ePath. Two fixed root items go at the
    ''' bottom, then the ancestors of ePath, so Back walks upward one level at a time.
    ''' </summary>
    Private Sub BuildNavigationStack(ByVal ePath As CShItem)
        Dim intObjCounter As Integer = 0
        ' Only non-empty segments are counted, so leading, trailing or doubled separators do not
        ' add levels.
        Dim arrNumObj() As String = Split(ePath.Path, ResourceStringReader.ResolveString(39322866), -1, CompareMethod.Binary)
        Dim intCnt As Integer = 0
        For intCnt = 0 To arrNumObj.Length - 1
            If arrNumObj(intCnt) <> String.Empty Then _
                intObjCounter += 1
        Next
        'Alters parent node stack.
        If NavigationStack.Count > 0 Then
            NavigationStack.Clear()
        End If
        Dim csiCsh As New CShItem(ResourceStringReader.ResolveString(39334170))
        NavigationStack.Push(csiCsh)
        csiCsh = New CShItem(ResourceStringReader.ResolveString(39334184))
        NavigationStack.Push(csiCsh)
        ' For the first root item the stack holds just the two roots, and the button state is left
        ' as it was.
        If ePath.DisplayName = ResourceStringReader.ResolveString(39334170) Then
            Return
        ElseIf ePath.DisplayName = ResourceStringReader.ResolveString(39334184) Then
            GetButton1().Enabled = True
            Return
        Else
            ' With three non-empty segments iCntr is 2, so the loop pushes the paths truncated
            ' after the first and second separators. Because i rises, the second one is pushed
            ' last and popped first. A single segment still pushes one entry.
            Dim iCntr As Integer = 0
            If intObjCounter = 1 Then iCntr = 1
            If intObjCounter > 1 Then iCntr = intObjCounter - 1
            For i As Integer = 1 To iCntr
                Dim ParentPath As String = FileHelpers.TruncateAfterNthSeparator(ePath.Path, i)
                ' When truncation yields nothing, the full path is pushed instead, so every loop
                ' pass adds one entry.
                If ParentPath = String.Empty Then ParentPath = ePath.Path
                Dim ParentItem As New CShItem(ParentPath)
                NavigationStack.Push(ParentItem)
            Next
            ' Two roots were pushed above, so the count is at least two here and the button is
            ' enabled.
            If NavigationStack.Count > 0 Then
                GetButton1().Enabled = True
            End If
        End If
    End Sub

    Private Sub PushNavigationPath(ByVal sPath As String)
        Dim dirItem As New CShItem(sPath)
        NavigationStack.Push(dirItem)
        GetButton1().Enabled = True
    End Sub

    ''' <summary>
    ''' Pops the previous location and expands it in the tree. The button is disabled once nothing
    ''' is left to go back to.
    ''' </summary>
    Private Sub NavigateBack()
        'As CShItem IS the TreeNode there is really no need to create a new sub class.
        Dim ti As CShItem = CType(NavigationStack.Peek(), CShItem)
        'Anomoly Fix. Item needs to be popped off the stack
        If ti.Path = GetDirectoryTree().SelectedItem.Path Then
            ti = CType(NavigationStack.Pop, CShItem)
        End If
        If NavigationStack.Count = 0 Then
            GetButton1().Enabled = False
            Return
        End If
        ' This pop removes the target from the stack. Expanding it does not push it back here, so
        ' repeated clicks keep moving down the stack.
        ti = CType(NavigationStack.Pop(), CShItem)

        ' IsGoingBack is True only while ExpandANode runs.
        IsGoingBack = True
        GetDirectoryTree().ExpandANode(ti)
        IsGoingBack = False

        If NavigationStack.Count = 0 Then
            GetButton1().Enabled = False
        End If
    End Sub
#End Region '"Command Button Methods"

#Region "Popup Menu Methods"
    ''' <summary>
    ''' Prefixes the selected files with the name of the folder holding the first selected row,
    ''' followed by TextBox40's text. Only the first selected row's folder is used for all selected
    ''' files.
    ''' </summary>
    Private Sub InsertParentFolderName(ByVal sender As Object, ByVal e As System.EventArgs) Handles Button48.Click, MenuItem49.Click
        If GetFileListView().SelectedItems.Count = 0 Then
            MsgBox(ResourceStringReader.ResolveString(39339106))
            Return
        End If
        'Check to make sure that we have a file listview item.
        If GetFileListView().SelectedItems(0).SubItems(GetTypeColumnHeader().Index).Text <> ResourceStringReader.ResolveString(39329711) Then Return
        Dim FullName As String = String.Empty
        Dim DirectoryName As String = String.Empty
        FullName = GetFileListView().SelectedItems(0).SubItems(GetColumnHeader2().Index).Text
        'Pase the directory name from the file path
        DirectoryName = FileHelpers.GetFileNameFromPath(FileHelpers.GetParentFolder(FullName))

        InsertTextInSelectedFiles(DirectoryName & GetTextBox40().Text, 0, False)
    End Sub

    Private Sub ReloadView(ByVal sender As Object, ByVal e As System.EventArgs)
        ' Fresh dummy arguments are passed, so OnPreviewClick must not depend on sender or e.
        OnPreviewClick(New Object(), New System.EventArgs())
    End Sub

    ''' <summary>
    ''' Appends the current date in the culture's short format to TextBox29 without replacing the
    ''' text already there.
    ''' </summary>
    Private Sub AppendDateStamp(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button51.Click
        Dim dtCurDate As DateTime = System.DateTime.Now
        Dim strCurDate As String = dtCurDate.ToShortDateString()
        ' String.Replace swaps every occurrence of the first resource text in the date string for
        ' the second.
        strCurDate = strCurDate.Replace(ResourceStringReader.ResolveString(39339037), ResourceStringReader.ResolveString(39327149))
        GetTextBox29().Text = GetTextBox29().Text & strCurDate
    End Sub

    Private Sub OnMoveToSingleFolderClick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem54.Click
        MoveSelectedFiles()
    End Sub

    Private Sub OnMoveToReplicatedFoldersClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles MenuItem55.Click
        MoveSelectedFilesToReplicatedFolders()
    End Sub
#End Region  '"Popup Menu Methods"

#Region "Move Files Code"
    ''' <summary>
    ''' Moves each selected file row into the chosen folder below a copy of the file's own source
    ''' directory path. It then removes folder rows whose directories were left without files.
    ''' </summary>
    Private Sub MoveSelectedFilesToReplicatedFolders()
        Dim intProcessed As Integer

        If GetFileListView().SelectedItems.Count = 0 Then
            MsgBox(ResourceStringReader.ResolveString(39334294))
            Return
        End If

        ' Once any of these flags is set, the overwrite dialog is no longer shown, and every later
        ' clash in this batch is handled the same way.
        Dim blnSkipAll As Boolean = False
        Dim blnReplaceAll As Boolean = False
        Dim blnKeepBothAll As Boolean = False

        ' The last destination is remembered in the settings so the dialog opens there next time.
        If Len(AppConfig.UiSettings.LastMoveFolder) > 0 Then
            GetFolderBrowserDialog().SelectedPath = AppConfig.UiSettings.LastMoveFolder
        End If

        Dim dlgResult As DialogResult = GetFolderBrowserDialog().ShowDialog()
        ' Cancel clears the dialog's path and leaves the list and the files untouched.
        If dlgResult = DialogResult.Cancel Then
            GetFolderBrowserDialog().SelectedPath = String.Empty
            Return
        End If

        If GetFolderBrowserDialog().SelectedPath.Length > 0 Then
            AppConfig.UiSettings.LastMoveFolder = GetFolderBrowserDialog().SelectedPath
            Cursor = Cursors.WaitCursor
            GetStatusBar().Text = ResourceStringReader.ResolveString(39334070) & GetFolderBrowserDialog().SelectedPath & ResourceStringReader.ResolveString(39334799)
            Application.DoEvents()

            Dim strFileName As String = String.Empty
            Dim strSourceDir As String = String.Empty
            Dim intMovedCount As Integer = 0
            Dim intFileCount As Integer = 0

            For Each lviCount As ListViewItem In GetFileListView().Items
                If lviCount.SubItems(GetTypeColumnHeader().Index).Text = ResourceStringReader.ResolveString(39329711) Then
                    intFileCount += 1
                End If
            Next

            Dim frmProg As New frmProgress()
            frmProg.WindowTitleText = ResourceStringReader.ResolveString(39337809)
            frmProg.Maximum = GetFileListView().SelectedItems.Count
            frmProg.UpdateProgress(0)
            frmProg.UpdateStatus(ResourceStringReader.ResolveString(39334004))
            frmProg.Show()
            frmProg.BringToFront()
            Application.DoEvents()
            GetFileListView().BeginUpdate()

            ' Only rows whose type column, found by its tag, holds the file text are moved. Other
            ' selected rows still run the DoEvents at the end of the pass.
            For Each lviItem As ListViewItem In GetFileListView().SelectedItems
                If lviItem.SubItems(FileHelpers.FindColumnIndexByTag(GetFileListView(), ResourceStringReader.ResolveString(39329814))).Text = ResourceStringReader.ResolveString(39329711) Then
                    strSourceDir = FileHelpers.GetParentFolder(lviItem.SubItems(FileHelpers.FindColumnIndexByTag(GetFileListView(), ResourceStringReader.ResolveString(39329848))).Text)
                    strFileName = FileHelpers.GetFileNameFromPath(lviItem.SubItems(FileHelpers.FindColumnIndexByTag(GetFileListView(), ResourceStringReader.ResolveString(39329848))).Text)
                    frmProg.UpdateStatus(ResourceStringReader.ResolveString(39337824) & strFileName & ResourceStringReader.ResolveString(39333913))
                    Try
                        Dim blnMoved As Boolean = False
                        Dim blnSkipped As Boolean = False
                        Dim blnReplaced As Boolean = False
                        Dim blnRenamed As Boolean = False
                        Dim fiSource As New FileInfo(lviItem.SubItems(FileHelpers.FindColumnIndexByTag(GetFileListView(), ResourceStringReader.ResolveString(39329848))).Text)
                        ' The destination directory is the chosen folder with the source
                        ' directory's path rebuilt beneath it, so files from different folders do
                        ' not end up in one place.
                        Dim strDestDir As String = FileHelpers.CreateDirectoryPath(GetFolderBrowserDialog().SelectedPath, strSourceDir, False)

                        If My.Computer.FileSystem.FileExists(strDestDir & ResourceStringReader.ResolveString(39322866) & strFileName) Then
                            If Not blnSkipAll AndAlso Not blnReplaceAll AndAlso Not blnKeepBothAll Then
                                Dim fiDest As New FileInfo(strDestDir & ResourceStringReader.ResolveString(39322866) & strFileName)
                                Dim dlgConfirm As New dlgFileOverwriteConfirm()
                                dlgConfirm.FullFileName = fiSource.FullName
                                dlgConfirm.CopySize = fiSource.Length.ToString() & ResourceStringReader.ResolveString(39323636)
                                dlgConfirm.CopyDate = fiSource.CreationTime.ToShortDateString() & ResourceStringReader.ResolveString(39321641) & fiSource.CreationTime.ToShortTimeString()
                                dlgConfirm.ReplaceSize = fiDest.Length.ToString() & ResourceStringReader.ResolveString(39323636)
                                dlgConfirm.ReplaceDate = fiDest.CreationTime.ToShortDateString() & ResourceStringReader.ResolveString(39321641) & fiDest.CreationTime.ToShortTimeString()
                                dlgConfirm.ShowDialog()

                                ' The dialog's codes map as follows: 4 skips this file, 2 replaces
                                ' it, 8 skips all clashes, 6 replaces all and 10 keeps both for
                                ' all. Any other value leaves every flag False, so the file is not
                                ' moved, the row stays as it is and it is not counted.
                                If dlgConfirm.dlgResult = 4 Then
                                    blnSkipped = True
                                ElseIf dlgConfirm.dlgResult = 2 Then
                                    ' Replacing deletes the existing file first, because
                                    ' FileInfo.MoveTo fails when the target already exists.
                                    My.Computer.FileSystem.DeleteFile(strDestDir & ResourceStringReader.ResolveString(39322866) & strFileName)
                                    fiSource.MoveTo(strDestDir & ResourceStringReader.ResolveString(39322866) & strFileName)
                                    lviItem.Remove()
                                    blnReplaced = True
                                ElseIf dlgConfirm.dlgResult = 8 Then
                                    blnSkipAll = True
                                    blnSkipped = True
                                ElseIf dlgConfirm.dlgResult = 6 Then
                                    blnReplaceAll = True
                                    My.Computer.FileSystem.DeleteFile(strDestDir & ResourceStringReader.ResolveString(39322866) & strFileName)
                                    fiSource.MoveTo(strDestDir & ResourceStringReader.ResolveString(39322866) & strFileName)
                                    blnReplaced = True
                                ElseIf dlgConfirm.dlgResult = 10 Then
                                    blnKeepBothAll = True
                                    ' Keep both moves the file under a name from
                                    ' MakeUniqueFileName, so the existing file stays in place.
                                    fiSource.MoveTo(strDestDir & ResourceStringReader.ResolveString(39322866) & MakeUniqueFileName(strDestDir, strFileName))
                                    blnRenamed = True
                                End If
                                dlgConfirm.Dispose()
                            ElseIf blnSkipAll Then
                                blnSkipped = True
                            ElseIf blnReplaceAll Then
                                My.Computer.FileSystem.DeleteFile(strDestDir & ResourceStringReader.ResolveString(39322866) & strFileName)
                                fiSource.MoveTo(strDestDir & ResourceStringReader.ResolveString(39322866) & strFileName)
                                blnReplaced = True
                            ElseIf blnKeepBothAll Then
                                fiSource.MoveTo(strDestDir & ResourceStringReader.ResolveString(39322866) & MakeUniqueFileName(strDestDir, strFileName))
                                blnRenamed = True
                            End If
                        Else
                            fiSource.MoveTo(strDestDir & ResourceStringReader.ResolveString(39322866) & strFileName)
                            blnMoved = True
                        End If

                        ' Skipped rows stay in the list with their status column marked. Moved,
                        ' replaced and renamed rows are removed and added to the moved count.
                        If blnSkipped Then
                            lviItem.SubItems(FileHelpers.FindColumnIndexByTag(GetFileListView(), ResourceStringReader.ResolveString(39329893))).Text = ResourceStringReader.ResolveString(39333922)
                        ElseIf blnMoved OrElse blnReplaced OrElse blnRenamed Then
                            lviItem.Remove()
                            intMovedCount += 1
                        End If
                    Catch ex As Exception
                        ' A failure is reported for this file only, and the loop goes on to the
                        ' next selected row.
                        MsgBox(ResourceStringReader.ResolveString(39337841) & strFileName & ResourceStringReader.ResolveString(39325761) & ex.Message)
                    End Try

                    intProcessed += 1
                    frmProg.UpdateProgress(intProcessed)
                    Application.DoEvents()
                    ' A cancel request stops the batch only after the user confirms it. Files
                    ' already moved stay where they are.
                    If frmProg.IsCancelled AndAlso frmProg.ConfirmCancel(ResourceStringReader.ResolveString(39334133)) Then Exit For
                End If
                Application.DoEvents()
            Next

            ' A folder row is dropped when its directory has no files directly inside it or is
            ' gone. GetFiles does not look into subfolders, so a folder holding only subfolders is
            ' dropped too.
            For Each lviDir As ListViewItem In GetFileListView().Items
                Dim strType As String = lviDir.SubItems(FileHelpers.FindColumnIndexByTag(GetFileListView(), ResourceStringReader.ResolveString(39329814))).Text
                If strType = ResourceStringReader.ResolveString(39323611) Then
                    Dim strDirPath As String = lviDir.SubItems(GetColumnHeader1().Index).Text
                    Dim diDir As New DirectoryInfo(strDirPath)
                    If Not diDir.Exists OrElse diDir.GetFiles().Length = 0 Then
                        lviDir.Remove()
                    End If
                End If
            Next

            GetFileListView().EndUpdate()
            frmProg.Close()
            Cursor = Cursors.Arrow
            ' Str puts a leading space before a non-negative number, so Str(5) gives " 5". Trim
            ' removes that space before the count is placed in the message.
            GetStatusBar().Text = ResourceStringReader.ResolveString(39337732) & Trim(Str(intMovedCount)) & ResourceStringReader.ResolveString(39334056)
            Application.DoEvents()
        End If
    End Sub
#End Region  '"Move Files Code"

#Region "Paste Method"
    Private Sub PasteClipboardText(sender As System.Object, e As System.EventArgs) Handles Button57.Click
        ' Reads clipboard data in the format named by the resource text and replaces TextBox29's
        ' whole text with it.
        GetTextBox29().Text = CStr(Clipboard.GetData(ResourceStringReader.ResolveString(39329659)))
    End Sub

    Private Sub HandleNoOp(sender As System.Object, e As System.EventArgs)

    End Sub
    ''' <summary>
    ''' Deletes the empty folders below the selected tree folder and refreshes the tree so deleted
    ''' nodes disappear. An exception from the walk is not caught here, so the refresh and the
    ''' status update are skipped.
    ''' </summary>
    Private Sub RemoveEmptyFolders(sender As System.Object, e As System.EventArgs) Handles ToolStripMenuItem56.Click
        'Remove empty folders
        Dim intRtRemove As Integer = 0
        Dim DirectoryPath As String = GetDirectoryTree().SelectedItem.Path
        intRtRemove = DeleteEmptyDirectories(DirectoryPath)
        GetDirectoryTree().RefreshTree(Nothing)
        GetStatusBar().Text = intRtRemove.ToString() & ResourceStringReader.ResolveString(39339045)

    End Sub

    ''' <summary>
    ''' Deletes every empty folder below StartDirectoryPath, but never StartDirectoryPath itself,
    ''' and returns how many it removed. The counters are Static, so all recursive calls share them
    ''' and they persist between top-level calls. Only the outermost call sees NestingDepth at zero;
    ''' it returns the total and resets DeletedCount for the next run.
    ''' </summary>
    Private Function DeleteEmptyDirectories(ByVal StartDirectoryPath As String) As Integer
        Static DeletedCount As Integer = 0
        Static NestingDepth As Integer = 0
        Dim Total As Integer = 0

        ' GetDirectories lists only immediate children. Deeper levels are reached through the
        ' recursive call in the loop.
        Dim DirectoryInfo As New System.IO.DirectoryInfo(StartDirectoryPath)
        'Get the array of sub directories
        Dim SubDirs As System.IO.DirectoryInfo() = DirectoryInfo.GetDirectories()
        Dim SubDir As System.IO.DirectoryInfo

        For Each SubDir In SubDirs
            ' NestingDepth goes up once before each nested call, and each nested call lowers it
            ' once before returning. Root→A→B(empty): depth goes 1, then 2; B returns at 1, and B
            ' is deleted (count 1). A returns at 0, and A, now empty, is deleted (count 2). The
            ' root sees depth 0 and returns 2.
            NestingDepth = NestingDepth + 1
            ' Recursing before the emptiness test lets a folder that became empty once its
            ' children were deleted be removed in the same pass, like B in the example above. The
            ' nested call's return value is ignored because the shared DeletedCount already holds
            ' the running total.
            DeleteEmptyDirectories(SubDir.FullName)
            'Delete subdirectory only if it is empty and it has no sub directory
            If (SubDir.Exists = True And SubDir.GetFiles().Length = 0) And (SubDir.Exists = True And SubDir.GetDirectories().Length = 0) Then
                Try
                    SubDir.Delete()
                    DeletedCount = DeletedCount + 1
                Catch Excp As Exception
                    ' A failed delete propagates to the caller and ends the whole walk; the
                    ' counters start again from zero for the next run.
                    NestingDepth = 0 : DeletedCount = 0
                    Throw Excp

                End Try
            End If
        Next

        If NestingDepth = 0 Then
            Total = DeletedCount : DeletedCount = 0
            Return Total
        Else
            NestingDepth = NestingDepth - 1
            Return DeletedCount
        End If
    End Function
#End Region '"Paste Method"

    ''' <summary>
    ''' Both the menu entry and the toolbar item run the same single-folder copy.
    ''' </summary>
    Private Sub OnCopyToSingleFolderClick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CopyFilesToSingleFolderMenu.Click, CopyFilesToSingleFolderToolItem.Click
        CopySelectedFiles()
    End Sub

    ''' <summary>
    ''' Both controls copy the selected files into folders that mirror their source paths.
    ''' </summary>
    Private Sub OnCopyToReplicatedFoldersClick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CopyFilesToReplicatedFoldersMenu.Click, CopyFilesToStructuresToolItem.Click
        CopySelectedFilesToReplicatedFolders()
    End Sub

#End Region '"Directory Methods"
End Class
