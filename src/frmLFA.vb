' Shows caller-supplied text in a label and offers two buttons: one closes the form, the other
' starts a process on an address built from two AppConfig.ProductDetails values. On load, when
' AppConfig.UiSettings.HoverEffects is on, mouse enter and leave handlers are attached to buttons
' inside pnlButtons so they recolour on hover. Visual-style back colours are also switched off
' then for every button on the form. strLfaText must be set before the form loads, since only Load
' reads it.
Option Explicit On
Option Strict On

#Region "Imports directives"
Imports System.ComponentModel
Imports System.Diagnostics
#End Region

Public Class frmLFA
#Region "Public Vars"
    ''' <summary>
    ''' Read once in the Load handler; setting it after the form has loaded does not change the
    ''' label.
    ''' </summary>
    Public strLfaText As String = String.Empty
#End Region

#Region "Private methods"
    'used to toggle the button style cursor-not-hover <--> hover
    Private Sub SetButtonVisualStyles(ByVal ctlParent As Control, ByVal booUseVisualStyle As Boolean)
        For Each ctlButton As Control In ctlParent.Controls
            ' Recursion runs before the type check, so buttons nested at any depth inside panels
            ' or group boxes are reached, not just direct children.
            SetButtonVisualStyles(ctlButton, booUseVisualStyle)
            If TypeOf (ctlButton) Is Button Then
                CType(ctlButton, Button).UseVisualStyleBackColor = booUseVisualStyle
            End If
        Next

    End Sub

    'Recursive Function - Used to apply event handler delegate method to all button controls within the controls container.
    Private Sub SetControlButtons(ByVal ctlParent As Control, ByVal blnToUse As Boolean)
        For Each ctlButton As Control In ctlParent.Controls
            SetControlButtons(ctlButton, blnToUse)
            If TypeOf (ctlButton) Is Button Then
                If blnToUse Then
                    AddHandler ctlButton.MouseEnter, AddressOf BtnMouseEnter
                    AddHandler ctlButton.MouseLeave, AddressOf BtnMouseLeave
                Else
                    ' Removing with the same AddressOf detaches the handler attached above;
                    ' removing one never attached does nothing.
                    RemoveHandler ctlButton.MouseEnter, AddressOf BtnMouseEnter
                    RemoveHandler ctlButton.MouseLeave, AddressOf BtnMouseLeave
                End If
            End If
        Next

    End Sub
#End Region

#Region "Public Properties"

#End Region

#Region "EventHandler Delegate methods"
    Private Sub frmLFA_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        lblLFAText.Text = strLfaText
        SetControlButtons(pnlButtons, AppConfig.UiSettings.HoverEffects)
        ' With UseVisualStyleBackColor on, the BackColor set on hover would not show, so it is
        ' turned off exactly when hover effects are on. It covers every button on the form, while
        ' the handlers go only to pnlButtons.
        SetButtonVisualStyles(Me, Not AppConfig.UiSettings.HoverEffects)
    End Sub

    Private Sub btnContinue_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnContinue.Click
        Me.Close()
    End Sub

    Private Sub btnPurchase_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnPurchase.Click
        ' The two values are joined by plain string concatenation with no separator added.
        Process.Start(AppConfig.ProductDetails.PFR_HOMEPAGE + AppConfig.ProductDetails.INVAPAGE)
    End Sub

    'standard color change for buttons on mouseover
    Private Sub BtnMouseEnter(ByVal sender As System.Object, ByVal e As System.EventArgs)
        With CType(sender, Control)
            .ForeColor = Color.Black
            .BackColor = AppConfig.HoverBackColor
        End With
    End Sub

    'standard color change for buttons on mouse leave
    Private Sub BtnMouseLeave(ByVal sender As System.Object, ByVal e As System.EventArgs)
        With CType(sender, Control)
            ' Resets to the system default colours, not to whatever colours the button had before
            ' entering.
            .ForeColor = Color.FromKnownColor(KnownColor.ControlText)
            .BackColor = Color.FromKnownColor(KnownColor.Control)
        End With
    End Sub

#End Region

#Region "Windows Code"

#End Region

End Class
