''' <summary>
''' Shows either a revision history or the release notes for the current version, chosen by a public
''' flag that callers must set before the form loads. On load it sets the window title and button
''' caption, then applies hover coloring to the buttons if the UI setting enables it. In
''' release-notes mode, clicking Continue writes the text box contents to the top of the local .hlp
''' history file, keeps any earlier history below it, deletes a companion data file and closes the
''' form.
''' </summary>
Public Class frmChangeLog
    ''' <summary>
    ''' True selects revision-history mode, and False makes the Continue click rewrite the history
    ''' file.
    ''' </summary>
    Public booShowRevisionHistory As Boolean

#Region "Events"
    Private Sub frmChangeLog_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.load
        If (booShowRevisionHistory = True) Then
            Me.Text = AppConstants.ApplicationName + " Revision History"
            btnContinue.Text = "&Close"
        Else
            Me.Text = AppConstants.ApplicationName + " Release Notes: v" + AppConfig.ProductDetails.CurrentVersionShort
            btnContinue.Text = "&Close"
        End If

        AssignButtonHoverEvents(pnlButtons, AppConfig.UiSettings.HoverEffects)

        ' Visual-style back colors are turned off when hover effects are on, so the BackColor set
        ' by the mouse-enter handler shows. This pass walks every control on the form, not only
        ' the button panel.
        SetButtonStyles(Me, Not AppConfig.UiSettings.HoverEffects)

    End Sub
#End Region

#Region "Button Event Handlers"
    Private Sub SetButtonStyles(ByVal container As Control, ByVal setting As Boolean)

        ' The recursion runs before the type test, so buttons nested at any depth inside
        ' containers are reached.
        For Each ctrl As Control In container.Controls

            SetButtonStyles(ctrl, setting)

            If (TypeOf (ctrl) Is Button) Then
                CType(ctrl, Button).UseVisualStyleBackColor = setting
            End If

        Next
    End Sub
    Private Sub AssignButtonHoverEvents(ByVal container As Control, ByVal setting As Boolean)

        For Each ctrl As Control In container.Controls

            AssignButtonHoverEvents(ctrl, setting)

            If TypeOf (ctrl) Is Button Then
                If (setting = True) Then
                    AddHandler ctrl.MouseEnter, AddressOf HandleOnMouseEnter
                    AddHandler ctrl.MouseLeave, AddressOf HandleOnMouseLeave
                Else
                    ' Removing a handler that was never attached has no effect, so a False setting
                    ' does nothing on a fresh form.
                    RemoveHandler ctrl.MouseEnter, AddressOf HandleOnMouseEnter
                    RemoveHandler ctrl.MouseLeave, AddressOf HandleOnMouseLeave
                End If
            End If

        Next
    End Sub
    Private Sub HandleOnMouseEnter(ByVal sender As Object, ByVal e As System.EventArgs)
        With CType(sender, Control)
            .ForeColor = Color.Black
            .BackColor = AppConfig.HoverBackColor
        End With
    End Sub
    Private Sub HandleOnMouseLeave(ByVal sender As Object, ByVal e As System.EventArgs)
        With CType(sender, Control)
            .ForeColor = SystemColors.ControlText
            .BackColor = SystemColors.Control
        End With
    End Sub

#End Region
#Region "Button Event Handlers"

    Private Sub btnContinue_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnContinue.Click
        If (booShowRevisionHistory = False) Then
            Dim strChangeLog As String = String.Empty
            Dim intFileNumber As Integer = FreeFile()
            ' The existing history is read in full before the file is reopened, because Output
            ' mode below truncates it.
            If (Len(Dir(AppConstants.LocalDataPath + "\" + AppConfig.ProductDetails.AppDataFileName + ".hlp", FileAttribute.Normal)) > 0) Then
                FileOpen(intFileNumber, AppConstants.LocalDataPath + "\" + AppConfig.ProductDetails.AppDataFileName + ".hlp", OpenMode.Input)
                Do Until EOF(intFileNumber) = True
                    strChangeLog = strChangeLog + LineInput(intFileNumber) + vbCrLf
                Loop
                FileClose(intFileNumber)
            End If

            intFileNumber = FreeFile()
            FileOpen(intFileNumber, AppConstants.LocalDataPath + "\" + AppConfig.ProductDetails.AppDataFileName + ".hlp", OpenMode.Output, OpenAccess.Write)
            PrintLine(intFileNumber, txtRevisionText.Text)
            ' The separator line is written only when earlier history existed, so a first entry
            ' stands alone.
            If (Len(strChangeLog) > 0) Then
                PrintLine(intFileNumber, "Older Revision History Follows...")
                PrintLine(intFileNumber, strChangeLog)
            End If
            FileClose(intFileNumber)
            ' The deleted file's suffix comes from a resource string, and Kill raises an error if
            ' no matching file exists.
            Kill(AppConstants.LocalDataPath + "\" + AppConfig.ProductDetails.AppDataFileName + ResourceStringReader.ResolveString(39325781))
        End If
        Me.Close()
    End Sub
#End Region

End Class
