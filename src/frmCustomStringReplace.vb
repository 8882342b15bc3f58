' A dialog that collects a text to find and a text to put in its place, then hands them back
' through public fields that the caller reads once the form closes. booProceedWithReplace becomes
' True only when the replace path passes validation; cancelling leaves it False. On load the form
' restores its saved position from AppConfig and attaches or detaches hover colour handlers on
' every button in its control tree. Closing writes the position back. The replace-with box shows
' the placeholder "<Empty>" when blank, and that placeholder is turned into an empty string on
' replace.
Partial Public Class frmCustomStringReplace

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

    End Sub

    Public strValueToReplace As String = String.Empty
    Public strReplaceValue As String = String.Empty
    Public arrReplaceInEnabled() As Boolean = {False, False, False, False}
    Public booProceedWithReplace As Boolean = False

    Public m_booIPodMode As Boolean = False

    Public Property IPodMode() As Boolean
        Get
            Return m_booIPodMode
        End Get
        Set(ByVal Value As Boolean)
            m_booIPodMode = Value
        End Set
    End Property

    Private Sub frmCustomStringReplace_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        'Restore the saved position
        frmCustomStringReplaceCenter()
        'Add or remove the mouse hover effects for buttons
        frmCustomStringReplaceToggleFlatStyle(Me, AppConfig.UiSettings.HoverEffects)
        'Disable visualbackcolor if using hover effects
        frmCustomStringReplaceToggleVisualBackColor(Me, Not AppConfig.UiSettings.HoverEffects)
        'Streamline text entry
        Me.ActiveControl = ReplaceButton
        ' Focus ends in the value-to-replace box, so the user can type immediately, and that box's
        ' Enter handler paints it white.
        Me.ActiveControl = ValueToReplaceTextBox
    End Sub

    Private Sub frmCustomStringReplaceCenter()

        ' A stored position of 0,0 counts as never saved, so a window really closed at the
        ' top-left corner (Left 0, Top 0) is centred again next time.
        If AppConfig.WindowSettings.frmCustomStringReplaceX = 0 And AppConfig.WindowSettings.frmCustomStringReplaceY = 0 Then
            Me.StartPosition = FormStartPosition.CenterScreen
        Else
            'No need to call method, just set the property
            Me.Left = AppConfig.WindowSettings.frmCustomStringReplaceX
            Me.Top = AppConfig.WindowSettings.frmCustomStringReplaceY
        End If

    End Sub
    ''' <summary>
    ''' Walks every descendant control, not just direct children, because the recursive call runs
    ''' for each control before the Button test. Load passes the inverse of HoverEffects, so buttons
    ''' stop using visual-style colours exactly when the hover handlers set BackColor themselves.
    ''' </summary>
    Private Sub frmCustomStringReplaceToggleVisualBackColor(ByVal pControl As Control, ByVal pbooEnableState As Boolean)

        Dim CurrentControl As Control

        'set each control
        For Each CurrentControl In pControl.Controls

            'if this control is a container control, recursively
            '   call this function to handle its child controls.
            frmCustomStringReplaceToggleVisualBackColor(CurrentControl, pbooEnableState)

            'handle buttons only.
            If TypeOf CurrentControl Is Button Then
                CType(CurrentControl, Button).UseVisualStyleBackColor = pbooEnableState
            End If
        Next

    End Sub
    ''' <summary>
    ''' Uses the same recursive walk as the back-colour toggle. When hover effects are off at load,
    ''' RemoveHandler runs on handlers that were never added, which VB treats as a no-op.
    ''' </summary>
    Private Sub frmCustomStringReplaceToggleFlatStyle(ByVal pControl As Control, ByVal pbooEnableState As Boolean)

        Dim CurrentControl As Control

        'set each control
        For Each CurrentControl In pControl.Controls

            'if this control is a container control, recursively
            '   call this function to handle its child controls.
            frmCustomStringReplaceToggleFlatStyle(CurrentControl, pbooEnableState)

            'handle buttons only.
            If TypeOf CurrentControl Is Button Then
                'Add or remove the mouseevents
                If pbooEnableState = True Then
                    AddHandler CurrentControl.MouseEnter, AddressOf frmCustomStringReplaceAddMouseEnter
                    AddHandler CurrentControl.MouseLeave, AddressOf frmCustomStringReplaceAddMouseLeave
                Else
                    RemoveHandler CurrentControl.MouseEnter, AddressOf frmCustomStringReplaceAddMouseEnter
                    RemoveHandler CurrentControl.MouseLeave, AddressOf frmCustomStringReplaceAddMouseLeave
                End If
            End If
        Next

    End Sub
    Private Sub frmCustomStringReplaceAddMouseEnter(ByVal sender As Object, ByVal e As EventArgs)
        Dim TempCtl As Control = CType(sender, Control)
        TempCtl.ForeColor = Color.Black
        TempCtl.BackColor = AppConfig.HoverBackColor
        TempCtl = Nothing
    End Sub
    ''' <summary>
    ''' Restores the system default colours rather than any colours the button had before the hover.
    ''' </summary>
    Private Sub frmCustomStringReplaceAddMouseLeave(ByVal sender As Object, ByVal e As EventArgs)
        Dim TempCtl As Control = CType(sender, Control)
        TempCtl.ForeColor = Color.FromKnownColor(KnownColor.ControlText)
        TempCtl.BackColor = Color.FromKnownColor(KnownColor.Control)
        TempCtl = Nothing
    End Sub
    ''' <summary>
    ''' Runs on every close, including Cancel, so the position is saved whether or not a replace
    ''' happens.
    ''' </summary>
    Private Sub frmCustomStringReplaceClosing(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles MyBase.Closing
        'Save the position
        AppConfig.WindowSettings.frmCustomStringReplaceX = Me.Left
        AppConfig.WindowSettings.frmCustomStringReplaceY = Me.Top
    End Sub

    Private Sub btnPasteClipBoardIntoSubstitute_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PasteValueToReplaceButton.Click
        ' When the clipboard holds no text, GetData returns Nothing, and assigning that leaves the
        ' text box empty.
        Me.ValueToReplaceTextBox.Text = CType(Clipboard.GetData("Text"), String)
    End Sub


    Private Sub btnPasteClipBoardIntoSubstitute_2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PasteReplaceWithButton.Click
        Me.ReplaceWithTextBox.Text = CType(Clipboard.GetData("Text"), String)
    End Sub

    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CancelButton.Click
        booProceedWithReplace = False
        Me.Close()
    End Sub
    Private Sub txtValueToReplace_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles ValueToReplaceTextBox.Enter
        ' sender is typed Object, so BackColor is resolved at run time. Focused boxes turn white
        ' and unfocused ones turn LightSteelBlue.
        sender.BackColor = Color.White
    End Sub

    Private Sub txtValueToReplace_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles ValueToReplaceTextBox.Leave
        sender.BackColor = Color.LightSteelBlue
    End Sub

    Private Sub txtReplaceWith_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles ReplaceWithTextBox.Enter
        'Clear the value if it only consists of <Empty>
        If ReplaceWithTextBox.Text = "<Empty>" Then
            ReplaceWithTextBox.Text = String.Empty
        End If
        sender.BackColor = Color.White
    End Sub
    Private Sub txtReplaceWith_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles ReplaceWithTextBox.Leave
        'User has not entered any value, revert to original text
        If ReplaceWithTextBox.Text = String.Empty Then
            ' Putting the placeholder back marks a blank replacement visibly. btnReplace_Click
            ' maps it back to String.Empty.
            ReplaceWithTextBox.Text = "<Empty>"
        End If
        sender.BackColor = Color.LightSteelBlue
    End Sub
    Private Sub btnReplace_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ReplaceButton.Click

        'Ensure value to replace has a value
        If ValueToReplaceTextBox.Text.Length > 0 Then
            strValueToReplace = ValueToReplaceTextBox.Text
        Else
            Dim stringMessage As String = "Value to replace cannot be empty."
            MsgBox(stringMessage)
            ' Returning without Close keeps the dialog open, and booProceedWithReplace keeps its
            ' previous value.
            Return
        End If
        'Look for empty, and set accordingly
        If ReplaceWithTextBox.Text <> "<Empty>" Then
            strReplaceValue = ReplaceWithTextBox.Text
        Else
            strReplaceValue = String.Empty
        End If
        ' The flag is set before Close so the caller sees True once the dialog returns.
        booProceedWithReplace = True
        Me.Close()

    End Sub
    Private Sub frmCustomStringReplace_KeyPress(ByVal sender As Object, ByVal e As KeyPressEventArgs) Handles MyBase.KeyPress
        ' Enter arrives as character 13. The handler reuses the Replace logic directly with
        ' throwaway arguments, and marks the key handled so it is not processed further.
        If e.KeyChar = Microsoft.VisualBasic.ChrW(Keys.Enter) Then
            btnReplace_Click(New Object, New EventArgs)
            e.Handled = True
        End If
    End Sub
End Class
