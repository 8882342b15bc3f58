' Handles file-list actions on the main form: renaming one selected file through a rename dialog,
' replacing a substring or applying trimming rules across selected files, and choosing the tree
' and list fonts. Each rename path does the same steps in order. It reads the full path and name
' from list cells found by tag and moves the file with FileInfo.MoveTo. It then calls
' UpdateLogFile with the new path, the old path and the status cell's prior text, rewrites the
' path, name and status cells, and passes the success count to SetListviewItemAfterFileAction.
' Font choices go through SelectFont, with LastFocusedControl telling the dialog's Apply handler
' which control to preview on, and are then stored in AppConfig.FontSettings.
Option Explicit On
Imports System.IO

Partial Public Class frmMainForm
    Inherits System.Windows.Forms.Form

#Region "** Form / control events - events configuration "
    ''' <summary>
    ''' Only the first selected item is renamed. The dialog gets the bare file name and the parent
    ''' folder, and the file is moved only when the dialog reports booActionSave with a non-empty
    ''' NewFileName.
    ''' </summary>
    Private Sub RenameSelectedFile(ByVal sender As Object, ByVal e As System.EventArgs) Handles RenameSingleFileMenu.Click
        If GetFileListView().SelectedItems.Count = 0 Then
            MsgBox(ResourceStringReader.ResolveString(39338176))
        Else
            Dim strOldFileName As String
            Dim strFilePath As String
            Dim intCounter As Integer
            strOldFileName = String.Empty
            strFilePath = String.Empty
            ' Keeps the full cell text as the old name. UpdateLogFile gets it after
            ' the move, once the cell already holds the new value.
            strOldFileName = GetFileListView().SelectedItems.Item(0).SubItems.Item(FileHelpers.FindColumnIndexByTag(GetFileListView(), ResourceStringReader.ResolveString(39329848))).Text
            ' The parent folder is used for the dialog and again to rebuild the source and target
            ' paths, by joining it with resource 39322866 and a file name.
            strFilePath = FileHelpers.GetParentFolder(GetFileListView().SelectedItems.Item(0).SubItems.Item(FileHelpers.FindColumnIndexByTag(GetFileListView(), ResourceStringReader.ResolveString(39329848))).Text)
            Dim frmSingleRename As New frmRenameSingleFile
            frmSingleRename.strOldFilename = FileHelpers.GetFileNameFromPath(GetFileListView().SelectedItems.Item(0).SubItems.Item(FileHelpers.FindColumnIndexByTag(GetFileListView(), ResourceStringReader.ResolveString(39329848))).Text)
            frmSingleRename.strFilePath = strFilePath
            frmSingleRename.ShowDialog()
            Application.DoEvents()
            ' intCounter stays 0 if MoveTo throws, so SetListviewItemAfterFileAction receives
            ' either 0 or 1 from this method.
            intCounter = 0
            If frmSingleRename.booActionSave Then
                Dim strNewFileName As String = frmSingleRename.NewFileName
                If Len(strNewFileName) > 0 Then
                    ' Holds the item late-bound so its SubItems can be written after
                    ' UpdateLogFile runs.
                    Dim lsiListItem As Object = GetFileListView().SelectedItems(0)
                    Try
                        ' The source path is rebuilt from the folder and the dialog's
                        ' strOldFilename rather than taken whole from the cell.
                        Dim objFileItem As New FileInfo(strFilePath & ResourceStringReader.ResolveString(39322866) & frmSingleRename.strOldFilename)
                        objFileItem.MoveTo(strFilePath & ResourceStringReader.ResolveString(39322866) & strNewFileName)
                        intCounter += 1

                        ' UpdateLogFile has to run before the status cell is overwritten below,
                        ' because its third argument is that cell's current text.
                        Me.UpdateLogFile(strFilePath & ResourceStringReader.ResolveString(39322866) & Trim(strNewFileName), strOldFileName, lsiListItem.SubItems(FileHelpers.FindColumnIndexByTag(GetFileListView(), ResourceStringReader.ResolveString(39329893))).Text)

                        ' The cells change only after MoveTo and UpdateLogFile both succeed. If
                        ' either throws, the catch shows the message and the row keeps its old
                        ' values.
                        lsiListItem.SubItems(FileHelpers.FindColumnIndexByTag(GetFileListView(), ResourceStringReader.ResolveString(39329848))).Text = strFilePath & ResourceStringReader.ResolveString(39322866) & Trim(strNewFileName)
                        lsiListItem.SubItems(FileHelpers.FindColumnIndexByTag(GetFileListView(), ResourceStringReader.ResolveString(39330094))).Text = Trim(strNewFileName)
                        lsiListItem.SubItems(FileHelpers.FindColumnIndexByTag(GetFileListView(), ResourceStringReader.ResolveString(39329893))).Text = ResourceStringReader.ResolveString(39338225)
                    Catch ex As Exception
                        MsgBox(ResourceStringReader.ResolveString(39339374) & ex.Message)
                    End Try
                    ' call method here to fill listview
                    SetListviewItemAfterFileAction(intCounter)

                    ' This runs after the list refresh, so the selection may have changed or be
                    ' empty; any failure reading the name cell just clears the text box.
                    Try
                        GetTextBox35().Text = GetFileListView().SelectedItems(0).SubItems.Item(FileHelpers.FindColumnIndexByTag(GetFileListView(), ResourceStringReader.ResolveString(39330094))).Text
                    Catch
                        ' errors when threading / no item selected / or the last item is selected and no next item in list
                        GetTextBox35().Text = String.Empty
                    End Try
                End If
            End If

        End If
    End Sub
    ''' <summary>
    ''' Both filter handlers show all files by passing an empty filter string to ApplyFileFilter.
    ''' </summary>
    Private Sub OnResetFilterClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles FilterAllButton.Click
        ApplyFileFilter(String.Empty)
    End Sub
    Private Sub OnClearFilterClick(ByVal sender As Object, ByVal e As System.EventArgs)
        ApplyFileFilter(String.Empty)
    End Sub
    Private Sub OnPlaceholderClick(ByVal sender As Object, ByVal e As System.EventArgs)
    End Sub
