''' <summary>
''' Dialog that asks for a new name for one or more selected files, prefilled from strOldFilename
''' with its last extension removed. The caller sets strOldFilename and SelectedItemsCount before
''' showing it, then reads booActionSave and NewFileExt after it closes. Only Go with non-blank text
''' sets both; Cancel or closing the window leaves booActionSave False. The window position is
''' restored from and saved to AppConfig.WindowSettings, and buttons get hover colours when
''' AppConfig enables them.
''' </summary>
Public Class frmRenameExt

    Public strOldFilename As String = String.Empty
    Public strFilePath As String = String.Empty
    Public booActionSave As Boolean = False
    Private _SelectedItemsCount As Integer = 0
    Private pNewFileExt As String = String.Empty
    Private pMine As Boolean = False

    Public Property SelectedItemsCount() As Integer
        Get
            Return _SelectedItemsCount
        End Get

        Set(ByVal Value As Integer)
            _SelectedItemsCount = Value
        End Set
    End Property

    Public ReadOnly Property NewFileExt() As String
        Get
            Return pNewFileExt
        End Get
    End Property

    Private pFirstTime As Boolean = True

    Private Sub frmRenameExt_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        WS_Pos()
        WS_ForeColorLiveOnHover(Me, AppConfig.UiSettings.HoverEffects)
        SetButtonVisualStyles(Me, Not AppConfig.UiSettings.HoverEffects)
        Dim slen, i As Integer
        Dim temp As String = String.Empty
        ' Scans from the end for the last dot and keeps what comes before it, e.g. "report.tar.gz"
        ' gives "report.tar".
        slen = Len(strOldFilename)
        For i = slen To 1 Step -1
            If Mid(strOldFilename, i, 1) = "." Then
                temp = Strings.Left(strOldFilename, i - 1)
                Exit For
            End If
        Next

        ' An empty result means there was no dot, or the only dot was at position 1 (".txt" takes
        ' Left of 0 characters), so the full name is shown instead.
        If Len(temp) > 0 Then
            txtNewFilename.Text = temp
        Else
            txtNewFilename.Text = strOldFilename
        End If
        Me.Text = Me.Text & " Number of files selected: " & SelectedItemsCount.ToString & ""
        Me.ActiveControl = Me.btnGo
        Me.ActiveControl = Me.txtNewFilename
        pFirstTime = False
    End Sub

    Private Sub frmRenameExt_Closing(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles MyBase.Closing
        ' Saved on every close, whichever button was used, so WS_Pos can restore it the next time
        ' the form loads.
        AppConfig.WindowSettings.frmRenameExt_Left = Me.Left
        AppConfig.WindowSettings.frmRenameExt_Top = Me.Top
    End Sub

    Private Sub btnGo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnGo.Click
        ' Text of only spaces counts as empty.
        If Trim(txtNewFilename.Text).Length = 0 Then
            MsgBox("Must select an action type")
        Else
            ' The caller gets the trimmed text, and booActionSave is what tells it the value is
            ' meant to be used.
            pNewFileExt = Trim(txtNewFilename.Text)
            booActionSave = True
            Me.Close()
        End If
    End Sub

    Private Sub frmRenameExt_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles MyBase.KeyPress
        If e.KeyChar = Microsoft.VisualBasic.ChrW(Keys.Enter) Then
            ' Enter runs the same validation and close path as the Go button; Handled stops the
            ' key from being processed further.
            btnGo_Click(New Object(), New EventArgs())
            e.Handled = True
        End If
    End Sub

    Private Sub WS_Pos()
        ' A saved position of exactly 0,0 is treated as never saved, so a window really closed at
        ' the top-left corner opens centred next time.
        If (AppConfig.WindowSettings.frmRenameExt_Left = 0 And AppConfig.WindowSettings.frmRenameExt_Top = 0) Then
            Me.StartPosition = FormStartPosition.CenterScreen
        Else
            Me.Left = AppConfig.WindowSettings.frmRenameExt_Left
            Me.Top = AppConfig.WindowSettings.frmRenameExt_Top
        End If
    End Sub

    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        Me.Close()
    End Sub

    Private Sub SetButtonVisualStyles(ByVal ctl As Control, ByVal booUseVisualStyle As Boolean)
        Dim c As Control
        For Each c In ctl.Controls
            SetButtonVisualStyles(c, booUseVisualStyle)
            If TypeOf c Is Button Then CType(c, Button).UseVisualStyleBackColor = booUseVisualStyle
        Next
    End Sub

    ''' <summary>
    ''' Walks child controls depth-first so buttons inside panels or group boxes also get or lose
    ''' the hover handlers.
    ''' </summary>
    Private Sub WS_ForeColorLiveOnHover(ByVal ctl As Control, ByVal Level As Boolean)
        Dim c As Control
        For Each c In ctl.Controls
            WS_ForeColorLiveOnHover(c, Level)
            If TypeOf c Is Button Then
                If Level = True Then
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

    Private Sub WS_ForeColorLiveOnHoverOFF(ByVal sender As Object, ByVal e As EventArgs)
        Dim Item As Control = CType(sender, Control)
        Item.ForeColor = Color.FromKnownColor(KnownColor.ControlText)
        Item.BackColor = Color.FromKnownColor(KnownColor.Control)
        Item = Nothing
    End Sub

    Private Sub txtNewFilename_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtNewFilename.Enter
        ' The box is white while it has focus and light steel blue after focus leaves, which marks
        ' the active field.
        sender.BackColor = Color.White
    End Sub

    Private Sub txtNewFilename_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtNewFilename.Leave
        sender.BackColor = Color.LightSteelBlue
    End Sub
End Class
