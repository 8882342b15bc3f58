Imports System.IO

''' <summary>
''' The main window's own events, its list rows, the rename log, the views and its controls'
''' events.
''' </summary>
Partial Public Class frmMainForm
    Inherits System.Windows.Forms.Form

#Region "Form Events"

    ''' <summary>
    ''' Restores what the menu handlers keep in AppConfig and starts the back stack at the tree's
    ''' selection.
    ''' </summary>
    Private Sub frmMainForm_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        GetDisableTreeMenu().Checked = AppConfig.UiSettings.ShowTree
        GetSplitContainer().Panel1Collapsed = Not AppConfig.UiSettings.ShowTree
        GetShowHiddenFilesMenu().Checked = AppConfig.UiSettings.ShowHiddenFiles
        GetDirectoryTree().ShowHiddenFolders = AppConfig.UiSettings.ShowHiddenFiles
        If Len(AppConfig.FontSettings.Font) > 0 Then
            GetDirectoryTree().Font = New Font(AppConfig.FontSettings.Font, AppConfig.FontSettings.FontSize, CType(AppConfig.FontSettings.FontStyle, FontStyle))
        End If
        If Len(AppConfig.FontSettings.ListFont) > 0 Then
            GetFileListView().Font = New Font(AppConfig.FontSettings.ListFont, AppConfig.FontSettings.ListFontSize, CType(AppConfig.FontSettings.ListFontStyle, FontStyle))
        End If
        IsHoverEffectsOn = AppConfig.UiSettings.HoverEffects
        UseXpStyleButtonsMenu.Checked = IsHoverEffectsOn
        SetButtonHoverEffects(Me, IsHoverEffectsOn)
        SetButtonVisualStyles(Me, Not IsHoverEffectsOn)
        BuildNavigationStack(GetDirectoryTree().SelectedItem)
    End Sub

    Private Sub frmMainForm_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Shown
        If AppConfig.UiSettings.ShowEulaAtStartup Then AppDialogs.ShowEula(False)
        If AppConfig.UiSettings.ShowAd Then ShowScreen(New frmAd_MP3TE)
    End Sub

    Private Sub frmMainForm_Resize(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Resize
        booFormMaximized = (WindowState = FormWindowState.Maximized)
    End Sub

    Private Sub frmMainForm_Closing(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles MyBase.Closing
        PictureViewerForm.Dispose()
    End Sub

    ''' <summary>
    ''' F2 renames the selected file, F5 lists the tree's folder again, Alt+Left goes back in the
    ''' tree.
    ''' </summary>
    Private Sub frmMainForm_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyDown
        Select Case e.KeyData
            Case Keys.F2
                RenameSelectedFile(sender, e)
            Case Keys.F5
                RefreshFileList(sender, e)
            Case Keys.Alt Or Keys.Left
                If GetButton1().Enabled Then OnGoBackClick(sender, e)
            Case Else
                Return
        End Select
        e.Handled = True
    End Sub

    ''' <summary>
    ''' A folder picked in the tree goes on the back stack (not while going back) and is listed.
    ''' </summary>
    Private Sub DirectoryTree_FolderSelected(ByVal item As ExpTreeLib.CShItem) Handles DirectoryTree.FolderSelected
        If Not IsGoingBack Then PushNavigationEntry(item, True)
        RefreshFileList(DirectoryTree, EventArgs.Empty)
    End Sub

    ''' <summary>
    ''' A click on a column sorts the list by it; a second click on the same column reverses the
    ''' order.
    ''' </summary>
    Private Sub FileListView_ColumnClick(ByVal sender As Object, ByVal e As System.Windows.Forms.ColumnClickEventArgs) Handles FileListView.ColumnClick
        Dim order As SortOrder = SortOrder.Ascending
        If SortColumnHeader Is GetFileListView().Columns(e.Column) Then
            order = SortOrder.Descending
            SortColumnHeader = Nothing
        Else
            SortColumnHeader = GetFileListView().Columns(e.Column)
        End If
        GetFileListView().ListViewItemSorter = New ListViewItemSorter(e.Column, order)
    End Sub

#End Region

#Region "List Rows"

    ''' <summary>
    ''' Appends a row for a file or folder and returns True. Folder rows carry the folder's path
    ''' in the name column; file rows count towards the listing's row cap.
    ''' </summary>
    Friend Function AddFileListItem(ByVal booGroupRow As Boolean, ByVal strFolder As String, ByVal strFullPath As String, ByVal booIsFolder As Boolean, ByVal booSelect As Boolean) As Boolean
        Dim row(GetFileListView().Columns.Count - 1) As String
        For i As Integer = 0 To row.Length - 1
            row(i) = String.Empty
        Next
        If booIsFolder Then
            row(GetColumnHeader1().Index) = strFullPath
            row(GetTypeColumnHeader().Index) = ResourceStringReader.ResolveString(39323611)
        Else
            row(GetColumnHeader1().Index) = FileHelpers.GetFileNameFromPath(strFullPath)
            row(GetTypeColumnHeader().Index) = ResourceStringReader.ResolveString(39329711)
            row(FileExtensionColumn.Index) = Mid(Path.GetExtension(strFullPath), 2)
            AppConfig.TotalSelectedFiles += 1
        End If
        row(ColumnHeader6.Index) = strFolder
        row(GetColumnHeader2().Index) = strFullPath
        FileHelpers.AddLateBoundRow(GetFileListView(), New ArrayList(row), Color.Black, -1)
        GetFileListView().Items(GetFileListView().Items.Count - 1).Selected = booSelect
        Return True
    End Function

    ''' <summary>
    ''' Shows how many rows the list holds.
    ''' </summary>
    Private Sub UpdateProgressInfo()
        SecondLabel.Text = GetFileListView().Items.Count.ToString()
    End Sub

    ''' <summary>
    ''' Sets the pattern the folder listing uses (an empty one lists every file) and lists the
    ''' folder again.
    ''' </summary>
    Private Sub ApplyFileFilter(ByVal strFilter As String)
        If strFilter = String.Empty Then strFilter = "*"
        AppConfig.FileFilter = strFilter
        RefreshFileList(Me, EventArgs.Empty)
    End Sub

#End Region

#Region "Rename Log"

    ''' <summary>
    ''' Writes one renamed file (old path, new path, its status before) to the log file that the
    ''' folder listing starts afresh.
    ''' </summary>
    Public Sub UpdateLogFile(ByVal strNewFullPath As String, ByVal strOldFullPath As String, ByVal strOldStatus As String)
        File.AppendAllText(AppConstants.AppPath & ResourceStringReader.ResolveString(39334809), strOldFullPath & vbTab & strNewFullPath & vbTab & strOldStatus & vbCrLf)
    End Sub

    ''' <summary>
    ''' After a batch: the row count is shown again and the status bar tells how many files were
    ''' changed. The dirty flag stays set, as its callers expect.
    ''' </summary>
    Private Sub SetListviewItemAfterFileAction(ByVal intCount As Integer)
        UpdateProgressInfo()
        GetStatusBar().Text = intCount.ToString()
    End Sub

#End Region

#Region "Views"

    ''' <summary>
    ''' Shows the focused file in the picture viewer.
    ''' </summary>
    Private Sub OnPreviewClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles ViewImagePreviewerItem.Click
        If GetFileListView().FocusedItem Is Nothing Then Return
        Dim strFullPath As String = GetFileListView().FocusedItem.SubItems(GetColumnHeader2().Index).Text
        Try
            GetPreviewForm().GetPictureBox50().Image = FileHelpers.LoadImageFile(strFullPath)
        Catch ex As Exception
            MsgBox(ResourceStringReader.ResolveString(39339374) & ex.Message)
            Return
        End Try
        GetPreviewForm().FullFileName = strFullPath
        m_booShowPicPreview = True
        GetPreviewForm().Show()
    End Sub

    ''' <summary>
    ''' With booHover the form's buttons take AppConfig.HoverBackColor while the mouse is over
    ''' them; without it they keep their colours.
    ''' </summary>
    Private Sub SetButtonHoverEffects(ByVal frm As Control, ByVal booHover As Boolean)
        For Each ctl As Control In frm.Controls
            SetButtonHoverEffects(ctl, booHover)
            If TypeOf ctl Is Button Then
                RemoveHandler ctl.MouseEnter, AddressOf OnButtonMouseEnter
                RemoveHandler ctl.MouseLeave, AddressOf OnButtonMouseLeave
                If booHover Then
                    AddHandler ctl.MouseEnter, AddressOf OnButtonMouseEnter
                    AddHandler ctl.MouseLeave, AddressOf OnButtonMouseLeave
                End If
            End If
        Next
    End Sub

    ''' <summary>
    ''' Buttons draw the visual-style background only with booUseVisualStyle, so the hover colour
    ''' can show without it.
    ''' </summary>
    Private Sub SetButtonVisualStyles(ByVal frm As Control, ByVal booUseVisualStyle As Boolean)
        For Each ctl As Control In frm.Controls
            SetButtonVisualStyles(ctl, booUseVisualStyle)
            If TypeOf ctl Is Button Then CType(ctl, Button).UseVisualStyleBackColor = booUseVisualStyle
        Next
    End Sub

    Private Sub OnButtonMouseEnter(ByVal sender As Object, ByVal e As System.EventArgs)
        sender.ForeColor = Color.Black
        sender.BackColor = AppConfig.HoverBackColor
    End Sub

    Private Sub OnButtonMouseLeave(ByVal sender As Object, ByVal e As System.EventArgs)
        sender.ForeColor = Color.FromKnownColor(KnownColor.ControlText)
        sender.BackColor = Color.FromKnownColor(KnownColor.Control)
    End Sub

#End Region

#Region "Control Events"

    Private Sub ShowCopyMenu(ByVal sender As Object, ByVal e As System.EventArgs) Handles Button32.Click
        CopyFilesContextMenu.Show(Button32, 0, Button32.Height)
    End Sub

    Private Sub OnDeleteFilesClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles MenuItem22.Click
        DeleteSelectedFiles()
    End Sub

    Private Sub OnChangeExtensionsClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles RenameExtensionsMenu.Click, BulkRenameExtensionButton.Click
        mnuEditFilesChangeExt(String.Empty)
    End Sub

    Private Sub OnRenameWithMaskClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles MenuItem25.Click, Button52.Click
        mnuEditFilesRenameName(String.Empty)
    End Sub

    ''' <summary>
    ''' Numbers the selected files with the window's mask, step and separator; the append button
    ''' and menu item put the number after the name, the others before it.
    ''' </summary>
    Private Sub OnNumberFilesClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles Button20.Click, Button41.Click, MenuItem20.Click, MenuItem04.Click
        RenameSelectedFilesWithNumbering(TextBox28.Text, CInt(Val(TextBox37.Text)), sender Is Button41 OrElse sender Is MenuItem04, TextBox40.Text, String.Empty)
    End Sub

    Private Sub OnInsertTextClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles Button23.Click
        InsertTextInSelectedFiles(GetTextBox29().Text, CInt(Val(TextBox25.Text)), False)
    End Sub

    Private Sub OnInsertBeforeExtensionClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles Button26.Click
        InsertTextInSelectedFiles(GetTextBox29().Text, 0, True)
    End Sub

    Private Sub OnReplaceStringClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles Button5.Click, MenuItem28.Click
        ReplaceStringInSelectedFiles()
    End Sub

    Private Sub OnTrimSpecialClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles Button16.Click, MenuItem27.Click
        TrimSelectedFileNames()
    End Sub

    Private Sub OnTrimLeadingDigitsClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles Button17.Click, MenuItem29.Click
        TrimLeadingDigitsOfSelectedFiles()
    End Sub

    Private Sub OnTrimTrailingDigitsClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles Button42.Click, MenuItem46.Click
        TrimTrailingDigitsOfSelectedFiles()
    End Sub

    Private Sub OnProperCaseClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles Button02.Click, MenuItem03.Click
        ChangeCaseOfSelectedFiles(ResourceStringReader.ResolveString(39329711))
    End Sub

    Private Sub ShowScreen(ByVal screen As Form)
        Using screen
            screen.ShowDialog(Me)
        End Using
    End Sub

    Private Sub OnAboutClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles MenuItem5.Click
        ShowScreen(New frmAbout)
    End Sub

    Private Sub OnRegisterClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles MenuItem07.Click
        ShowScreen(New frmAppRegister)
    End Sub

    Private Sub OnRevisionHistoryClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles MenuItem38.Click
        ShowScreen(New frmChangeLog With {.booShowRevisionHistory = True})
    End Sub

    Private Sub OnMaxUndoLevelsClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles MenuItem09.Click
        ShowScreen(New frmSetMaxUndoLevels)
    End Sub

    Private Sub OnWaitWindowClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles MenuItem122.Click
        ShowScreen(New frmWaitWindow)
    End Sub

#End Region

End Class