#End Region

#Region "** Font Dialogs"
    Private Sub SelectTreeViewFont(ByVal sender As Object, ByVal e As System.EventArgs) Handles SetDisplayFontsTreeViewMenu.Click
        ' LastFocusedControl must be set before SelectFont so that Apply clicks in the dialog
        ' preview the chosen font on the tree.
        LastFocusedControl = GetDirectoryTree()
        TreeFont = SelectFont(Me.LastFocusedControl.Font)

        ' On Cancel, SelectFont returns the font it was given, so this assignment also undoes any
        ' font previewed through Apply.
        GetDirectoryTree().Font = Me.TreeFont
        ' ** save font
        AppConfig.FontSettings.Font = Me.TreeFont.Name
        ' Style is stored as the FontStyle flag value, e.g. Bold plus Italic is 1 + 2 = 3. CType
        ' rounds the point size to a whole number, so 8.25 is saved as 8.
        AppConfig.FontSettings.FontStyle = CType(Me.TreeFont.Style, Integer)
        AppConfig.FontSettings.FontSize = CType(Me.TreeFont.SizeInPoints, Integer)
    End Sub
    Private Sub SelectListViewFont(ByVal sender As Object, ByVal e As System.EventArgs) Handles SetDisplayFontsFileListMenu.Click
        ' Same steps as SelectTreeViewFont, but for the file list, saving into the List* font
        ' settings instead.
        LastFocusedControl = GetFileListView()
        Me.FileListFont = SelectFont(Me.LastFocusedControl.Font)
        GetFileListView().Font = FileListFont
        ' ** save font
        AppConfig.FontSettings.ListFont = Me.FileListFont.Name
        AppConfig.FontSettings.ListFontStyle = CType(Me.FileListFont.Style, Integer)
        AppConfig.FontSettings.ListFontSize = CType(Me.FileListFont.SizeInPoints, Integer)
    End Sub
    ''' <summary>
    ''' Returns the dialog's font on OK, the passed-in font on Cancel, and Nothing for any other
    ''' dialog result.
    ''' </summary>
    Public Function SelectFont(ByVal fntControlCurrFont As Font) As Font
        ' intializes the dialog box with the selected control's font
        GetFontPickerDialog().Font = fntControlCurrFont
        ' ** use applicable properties
        GetFontPickerDialog().ShowApply = True
        ' Starting from the current font is what makes Cancel hand back the caller's font
        ' unchanged.
        Dim fntReturnFont As Font = fntControlCurrFont
        Select Case GetFontPickerDialog().ShowDialog()
            Case DialogResult.OK
                fntReturnFont = GetFontPickerDialog().Font
            Case DialogResult.Cancel

            Case Else
                Return Nothing
        End Select
        Return fntReturnFont
    End Function
    Private Sub ApplyFontFromSender(ByVal sender As Object, ByVal e As System.EventArgs) Handles FontPickerDialog.Apply
        ' sender is read late-bound, and the font goes to whichever control LastFocusedControl was
        ' last set to, so the caller must set it before opening the dialog.
        LastFocusedControl.Font = sender.Font
    End Sub
