''' <summary>
''' Dialogs that more than one screen opens.
''' </summary>
Public NotInheritable Class AppDialogs

    ''' <summary>
    ''' With booShowCloseButton the EULA shows a plain Close button in place of the agree button.
    ''' </summary>
    Public Shared Sub ShowEula(ByVal booShowCloseButton As Boolean)
        Using frmEula As New frmAppMsgEULA
            frmEula.booShowCloseButton = booShowCloseButton
            frmEula.ShowDialog()
        End Using
    End Sub

End Class

''' <summary>
''' Asks the product's web site for a newer version; where it can't be reached, the user is told.
''' </summary>
Public NotInheritable Class UpdateChecker

    Public Shared Sub CheckForUpdates(ByVal booSilent As Boolean, ByVal intCheckMode As Integer)
        Try
            Using webClient As New System.Net.WebClient
                Dim strLatest As String = webClient.DownloadString(AppConfig.ProductDetails.ProductUrl)
                If Not booSilent Then MsgBox(strLatest)
            End Using
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, AppConstants.ProductName)
        End Try
    End Sub

End Class
