' Shows the end-user license agreement from an RTF file in a dialog and lets the user either
' accept it or just close it. On load the form uses booShowCloseButton to pick which close button
' is visible, loads the file and scrolls to its top. It then walks its control tree to set up
' button hover colouring from the UI settings. Accepting through btnAppMessageClose turns off the
' startup EULA prompt and writes that choice to the registry before closing, while btnCloseEULA
' closes without saving anything.
Option Strict On
Option Explicit On

Imports System.Windows.Forms

Public Class frmAppMsgEULA
    ''' <summary>
    ''' Relative path, so it is resolved against the process's current directory.
    ''' </summary>
    Private m_strEULAFile As String = "Resources\EULA.rtf"
    ''' <summary>
    ''' Read only in the Load handler, so it must be set before the form is shown; True swaps in the
    ''' close-only button so the agreement is not recorded.
    ''' </summary>
    Public booShowCloseButton As Boolean = False

    Public Sub New()
        MyBase.New()
        InitializeComponent()
    End Sub

    Private Sub frmAppMessage_Load(ByVal sender As Object, ByVal e As EventArgs) Handles MyBase.Load
        With Me
            If booShowCloseButton Then
                btnAppMessageClose.Visible = False
                btnCloseEULA.Visible = True
            End If

            .Text = AppConstants.PRODUCT_NAME & " - Application Message"

            Try
                rtbEULA.LoadFile(m_strEULAFile)
            Catch
                ' A missing or unreadable file lands here.
                MsgBox("Error loading EULA file: " & m_strEULAFile)
                .Close()
                ' Exit Sub skips the scrolling, hover setup and focus steps on a form that is
                ' already closing.
                Exit Sub
            End Try

            ' Putting the caret at the start and scrolling to it shows the top of the document
            ' first.
            rtbEULA.SelectionStart = 0
            rtbEULA.ScrollToCaret()
            EnableMouseEnterMouseLeaveEvent(Me, AppConfig.UiSettings.HoverEffects)
            ' With hover effects on, visual-style backgrounds are switched off so the BackColor
            ' set in Button_MouseEnter is actually drawn.
            ReverseUseVisualStyleBackColorOnAllButtons(Me, Not AppConfig.UiSettings.HoverEffects)

            Me.ActiveControl = rtbEULA
        End With
    End Sub

    Private Sub ReverseUseVisualStyleBackColorOnAllButtons(ByVal CParameter As Control, _
         ByVal UseVisualStyleBackColorBooleanValue As Boolean)
        Dim Ctrl As Control
        For Each Ctrl In CParameter.Controls
            ' Recursing before the type check reaches buttons nested inside panels or group boxes
            ' too.
            ReverseUseVisualStyleBackColorOnAllButtons(Ctrl, UseVisualStyleBackColorBooleanValue)
            If TypeOf Ctrl Is Button Then
                DirectCast(Ctrl, Button).UseVisualStyleBackColor = UseVisualStyleBackColorBooleanValue
            End If
        Next
    End Sub

    Private Sub EnableMouseEnterMouseLeaveEvent(ByVal FormToBeEnabled As Control, ByVal booEnableMouseEnterMouseLeaveEvent As Boolean)
        Dim Ctrl As Control
        For Each Ctrl In FormToBeEnabled.Controls
            EnableMouseEnterMouseLeaveEvent(Ctrl, booEnableMouseEnterMouseLeaveEvent)

            If TypeOf Ctrl Is Button Then
                If booEnableMouseEnterMouseLeaveEvent Then
                    AddHandler Ctrl.MouseEnter, AddressOf Button_MouseEnter
                    AddHandler Ctrl.MouseLeave, AddressOf Button_MouseLeave
                Else
                    ' Removing a handler that was never added does nothing, so the off case is
                    ' harmless on a fresh form.
                    RemoveHandler Ctrl.MouseEnter, AddressOf Button_MouseEnter
                    RemoveHandler Ctrl.MouseLeave, AddressOf Button_MouseLeave
                End If
            End If
        Next
    End Sub

    Private Sub Button_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs)
        With DirectCast(sender, Control)
            .ForeColor = Color.Black
            .BackColor = AppConfig.HoverBackColor
        End With
    End Sub

    Private Sub Button_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs)
        With DirectCast(sender, Control)
            ' Restores the system default colours that Button_MouseEnter replaced.
            .ForeColor = Color.FromKnownColor(KnownColor.ControlText)  'Default button text color
            .BackColor = Color.FromKnownColor(KnownColor.Control)
        End With
    End Sub

    Private Sub btnAppMessageClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAppMessageClose.Click
        SaveEulaAgreement()
        Me.Close()
    End Sub

    Private Sub SaveEulaAgreement()
        ' The in-memory setting is changed first, so the value written below matches it.
        AppConfig.UiSettings.ShowEulaAtStartup = False
        Dim regSettings As New RegistryAccess(AppConstants.REGISTRY_KEY_ROOT & ResourceStringReader.ResolveString(39322866) & RegistryConstants.APP_SUBKEY)
        regSettings.WriteSetting(ResourceStringReader.ResolveString(39326054), ResourceStringReader.ResolveString(39326068), AppConfig.UiSettings.ShowEulaAtStartup)
        regSettings = Nothing
    End Sub

    Private Sub btnCloseEULA_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCloseEULA.Click
        ' Closes without calling SaveEulaAgreement, so ShowEulaAtStartup is left unchanged.
        Me.Close()
    End Sub

End Class
