''' <summary>
''' The folder tree and the file list of the main window, on folders the test makes under the
''' tree's start folder before the window is built.
''' </summary>
Public Class TreeListTests
    Implements IDisposable

    Private ReadOnly root As String = IO.Path.Combine(ExpTreeLib.CShItem.DesktopDirectoryPath, "pfr" & Guid.NewGuid().ToString("N").Substring(0, 8))
    Private ReadOnly frm As frmMainForm

    Public Sub New()
        IO.Directory.CreateDirectory(IO.Path.Combine(root, "one"))
        IO.Directory.CreateDirectory(IO.Path.Combine(root, "two", "empty"))
        IO.Directory.CreateDirectory(IO.Path.Combine(root, ".hidden"))
        IO.File.WriteAllText(IO.Path.Combine(root, "one", "b.txt"), "b")
        IO.File.WriteAllText(IO.Path.Combine(root, "one", "a.txt"), "a")
        Using bmp As New Bitmap(4, 4)
            bmp.Save(IO.Path.Combine(root, "pic.png"), Imaging.ImageFormat.Png)
        End Using
        frm = MainWindow.Show()
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        MainWindow.Close(frm)
        AppConfig.FileFilter = "*"
        IO.Directory.Delete(root, True)
    End Sub

    Private Sub SelectFolder(ByVal ParamArray parts() As String)
        Assert.True(frm.GetDirectoryTree().ExpandANode(New ExpTreeLib.CShItem(IO.Path.Combine({root}.Concat(parts).ToArray()))))
        Application.DoEvents()
    End Sub

    Private Function TreeNames() As List(Of String)
        Dim tree As TreeView = frm.GetDirectoryTree().Controls.OfType(Of TreeView)().Single()
        Dim names As New List(Of String)
        Dim walk As Action(Of TreeNodeCollection) = Sub(nodes)
                                                        For Each node As TreeNode In nodes
                                                            names.Add(node.Text)
                                                            walk(node.Nodes)
                                                        Next
                                                    End Sub
        walk(tree.Nodes)
        Return names
    End Function

    <Fact>
    Public Sub SelectingAFolderListsItsFiles()
        SelectFolder("one")
        Assert.Equal(IO.Path.Combine(root, "one"), AppConfig.UiSettings.CurrentPath)
        Assert.Equal(2, frm.GetFileListView().Items.Count)
        Assert.Equal("39329711", Cell(frm, 0, 39329814))
        Assert.Equal("2", frm.SecondLabel.Text)
        Assert.StartsWith("2" & "39334544", frm.GetStatusBar().Text)
        Assert.False(frm.GetMainProgressBar().Visible)
    End Sub

    <Fact>
    Public Sub TheButtonListsTheSelectedFolderAgain()
        SelectFolder("one")
        IO.File.WriteAllText(IO.Path.Combine(root, "one", "c.txt"), "c")
        frm.Button2.PerformClick()
        Assert.Equal(3, frm.GetFileListView().Items.Count)
    End Sub

    <Fact>
    Public Sub AFolderWithNoFilesGivesAnEmptyListAndStatus()
        SelectFolder("two")
        Assert.Equal(0, frm.GetFileListView().Items.Count)
        Assert.Equal("", frm.GetStatusBar().Text)
    End Sub

    <Fact>
    Public Sub TheListingStopsAtHalfTheRowCap()
        AppConstants.SettingValues(8) = 2
        Try
            SelectFolder("one")
            Assert.Equal(1, frm.GetFileListView().Items.Count)
            Assert.Equal("39334452" & "1" & "39334608", frm.GetStatusBar().Text)
        Finally
            AppConstants.SettingValues(8) = 10000
        End Try
    End Sub

    <Fact>
    Public Sub BackGoesToTheFolderSelectedBefore()
        SelectFolder("one")
        SelectFolder("two")
        Assert.True(frm.Button1.Enabled)
        frm.Button1.PerformClick()
        Application.DoEvents()
        Assert.Equal(IO.Path.Combine(root, "one"), frm.GetDirectoryTree().SelectedItem.Path)
        Assert.Equal(2, frm.GetFileListView().Items.Count)
    End Sub

    <Fact>
    Public Sub DeleteTheEmptyFoldersUnderTheSelection()
        SelectFolder("two")
        frm.ToolStripMenuItem56.PerformClick()
        Assert.False(IO.Directory.Exists(IO.Path.Combine(root, "two", "empty")))
        Assert.Equal("1" & "39339045", frm.GetStatusBar().Text)
        Assert.Equal(IO.Path.Combine(root, "two"), frm.GetDirectoryTree().SelectedItem.Path)
    End Sub

    ''' <summary>
    ''' The folder is opened with a Windows program (hh.exe); a script of that name first on the
    ''' PATH writes down what it was started with.
    ''' </summary>
    <Fact>
    Public Sub OpenTheSelectedFolderStartsItsViewerOnIt()
        SelectFolder("one")
        Dim bin As String = NewFolder()
        Dim script As String = IO.Path.Combine(bin, "hh.exe")
        IO.File.WriteAllText(script, "#!/bin/sh" & vbLf & "echo ""$@"" > """ & script & ".args""" & vbLf)
        Process.Start("chmod", "+x " & script).WaitForExit()
        Dim path As String = Environment.GetEnvironmentVariable("PATH")
        Environment.SetEnvironmentVariable("PATH", bin & ":" & path)
        Try
            Dim seen = Answering(Sub() frm.ToolStripMenuItem47.PerformClick(), Sub(d) d.Close())
            Assert.Empty(seen)
        Finally
            Environment.SetEnvironmentVariable("PATH", path)
        End Try
        Dim deadline As Date = Now.AddSeconds(10)
        Do Until IO.File.Exists(script & ".args") OrElse Now > deadline
            Threading.Thread.Sleep(50)
        Loop
        Assert.Contains(IO.Path.Combine(root, "one"), IO.File.ReadAllText(script & ".args"))
    End Sub

    <Fact>
    Public Sub HideAndShowTheTree()
        frm.FileExplorerMenu.PerformClick()
        Assert.True(frm.GetSplitContainer().Panel1Collapsed)
        Assert.False(AppConfig.UiSettings.ShowTree)
        frm.FileExplorerMenu.PerformClick()
        Assert.False(frm.GetSplitContainer().Panel1Collapsed)
        Assert.True(AppConfig.UiSettings.ShowTree)
    End Sub

    <Fact>
    Public Sub ShowHiddenFolders()
        SelectFolder("one")
        Assert.DoesNotContain(".hidden", TreeNames())
        frm.ShowHiddenFilesMenu.PerformClick()
        Try
            Assert.True(frm.ShowHiddenFilesMenu.Checked)
            SelectFolder("one")
            Assert.Contains(".hidden", TreeNames())
        Finally
            frm.ShowHiddenFilesMenu.PerformClick()
        End Try
        Assert.False(AppConfig.UiSettings.ShowHiddenFiles)
    End Sub

    <Fact>
    Public Sub TreeAndListFontsFromTheFontDialog()
        Dim chosen As New Font(FontFamily.GenericSerif, 14)
        Answering(Sub() frm.SetDisplayFontsTreeViewMenu.PerformClick(), Sub(d)
                                                                             frm.FontPickerDialog.Font = chosen
                                                                             DialogAnswerer.Click(d, "OK")
                                                                         End Sub)
        Assert.Equal(14, frm.GetDirectoryTree().Font.Size)
        Assert.Equal(14, AppConfig.FontSettings.FontSize)
        Answering(Sub() frm.SetDisplayFontsFileListMenu.PerformClick(), Sub(d) DialogAnswerer.Click(d, "Cancel"))
        Assert.Equal(frm.GetFileListView().Font.Name, AppConfig.FontSettings.ListFont)
    End Sub

    <Fact>
    Public Sub HoverEffectsToggle()
        Dim hover As Boolean = AppConfig.UiSettings.HoverEffects
        frm.UseXpStyleButtonsMenu.PerformClick()
        Assert.Equal(Not hover, AppConfig.UiSettings.HoverEffects)
        Assert.Equal(Not hover, frm.UseXpStyleButtonsMenu.Checked)
        Assert.Equal(hover, frm.Button2.UseVisualStyleBackColor)
        frm.UseXpStyleButtonsMenu.PerformClick()
        Assert.Equal(hover, AppConfig.UiSettings.HoverEffects)
    End Sub

    <Fact>
    Public Sub ThumbnailAndPictureViewerOfTheFocusedImage()
        AddFiles(frm, "x.png")
        Dim dir As String = IO.Path.GetDirectoryName(Cell(frm, 0, 39329848).Replace("\", "/"))
        IO.File.Copy(IO.Path.Combine(root, "pic.png"), IO.Path.Combine(dir, "x.png"), True)
        frm.GetFileListView().Items(0).Focused = True
        frm.ImageThumbnailMenu.PerformClick()
        Assert.NotNull(frm.GetPictureBox50().Image)
        frm.ViewImagePreviewerItem.PerformClick()
        Assert.True(frm.GetPreviewForm().Visible)
        Assert.NotNull(frm.GetPreviewForm().GetPictureBox50().Image)
        frm.GetPreviewForm().Close()
        Assert.False(frm.GetPreviewForm().Visible)
        Assert.False(frm.ImageThumbnailMenu.Checked)
        ' Only the user's close is turned into hiding: the program's end closes the viewer.
        frm.ViewImagePreviewerItem.PerformClick()
        Dim ending As New System.ComponentModel.CancelEventArgs
        Application.Exit(ending)
        Assert.False(ending.Cancel)
    End Sub

    <Fact>
    Public Sub ResetTheFilterListsAllFilesAgain()
        AppConfig.FileFilter = "a*"
        SelectFolder("one")
        Assert.Equal(1, frm.GetFileListView().Items.Count)
        frm.FilterAllButton.PerformClick()
        Assert.Equal("*", AppConfig.FileFilter)
        Assert.Equal(2, frm.GetFileListView().Items.Count)
    End Sub

    <Fact>
    Public Sub SortByAClickedColumnBothWays()
        AddFiles(frm, "b.txt", "a.txt", "c.txt")
        Dim nameColumn As Integer = FileHelpers.FindColumnIndexByTag(frm.GetFileListView(), "39330094")
        Dim firstName = Function() frm.GetFileListView().Items(0).SubItems(nameColumn).Text
        frm.GetFileListView().GetType().GetMethod("OnColumnClick", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(frm.GetFileListView(), {New ColumnClickEventArgs(nameColumn)})
        Assert.Equal("a.txt", firstName())
        frm.GetFileListView().GetType().GetMethod("OnColumnClick", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(frm.GetFileListView(), {New ColumnClickEventArgs(nameColumn)})
        Assert.Equal("c.txt", firstName())
    End Sub

End Class
