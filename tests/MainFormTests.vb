Imports PowerFileRenamer.My

Public Class MainFormTests

    <Fact>
    Public Sub J1_MainWindowLoadRestoresTheTreeSetting()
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

End Class
