''' <summary>
''' Shows an advertisement dialog whose two buttons both record, from the suppress check box,
''' whether the ad should appear again, then close the form; the visit button also opens the
''' configured ad address first. On load, hover colouring and button visual styles are driven by the
''' same HoverEffects setting but inverted. Buttons therefore drop their visual-style backgrounds
''' exactly when hover colours are in use, so the assigned BackColor can show. Both styling helpers
''' walk the control tree recursively, so buttons inside nested containers are reached too.
''' </summary>
Public Class frmAd_MP3TE

    Sub New()

        ' This call is required by the Windows Form Designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.

    End Sub


    Private Sub frmAd_MP3TE_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        SetFocusColor(Me, AppConfig.UiSettings.HoverEffects)
        SetButtonVisualStyles(Me, Not AppConfig.UiSettings.HoverEffects)
    End Sub

    Private Sub btnVisitMP3TE_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnVisitMP3TE.Click
        ' ShowAd always ends up as the opposite of the check box: checked stores False, unchecked
        ' stores True.
        If chkSupressAd.Checked Then
            AppConfig.UiSettings.ShowAd = False
        Else
            AppConfig.UiSettings.ShowAd = True
        End If

        ' Passing a web address to Process.Start hands it to the shell, which opens it in the
        ' default browser.
        System.Diagnostics.Process.Start(AppConfig.ProductDetails.AdUrl)
        Me.Close()
    End Sub

    Private Sub btnSkipAd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSkipAd.Click
        If chkSupressAd.Checked Then
            AppConfig.UiSettings.ShowAd = False
        Else
            AppConfig.UiSettings.ShowAd = True
        End If
        Me.Close()
    End Sub


    Private Sub SetButtonVisualStyles(ByVal frmCommandFormControl As Control, ByVal booUseVisualStyle As Boolean)
        ' Recursing before the type test means buttons inside panels or group boxes get the same
        ' style as top-level ones.
        For Each object_form_control As Control In frmCommandFormControl.Controls
            SetButtonVisualStyles(object_form_control, booUseVisualStyle)

            If TypeOf object_form_control Is Button Then
                DirectCast(object_form_control, Button).UseVisualStyleBackColor = booUseVisualStyle
            End If
        Next object_form_control
    End Sub

    Private Sub SetFocusColor(ByVal frmCommandFormControl As Control, ByVal boolUseFocusColor As Boolean)
        For Each object_form_control As Control In frmCommandFormControl.Controls
            SetFocusColor(object_form_control, boolUseFocusColor)

            If TypeOf object_form_control Is Button Then
                If boolUseFocusColor Then
                    ' Handlers are added only to buttons, so only buttons change colour under the
                    ' mouse.
                    AddHandler object_form_control.MouseEnter, AddressOf control_focus_enter
                    AddHandler object_form_control.MouseLeave, AddressOf control_focus_leave
                Else
                    RemoveHandler object_form_control.MouseEnter, AddressOf control_focus_enter
                    RemoveHandler object_form_control.MouseLeave, AddressOf control_focus_leave
                End If
            End If
        Next object_form_control
    End Sub

    Private Sub control_focus_enter(ByVal sender As Object, ByVal e As EventArgs)
        Dim objControl As Control = DirectCast(sender, Control)
        objControl.ForeColor = Color.Black
        objControl.BackColor = AppConfig.HoverBackColor
        objControl = Nothing
    End Sub

    Private Sub control_focus_leave(ByVal sender As Object, ByVal e As EventArgs)
        Dim objControl As Control = DirectCast(sender, Control)
        ' Leaving restores the standard system colours rather than any colours set at design time.
        objControl.ForeColor = Color.FromKnownColor(KnownColor.ControlText)
        objControl.BackColor = Color.FromKnownColor(KnownColor.Control)
        objControl = Nothing
    End Sub

End Class
