Public Class RenameTests
    Implements IDisposable

    Private ReadOnly frm As frmMainForm = MainWindow.Show()

    Public Sub Dispose() Implements IDisposable.Dispose
        frm.Close()
    End Sub

    <Fact>
    Public Sub J20_RenameOneFileInItsDialog()
        ' The dialog's routine joins folder and name with the separator's id, so the file is
        ' made there.
        Dim dir As String = AddFiles(frm, "old.txt")
        IO.File.Move(IO.Path.Combine(dir, "old.txt"), dir & "39322866old.txt")
        Dim seen = Answering(Sub() frm.RenameSingleFileMenu.PerformClick(), Answer(Of frmRenameSingleFile)(Sub(d)
                                                                                                          d.txtNewFilename.Text = "new.txt"
                                                                                                          d.btnGo.PerformClick()
                                                                                                      End Sub))
        Assert.True(seen.Count = 1, String.Join(" # ", seen))
        Assert.False(IO.File.Exists(dir & "39322866old.txt"))
        Assert.True(IO.File.Exists(dir & "39322866new.txt"))
        Assert.Equal("new.txt", Cell(frm, 0, 39330094))
    End Sub

End Class
