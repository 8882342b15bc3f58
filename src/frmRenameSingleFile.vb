''' <summary>
''' A dialog that asks for a new name for one file and returns it to the caller through public
''' fields and the NewFileName property. The caller sets strOldFilename before showing the form, and
''' Load puts that name in the text box for editing. Go trims the text, rejects a blank entry,
''' stores the name, sets booActionSave and closes. Cancel leaves booActionSave False, so the caller
''' should read NewFileName only when booActionSave is True. Closing saves the window position to
''' AppConfig, and SetFormPosition reads it back, so the next dialog opens where this one was
''' closed.
''' </summary>
Public Class frmRenameSingleFile

#Region " Class Constructor "
    Public Sub New()
        MyBase.New()
        InitializeComponent()
    End Sub
#End Region

#Region " FrmRenameSingleFile Variables "
    ''' <summary>
    ''' Load copies this into the text box, so the user edits starting from the current name.
    ''' </summary>
    Public strOldFilename As String = String.Empty
    Public strFilePath As String = String.Empty
    ''' <summary>
    ''' Within this class only btnGo_Click sets this to True, so Cancel or closing the window leaves
    ''' it False.
    ''' </summary>
    Public booActionSave As Boolean = False
    Private strNewFilename As String = String.Empty
    Private booIsActivated As Boolean = True
#End Region

#Region " FrmRenameSingleFile  Properties "
    ''' <summary>
    ''' This stays empty until Go accepts a non-blank entry, and it holds the trimmed text.
    ''' </summary>
    Public ReadOnly Property NewFileName() As String
        Get
            Return strNewFilename
        End Get
    End Property
#End Region

#Region " FrmRenameSingleFile Methods "
    Private Sub frmRenameSingleFile_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        'Set the position
        SetFormPosition()

        '09/05/06 adding the mouse enter/leave effect to the form controls
        SetControlsMouseEnterLeaveEffect(Me, AppConfig.UiSettings.HoverEffects)
        'not using the visualstylesbackcolor property for the buttons when hover effects are on
        SetControlsVisualStyle(Me, Not AppConfig.UiSettings.HoverEffects)
        'set txtbox to old filename
        txtNewFilename.Text = strOldFilename
        'item active
        Me.ActiveControl = btnGo
        'set cursor after all the text
        Me.ActiveControl = txtNewFilename
        'activation
        booIsActivated = False
    End Sub

    ''' <summary>
    ''' This runs on every close path, including Go and Cancel, so the position is saved even when
    ''' the rename is abandoned.
    ''' </summary>
    Private Sub frmRenameSingleFile_Closing(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles Me.Closing
        AppConfig.WindowSettings.ScreenLeft = Me.Left
        AppConfig.WindowSettings.ScreenTop = Me.Top
    End Sub

    Private Sub btnPaste_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPaste.Click
        txtNewFilename.Text = CType(System.Windows.Forms.Clipboard.GetData("System.String"), String)
    End Sub

    Private Sub btnGo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnGo.Click
        ' An entry such as "   " is rejected here, while "  a.txt " is accepted and stored as
        ' "a.txt".
        If Trim(txtNewFilename.Text).Length = 0 Then
            MsgBox("Please type in a new name for the file!")
        Else
            strNewFilename = Trim(txtNewFilename.Text)
            booActionSave = True
            Close()
        End If
    End Sub

    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        Close()
    End Sub

    Private Sub frmRenameSingleFile_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Me.KeyPress
        ' Enter goes through the same check as the Go button, and setting Handled stops further
        ' processing of that keystroke.
        If e.KeyChar = ChrW(Keys.Enter) Then
            btnGo_Click(New Object, New EventArgs)
            e.Handled = True
        End If
    End Sub

    Private Sub SetFormPosition()
        ' A saved position of 0,0 counts as "nothing saved", so a window really closed at the
        ' top-left corner reopens centred.
        If AppConfig.WindowSettings.ScreenLeft = 0 And AppConfig.WindowSettings.ScreenTop = 0 Then
            Me.StartPosition = FormStartPosition.CenterScreen
        Else
            Me.Left = AppConfig.WindowSettings.ScreenLeft
            Me.Top = AppConfig.WindowSettings.ScreenTop
        End If
    End Sub

    Private Sub SetControlsVisualStyle(ByVal ctl As Control, ByVal enable As Boolean)
        Dim c As Control
        For Each c In ctl.Controls
            ' The method recurses before checking the type, so buttons nested inside panels or
            ' group boxes are also reached.
            SetControlsVisualStyle(c, enable)
            If TypeOf c Is Button Then
                CType(c, Button).UseVisualStyleBackColor = enable
            End If
        Next
    End Sub

    Private Sub SetControlsMouseEnterLeaveEffect(ByVal ctl As Control, ByVal enable As Boolean)
        Dim c As Control
        For Each c In ctl.Controls
            SetControlsMouseEnterLeaveEffect(c, enable)
            If TypeOf c Is Button Then
                ' Removing a handler that was never attached does nothing, so turning the effect
                ' off is harmless on a fresh form.
                If enable Then
                    'assign the event
                    AddHandler c.MouseEnter, AddressOf button_MouseEnter
                    AddHandler c.MouseLeave, AddressOf button_MouseLeave
                Else
                    'remove the event 
                    RemoveHandler c.MouseEnter, AddressOf button_MouseEnter
                    RemoveHandler c.MouseLeave, AddressOf button_MouseLeave
                End If
            End If
        Next
    End Sub

    Private Sub button_MouseEnter(ByVal sender As System.Object, ByVal e As System.EventArgs)
        With CType(sender, Control)
            .ForeColor = Color.Black
            .BackColor = AppConfig.HoverBackColor
        End With
    End Sub

    Private Sub button_MouseLeave(ByVal sender As System.Object, ByVal e As System.EventArgs)
        With CType(sender, Control)
            ' On leave the button gets the system default colours rather than the colours it had
            ' before the hover.
            .ForeColor = Color.FromKnownColor(KnownColor.ControlText)
            .BackColor = Color.FromKnownColor(KnownColor.Control)
        End With
    End Sub

    Private Sub txtNewFilename_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtNewFilename.Enter
        ' The box turns white while it has focus, and the Leave handler turns it light steel blue
        ' when focus moves away.
        sender.backcolor = Color.White
    End Sub

    Private Sub txtNewFilename_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtNewFilename.Leave
        sender.backcolor = Color.LightSteelBlue
    End Sub
#End Region

End Class
