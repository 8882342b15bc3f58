''' <summary>
''' The program's other screens, opened as a user reaches them and answered through their own
''' buttons.
''' </summary>
Public Class ScreenTests
    Implements IDisposable

    Private ReadOnly frm As frmMainForm

    Public Sub New()
        ' The EULA file is read relative to the current folder, which is the program's own.
        Environment.CurrentDirectory = AppDomain.CurrentDomain.BaseDirectory
        frm = MainWindow.Show()
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        MainWindow.Close(frm)
    End Sub

    <Fact>
    Public Sub AboutsEulaButtonShowsTheEulaWithAPlainCloseButton()
        Dim seen = Answering(Sub() AppDialogs.ShowEula(True), Answer(Of frmAppMsgEULA)(Sub(d)
                                                                                           Assert.False(d.btnAppMessageClose.Visible)
                                                                                           d.btnCloseEULA.PerformClick()
                                                                                       End Sub))
        Assert.Equal({"frmAppMsgEULA:" & AppConstants.PRODUCT_NAME & " - Application Message|"}, seen)
    End Sub

    ''' <summary>
    ''' With no agreement recorded the EULA shows at start; once agreed, the next start reads the
    ''' agreement back and shows none. Each start is left the opposite flag in memory, so only
    ''' what the start reads decides.
    ''' </summary>
    <Fact>
    Public Sub EulaAtAFreshStartUntilAgreed()
        MainWindow.Close(frm)
        Microsoft.Win32.Registry.CurrentUser.DeleteSubKeyTree("Software39322866" & RegistryConstants.APP_SUBKEY, False)
        Dim eulas As Integer = 0
        Dim agree = Answer(Of frmAppMsgEULA)(Sub(d)
                                                 eulas += 1
                                                 d.btnAppMessageClose.PerformClick()
                                             End Sub)
        AppConfig.UiSettings.ShowEulaAtStartup = False
        MainWindow.Close(MainWindow.Show(agree))
        Assert.Equal(1, eulas)
        AppConfig.UiSettings.ShowEulaAtStartup = True
        MainWindow.Close(MainWindow.Show(agree))
        Assert.Equal(1, eulas)
    End Sub

    <Fact>
    Public Sub RegisterChecksTheFieldsAndTheLicenceServerRefuses()
        Dim seen = Answering(Sub() frm.MenuItem07.PerformClick(), Sub(d)
                                                                      If TypeOf d Is frmAppRegister Then
                                                                          Dim reg As frmAppRegister = CType(d, frmAppRegister)
                                                                          If reg.txtFirstName.Text = "" Then
                                                                              reg.btnRegister.PerformClick()
                                                                              reg.txtFirstName.Text = "Ann"
                                                                              reg.txtLastName.Text = "Lee"
                                                                              reg.txtEmailAddress.Text = "ann@example.org"
                                                                              reg.txtKeyNumber.Text = "KEY"
                                                                              reg.btnRegister.PerformClick()
                                                                          End If
                                                                          reg.Close()
                                                                      Else
                                                                          d.Close()
                                                                      End If
                                                                  End Sub)
        Assert.Equal("MessageBoxForm:PowerFileRenamer|All fields must be filled in.", seen(1))
        Assert.StartsWith("MessageBoxForm:PowerFileRenamer|The information you are providing is invalid.", seen(2))
        Assert.False(AppConstants.bfq)
    End Sub

    <Fact>
    Public Sub RevisionHistory()
        Dim seen = Answering(Sub() frm.MenuItem38.PerformClick(), Answer(Of frmChangeLog)(Sub(d) d.btnContinue.PerformClick()))
        Assert.Single(seen)
        Assert.StartsWith("frmChangeLog:" & AppConstants.ApplicationName & " Revision History|", seen(0))
    End Sub

    <Fact>
    Public Sub ReleaseNotesPutTheNewTextFirstInTheHistoryFile()
        AppConstants.AppDirectory = NewFolder()
        Dim history As String = AppConstants.LocalDataPath & "\" & AppConfig.ProductDetails.AppDataFileName & ".hlp"
        IO.File.WriteAllText(history.Replace("\", "/"), "old notes" & vbCrLf)
        ' The notes' routine then deletes the file named with the id it appends.
        IO.File.WriteAllText(history.Replace("\", "/").Replace(".hlp", "39325781"), "")
        Using notes As New frmChangeLog
            notes.Show()
            notes.txtRevisionText.Text = "new notes"
            notes.btnContinue.PerformClick()
        End Using
        Dim lines = IO.File.ReadAllLines(history.Replace("\", "/"))
        Assert.Equal({"new notes", "Older Revision History Follows...", "old notes"}, lines.Take(3))
    End Sub

    <Fact>
    Public Sub MaxUndoLevelsSaved()
        Answering(Sub() frm.MenuItem09.PerformClick(), Answer(Of frmSetMaxUndoLevels)(Sub(d)
                                                                                          d.NumUpDnMaxUndoLevels.Value = 7
                                                                                          d.btnSave.PerformClick()
                                                                                      End Sub))
        Assert.Equal(7, AppConfig.UiSettings.MaxUndoLevels)
    End Sub

    <Fact>
    Public Sub AdAtStartAndDontShowAgain()
        MainWindow.Close(frm)
        Dim ads As Integer = 0
        MainWindow.Close(MainWindow.Show(Answer(Of frmAd_MP3TE)(Sub(d)
                                                                    ads += 1
                                                                    d.chkSupressAd.Checked = True
                                                                    d.btnSkipAd.PerformClick()
                                                                End Sub)))
        Assert.Equal(1, ads)
        Assert.False(AppConfig.UiSettings.ShowAd)
    End Sub

    <Fact>
    Public Sub MessageViewerShowsTheRtfFile()
        Dim rtf As String = IO.Path.Combine(NewFolder(), "help.rtf")
        IO.File.WriteAllText(rtf, "{\rtf1\ansi hello}")
        Using viewer As New frmAppMessage
            viewer.strRtfHelpFile = rtf
            viewer.strWindowCaption = "Help"
            Answering(Sub() viewer.ShowDialog(), Answer(Of frmAppMessage)(Sub(d)
                                                                               Assert.Equal("hello", d.rtbAppMessage.Text.Trim())
                                                                               d.btnAppMessageClose.PerformClick()
                                                                           End Sub))
            Assert.False(viewer.Visible)
        End Using
    End Sub

    <Fact>
    Public Sub LicenceFlawsNoticeShowsItsTextAndContinues()
        Using notice As New frmLFA
            notice.strLfaText = "flaws"
            Answering(Sub() notice.ShowDialog(), Answer(Of frmLFA)(Sub(d)
                                                                        Assert.Equal("flaws", d.lblLFAText.Text)
                                                                        d.btnContinue.PerformClick()
                                                                    End Sub))
            Assert.False(notice.Visible)
        End Using
    End Sub

    <Fact>
    Public Sub WaitWindowFromTheDevelopmentMenu()
        Dim seen = Answering(Sub() frm.MenuItem122.PerformClick(), Answer(Of frmWaitWindow)(Sub(d)
                                                                                                Assert.Equal("Please wait ...", d.Label1.Text)
                                                                                                d.Close()
                                                                                            End Sub))
        Assert.Single(seen)
        Using waiting As New frmWaitWindow With {.m_booShowCancel = True}
            Answering(Sub() waiting.ShowDialog(), Sub(d) CType(d, frmWaitWindow).btnSignalCancel.PerformClick())
            Assert.True(waiting.m_booSignalCancel)
        End Using
    End Sub

    <Fact>
    Public Sub OlderProgressDialogCancelsOnlyWhenConfirmed()
        Using progress As New _frmProgress
            progress.Show()
            Answering(Sub() progress.BtnProgressCancel.PerformClick(), Sub(d) DialogAnswerer.Click(d, "No"))
            Assert.False(progress.booProgressCancel)
            Answering(Sub() progress.BtnProgressCancel.PerformClick(), Sub(d) DialogAnswerer.Click(d, "Yes"))
            Assert.True(progress.booProgressCancel)
        End Using
    End Sub

End Class
