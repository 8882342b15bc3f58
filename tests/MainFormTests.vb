Imports PowerFileRenamer.My

Public Class MainFormTests

    <Fact>
    Public Sub MainWindowLoadRestoresTheTreeSetting()
        AppConfig.UiSettings.ShowTree = False
        Dim frm As frmMainForm = MainWindow.Show()
        Try
            Assert.True(frm.GetSplitContainer().Panel1Collapsed)
            Assert.False(frm.GetDisableTreeMenu().Checked)
            Assert.NotNull(frm.GetDirectoryTree().SelectedItem)
        Finally
            AppConfig.UiSettings.ShowTree = True
            MainWindow.Close(frm)
        End Try
    End Sub

    <Fact>
    Public Sub TextBoxesTurnWhileTheyHaveTheFocus()
        Dim frm As frmMainForm = MainWindow.Show()
        Try
            frm.Activate()
            frm.TextBox35.Focus()
            Application.DoEvents()
            Assert.Equal(Color.White, frm.TextBox35.BackColor)
            frm.TextBox29.Focus()
            Application.DoEvents()
            Assert.Equal(Color.LightSteelBlue, frm.TextBox35.BackColor)
            Assert.Equal(Color.White, frm.TextBox29.BackColor)
        Finally
            MainWindow.Close(frm)
        End Try
    End Sub

    <Fact>
    Public Sub KeysAndResizeAndClosing()
        Dim frm As frmMainForm = MainWindow.Show()
        Dim onKeyDown = GetType(Control).GetMethod("OnKeyDown", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance)
        AddFiles(frm, "a.txt")
        onKeyDown.Invoke(frm, {New KeyEventArgs(Keys.F5)})
        Assert.NotEqual(1, frm.GetFileListView().Items.Count)
        frm.WindowState = FormWindowState.Maximized
        ' With no window manager under Xvfb the window may stay normal; the flag, set the other
        ' way first, follows it.
        Dim maximized As Boolean = (frm.WindowState = FormWindowState.Maximized)
        frm.booFormMaximized = Not maximized
        GetType(Form).GetMethod("OnResize", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(frm, {EventArgs.Empty})
        Assert.Equal(maximized, frm.booFormMaximized)
        Dim viewer As frmPicViewer = frm.GetPreviewForm()
        MainWindow.Close(frm)
        Assert.True(viewer.IsDisposed)
    End Sub

End Class
