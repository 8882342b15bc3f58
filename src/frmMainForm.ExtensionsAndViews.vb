Imports System.Drawing.Bitmap
Imports System.Diagnostics.FileVersionInfo
Imports System.IO
Imports System.Data.DataTable

Partial Public Class frmMainForm
    Inherits System.Windows.Forms.Form

    'file list dirty flag - used to determine if list needs upated view when returning from sub forms.

    ''' <summary>
    ''' Changes the extension of every selected file, logs each move and updates its row. A
    ''' non-empty argument replaces the name taken from the first selected item.
    ''' </summary>
    Private Sub mnuEditFilesChangeExt(ByVal strOldFilename As String)

        If GetFileListView().SelectedItems.Count = 0 Then
            MsgBox(ResourceStringReader.ResolveString(39338176))
            Exit Sub
        End If

        Dim DirPath As String

        'get the first selected item directory name
        DirPath = FileHelpers.GetParentFolder(GetFileListView().SelectedItems(0).SubItems(FileHelpers.FindColumnIndexByTag(GetFileListView(), ResourceStringReader.ResolveString(39329848))).Text)

        'create our string to hold the new mask
        Dim strNewExt As String
        Dim ittCount As Integer

        Dim myChangeExt As New frmRenameExt

        If Len(strOldFilename) > 0 Then
            myChangeExt.strOldFilename = strOldFilename
        Else
            myChangeExt.strOldFilename = FileHelpers.GetFileNameFromPath(GetFileListView().SelectedItems(0).SubItems(FileHelpers.FindColumnIndexByTag(GetFileListView(), ResourceStringReader.ResolveString(39329848))).Text)

        End If
        myChangeExt.strFilePath = DirPath
        myChangeExt.SelectedItemsCount = GetFileListView().SelectedItems.Count
        ' The dialog is modal, so its fields are read only after it closes; booActionSave false
        ' means nothing is renamed.
        myChangeExt.ShowDialog()
        Application.DoEvents()

        'reset the changed files count - initalises to 0
        ittCount = 0

        If myChangeExt.booActionSave Then

            'get the chosen new mask from the modal dialog and release
            strNewExt = myChangeExt.NewFileExt

            ' The selection is checked again because the DoEvents call above can process pending
            ' messages that change it while the dialog result is read.
            If GetFileListView().SelectedItems.Count = 0 Then
                MsgBox(ResourceStringReader.ResolveString(39334294))
                Exit Sub
            End If
            GetStatusBar().Text = ResourceStringReader.ResolveString(39337526)
            Me.Cursor = Cursors.WaitCursor
            Application.DoEvents()
            'main file loop
            For Each Item As Object In GetFileListView().SelectedItems
                ' Only rows whose type column holds this value are renamed; other selected rows
                ' are skipped and not counted.
                If Item.SubItems(FileHelpers.FindColumnIndexByTag(GetFileListView(), ResourceStringReader.ResolveString(39329814))).Text = ResourceStringReader.ResolveString(39329711) Then

                    Dim OldFilePath As String = Item.SubItems(FileHelpers.FindColumnIndexByTag(GetFileListView(), ResourceStringReader.ResolveString(39329848))).Text
                    Dim FolderPath As String = FileHelpers.GetParentFolder(Item.SubItems(FileHelpers.FindColumnIndexByTag(GetFileListView(), ResourceStringReader.ResolveString(39329848))).Text)
                    Dim CurrentFileName As String = Item.SubItems(FileHelpers.FindColumnIndexByTag(GetFileListView(), ResourceStringReader.ResolveString(39330094))).Text
                    Dim NewFileName As String = String.Empty
                    Dim OldExtension As String = Mid(Path.GetExtension(CurrentFileName), 2)
                    ' The new name keeps the start of the name column, drops as many trailing
                    ' characters as its extension has, and appends the chosen
                    ' extension.
                    NewFileName = Strings.Left(CurrentFileName, Len(CurrentFileName) - Len(OldExtension)) + strNewExt


                    Dim myInfo As FileInfo
                    Try
                        'get file info for the current file
                        myInfo = New FileInfo(Item.SubItems(FileHelpers.FindColumnIndexByTag(GetFileListView(), ResourceStringReader.ResolveString(39329848))).Text)
                        'try to move file to new name 
                        myInfo.MoveTo(FolderPath + ResourceStringReader.ResolveString(39322866) + NewFileName)
                        ' The counter only rises after MoveTo succeeds, so failed files are left
                        ' out of the count passed to SetListviewItemAfterFileAction.
                        ittCount = ittCount + 1
                        'write the change to the rename log
                        UpdateLogFile(FolderPath + ResourceStringReader.ResolveString(39322866) + Trim(NewFileName), OldFilePath, Item.SubItems(FileHelpers.FindColumnIndexByTag(GetFileListView(), ResourceStringReader.ResolveString(39329893))).Text)
                        'update the file list with the new name
                        Item.SubItems(FileHelpers.FindColumnIndexByTag(GetFileListView(), ResourceStringReader.ResolveString(39330094))).Text = NewFileName
                        'update the file list with the new extension
                        Item.SubItems(FileHelpers.FindColumnIndexByTag(GetFileListView(), ResourceStringReader.ResolveString(39330256))).Text = strNewExt
                        'update the file list with the file path
                        Item.SubItems(FileHelpers.FindColumnIndexByTag(GetFileListView(), ResourceStringReader.ResolveString(39329848))).Text = FolderPath + ResourceStringReader.ResolveString(39322866) + NewFileName
                        'update the file list with the status
                        Item.SubItems(FileHelpers.FindColumnIndexByTag(GetFileListView(), ResourceStringReader.ResolveString(39329893))).Text = ResourceStringReader.ResolveString(39338225)
                        'set dirty flag
                        booFileListDirtyFlag = True

                    Catch ex1 As Exception
                        'write error to list
                        Item.SubItems(FileHelpers.FindColumnIndexByTag(GetFileListView(), ResourceStringReader.ResolveString(39329893))).Text = ResourceStringReader.ResolveString(39339374) + ex1.Message.ToString
                        ' A failed row keeps the error message in its Tag as well as in the status
                        ' column.
                        Item.Tag = ex1.Message.ToString

                    End Try

                End If
                Application.DoEvents()
            Next 'selectted item

            ' This method never clears the dirty flag, so a true value left by an earlier action
            ' also triggers the count update.
            If booFileListDirtyFlag Then
                SetListviewItemAfterFileAction(ittCount)
            End If

            ' The Try covers an empty selection after the loop, in which case the text box is
            ' cleared.
            Try
                'update text box with current file name
                GetTextBox35().Text = GetFileListView().SelectedItems(0).SubItems(FileHelpers.FindColumnIndexByTag(GetFileListView(), ResourceStringReader.ResolveString(39330094))).Text

            Catch ex As Exception
                GetTextBox35().Text = String.Empty
            End Try

            GetStatusBar().Text = String.Empty
            Me.Cursor = Cursors.Arrow
            Application.DoEvents()

        End If

    End Sub
    ''' <summary>
    ''' Asks for a name mask and numbering settings, then hands the whole selection to
    ''' RenameSelectedFilesWithNumbering.
    ''' </summary>
    Private Sub mnuEditFilesRenameName(ByVal strOldFilename As String)


        'check to see if we have the minimum number of items selected
        If GetFileListView().SelectedItems.Count < 2 Then
            MsgBox(ResourceStringReader.ResolveString(39341892))
            Exit Sub
        End If

        Dim DirPath As String
        DirPath = FileHelpers.GetParentFolder(GetFileListView().SelectedItems(0).SubItems(FileHelpers.FindColumnIndexByTag(GetFileListView(), ResourceStringReader.ResolveString(39329848))).Text)
        'declare the rename mask form and populate it with the selected filename
        Dim myRename As New frmRenameFile
        If Len(strOldFilename) > 0 Then
            myRename.strOldFilename = strOldFilename
        Else
            myRename.strOldFilename = FileHelpers.GetFileNameFromPath(GetFileListView().SelectedItems(0).SubItems(FileHelpers.FindColumnIndexByTag(GetFileListView(), ResourceStringReader.ResolveString(39329848))).Text)
        End If
        'load the dialog and show it to the user
        'populate the path
        myRename.strFilePath = DirPath
        'set the number of selected items
        myRename.SelectedItemsCount = GetFileListView().SelectedItems.Count
        myRename.ShowDialog()
        'reset counter
        Dim ittCount As Integer

        Application.DoEvents()
        'reset the changed files count - initalises to 0
        ittCount = 0

        'check for ok button click
        If myRename.booActionSave Then

            'assign variables
            Dim NewFilenameMask As String = myRename.NewFileName
            Dim DigitMaskAppend As Boolean = myRename.AppendMode
            Dim NewDigitMask As String = myRename.DigitMask

            Dim NewMaskSeperator As String = myRename.MaskSeperator

            ' The step stays a string here; RenameSelectedFilesWithNumbering receives it as
            ' entered.
            Dim NewNumberStep As String = myRename.NumberStep

            'call rename sub
            RenameSelectedFilesWithNumbering(NewDigitMask, NewNumberStep, DigitMaskAppend, NewMaskSeperator, NewFilenameMask)

        End If
    End Sub
    ''' <summary>
    ''' The check mark is set by hand, and the tree setting is saved in AppConfig so the layout
    ''' persists.
    ''' </summary>
    Private Sub DisableTreeMenu_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles FileExplorerMenu.Click
        If GetDisableTreeMenu().Checked Then
            AppConfig.UiSettings.ShowTree = False
            GetDisableTreeMenu().Checked = False
            GetSplitContainer().Panel1Collapsed = True
        Else
            AppConfig.UiSettings.ShowTree = True
            GetDisableTreeMenu().Checked = True
            GetSplitContainer().Panel1Collapsed = False
        End If
    End Sub

    Private Sub ListView_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs)
        CopySelectedFiles()
    End Sub
    Private Sub Timer1_Tick(ByVal sender As Object, ByVal e As System.EventArgs)
        CopySelectedFilesToReplicatedFolders()
    End Sub
    Private Sub Timer2_Tick(ByVal sender As Object, ByVal e As System.EventArgs)
        GetTextBox21().Text = ResourceStringReader.ResolveString(39322738)
    End Sub
    Private Sub ImageThumbnailMenu_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ImageThumbnailMenu.Click
        ' Outside normal mode the click is ignored and the check mark does not change.
        If Not AppConfig.NormalMode Then Exit Sub
        If GetImageThumbnailMenu().Checked = False Then
            GetImageThumbnailMenu().Checked = True
            Dim DirPath As String = String.Empty
            IsThumbnailShown = True
            Try
                If GetFileListView().FocusedItem.SubItems(FileHelpers.FindColumnIndexByTag(GetFileListView(), ResourceStringReader.ResolveString(39329814))).Text = ResourceStringReader.ResolveString(39329711) Then

                    DirPath = GetFileListView().FocusedItem.SubItems(FileHelpers.FindColumnIndexByTag(GetFileListView(), ResourceStringReader.ResolveString(39329848))).Text

                    ' The old image is disposed before replacing it so its GDI+ resources are
                    ' released.
                    If GetPictureBox50().Image IsNot Nothing Then
                        GetPictureBox50().Image.Dispose()
                    End If
                    GetPictureBox50().Image = FileHelpers.LoadImageFile(DirPath)


                End If

            Catch
                ' This also covers a list with no focused item, where FocusedItem is Nothing.
                GetPictureBox50().Image = Nothing
            End Try
        Else
            GetImageThumbnailMenu().Checked = False
            IsThumbnailShown = False
            If GetPictureBox50().Image IsNot Nothing Then GetPictureBox50().Image.Dispose()
            GetPictureBox50().Image = Nothing
        End If
        ' Focus goes back to the list so keyboard navigation continues after the menu click.
        GetFileListView().Focus()
    End Sub

    Private Sub ShowHiddenFilesMenu_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ShowHiddenFilesMenu.Click
        If GetShowHiddenFilesMenu().Checked Then
            AppConfig.UiSettings.ShowHiddenFiles = False

        Else
            AppConfig.UiSettings.ShowHiddenFiles = True


        End If
        ' The check mark always mirrors the saved setting after the toggle.
        GetShowHiddenFilesMenu().Checked = AppConfig.UiSettings.ShowHiddenFiles
        GetDirectoryTree().ShowHiddenFolders = AppConfig.UiSettings.ShowHiddenFiles
    End Sub

End Class
