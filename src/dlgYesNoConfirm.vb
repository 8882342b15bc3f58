Option Strict On
Public Class dlgYesNoConfirm

    Private Sub dlgYesNoConfirm_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load

        ' add a Mouse Enter-Leave event to the main 
        ' buttons on this dialog when hover effects are on.. 
        SetupHoverButtons(TableLayoutPanel1, AppConfig.UiSettings.HoverEffects)

        ' with hover effects on, the buttons don't use the 
        '   visual style back color so the hover color shows
        SetButtonVisualStyles(Me, Not AppConfig.UiSettings.HoverEffects)

    End Sub
    Private Sub OK_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OK_Button.Click
        ' Yes returns OK, not DialogResult.Yes, so callers must test for OK. The designer gives
        ' this button no DialogResult, so this handler is what sets it.
        Me.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.Close()
    End Sub
    ''' <summary>
    ''' The No button also returns Cancel through the designer's DialogResult and CancelButton, so
    ''' Escape gives the same result.
    ''' </summary>
    Private Sub Cancel_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cancel_Button.Click
        Me.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Close()
    End Sub

    ' Set the UseVisualStyleBackColor flag of every
    '   button inside the given control
    Private Sub SetButtonVisualStyles(ByVal ctrl As Control, ByVal booUseVisualStyle As Boolean)

        Dim ctrlNext As Control
        For Each ctrlNext In ctrl.Controls

            ' recursive..
            SetButtonVisualStyles(ctrlNext, booUseVisualStyle)

            If TypeOf (ctrlNext) Is Button Then
                CType(ctrlNext, Button).UseVisualStyleBackColor = booUseVisualStyle
            End If

        Next ctrlNext

    End Sub
    Private Sub SetupHoverButtons(ByVal ctrl As Control, ByVal bAddEventHandlers As Boolean)

        Dim ctrlNext As Control
        For Each ctrlNext In ctrl.Controls

            ' recursive..
            SetupHoverButtons(ctrlNext, bAddEventHandlers)

            ' The recursion runs before this check, so it reaches buttons nested in
            ' TableLayoutPanel1 as well as direct children.
            If TypeOf (ctrlNext) Is Button Then
                If (bAddEventHandlers = True) Then
                    AddHandler ctrlNext.MouseEnter, AddressOf frmTree_MouseEnter_Controls
                    AddHandler ctrlNext.MouseLeave, AddressOf frmTree_MouseLeave_Controls
                Else
                    ' Removing a handler that was never added has no effect, so the off setting
                    ' works on first load.
                    RemoveHandler ctrlNext.MouseEnter, AddressOf frmTree_MouseEnter_Controls
                    RemoveHandler ctrlNext.MouseLeave, AddressOf frmTree_MouseLeave_Controls
                End If

            End If

        Next ctrlNext

    End Sub
    Private Sub frmTree_MouseEnter_Controls(ByVal sender As Object, ByVal e As System.EventArgs)

        ' change the forecolor/backcolor of the sender 
        '   button
        Dim ctrlNext As Control
        ' Only buttons are wired to these handlers, so the sender is always a Button.
        ctrlNext = CType(sender, Control)
        ctrlNext.ForeColor = Color.Black
        ctrlNext.BackColor = AppConfig.HoverBackColor

        ' get rid of the reference..
        ctrlNext = Nothing

    End Sub
    Private Sub frmTree_MouseLeave_Controls(ByVal sender As Object, ByVal e As System.EventArgs)

        Dim ctrlNext As Control
        ctrlNext = CType(sender, Control)
        ' This restores the system colors, which match the designer's Control back color, not any
        ' earlier custom color.
        ctrlNext.ForeColor = Color.FromKnownColor(KnownColor.ControlText)
        ctrlNext.BackColor = Color.FromKnownColor(KnownColor.Control)

        ' get rid of the reference..
        ctrlNext = Nothing

    End Sub

    Friend Function GetDontAskAgainCheck() As CheckBox
        Return chkDontAskAgain
    End Function

    Friend Function GetCancelButton() As Button
        Return Cancel_Button
    End Function

    Friend Function GetMessageLabel() As TextBox
        Return txtConfirmText
    End Function

End Class