#End Region

#Region "** Trimming"
    ''' <summary>
    ''' Replaces every occurrence of the dialog's search text in each qualifying selected file name
    ''' and renames the file. Each success is logged and its row updated; a failure is recorded on
    ''' its row and the loop goes on.
    ''' </summary>
    Private Sub ReplaceStringInSelectedFiles()
        If GetFileListView().SelectedItems.Count = 0 Then
            MsgBox(ResourceStringReader.ResolveString(39334294))
        Else
            Dim frmStringReplace As New frmCustomStringReplace
            frmStringReplace.ShowDialog()
            Application.DoEvents()
            If frmStringReplace.booProceedWithReplace Then
                ' The length check matters because String.Replace throws on an empty search
                ' string.
                If frmStringReplace.strValueToReplace.Length > 0 Then
                    ' ** reset values
                    Dim strSourceFilename As String = String.Empty
                    Dim strFolderPath As String = String.Empty
                    Dim strOriginalFilename As String = String.Empty
                    Dim strNewFilename As String = String.Empty
                    Dim strTargetPath As String = String.Empty
                    ' The status text and wait cursor are set before the loop and reset after it;
                    ' DoEvents lets them repaint before the work starts.
                    GetStatusBar().Text = ResourceStringReader.ResolveString(39337526)
                    Me.Cursor = Cursors.WaitCursor
                    Application.DoEvents()
                    Dim intCounter As Integer = 0
                    For Each li As Object In GetFileListView().SelectedItems
                        ' ** run appropriate rename action(s)
                        If li.SubItems(FileHelpers.FindColumnIndexByTag(GetFileListView(), ResourceStringReader.ResolveString(39329814))).Text = ResourceStringReader.ResolveString(39329711) Then
                            ' Reached only for rows whose cell in the column tagged by resource
                            ' 39329814 equals resource 39329711; other selected rows are left
                            ' untouched.
                            strSourceFilename = li.SubItems(FileHelpers.FindColumnIndexByTag(GetFileListView(), ResourceStringReader.ResolveString(39330094))).Text
                            strOriginalFilename = li.SubItems(FileHelpers.FindColumnIndexByTag(GetFileListView(), ResourceStringReader.ResolveString(39329848))).Text
                            strFolderPath = FileHelpers.GetParentFolder(strOriginalFilename)
                            ' Example: with search "_" and replacement " ", "My_Song_" becomes "My
                            ' Song ", and Trim then gives "My Song". Trim removes only leading and
                            ' trailing spaces, so inner spaces stay.
                            strNewFilename = Trim(strSourceFilename.Replace(frmStringReplace.strValueToReplace, frmStringReplace.strReplaceValue))
                            Try
                                Dim objFileItem As New FileInfo(strOriginalFilename)
                                ' The target folder is the source file's own folder, so the file
                                ' stays in place and only its name changes.
                                objFileItem.MoveTo(strFolderPath & ResourceStringReader.ResolveString(39322866) & Trim(strNewFilename))
                                intCounter += 1

                                UpdateLogFile(strFolderPath & ResourceStringReader.ResolveString(39322866) & Trim(strNewFilename), strOriginalFilename, li.SubItems(FileHelpers.FindColumnIndexByTag(GetFileListView(), ResourceStringReader.ResolveString(39329893))).Text)

                                li.SubItems(FileHelpers.FindColumnIndexByTag(GetFileListView(), ResourceStringReader.ResolveString(39329848))).Text = strFolderPath & ResourceStringReader.ResolveString(39322866) & Trim(strNewFilename)
                                li.SubItems(FileHelpers.FindColumnIndexByTag(GetFileListView(), ResourceStringReader.ResolveString(39330094))).Text = Trim(strNewFilename)
                                li.SubItems(FileHelpers.FindColumnIndexByTag(GetFileListView(), ResourceStringReader.ResolveString(39329893))).Text = ResourceStringReader.ResolveString(39339361)
                                ' booFileListDirtyFlag is a form-level flag that this method sets
                                ' but never clears; it decides whether the list is refreshed after
                                ' the loop.
                                booFileListDirtyFlag = True ' global sub var
                            Catch ex As Exception
                                ' On failure, the status cell gets the prefix from resource
                                ' 39339374 plus the exception message. The same message is also
                                ' set, through CallByName, on the item property named by resource
                                ' 39339388.
                                li.SubItems(FileHelpers.FindColumnIndexByTag(GetFileListView(), ResourceStringReader.ResolveString(39329893))).Text = ResourceStringReader.ResolveString(39339374) & ex.Message.ToString
                                CallByName(li, ResourceStringReader.ResolveString(39339388), CallType.Set, ex.Message.ToString)
                            End Try ' ..rename action
                        End If
                        Application.DoEvents()
                    Next
                    ' ** call method here to fill listview
                    If booFileListDirtyFlag Then
                        ' The count passed is the number of successful moves in this run; rows
                        ' that failed are not included.
                        SetListviewItemAfterFileAction(intCounter)
                    End If
                    Try
                        GetTextBox35().Text = GetFileListView().SelectedItems(0).SubItems.Item(FileHelpers.FindColumnIndexByTag(GetFileListView(), ResourceStringReader.ResolveString(39330094))).Text
                    Catch
                        ' errors when threading / no item selected / or the last item is selected and no next item in list
                        GetTextBox35().Text = String.Empty
                    End Try
                    GetStatusBar().Text = String.Empty
                    Me.Cursor = Cursors.Arrow
                    Application.DoEvents()
                End If
            End If
        End If
    End Sub
    ''' <summary>
    ''' Applies the trimming dialog's ordered replacement rules to each qualifying selected file
    ''' name and renames the file. Logging, row updates and error handling work the same way as in
    ''' ReplaceStringInSelectedFiles.
    ''' </summary>
    Private Sub TrimSelectedFileNames()
        If GetFileListView().SelectedItems.Count = 0 Then
            MsgBox(ResourceStringReader.ResolveString(39334294))
        Else
            Dim frmTrimming As New frmTrimmingOptions
            frmTrimming.ShowDialog()
            If frmTrimming.booProceedWithReplace Then
                ' ** reset values
                Dim strSourceFilename As String = String.Empty
                Dim strSourceFilePath As String = String.Empty
                Dim strNewFilename As String = String.Empty
                Dim strTargetPath As String = String.Empty
                ' ** set defaults
                Dim intNumTrimmingOptions As Integer = 10
                ' ** set values
                If GetFileListView().SelectedItems.Count > 0 Then
                    ' ** do renaming
                    GetStatusBar().Text = ResourceStringReader.ResolveString(39337526)
                    Me.Cursor = Cursors.WaitCursor
                    Application.DoEvents()
                    Dim intCounter As Integer = 0
                    For Each li As Object In GetFileListView().SelectedItems
                        ' ** run appropriate rename action(s)
                        If li.SubItems(FileHelpers.FindColumnIndexByTag(GetFileListView(), ResourceStringReader.ResolveString(39329814))).Text = ResourceStringReader.ResolveString(39329711) Then
                            ' ** basic variables
                            strSourceFilePath = li.SubItems(FileHelpers.FindColumnIndexByTag(GetFileListView(), ResourceStringReader.ResolveString(39329848))).Text
                            strSourceFilename = li.SubItems(FileHelpers.FindColumnIndexByTag(GetFileListView(), ResourceStringReader.ResolveString(39330094))).Text

                            strNewFilename = strSourceFilename

                            ' Nothing is renamed unless arrReplaceInEnabled(3) is set; when it is
                            ' clear, every row is skipped without a message.
                            If frmTrimming.arrReplaceInEnabled(3) Then
                                ' these run from the top to the bottom of the list
                                ' so match the checkboxes to the types in the array
                                ' run from top to bottom
                                Dim intStartCount As Integer = 0
                                ' The loop runs from 0 to intNumTrimmingOptions inclusive, which
                                ' is 11 slots, so each dialog array must hold at least 11 entries.
                                ' Each enabled rule works on the previous rule's output: if rule 0
                                ' turns "a" into "b" and rule 1 turns "b" into "c", an "a" ends as
                                ' "c".
                                For intReplaceLoopCounter As Integer = intStartCount To intNumTrimmingOptions
                                    If frmTrimming.arrReplaceTypesEnabled(intReplaceLoopCounter) Then
                                        ' The search text is what FileHelpers.RepeatString builds
                                        ' from the rule's type and quantity. The name is trimmed
                                        ' after every rule, not only at the end.
                                        strNewFilename = Trim(strNewFilename.Replace(FileHelpers.RepeatString(frmTrimming.arrReplaceTypes(intReplaceLoopCounter), frmTrimming.arrReplaceQty(intReplaceLoopCounter)), frmTrimming.arrReplaceValues(intReplaceLoopCounter)))
                                    End If
                                Next
                                Try
                                    ' The folder is taken from the path cell, so the renamed file
                                    ' stays in its original folder.
                                    Dim strNewTargetPath As String = FileHelpers.GetParentFolder(li.SubItems(FileHelpers.FindColumnIndexByTag(GetFileListView(), ResourceStringReader.ResolveString(39329848))).Text)
                                    Dim objFileItem As New FileInfo(strSourceFilePath)
                                    objFileItem.MoveTo(strNewTargetPath & ResourceStringReader.ResolveString(39322866) & Trim(strNewFilename))
                                    intCounter += 1

                                    UpdateLogFile(strNewTargetPath & ResourceStringReader.ResolveString(39322866) & Trim(strNewFilename), strSourceFilePath, li.SubItems(FileHelpers.FindColumnIndexByTag(GetFileListView(), ResourceStringReader.ResolveString(39329893))).Text)

                                    li.SubItems(FileHelpers.FindColumnIndexByTag(GetFileListView(), ResourceStringReader.ResolveString(39329848))).Text = strNewTargetPath & ResourceStringReader.ResolveString(39322866) & Trim(strNewFilename)
                                    li.SubItems(FileHelpers.FindColumnIndexByTag(GetFileListView(), ResourceStringReader.ResolveString(39330094))).Text = Trim(strNewFilename)
                                    li.SubItems(FileHelpers.FindColumnIndexByTag(GetFileListView(), ResourceStringReader.ResolveString(39329893))).Text = ResourceStringReader.ResolveString(39339361)
                                    booFileListDirtyFlag = True ' global sub var
                                Catch ex As Exception
                                    li.SubItems(FileHelpers.FindColumnIndexByTag(GetFileListView(), ResourceStringReader.ResolveString(39329893))).Text = ResourceStringReader.ResolveString(39339374) & ex.Message.ToString
                                    CallByName(li, ResourceStringReader.ResolveString(39339388), CallType.Set, ex.Message.ToString)
                                End Try ' rename action 
                            End If
                        End If
                        Application.DoEvents()
                    Next
                    ' ** call method here to fill listview
                    If booFileListDirtyFlag Then
                        ' Refreshes the list only if this run, or an earlier action that left the
                        ' form-level flag set, renamed something.
                        SetListviewItemAfterFileAction(intCounter)
                    End If
                    Try
                        ' The selection may have changed during the refresh, so a failed read of
                        ' the name cell simply empties the text box.
                        GetTextBox35().Text = GetFileListView().SelectedItems(0).SubItems.Item(FileHelpers.FindColumnIndexByTag(GetFileListView(), ResourceStringReader.ResolveString(39330094))).Text
                    Catch
                        ' errors when threading / no item selected / or the last item is selected and no next item in list
                        GetTextBox35().Text = String.Empty
                    End Try
                    GetStatusBar().Text = String.Empty
                    Me.Cursor = Cursors.Arrow
                    Application.DoEvents()
                End If
            End If
        End If
    End Sub
#End Region

End Class
