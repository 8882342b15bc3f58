''' <summary>
''' Renaming, run from the main window's controls on files the test makes. Most routines
''' join a folder and a new name with the separator's id (the strings stand-in), so a renamed file
''' lands beside its folder as folder & "39322866" & name.
''' </summary>
Public Class RenameTests
    Implements IDisposable

    Private Const Sep As String = "39322866"
    Private ReadOnly frm As frmMainForm = MainWindow.Show()

    Public Sub Dispose() Implements IDisposable.Dispose
        MainWindow.Close(frm)
    End Sub

    Private Function Run(ByVal action As Action, Optional ByVal answer As Action(Of Form) = Nothing) As List(Of String)
        Return Answering(action, If(answer, Sub(d) d.Close()))
    End Function

    <Fact>
    Public Sub RenameOneFileInItsDialog()
        ' The dialog's routine reads the file at folder & separator id & name, so it is made there.
        Dim dir As String = AddFiles(frm, "old.txt")
        IO.File.Move(IO.Path.Combine(dir, "old.txt"), dir & Sep & "old.txt")
        Dim seen = Run(Sub() frm.RenameSingleFileMenu.PerformClick(), Answer(Of frmRenameSingleFile)(Sub(d)
                                                                                                   d.txtNewFilename.Text = "new.txt"
                                                                                                   d.btnGo.PerformClick()
                                                                                               End Sub))
        Assert.Equal(1, seen.Count)
        Assert.True(IO.File.Exists(dir & Sep & "new.txt"))
        Assert.Equal("new.txt", Cell(frm, 0, 39330094))
    End Sub

    <Fact>
    Public Sub AnEmptyNameIsRefusedByTheDialog()
        Dim dir As String = AddFiles(frm, "old.txt")
        Dim seen = Run(Sub() frm.RenameSingleFileMenu.PerformClick(), Sub(d)
                                                                         If TypeOf d Is frmRenameSingleFile AndAlso CType(d, frmRenameSingleFile).txtNewFilename.Text <> "" Then
                                                                             CType(d, frmRenameSingleFile).txtNewFilename.Text = ""
                                                                             CType(d, frmRenameSingleFile).btnGo.PerformClick()
                                                                         Else
                                                                             d.Close()
                                                                         End If
                                                                     End Sub)
        Assert.Contains(seen, Function(s) s.EndsWith("Please type in a new name for the file!"))
        Assert.Equal({"old.txt"}, Files(dir))
    End Sub

    <Fact>
    Public Sub RenameTheFirstSelectedToTheTypedName()
        Dim dir As String = AddFiles(frm, "old.txt", "other.txt")
        frm.TextBox35.Text = "new.txt"
        Run(Sub() frm.Button6.PerformClick())
        Assert.Equal({"other.txt"}, Files(dir))
        Assert.True(IO.File.Exists(dir & Sep & "new.txt"))
        Assert.Equal("new.txt", Cell(frm, 0, 39330094))
        Assert.Equal("txt", Cell(frm, 0, 39330256))
    End Sub

    <Fact>
    Public Sub ANameThatExistsLeavesTheFileAndShowsTheError()
        Dim dir As String = AddFiles(frm, "old.txt")
        IO.File.WriteAllText(dir & Sep & "taken.txt", "")
        frm.TextBox35.Text = "taken.txt"
        Dim seen = Run(Sub() frm.Button6.PerformClick())
        Assert.Single(seen)
        Assert.StartsWith("MessageBoxForm:", seen(0))
        Assert.Equal({"old.txt"}, Files(dir))
    End Sub

    <Fact>
    Public Sub ChangeTheExtensions()
        Dim dir As String = AddFiles(frm, "a.txt", "b.txt")
        Run(Sub() frm.RenameExtensionsMenu.PerformClick(), Answer(Of frmRenameExt)(Sub(d)
                                                                                       d.txtNewFilename.Text = "doc"
                                                                                       d.btnGo.PerformClick()
                                                                                   End Sub))
        Assert.True(IO.File.Exists(dir & Sep & "a.doc"))
        Assert.True(IO.File.Exists(dir & Sep & "b.doc"))
        Assert.Equal("doc", Cell(frm, 1, 39330256))
    End Sub

    <Fact>
    Public Sub NumberWithTheMaskDialog()
        ' The number pattern is hidden too, so files of one folder would all get one name: the
        ' second file is in a folder of its own.
        Dim dir As String = AddFiles(frm, "a.txt")
        Dim other As String = NewFolder()
        IO.File.WriteAllText(IO.Path.Combine(other, "b.txt"), "b")
        frm.AddFileListItem(False, other, other & "\b.txt", False, True)
        Dim seen = Run(Sub() frm.MenuItem25.PerformClick(), Answer(Of frmRenameFile)(Sub(d)
                                                                                          d.txtNewFilename.Text = "name"
                                                                                          d.btnGo.PerformClick()
                                                                                      End Sub))
        Assert.Single(seen)
        Assert.Empty(Files(dir))
        Assert.Empty(Files(other))
        Assert.StartsWith("name", Cell(frm, 0, 39330094).Replace("3933812039337867", ""))
    End Sub

    <Fact>
    Public Sub MaskDialogNeedsTwoSelectedFiles()
        Dim dir As String = AddFiles(frm, "a.txt")
        Dim seen = Run(Sub() frm.Button52.PerformClick())
        Assert.Equal({"MessageBoxForm:PowerFileRenamer|39341892"}, seen)
        Assert.Equal({"a.txt"}, Files(dir))
    End Sub

    ''' <summary>
    ''' The window's numbering group: each "0" of the mask adds one piece of the number pattern,
    ''' the separator comes between number and name, and the prefix button puts both first.
    ''' </summary>
    <Fact>
    Public Sub NumberFromTheWindowsMaskStepAndSeparator()
        Dim dir As String = AddFiles(frm, "a.txt")
        frm.TextBox28.Text = "0x00"
        frm.TextBox37.Text = "1"
        frm.TextBox40.Text = "-"
        Run(Sub() frm.Button20.PerformClick())
        Assert.True(IO.File.Exists(dir & Sep & "39338120" & "393232793932327939323279" & "39337867" & "-a.txt"))
        ' The append button puts them after the whole of a name with no extension to split off.
        dir = AddFiles(frm, "b.txt")
        Run(Sub() frm.Button41.PerformClick())
        Assert.True(IO.File.Exists(dir & Sep & "b.txt-" & "39338120" & "393232793932327939323279" & "39337867"))
    End Sub

    <Fact>
    Public Sub InsertTheParentFoldersNameAndSeparator()
        ' The routine takes the folder's name after its last backslash, so the row's folder is
        ' written with backslashes too.
        Dim dir As String = AddFiles(frm)
        IO.File.WriteAllText(IO.Path.Combine(dir, "a.txt"), "a")
        Dim backslashDir As String = dir.Replace("/", "\")
        frm.AddFileListItem(False, backslashDir, backslashDir & "\a.txt", False, True)
        frm.TextBox40.Text = "_"
        Run(Sub() frm.Button48.PerformClick())
        Assert.True(IO.File.Exists(dir & Sep & IO.Path.GetFileName(dir) & "_a.txt"))
    End Sub

    <Fact>
    Public Sub ParentFolderNeedsASelection()
        AddFiles(frm)
        Dim seen = Run(Sub() frm.Button48.PerformClick())
        Assert.Equal({"MessageBoxForm:PowerFileRenamer|39339106"}, seen)
        seen = Run(Sub() frm.MenuItem49.PerformClick())
        Assert.Equal({"MessageBoxForm:PowerFileRenamer|39339106"}, seen)
    End Sub

    <Fact>
    Public Sub InsertTextAtThePosition()
        Dim dir As String = AddFiles(frm, "abcd.txt")
        frm.TextBox29.Text = "X"
        frm.TextBox25.Text = "2"
        Run(Sub() frm.Button23.PerformClick())
        Assert.True(IO.File.Exists(dir & Sep & "abXcd.txt"))
        Assert.Equal("abXcd.txt", Cell(frm, 0, 39330094))
    End Sub

    <Fact>
    Public Sub BeforeTheMarkerWithNoMarkerRecordsTheErrorOnTheRow()
        Dim dir As String = AddFiles(frm, "abcd.txt")
        frm.TextBox29.Text = "X"
        Run(Sub() frm.Button26.PerformClick())
        Assert.Equal({"abcd.txt"}, Files(dir))
        Assert.StartsWith("39339374", Cell(frm, 0, 39329893))
    End Sub

    <Fact>
    Public Sub DateAndClipboardIntoTheInsertBox()
        frm.TextBox29.Text = "a"
        frm.Button51.PerformClick()
        Assert.Equal("a" & Date.Now.ToShortDateString(), frm.TextBox29.Text)
        frm.Button57.PerformClick()
        Assert.Equal("", frm.TextBox29.Text)
    End Sub

    <Fact>
    Public Sub TrimLeadingDigits()
        Dim dir As String = AddFiles(frm, "01 song.mp3")
        Run(Sub() frm.Button17.PerformClick())
        Assert.Equal({"song.mp3"}, Files(dir))
        Assert.Equal("song.mp3", Cell(frm, 0, 39330094))
    End Sub

    <Fact>
    Public Sub TrimTrailingDigits()
        Dim dir As String = AddFiles(frm, "song 22.mp3")
        Run(Sub() frm.Button42.PerformClick())
        Assert.Equal({"song.mp3"}, Files(dir))
    End Sub

    ''' <summary>
    ''' The dialog keeps its choices in AppConfig; the characters it trims go by their ids, so a
    ''' name without them only moves.
    ''' </summary>
    <Fact>
    Public Sub TrimSpecialCharactersWithTheOptionsDialog()
        Dim dir As String = AddFiles(frm, "a_b.txt")
        Try
            Dim seen = Run(Sub() frm.Button16.PerformClick(), Answer(Of frmTrimmingOptions)(Sub(d)
                                                                                                d.chkReplaceUnderscores.Checked = True
                                                                                                d.btnReplace.PerformClick()
                                                                                            End Sub))
            Assert.Single(seen)
            Assert.True(AppConfig.UiSettings.ReplaceUnderscores)
            Assert.True(IO.File.Exists(dir & Sep & "a_b.txt"))
        Finally
            AppConfig.UiSettings.ReplaceUnderscores = False
        End Try
    End Sub

    <Fact>
    Public Sub ReplaceAString()
        Dim dir As String = AddFiles(frm, "my file.txt")
        Run(Sub() frm.Button5.PerformClick(), Answer(Of frmCustomStringReplace)(Sub(d)
                                                                                   d.ValueToReplaceTextBox.Text = "my"
                                                                                   d.ReplaceWithTextBox.Text = "your"
                                                                                   d.ReplaceButton.PerformClick()
                                                                               End Sub))
        Assert.True(IO.File.Exists(dir & Sep & "your file.txt"))
    End Sub

    <Fact>
    Public Sub ProperCaseKeepsTheExtensionLower()
        Dim dir As String = AddFiles(frm, "my file.TXT")
        Run(Sub() frm.Button02.PerformClick())
        Assert.True(IO.File.Exists(dir & Sep & "My File.txt"))
    End Sub

End Class
