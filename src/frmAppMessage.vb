' Displays an RTF file in a fixed-size, screen-centred message window and can print its plain
' text. Callers set the public fields before showing the form. Load then reads them to pick the
' text box colour, control box, caption and file, lays out the controls from the form size, and
' closes the form if the file cannot be loaded. Printing goes through a print dialog, forces
' portrait orientation and draws the whole text into one rectangle in the page handler. Hover
' colouring and button styles follow the shared HoverEffects setting.
Imports System.Drawing.Printing
Public Class frmAppMessage
    '/ Public variables that will be used to customize this form class instance.
    Public strWindowCaption As String
    ''' <summary>
    ''' Path handed to RichTextBox.LoadFile in Load; if loading throws, the form closes itself at
    ''' once.
    ''' </summary>
    Public strRtfHelpFile As String
    Public booHideDiscardCheckBox As Boolean
    ''' <summary>
    ''' Only True changes anything; False leaves the designer's control box settings as they are.
    ''' </summary>
    Public booShowControlBoxCloseButton As Boolean
    ''' <summary>
    ''' Colour name matched against three exact strings; any other value, including Nothing, gives a
    ''' white background.
    ''' </summary>
    Public clrBgTextColor As String

    Public Sub New()
        InitializeComponent()
    End Sub

    Private Sub frmAppMessage_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        With Me
            Select Case clrBgTextColor
                Case "Ivory"
                    rtbAppMessage.BackColor = Color.Ivory
                Case "Wheat"
                    rtbAppMessage.BackColor = Color.Wheat
                Case "LightSteelBlue"
                    rtbAppMessage.BackColor = Color.LightSteelBlue
                Case Else
                    rtbAppMessage.BackColor = Color.White
            End Select

            If booShowControlBoxCloseButton = True Then
                .ControlBox = True
                .MaximizeBox = False
                .MinimizeBox = False
            End If

            Dim sizeForm As Size
            sizeForm.Width = 700

            ' A form 10 pixels taller is used when the OS reports major version 5 and minor
            ' version 1.
            If Environment.OSVersion.Version.Major = 5 And Environment.OSVersion.Version.Minor = 1 Then
                sizeForm.Height = 510
            Else
                sizeForm.Height = 500
            End If

            .Size = sizeForm

            ' Centres on the primary screen, e.g. a 1920 by 1080 screen gives Left (1920-700)/2 =
            ' 610 and Top (1080-500)/2 = 290.
            .Left = CInt((System.Windows.Forms.Screen.PrimaryScreen.Bounds.Width - sizeForm.Width) / 2)
            .Top = CInt((System.Windows.Forms.Screen.PrimaryScreen.Bounds.Height - sizeForm.Height) / 2)
        End With

        ' Sizes follow the form, e.g. 700 by 500 gives a 690 by 436 text box.
        rtbAppMessage.Width = Me.Width - 10

        rtbAppMessage.Height = Me.Height - 64

        ' Close, print and the check box share one row 5 pixels below the text box; with the box
        ' at Y 0 and a height of 436, that row is at 441.
        btnAppMessageClose.Top = rtbAppMessage.Location.Y + rtbAppMessage.Height + 5

        btnAppMessagePrint.Top = rtbAppMessage.Location.Y + rtbAppMessage.Height + 5

        chkAppMessageDiscard.Top = rtbAppMessage.Location.Y + rtbAppMessage.Height + 5
        ' On a 700-wide form the check box sits at Left 470, measured from the right edge.
        chkAppMessageDiscard.Left = Me.Width - 230

        Me.Text = strWindowCaption

        Try
            ' LoadFile with only a path expects RTF content, so a missing file or a non-RTF file
            ' throws, and the catch closes the form.
            rtbAppMessage.LoadFile(strRtfHelpFile)
        Catch
            Me.Close()
            Exit Sub
        End Try

        btnAppMessagePrint.Visible = True

        ' Putting the caret at position 0 and scrolling to it shows the start of the text instead
        ' of wherever loading left the view.
        rtbAppMessage.SelectionStart = 0
        rtbAppMessage.ScrollToCaret()

        SetFocusColor(Me, AppConfig.UiSettings.HoverEffects)
        SetButtonVisualStyles(Me, Not AppConfig.UiSettings.HoverEffects)

        ' Giving the text box focus lets the keyboard scroll the message straight away.
        Me.ActiveControl = rtbAppMessage
    End Sub

    Private Sub SetButtonVisualStyles(ByVal frmCommandFormControl As Control, ByVal booUseVisualStyle As Boolean)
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
        objControl.ForeColor = Color.FromKnownColor(KnownColor.ControlText)
        objControl.BackColor = Color.FromKnownColor(KnownColor.Control)
        objControl = Nothing
    End Sub

    Private Sub btnAppMessageClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAppMessageClose.Click
        Me.Close()
    End Sub

    Private Sub btnAppMessagePrint_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnAppMessagePrint.Click
        Try
            PrintDialogAppMessage.Document = PrintDocumentAppMessage
            PrintDialogAppMessage.AllowPrintToFile = True
            PrintDialogAppMessage.AllowSelection = False
            PrintDialogAppMessage.AllowSomePages = False
            ' A fresh PrinterSettings object each time makes the dialog open on the default
            ' printer rather than the previous choice.
            PrintDialogAppMessage.PrinterSettings = New Printing.PrinterSettings()

            If PrintDialogAppMessage.ShowDialog = Windows.Forms.DialogResult.Cancel Then
                Exit Sub
            End If
            ' The dialog's new settings hold the user's choice; the document prints with them.
            PrintDocumentAppMessage.PrinterSettings = PrintDialogAppMessage.PrinterSettings

            ' Page settings are taken from the document, set to portrait and written back, so
            ' every print uses portrait orientation.
            PageSetupDialogAppMessage.PageSettings = PrintDocumentAppMessage.DefaultPageSettings

            PageSetupDialogAppMessage.PageSettings.Landscape = False

            PrintDocumentAppMessage.DefaultPageSettings = PageSetupDialogAppMessage.PageSettings

            ' Print raises PrintPage, where the text is drawn.
            PrintDocumentAppMessage.Print()
        Catch Err As Exception
            MsgBox("Unable to print. Reason: " & Err.Message)
        End Try
    End Sub


    Private Sub PrintDocumentAppMessage_PrintPage(ByVal sender As Object, ByVal e As Printing.PrintPageEventArgs) Handles PrintDocumentAppMessage.PrintPage
        Dim iLeftMargin As Int32 = 100
        Dim iTopMargin As Int32 = 60

        Dim objPrtFont As New Font("Arial", 10, FontStyle.Bold)
        Dim objFont As New Font("Arial", 10, GraphicsUnit.Point)
        ' The rectangle's width and height come from the page's Right and Bottom edges, e.g. an
        ' 850 by 1100 page gives a box at (20, 20) of size 790 by 1080.
        Dim rctPrtArea As New RectangleF(e.PageBounds.Left + 20, e.PageBounds.Top + 20, e.PageBounds.Right - 60, e.PageBounds.Bottom - 20)

        ' DrawString wraps the plain text, without RTF formatting, inside the rectangle.
        e.Graphics.DrawString(rtbAppMessage.Text, objFont, Brushes.Black, rctPrtArea)
        objPrtFont.Dispose()
        objFont.Dispose()
    End Sub
End Class
