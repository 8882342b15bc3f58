''' <summary>
''' Copy, move, delete and quarantine from the main window, on files the test makes; the folder
''' browser is answered with OK on a folder set beforehand, the other dialogs as each test says.
''' </summary>
Public Class FileOperationTests
    Implements IDisposable

    Private ReadOnly frm As frmMainForm = MainWindow.Show()
    Private ReadOnly dest As String = NewFolder()

    Public Sub New()
        frm.FolderBrowserDialog.SelectedPath = dest
        AppConfig.UiSettings.LastCopyPath = dest
        AppConfig.UiSettings.LastCopyFolder = dest
        AppConfig.UiSettings.LastMoveFolder = dest
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        AppConfig.UiSettings.DestinationFolder = Nothing
        AppConfig.UiSettings.AskForDestination = True
        MainWindow.Close(frm)
    End Sub

    ''' <summary>
    ''' OK in the folder browser; the overwrite dialog gets the given button; message boxes Yes.
    ''' </summary>
    Private Function Run(ByVal action As Action, Optional ByVal overwriteButton As String = "Replace", Optional ByVal first As Action(Of Form) = Nothing) As List(Of String)
        Return Answering(action, Sub(d)
                                     If first IsNot Nothing Then first(d)
                                     If TypeOf d Is dlgFileOverwriteConfirm Then
                                         DialogAnswerer.Click(d, overwriteButton)
                                     ElseIf d.GetType().Name = "MessageBoxForm" Then
                                         DialogAnswerer.Click(d, If(DialogAnswerer.AllControls(d).Any(Function(c) c.Text = "Yes"), "Yes", "OK"))
                                     Else
                                         DialogAnswerer.Click(d, "OK")
                                     End If
                                 End Sub)
    End Function

    <Fact>
    Public Sub CopyIntoOneFolder()
        Dim dir As String = AddFiles(frm, "a.txt", "b.txt")
        Run(Sub() frm.CopyFilesToSingleFolderMenu.PerformClick())
        Assert.Equal({"a.txt", "b.txt"}, Files(dest))
        Assert.Equal({"a.txt", "b.txt"}, Files(dir))
        Assert.Equal("Copied", Cell(frm, 0, 39329893))
        Assert.Equal("Copied 2 files", frm.GetStatusBar().Text)
    End Sub

    <Fact>
    Public Sub CopyFromTheCopyButtonsMenu()
        AddFiles(frm, "a.txt")
        frm.Button32.PerformClick()
        Assert.True(frm.CopyFilesContextMenu.Visible)
        Run(Sub() frm.CopyFilesToSingleFolderToolItem.PerformClick())
        frm.CopyFilesContextMenu.Close()
        Assert.Equal({"a.txt"}, Files(dest))
    End Sub

    <Fact>
    Public Sub CopyWithNothingSelectedSaysSo()
        AddFiles(frm)
        Dim seen = Run(Sub() frm.CopyFilesToSingleFolderMenu.PerformClick())
        Assert.Equal({"MessageBoxForm:PowerFileRenamer|No files selected"}, seen)
    End Sub

    <Theory>
    <InlineData("Replace", "new", "Copied 1 files")>
    <InlineData("Do not", "old", "Copied 0 files")>
    <InlineData("Yes to All", "new", "Copied 1 files")>
    <InlineData("No to All", "old", "Copied 0 files")>
    Public Sub CopyFollowsEachOverwriteAnswer(ByVal button As String, ByVal expected As String, ByVal status As String)
        Dim dir As String = AddFiles(frm, "a.txt")
        IO.File.WriteAllText(IO.Path.Combine(dir, "a.txt"), "new")
        IO.File.WriteAllText(IO.Path.Combine(dest, "a.txt"), "old")
        Dim seen = Run(Sub() frm.CopyFilesToSingleFolderMenu.PerformClick(), button)
        Assert.Contains(seen, Function(s) s.StartsWith("dlgFileOverwriteConfirm:"))
        Assert.Equal(expected, IO.File.ReadAllText(IO.Path.Combine(dest, "a.txt")))
        Assert.Equal(status, frm.GetStatusBar().Text)
    End Sub

    ''' <summary>
    ''' Make Copy asks MakeUniqueFileName for a free name; it looks the name up with the
    ''' separator's id, finds it free and the copy onto the taken name fails with the code's own
    ''' message, leaving the target as it was.
    ''' </summary>
    <Fact>
    Public Sub MakeCopyLooksUpTheNameUnderTheSeparatorsId()
        Dim dir As String = AddFiles(frm, "a.txt")
        IO.File.WriteAllText(IO.Path.Combine(dest, "a.txt"), "old")
        Dim seen = Run(Sub() frm.CopyFilesToSingleFolderMenu.PerformClick(), "Make Copy")
        Assert.Contains(seen, Function(s) s.Contains("Error copying a.txt"))
        Assert.Equal("old", IO.File.ReadAllText(IO.Path.Combine(dest, "a.txt")))
    End Sub

    ''' <summary>
    ''' The progress window's Cancel, clicked while the conflict dialog holds the other windows
    ''' disabled, as a user clicks it between two files.
    ''' </summary>
    Private Shared Sub ClickCancel(ByVal progress As frmProgress)
        GetType(Button).GetMethod("OnClick", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(progress.btnCancel, {EventArgs.Empty})
    End Sub

    <Fact>
    Public Sub CancelInTheProgressDialogStopsAfterTheFile()
        Dim dir As String = AddFiles(frm, "a.txt", "b.txt")
        IO.File.WriteAllText(IO.Path.Combine(dest, "a.txt"), "old")
        Dim seen = Run(Sub() frm.CopyFilesToSingleFolderMenu.PerformClick(), "Do not", Sub(d)
                                                                                           If TypeOf d Is dlgFileOverwriteConfirm Then ClickCancel(Application.OpenForms.OfType(Of frmProgress)().Single())
                                                                                       End Sub)
        Assert.True(seen.Any(Function(s) s.StartsWith("MessageBoxForm:Cancel|")), String.Join(" # ", seen))
        Assert.Equal({"a.txt"}, Files(dest))
    End Sub

    <Fact>
    Public Sub CopyRecreatingTheFolders()
        Dim dir As String = AddFiles(frm, "a.txt")
        Run(Sub() frm.CopyFilesToReplicatedFoldersMenu.PerformClick())
        Assert.Equal({"a.txt"}, Files(dir))
        Assert.True(IO.File.Exists(dest & "39322866a.txt"))
    End Sub

    ''' <summary>
    ''' A file in the chosen folder where a folder is to be made fails that copy alone.
    ''' </summary>
    <Fact>
    Public Sub AFolderThatCantBeMadeFailsOnlyItsFile()
        Dim dir As String = AddFiles(frm, "a.txt")
        IO.Directory.CreateDirectory(IO.Path.Combine(dir, "sub"))
        IO.File.WriteAllText(IO.Path.Combine(dir, "sub", "b.txt"), "b")
        frm.AddFileListItem(False, dir, dir & "\sub\b.txt", False, True)
        IO.File.WriteAllText(IO.Path.Combine(dest, "sub"), "")
        Dim seen = Run(Sub() frm.CopyFilesToReplicatedFoldersMenu.PerformClick())
        Assert.Contains(seen, Function(s) s.Contains("b.txt"))
        Assert.True(IO.File.Exists(dest & "39322866a.txt"))
        Assert.Empty(Application.OpenForms.OfType(Of frmProgress)())
        Assert.Equal(Cursors.Arrow, frm.Cursor)
    End Sub

    <Fact>
    Public Sub MoveIntoOneFolder()
        Dim dir As String = AddFiles(frm, "a.txt", "b.txt")
        Run(Sub() frm.MenuItem54.PerformClick())
        Assert.Equal({"a.txt", "b.txt"}, Files(dest))
        Assert.Empty(Files(dir))
        Assert.Equal(0, frm.GetFileListView().Items.Count)
    End Sub

    <Fact>
    Public Sub MoveReplacingRemovesTheRowOnce()
        Dim dir As String = AddFiles(frm, "a.txt", "b.txt")
        IO.File.WriteAllText(IO.Path.Combine(dest, "a.txt"), "old")
        Run(Sub() frm.MenuItem54.PerformClick(), "Replace")
        Assert.Equal("a.txt", IO.File.ReadAllText(IO.Path.Combine(dest, "a.txt")))
        Assert.Empty(Files(dir))
        Assert.Equal(0, frm.GetFileListView().Items.Count)
    End Sub

    <Fact>
    Public Sub MoveRecreatingTheFolders()
        Dim dir As String = AddFiles(frm, "a.txt")
        Run(Sub() frm.MenuItem55.PerformClick())
        Assert.Empty(Files(dir))
        Assert.True(IO.File.Exists(dest & "39322866a.txt"))
    End Sub

    <Fact>
    Public Sub DeleteSelectedFilesAfterConfirming()
        Dim dir As String = AddFiles(frm, "a.txt", "b.txt")
        Dim seen = Run(Sub() frm.MenuItem22.PerformClick())
        Assert.Single(seen)
        Assert.Empty(Files(dir))
        Assert.Equal(0, frm.GetFileListView().Items.Count)
    End Sub

    <Fact>
    Public Sub SetTheQuarantineFolderWhenNoneIsSet()
        Dim seen = Run(Sub() frm.SetQuarantineFolderMenu.PerformClick(), first:=Sub(d)
                                                                                    If TypeOf d Is dlgYesNoConfirm Then CType(d, dlgYesNoConfirm).OK_Button.PerformClick()
                                                                                End Sub)
        Assert.Equal(dest, AppConfig.UiSettings.DestinationFolder)
        Assert.False(AppConfig.UiSettings.AskForDestination)
    End Sub

    <Fact>
    Public Sub DontAskAgainWithoutAFolderGivesAdvice()
        Dim seen = Run(Sub() frm.SetQuarantineFolderMenu.PerformClick(), first:=Sub(d)
                                                                                    If TypeOf d Is dlgYesNoConfirm Then
                                                                                        CType(d, dlgYesNoConfirm).chkDontAskAgain.Checked = True
                                                                                        CType(d, dlgYesNoConfirm).Cancel_Button.PerformClick()
                                                                                    End If
                                                                                End Sub)
        Assert.Contains(seen, Function(s) s.StartsWith("dlgAdvise:"))
        Assert.False(AppConfig.UiSettings.AskForDestination)
        Assert.True(String.IsNullOrEmpty(AppConfig.UiSettings.DestinationFolder))
    End Sub

    <Fact>
    Public Sub MoveTheSelectionToTheQuarantineFolder()
        AppConfig.UiSettings.DestinationFolder = dest
        Dim dir As String = AddFiles(frm, "a.txt")
        Run(Sub() frm.Button33.PerformClick())
        Assert.Empty(Files(dir))
        Assert.Equal(0, frm.GetFileListView().Items.Count)
    End Sub

    <Fact>
    Public Sub QuarantineReleasesTheViewersImageOfTheFile()
        AppConfig.UiSettings.DestinationFolder = dest
        Dim dir As String = AddFiles(frm, "a.png")
        Using bmp As New Bitmap(4, 4)
            bmp.Save(IO.Path.Combine(dir, "a.png"), Imaging.ImageFormat.Png)
        End Using
        frm.GetFileListView().Items(0).Focused = True
        frm.ViewImagePreviewerItem.PerformClick()
        Assert.NotNull(frm.GetPreviewForm().GetPictureBox50().Image)
        Run(Sub() frm.Button33.PerformClick())
        Assert.Null(frm.GetPreviewForm().GetPictureBox50().Image)
    End Sub

End Class
