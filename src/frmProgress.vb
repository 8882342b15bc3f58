' Shows a progress window for a long task that its caller runs on the UI thread. The caller sets
' Maximum and WindowTitleText before the form loads, because Load copies them into the title and
' bar only once. During the task the caller calls UpdateProgress and UpdateStatus, which pump
' pending messages so the form repaints and the Cancel button can be clicked. The caller checks
' IsCancelled between steps, may ask ConfirmCancel, and ends with CloseWindow.
Option Explicit On
Option Strict On

Imports System.ComponentModel

Public Class frmProgress

    Private strWindowTitleText As String
    Private intMaximum As Integer
    ''' <summary>
    ''' Set only by the Cancel button and cleared by a non-Yes answer in ConfirmCancel; callers read
    ''' it through IsCancelled.
    ''' </summary>
    Dim blnCancel As Boolean

    Public Property Maximum() As Integer
        Get
            Maximum = intMaximum
        End Get

        Set(ByVal Value As Integer)
            intMaximum = Value
        End Set
    End Property

    Public Property WindowTitleText() As String
        Get
            WindowTitleText = strWindowTitleText
        End Get

        Set(ByVal Value As String)
            strWindowTitleText = Value
        End Set
    End Property

    Public ReadOnly Property IsCancelled() As Boolean
        Get
            IsCancelled = blnCancel
        End Get
    End Property

    Public Sub UpdateProgress(ByVal intValue As Integer)
        ProgBarPlusCurrentProgress.Value = intValue
        ' Without pumping messages here, the bar would not repaint and a Cancel click would not be
        ' handled until the caller's loop ended.
        Application.DoEvents()
    End Sub

    Public Sub UpdateStatus(ByVal strStatusText As String)
        lblCurrentProgress.Text = strStatusText
        Application.DoEvents()
    End Sub

    Public Function ConfirmCancel(ByVal strConfirmCancelText As String) As Boolean
        Dim intResponse As DialogResult

        ' MsgBoxResult.Yes and DialogResult.Yes share the value 6, so the cast keeps the
        ' comparison below valid.
        intResponse = CType(MsgBox(strConfirmCancelText, MsgBoxStyle.YesNo, "Cancel"), DialogResult)

        If intResponse = DialogResult.Yes Then
            ConfirmCancel = True
        Else
            ' Any other answer resets the cancel flag, and the function returns its default False.
            blnCancel = False
        End If
    End Function

    Public Sub CloseWindow()
        Me.Close()
    End Sub

    Private Sub frmProgress_Load(ByVal sender As Object, ByVal e As EventArgs) Handles MyBase.Load
        Me.Text = strWindowTitleText
        Me.ProgBarPlusCurrentProgress.Maximum = intMaximum
        ' Hover colouring and the buttons' themed background are opposite settings: with hover on,
        ' buttons drop the themed back colour so the hover colours can show.
        Me.WS_ForeColorLiveOnHover(Me, AppConfig.UiSettings.HoverEffects)
        Me.SetButtonVisualStyles(Me, Not AppConfig.UiSettings.HoverEffects)
    End Sub

    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        blnCancel = True
    End Sub

    Private Sub SetButtonVisualStyles(ByVal ctl As Control, ByVal booUseVisualStyle As Boolean)
        Dim c As Control
        For Each c In ctl.Controls
            SetButtonVisualStyles(c, booUseVisualStyle)
            If TypeOf c Is Button Then
                CType(c, Button).UseVisualStyleBackColor = booUseVisualStyle
            End If
        Next
    End Sub

    Private Sub WS_ForeColorLiveOnHover(ByVal ctl As Control, ByVal Level As Boolean)
        Dim c As Control
        For Each c In ctl.Controls
            WS_ForeColorLiveOnHover(c, Level)
            If TypeOf c Is Button Then
                If Level Then
                    AddHandler c.MouseEnter, AddressOf WS_ForeColorLiveOnHoverON
                    AddHandler c.MouseLeave, AddressOf WS_ForeColorLiveOnHoverOFF
                Else
                    RemoveHandler c.MouseEnter, AddressOf WS_ForeColorLiveOnHoverON
                    RemoveHandler c.MouseLeave, AddressOf WS_ForeColorLiveOnHoverOFF
                End If
            End If
        Next
    End Sub

    Private Sub WS_ForeColorLiveOnHoverON(ByVal sender As Object, ByVal e As EventArgs)
        Dim Item As Control = CType(sender, Control)
        Item.ForeColor = Color.Black
        Item.BackColor = AppConfig.HoverBackColor
        Item = Nothing
    End Sub

    Private Sub WS_ForeColorLiveOnHoverOFF(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim Item As Control = CType(sender, Control)
        Item.ForeColor = Color.FromKnownColor(KnownColor.ControlText)
        Item.BackColor = Color.FromKnownColor(KnownColor.Control)
        Item = Nothing
    End Sub
End Class
