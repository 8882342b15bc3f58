Imports PowerFileRenamer.My

Public Class MainFormTests

    ''' <summary>
    ''' The main window as the program makes it: StartupModule.Main first (its locale message is
    ''' answered), then the My.Forms instance, shown.
    ''' </summary>
    Friend Shared Function ShowMainForm() As frmMainForm
        Using New DialogAnswerer(Sub(d) DialogAnswerer.Click(d, "OK"))
            StartupModule.Main()
        End Using
        Dim frm As frmMainForm = MyHelpers.GetFormsInstance().frmMain
        frm.Show()
        Application.DoEvents()
        Return frm
    End Function

    <Fact>
    Public Sub J1_MainWindowLoadRestoresTheTreeSetting()
        AppConfig.UiSettings.ShowTree = False
        Dim frm As frmMainForm = ShowMainForm()
        Try
            Assert.True(frm.GetSplitContainer().Panel1Collapsed)
            Assert.False(frm.GetDisableTreeMenu().Checked)
            Assert.NotNull(frm.GetDirectoryTree().SelectedItem)
        Finally
            AppConfig.UiSettings.ShowTree = True
            frm.Close()
        End Try
    End Sub

End Class
