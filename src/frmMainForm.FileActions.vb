' Holds the main form's actions on the file list view: copy selected file items into a chosen
' folder while rebuilding their source folder structure, delete them from disk, and move them into
' a configured destination folder. Each of these three actions keeps only selected rows whose type
' column matches the file-type text, and takes each row's full path from the column found by tag.
' Copy and move both build their target folder through FileHelpers.CreateDirectoryPath. Copy
' settles name clashes through an overwrite dialog and MakeUniqueFileName. Move needs
' DestinationFolder in AppConfig.UiSettings and asks for it through PromptForDestination when it
' is empty.
Imports System.IO

Partial Public Class frmMainForm
    Inherits System.Windows.Forms.Form

#Region "Actions Menu And Toolbar Button Handlers"
    ''' <summary>
    ''' Copies each selected file item into a folder picked with the folder browser, under a rebuilt
    ''' copy of its source folder path. The chosen folder is saved in LastCopyFolder, so the next
    ''' call opens the browser there. On a clash, the overwrite dialog decides what happens to each
    ''' file until the user picks an apply-to-all answer. After that, the booSet flags below repeat
    ''' that answer without asking. Errors are reported per file and the loop carries on.
    ''' </summary>
    Private Sub CopySelectedFilesToReplicatedFolders()
        ' Copy the selected files to a chosen folder

        ' Check whether any files are selected
        If GetFileListView().SelectedItems.Count = 0 Then
            ' No files are selected. Therefore exit
            MsgBox(ResourceStringReader.ResolveString(39334294))
            ' Returns before any dialog is shown or any setting changes.
            Exit Sub
        End If

        ' These three apply-to-all flags live for the whole call and are never reset inside it. At
        ' most one becomes True, because the dialog that sets them is no longer shown once any of
        ' them is set.
        Dim booSetOverwrite As Boolean = False
        Dim booSetSKip As Boolean = False
        Dim booSetAppend As Boolean = False

        ' Check if user has selected a destination folder
        If Len(AppConfig.UiSettings.LastCopyFolder) > 0 Then
            ' Set the destination folder to last used directory
            GetFolderBrowserDialog().SelectedPath = AppConfig.UiSettings.LastCopyFolder
        End If

        ' Show the folder browse dialog
        Dim intReturn As DialogResult = GetFolderBrowserDialog().ShowDialog()

        ' Check if user has clicked the cancel button
        If intReturn = DialogResult.Cancel Then
            ' Clear the selected path of the folder browser dialog
            GetFolderBrowserDialog().SelectedPath = String.Empty
            ' Cancelling leaves LastCopyFolder unchanged, so the previous folder is still
            ' preselected next time.
            Exit Sub
        Else
            ' Check if user has selected a valid folder
            If GetFolderBrowserDialog().SelectedPath.Length > 0 Then
                ' Set the last used destination folder
                AppConfig.UiSettings.LastCopyFolder = GetFolderBrowserDialog().SelectedPath

                Me.Cursor = Cursors.WaitCursor

                ' Show progress information
                GetStatusBar().Text = ResourceStringReader.ResolveString(39333963) & GetFolderBrowserDialog().SelectedPath & ResourceStringReader.ResolveString(39334799)
                ' DoEvents lets the status bar repaint before the long copy loop begins.
                Application.DoEvents()

                ' Declare the variables to hold the File Path and Name
                Dim strOrgFileName As String = String.Empty
                Dim strOrgFilePath As String = String.Empty
                Dim strFinalFileName As String = String.Empty

                Dim strFullFileName As String = String.Empty
                Dim strCopiedFilePath As String = String.Empty
                Dim strCopiedFileName As String = String.Empty

                ' Counts only plain copies, overwrites and appends. Skipped and failed files are
                ' left out, so the final status can show fewer files than were selected.
                Dim intTotCopiedFiles As Integer = 0
                Dim intTotFilesSelected As Integer = 0

                ' Get number of files selected
                Dim TempLstFiles_ListViewItem As ListViewItem
                ' Counts file-type rows over the whole list, selected or not, by reading the type
                ' column at the header's index.
                For Each TempLstFiles_ListViewItem In GetFileListView().Items
                    ' Update statistics
                    If (TempLstFiles_ListViewItem.SubItems(GetTypeColumnHeader().Index).Text = ResourceStringReader.ResolveString(39329711)) Then
                        intTotFilesSelected = intTotFilesSelected + 1
                    End If
                Next

                '**************************************************************************
                '**************************************************************************
                ' Start the copy operation
                Dim frmProgress1 As New frmProgress
                frmProgress1.WindowTitleText = ResourceStringReader.ResolveString(39333989)
                frmProgress1.Maximum = GetFileListView().SelectedItems.Count
                frmProgress1.UpdateProgress(0)
                frmProgress1.UpdateStatus(ResourceStringReader.ResolveString(39334004))
                ' Show, not ShowDialog, keeps the window non-modal so the loop below can keep
                ' running. BringToFront and DoEvents make the window paint at once.
                frmProgress1.Show()
                frmProgress1.BringToFront()
                Application.DoEvents()
                '**************************************************************************
                '**************************************************************************

                Dim intProgress As Integer

                Dim TempLstFiles_ListViewItemSel As ListViewItem
                ' Per selected row: work out the source folder and file name from the path column,
                ' build the target folder, then either copy straight away or settle the clash.
                ' Finally, write the outcome into the status column of the row.
                For Each TempLstFiles_ListViewItemSel In GetFileListView().SelectedItems
                    ' Only handle Files
                    If (TempLstFiles_ListViewItemSel.SubItems(FileHelpers.FindColumnIndexByTag(GetFileListView(), ResourceStringReader.ResolveString(39329814))).Text = ResourceStringReader.ResolveString(39329711)) Then

                        ' Get original file name and path
                        strOrgFilePath = FileHelpers.GetParentFolder(TempLstFiles_ListViewItemSel.SubItems(FileHelpers.FindColumnIndexByTag(GetFileListView(), ResourceStringReader.ResolveString(39329848))).Text)
                        ' The name comes from the same path column as the parent folder, so folder
                        ' plus separator plus name gives the source path.
                        strOrgFileName = FileHelpers.GetFileNameFromPath(TempLstFiles_ListViewItemSel.SubItems(FileHelpers.FindColumnIndexByTag(GetFileListView(), ResourceStringReader.ResolveString(39329848))).Text)

                        ' Get Path of destination folder
                        strCopiedFilePath = GetFolderBrowserDialog().SelectedPath
                        strCopiedFileName = strCopiedFilePath & ResourceStringReader.ResolveString(39322866) & strOrgFileName

                        ' The progress window names the file before its copy starts, so a slow
                        ' copy shows which file is busy.
                        frmProgress1.UpdateStatus(ResourceStringReader.ResolveString(39333898) & strOrgFileName & ResourceStringReader.ResolveString(39333913))

                        Try
                            ' Recreates the source folder structure under the chosen folder and
                            ' returns the folder the file goes into. Every existence check and copy
                            ' below uses this folder, not the bare selected path. A folder that
                            ' can't be made is reported for this file only.
                            Dim strDestFolder As String = FileHelpers.CreateDirectoryPath(GetFolderBrowserDialog().SelectedPath, strOrgFilePath, False)
                            ' These per-file flags record which of the mutually exclusive outcomes
                            ' took place, so the status column update after the branch can tell
                            ' them apart. All four stay False if the dialog returns a code not
                            ' handled below.
                            Dim bDefaultOper As Boolean = False
                            Dim bSkipOper As Boolean = False
                            Dim bOverwriteOper As Boolean = False
                            Dim bAppendOper As Boolean = False

                            ' Source file. Its Length and CreationTime fill the dialog, and CopyTo
                            ' copies from it.
                            Dim oCurrFileInfo As New FileInfo(TempLstFiles_ListViewItemSel.SubItems(FileHelpers.FindColumnIndexByTag(GetFileListView(), ResourceStringReader.ResolveString(39329848))).Text)

                            ' Check if the file already exists
                            If My.Computer.FileSystem.FileExists(strDestFolder & ResourceStringReader.ResolveString(39322866) & strOrgFileName) Then

                                ' Check if user has provided a specific action
                                If (Not booSetSKip AndAlso Not booSetOverwrite AndAlso Not booSetAppend) Then
                                    ' Describes the file already at the target, so the dialog can
                                    ' show both files side by side.
                                    Dim oReplFileInfo As New FileInfo(strDestFolder & ResourceStringReader.ResolveString(39322866) & strOrgFileName)
                                    ' Confirm the file operation
                                    Dim dfoc As New dlgFileOverwriteConfirm
                                    dfoc.FullFileName = oCurrFileInfo.FullName
                                    ' Sizes are raw byte counts from FileInfo.Length with a
                                    ' resource suffix added. The dates below are creation times,
                                    ' not last-write times.
                                    dfoc.CopySize = oCurrFileInfo.Length.ToString & ResourceStringReader.ResolveString(39323636)
                                    dfoc.CopyDate = oCurrFileInfo.CreationTime.ToShortDateString & ResourceStringReader.ResolveString(39321641) & oCurrFileInfo.CreationTime.ToShortTimeString
                                    dfoc.ReplaceSize = oReplFileInfo.Length.ToString & ResourceStringReader.ResolveString(39323636)
                                    dfoc.ReplaceDate = oReplFileInfo.CreationTime.ToShortDateString & ResourceStringReader.ResolveString(39321641) & oReplFileInfo.CreationTime.ToShortTimeString
                                    ' Blocks until the user answers. The answer is read from
                                    ' dlgResult, not from the value ShowDialog returns.
                                    dfoc.ShowDialog()

                                    ' Codes 4 and 8 skip, 2 and 6 overwrite, and 10 copies under a
                                    ' numbered name. Codes 6, 8 and 10 also set the matching
                                    ' apply-to-all flag for the rest of the run. Any other code
                                    ' leaves the file neither copied nor marked.
                                    Select Case dfoc.dlgResult
                                        Case 4 ' Skip Operation
                                            bSkipOper = True
                                        Case 2 ' Overwrite Operation
                                            ' The existing target is deleted first because
                                            ' FileInfo.CopyTo without an overwrite argument throws
                                            ' when the target exists.
                                            My.Computer.FileSystem.DeleteFile(strDestFolder & ResourceStringReader.ResolveString(39322866) & strOrgFileName) ' Delete the destination file
                                            oCurrFileInfo.CopyTo(strDestFolder & ResourceStringReader.ResolveString(39322866) & strOrgFileName)
                                            bOverwriteOper = True
                                        Case 8 ' Set Skip and Skip Operation
                                            booSetSKip = True
                                            bSkipOper = True
                                        Case 6 ' Set Overwrite and Overwrite Operation
                                            booSetOverwrite = True
                                            My.Computer.FileSystem.DeleteFile(strDestFolder & ResourceStringReader.ResolveString(39322866) & strOrgFileName) ' Delete the destination file
                                            oCurrFileInfo.CopyTo(strDestFolder & ResourceStringReader.ResolveString(39322866) & strOrgFileName)
                                            bOverwriteOper = True
                                        Case 10 ' Set Append and Append Operation
                                            booSetAppend = True
                                            ' MakeUniqueFileName finds a free name in the same
                                            ' target folder, so the existing file is kept and the
                                            ' copy lands beside it.
                                            oCurrFileInfo.CopyTo(strDestFolder & ResourceStringReader.ResolveString(39322866) & MakeUniqueFileName(strDestFolder, strOrgFileName))
                                            bAppendOper = True
                                    End Select
                                    ' A new dialog is created for every clash, so each one is
                                    ' disposed here.
                                    dfoc.Dispose()
                                Else
                                    ' This branch runs only after an apply-to-all answer, and only
                                    ' one flag can be True, so the order of the checks does not
                                    ' change the result.
                                    If booSetSKip Then
                                        bSkipOper = True
                                    ElseIf booSetOverwrite Then
                                        My.Computer.FileSystem.DeleteFile(strDestFolder & ResourceStringReader.ResolveString(39322866) & strOrgFileName) ' Delete the destination file
                                        oCurrFileInfo.CopyTo(strDestFolder & ResourceStringReader.ResolveString(39322866) & strOrgFileName)
                                        bOverwriteOper = True
                                    ElseIf booSetAppend Then
                                        oCurrFileInfo.CopyTo(strDestFolder & ResourceStringReader.ResolveString(39322866) & MakeUniqueFileName(strDestFolder, strOrgFileName))
                                        bAppendOper = True
                                    End If
                                End If
                            Else
                                ' Copy the File
                                oCurrFileInfo.CopyTo(strDestFolder & ResourceStringReader.ResolveString(39322866) & strOrgFileName)
                                ' A plain copy with no clash at the target.
                                bDefaultOper = True
                            End If

                            ' Writes one result text per outcome into the column found by tag. A
                            ' skipped file gets the cancelled text and does not count as copied.
                            If bSkipOper Then
                                ' Update image to indicate if copy is cancelled
                                TempLstFiles_ListViewItemSel.SubItems(FileHelpers.FindColumnIndexByTag(GetFileListView(), ResourceStringReader.ResolveString(39329893))).Text = ResourceStringReader.ResolveString(39333922)
                            ElseIf (bDefaultOper OrElse bOverwriteOper OrElse bAppendOper) Then
                                ' Update image to indicate if file has been copied
                                If bDefaultOper Then
                                    TempLstFiles_ListViewItemSel.SubItems(FileHelpers.FindColumnIndexByTag(GetFileListView(), ResourceStringReader.ResolveString(39329893))).Text = ResourceStringReader.ResolveString(39333936)
                                ElseIf bOverwriteOper Then
                                    TempLstFiles_ListViewItemSel.SubItems(FileHelpers.FindColumnIndexByTag(GetFileListView(), ResourceStringReader.ResolveString(39329893))).Text = ResourceStringReader.ResolveString(39333951)
                                ElseIf bAppendOper Then
                                    TempLstFiles_ListViewItemSel.SubItems(FileHelpers.FindColumnIndexByTag(GetFileListView(), ResourceStringReader.ResolveString(39329893))).Text = ResourceStringReader.ResolveString(39334095)
                                End If

                                ' Update statistics
                                intTotCopiedFiles = intTotCopiedFiles + 1
                            End If

                        Catch ex As Exception
                            ' The message names the file and gives the exception text. The failed
                            ' row's status column is left unchanged, and progress still advances
                            ' below.
                            MsgBox(ResourceStringReader.ResolveString(39334111) & strOrgFileName & ResourceStringReader.ResolveString(39325761) & ex.Message)
                        End Try

                        ' Update progress
                        intProgress = intProgress + 1
                        ' Progress advances once per file item handled, whether it was copied,
                        ' skipped or failed.
                        frmProgress1.UpdateProgress(intProgress)
                        Application.DoEvents()

                        ' Check if the cancel button was clicked
                        If (frmProgress1.IsCancelled = True) Then
                            ' Cancelling takes two steps: IsCancelled only shows that the button
                            ' was pressed, and ConfirmCancel asks the user to confirm. Declining
                            ' keeps the loop going. The check runs only between files, so a copy
                            ' in progress is never cut short.
                            If (frmProgress1.ConfirmCancel(ResourceStringReader.ResolveString(39334133)) = True) Then
                                Exit For
                            End If
                        End If

                    End If
                    ' Runs for every selected row, including non-file rows, so the cancel button
                    ' in the progress window stays clickable.
                    Application.DoEvents()
                Next

                GetFileListView().EndUpdate()
                ' The progress window is closed before the summary is written to the status bar.
                frmProgress1.Close()

                ' Set the final mode and show status
                Me.Cursor = Cursors.Arrow
                ' Str puts a leading space before a positive number and Trim removes it, so 3
                ' copied files show as "3".
                GetStatusBar().Text = ResourceStringReader.ResolveString(39334042) & Trim(Str(intTotCopiedFiles)) & ResourceStringReader.ResolveString(39334056)
                Application.DoEvents()
            End If
        End If

    End Sub

    ''' <summary>
    ''' Returns strFileName unchanged when no file of that name exists in strFilePath. Otherwise it
    ''' puts a counter, wrapped in the two resource strings, between the base name and the
    ''' extension. It counts up from 1 until the name is free. For example, if the plain name and
    ''' the form numbered 1 both exist, the form numbered 2 is returned.
    ''' </summary>
    Public Function MakeUniqueFileName(ByVal strFilePath As String, ByVal strFileName As String) As String
        Dim strOpen As String = ResourceStringReader.ResolveString(39337779)
        Dim strClose As String = ResourceStringReader.ResolveString(39337787)
        Dim intCounter As Integer = 0
        Dim strAddition As String = String.Empty
        ' Mid from position 2 drops the leading dot that Path.GetExtension returns, so
        ' "report.txt" gives "txt".
        Dim strExtension As String = Mid(Path.GetExtension(strFileName), 2)
        ' Removes the extension and one more character from the end. For "report.txt" (10
        ' characters, extension 3), Left keeps 10 − 4 = 6 characters: "report".
        Dim strBaseName As String = Strings.Left(strFileName, Len(strFileName) - (Len(strExtension) + 1))

        ' Check if the file already exists in the destination
        If File.Exists(strFilePath & ResourceStringReader.ResolveString(39322866) & strFileName) Then
            ' The first numbered candidate uses counter 1.
            intCounter = intCounter + 1
            strAddition = strOpen & intCounter.ToString & strClose
            Dim strNewFileName As String = strBaseName & strAddition & ResourceStringReader.ResolveString(39322432) & strExtension
            ' Stops at the first unused numbered name. The counter has no upper limit.
            While File.Exists(strFilePath & ResourceStringReader.ResolveString(39322866) & strNewFileName)
                intCounter = intCounter + 1
                strAddition = strOpen & intCounter.ToString & strClose
                strNewFileName = strBaseName & strAddition & ResourceStringReader.ResolveString(39322432) & strExtension
            End While
            Return strNewFileName
        End If

        ' With no clash, the original name is returned, so callers can always join the result to
        ' the folder.
        Return strFileName
    End Function

    ''' <summary>
    ''' After a yes/no prompt that shows how many selected rows are files, deletes each selected
    ''' file from disk and removes its row. A failed delete shows a message and keeps the row. A
    ''' second pass then removes folder rows whose folder is gone or holds no files.
    ''' </summary>
    Private Sub DeleteSelectedFiles()
        ' Delete the selected files

        ' Check whether any files are selected
        If GetFileListView().SelectedItems.Count = 0 Then
            ' No files are selected. Therefore exit
            MsgBox(ResourceStringReader.ResolveString(39334294))
            Exit Sub
        End If

        ' Counts only file-type rows among the selected ones. It is used only in the confirmation
        ' text.
        Dim intTempCntr As Integer = 0
        Dim TempLstFiles_ListViewItem As ListViewItem

        ' Get number of files selected
        For Each TempLstFiles_ListViewItem In GetFileListView().SelectedItems
            ' Update statistics
            If (TempLstFiles_ListViewItem.SubItems(GetTypeColumnHeader().Index).Text = ResourceStringReader.ResolveString(39329711)) Then
                intTempCntr = intTempCntr + 1
            End If
        Next

        ' Answering No returns before the cursor or the status bar changes.
        If (MsgBox(ResourceStringReader.ResolveString(39339208) & intTempCntr.ToString & ResourceStringReader.ResolveString(39339224), MsgBoxStyle.YesNo, ResourceStringReader.ResolveString(39339197)) = MsgBoxResult.No) Then Exit Sub

        Me.Cursor = Cursors.WaitCursor

        ' Show progress information
        GetStatusBar().Text = ResourceStringReader.ResolveString(39338832)
        Application.DoEvents()

        ' Declare the variables to hold the File Path and Name
        Dim intTotFilesSelected As Integer = 0
        Dim strOrgFileName As String

        Dim TempLstFiles_ListViewItemSel As ListViewItem
        For Each TempLstFiles_ListViewItemSel In GetFileListView().SelectedItems
            ' Only delete Files
            If (TempLstFiles_ListViewItemSel.SubItems(FileHelpers.FindColumnIndexByTag(GetFileListView(), ResourceStringReader.ResolveString(39329814))).Text = ResourceStringReader.ResolveString(39329711)) Then
                ' Get original file name
                strOrgFileName = FileHelpers.GetFileNameFromPath(TempLstFiles_ListViewItemSel.SubItems(FileHelpers.FindColumnIndexByTag(GetFileListView(), ResourceStringReader.ResolveString(39329848))).Text)

                Try
                    ' Delete the file and remove it from the ListView
                    Dim oCurrFileInfo As New FileInfo(TempLstFiles_ListViewItemSel.SubItems(FileHelpers.FindColumnIndexByTag(GetFileListView(), ResourceStringReader.ResolveString(39329848))).Text)
                    ' The file is deleted before its row is removed, so a failed delete jumps to
                    ' Catch with the row still listed.
                    oCurrFileInfo.Delete()
                    TempLstFiles_ListViewItemSel.Remove()
                    ' Counts only deletions that succeeded. This count goes into the final status
                    ' text.
                    intTotFilesSelected = intTotFilesSelected + 1
                Catch ex As Exception
                    ' An error occured while deleting the file.
                    MsgBox(ResourceStringReader.ResolveString(39338861) & strOrgFileName & ResourceStringReader.ResolveString(39325761) & ex.Message)
                End Try

                ' Lets the form repaint after each file is handled.
                Application.DoEvents()
            End If
            Application.DoEvents()
        Next

        Dim TempLstFiles_ListViewItemDel As ListViewItem
        ' Second pass over all rows, not just selected ones. A folder-type row is removed when its
        ' folder no longer exists or has no files directly inside it. GetFiles with no arguments
        ' lists only top-level files, so a folder holding only subfolders is removed too.
        For Each TempLstFiles_ListViewItemDel In GetFileListView().Items
            ' Remove empty Directories
            Dim strTypeName As String = TempLstFiles_ListViewItemDel.SubItems(FileHelpers.FindColumnIndexByTag(GetFileListView(), ResourceStringReader.ResolveString(39329814))).Text
            If (strTypeName = ResourceStringReader.ResolveString(39323611)) Then
                ' The folder path is read from the column at ColumnHeader1's index, not from the
                ' tagged path column used for files.
                Dim strCurrDirName As String = TempLstFiles_ListViewItemDel.SubItems(GetColumnHeader1().Index).Text
                Dim oCurrDirInfo As New DirectoryInfo(strCurrDirName)
                If (Not oCurrDirInfo.Exists OrElse oCurrDirInfo.GetFiles.Length = 0) Then
                    ' If no files exist any more, then remove the directory entry
                    TempLstFiles_ListViewItemDel.Remove()
                End If
            End If
        Next

        GetFileListView().EndUpdate()

        ' Set the final mode and show status
        Me.Cursor = Cursors.Arrow
        ' Shows the count of successful deletions. Trim strips the leading space that Str adds.
        GetStatusBar().Text = ResourceStringReader.ResolveString(39338754) & Trim(Str(intTotFilesSelected)) & ResourceStringReader.ResolveString(39334056)
        Application.DoEvents()

    End Sub

    ''' <summary>
    ''' Switches between hover effects and visual button styles, always setting the two to opposite
    ''' values. The new state is kept in IsHoverEffectsOn and saved in AppConfig, and the menu check
    ''' mark mirrors it.
    ''' </summary>
    Private Sub ToggleHoverEffects(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles UseXpStyleButtonsMenu.Click
        If IsHoverEffectsOn Then
            SetButtonHoverEffects(Me, False)
            SetButtonVisualStyles(Me, True)
            IsHoverEffectsOn = False
            AppConfig.UiSettings.HoverEffects = False
            ' sender is typed Object, so Checked is resolved at run time against the clicked menu
            ' item.
            sender.Checked = False
        Else
            SetButtonHoverEffects(Me, True)
            SetButtonVisualStyles(Me, False)
            IsHoverEffectsOn = True
            AppConfig.UiSettings.HoverEffects = True
            sender.Checked = True
        End If
    End Sub

    ''' <summary>
    ''' Paired with the Leave handler below: a listed text box turns white while it has focus.
    ''' </summary>
    Private Sub SetWhiteBackground(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox21.Enter, TextBox25.Enter, TextBox28.Enter, TextBox29.Enter, TextBox30.Enter, TextBox35.Enter, TextBox37.Enter, TextBox40.Enter
        sender.BackColor = Color.White
    End Sub

    ''' <summary>
    ''' Returns a listed text box to light steel blue when focus leaves it.
    ''' </summary>
    Private Sub SetSteelBlueBackground(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox21.Leave, TextBox25.Leave, TextBox28.Leave, TextBox29.Leave, TextBox30.Leave, TextBox35.Leave, TextBox37.Leave, TextBox40.Leave
        sender.BackColor = Color.LightSteelBlue
    End Sub

    ''' <summary>
    ''' Returns True only when a non-empty folder was picked and stored in DestinationFolder. If a
    ''' folder is already set, a yes/no box asks whether to change it before browsing. Otherwise
    ''' dlgYesNoConfirm asks first, and browsing happens only on OK. booHideDontAsk hides the
    ''' don't-ask-again check box and changes the text of the cancel button.
    ''' </summary>
    Private Function PromptForDestination(ByVal booHideDontAsk As Boolean) As Boolean
        Dim dlgConfirm As New dlgYesNoConfirm
        Dim intResult As DialogResult = Nothing
        Dim booReturn As Boolean = False

        ' Check if a destination folder has already been set
        If Len(AppConfig.UiSettings.DestinationFolder) > 0 Then
            ' No keeps the current folder and returns False without opening the browser.
            If MsgBox(ResourceStringReader.ResolveString(39338785) & AppConfig.UiSettings.DestinationFolder & ResourceStringReader.ResolveString(39338952), MsgBoxStyle.YesNo, ResourceStringReader.ResolveString(39338517)) = MsgBoxResult.No Then
                Return False
            End If

            ' Show the folder browse dialog
            Dim intReturn As DialogResult = GetFolderBrowserDialog().ShowDialog()
            If intReturn = DialogResult.Cancel Then
                ' Cancel clears only the browser's path. DestinationFolder keeps its old value.
                GetFolderBrowserDialog().SelectedPath = String.Empty
                Return False
            End If

            If GetFolderBrowserDialog().SelectedPath.Length > 0 Then
                AppConfig.UiSettings.DestinationFolder = GetFolderBrowserDialog().SelectedPath
                ' OK with an empty path leaves the result False and the setting unchanged.
                booReturn = True
            End If
        Else
            If booHideDontAsk Then
                ' With the check box hidden, the user cannot tick it, so the Checked test at the
                ' end of this branch depends on its initial state.
                dlgConfirm.GetDontAskAgainCheck().Visible = False
                dlgConfirm.GetCancelButton().Text = ResourceStringReader.ResolveString(39321796)
            Else
                dlgConfirm.GetCancelButton().Text = ResourceStringReader.ResolveString(39338551)
            End If
            dlgConfirm.GetMessageLabel().Text = ResourceStringReader.ResolveString(39338688)
            dlgConfirm.Text = ResourceStringReader.ResolveString(39338249)
            dlgConfirm.ShowDialog()

            If dlgConfirm.DialogResult = DialogResult.OK Then
                ' Show the folder browse dialog
                Dim intBrowseReturn As DialogResult = GetFolderBrowserDialog().ShowDialog()
                If intBrowseReturn = DialogResult.Cancel Then
                    GetFolderBrowserDialog().SelectedPath = String.Empty
                    Return False
                End If

                If GetFolderBrowserDialog().SelectedPath.Length > 0 Then
                    AppConfig.UiSettings.DestinationFolder = GetFolderBrowserDialog().SelectedPath
                    ' A successful pick in this branch also turns AskForDestination off.
                    AppConfig.UiSettings.AskForDestination = False
                    booReturn = True
                End If
            End If

            ' Runs whatever answer was given to the confirm dialog, so ticking the box and then
            ' declining still shows the advisory dialog and turns AskForDestination off.
            If dlgConfirm.GetDontAskAgainCheck().Checked Then
                Dim dlgInfo As New dlgAdvise
                dlgInfo.Text = ResourceStringReader.ResolveString(39338276)
                dlgInfo.DontAdviseAgainCheckBox().Visible = False
                dlgInfo.AdviseTextBox().Text = ResourceStringReader.ResolveString(39338300)
                dlgInfo.ShowDialog()
                AppConfig.UiSettings.AskForDestination = False
            End If
        End If

        Return booReturn
    End Function

    ''' <summary>
    ''' Moves each selected file item into DestinationFolder, under its rebuilt source folder path,
    ''' and removes the row when the move succeeds. Progress is shown on the form's own progress
    ''' bar, and this loop has no cancel step. A failed move shows a message and keeps the row.
    ''' </summary>
    Private Sub QuarantineSelectedFiles()
        ' Move the selected files into the destination folder

        ' Check whether any files are selected
        If GetFileListView().SelectedItems.Count = 0 Then
            ' No files are selected. Therefore exit
            MsgBox(ResourceStringReader.ResolveString(39334294))
            Exit Sub
        End If

        ' Check if a destination folder has been set
        If AppConfig.UiSettings.DestinationFolder = String.Empty AndAlso Not PromptForDestination(True) Then
            ' Because of AndAlso, the prompt appears only when no folder is set. If the prompt
            ' returns False, nothing is moved.
            Exit Sub
        End If

        ' Read after the prompt, so a folder chosen there is used for this run.
        Dim strDestFolder As String = AppConfig.UiSettings.DestinationFolder

        Me.Cursor = Cursors.WaitCursor

        ' Show progress information
        GetStatusBar().Text = ResourceStringReader.ResolveString(39338069)
        Application.DoEvents()

        Dim strNewFileName As String = String.Empty
        Dim strOrgFileName As String = String.Empty
        Dim strNewFilePath As String = String.Empty
        Dim strOrgFilePath As String = String.Empty

        GetMainProgressBar().Maximum = GetFileListView().SelectedItems.Count
        GetMainProgressBar().Visible = True
        ' Stops list redraws while rows are removed. It is paired with EndUpdate after the loop.
        GetFileListView().BeginUpdate()

        Dim intProgress As Integer
        Dim intMoved As Integer

        Dim objItem As Object
        ' objItem is typed Object, so SubItems and Remove are resolved at run time on each
        ' ListViewItem.
        For Each objItem In GetFileListView().SelectedItems
            ' Only handle Files
            If objItem.SubItems(FileHelpers.FindColumnIndexByTag(GetFileListView(), ResourceStringReader.ResolveString(39329814))).Text = ResourceStringReader.ResolveString(39329711) Then
                ' Get original file name and path
                strOrgFilePath = FileHelpers.GetParentFolder(objItem.SubItems(FileHelpers.FindColumnIndexByTag(GetFileListView(), ResourceStringReader.ResolveString(39329848))).Text)
                strOrgFileName = FileHelpers.GetFileNameFromPath(objItem.SubItems(FileHelpers.FindColumnIndexByTag(GetFileListView(), ResourceStringReader.ResolveString(39329848))).Text)

                GetStatusBar().Text = ResourceStringReader.ResolveString(39338099) & strOrgFileName & ResourceStringReader.ResolveString(39333913)

                Try
                    ' Release the preview image of the file
                    If GetPreviewForm().FullFileName = CStr(objItem.SubItems(FileHelpers.FindColumnIndexByTag(GetFileListView(), ResourceStringReader.ResolveString(39329848))).Text) Then
                        ' Clears the preview image only when its file name exactly matches this
                        ' row's path text.
                        GetPreviewForm().GetPictureBox50().Image = Nothing
                    End If

                    Dim oCurrFileInfo As New FileInfo(objItem.SubItems(FileHelpers.FindColumnIndexByTag(GetFileListView(), ResourceStringReader.ResolveString(39329848))).Text)
                    ' Returns the folder inside strDestFolder that mirrors the source folder. The
                    ' file moves there under its original name. FileInfo.MoveTo throws if that
                    ' name already exists, which sends the file to Catch.
                    Dim strTargetFolder As String = FileHelpers.CreateDirectoryPath(strDestFolder, strOrgFilePath, True)
                    oCurrFileInfo.MoveTo(strTargetFolder & ResourceStringReader.ResolveString(39322866) & strOrgFileName)
                    ' The row is removed only after MoveTo succeeds.
                    objItem.Remove()
                    intMoved += 1
                Catch ex As Exception
                    MsgBox(ResourceStringReader.ResolveString(39338002) & strOrgFileName & ResourceStringReader.ResolveString(39325761) & ex.Message)
                End Try

                ' Update progress
                intProgress = intProgress + 1
                ' intProgress counts every file item attempted, failed moves included. It never
                ' exceeds the selected count set as Maximum, so Value stays in range. The final
                ' status counts only the files moved.
                GetMainProgressBar().Value = intProgress
            End If
            ' Runs for every selected row, including non-file rows, so the form keeps repainting.
            Application.DoEvents()
        Next

        GetFileListView().EndUpdate()

        ' Set the final mode and show status
        Me.Cursor = Cursors.Arrow
        ' Resets and hides the bar, so the next run starts from zero.
        GetMainProgressBar().Value = 0
        GetMainProgressBar().Visible = False
        ' Reports the number of files actually moved, not the number attempted.
        GetStatusBar().Text = ResourceStringReader.ResolveString(39338031) & Trim(Str(intMoved)) & ResourceStringReader.ResolveString(39334056)
        Application.DoEvents()

    End Sub

    ''' <summary>
    ''' The result is not needed here, because PromptForDestination saves any chosen folder in
    ''' AppConfig itself.
    ''' </summary>
    Private Sub OnPromptDestinationClick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SetQuarantineFolderMenu.Click
        PromptForDestination(True)
    End Sub

    ''' <summary>
    ''' The menu item and Button33 start the same move action.
    ''' </summary>
    Private Sub OnQuarantineClick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles QuarantineFilesMenu.Click, Button33.Click
        QuarantineSelectedFiles()
    End Sub

    ''' <summary>
    ''' Opens the directory tree's selected item in Explorer. When the item's type matches the
    ''' resource text checked below, the path is built from DesktopDirectoryPath using the two
    ''' FileHelpers path functions, and the item's display name is appended. Any other item uses its
    ''' Path as it is.
    ''' </summary>
    Private Sub OpenSelectedLocation(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem47.Click
        Dim strSelectedFileName As String = String.Empty

        ' Check if Selected item is Desktop item
        If (GetDirectoryTree().SelectedItem.TypeName = ResourceStringReader.ResolveString(39339472)) Then
            ' Desktop folder is selected
            strSelectedFileName = ExpTreeLib.CShItem.DesktopDirectoryPath
            Dim intFPos As Integer = FileHelpers.CountPathSegments(strSelectedFileName)
            strSelectedFileName = FileHelpers.GetSuffixAfterNthFromEnd(FileHelpers.GetParentFolder(strSelectedFileName), intFPos - 1)
            strSelectedFileName = strSelectedFileName & ResourceStringReader.ResolveString(39322866) & GetDirectoryTree().SelectedItem.DisplayName
        Else
            strSelectedFileName = GetDirectoryTree().SelectedItem.Path
        End If

        FileHelpers.OpenInExplorer(strSelectedFileName, True)
    End Sub
#End Region

End Class
