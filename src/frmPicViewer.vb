Public Class frmPicViewer

    Private _isbigger As Boolean = False
    Private _fullFileName As String = String.Empty

    Public Property FullFileName() As String
        Get
            Return _fullFileName
        End Get
        Set(ByVal value As String)
            _fullFileName = value
            ' A hidden viewer shown again runs neither Load nor Shown, so the name is shown here.
            Me.tsslStatus.Text = FileHelpers.GetFileNameFromPath(value)
        End Set
    End Property

    Private Sub frmPicViewer_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        Me.PictureBox1.SizeMode = PictureBoxSizeMode.Zoom

        Me.tsslStatus.Text = _fullFileName

        ' Load runs once per instance because closing only hides the form, so the hover handlers
        ' are not added twice.
        SetThemeColorEvents(Me, AppConfig.UiSettings.HoverEffects)
        ' Buttons use the visual style back colour only when hover effects are off, since the
        ' hover handlers set BackColor themselves.
        SetButtonVisualStyles(Me, Not AppConfig.UiSettings.HoverEffects)

        ' A saved position of 0,0 is taken to mean none was saved, so a window placed exactly at
        ' the top-left corner opens centred instead. Size is restored only together with position.
        If AppConfig.WindowSettings.ImageSizeLeft = 0 And AppConfig.WindowSettings.ImageSizeTop = 0 Then
            Me.StartPosition = FormStartPosition.CenterScreen
        Else
            Me.Left = AppConfig.WindowSettings.ImageSizeLeft
            Me.Top = AppConfig.WindowSettings.ImageSizeTop
            Me.Width = AppConfig.WindowSettings.ImageSizeWidth
            Me.Height = AppConfig.WindowSettings.ImageSizeHeight
        End If
    End Sub

    Private Sub frmPicViewer_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Shown
        Me.PictureBox1.SizeMode = PictureBoxSizeMode.Zoom
        ' Replaces the full name shown during Load.
        Me.tsslStatus.Text = FileHelpers.GetFileNameFromPath(_fullFileName)
    End Sub

    Private Sub frmPicViewer_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ' A minimized window's position lies off the screen, so it is not kept.
        If Me.WindowState <> FormWindowState.Minimized Then
            AppConfig.WindowSettings.ImageSizeLeft = Me.Left
            AppConfig.WindowSettings.ImageSizeTop = Me.Top
            AppConfig.WindowSettings.ImageSizeWidth = Me.Width
            AppConfig.WindowSettings.ImageSizeHeight = Me.Height
        End If
        Me.Hide()
        PictureBox1.Image = Nothing

        ' Clears the main window's preview option so it matches the hidden viewer.
        My.Forms.frmMainForm.GetImageThumbnailMenu().Checked = False
        My.Forms.frmMainForm.m_booShowPicPreview = False

        ' Cancelling the user's close keeps this instance alive so it can be shown again; the
        ' window is only hidden, and the image is released before that. Any other close, such as
        ' the program ending or Windows shutting down, goes ahead.
        e.Cancel = (e.CloseReason = CloseReason.UserClosing)
    End Sub

    Private Sub radImageAutoSize_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles radImageAutoSize.CheckedChanged
        PictureBox1.SizeMode = PictureBoxSizeMode.Zoom
    End Sub

    Private Sub radImageActualSize_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles radImageActualSize.CheckedChanged
        PictureBox1.SizeMode = PictureBoxSizeMode.CenterImage
    End Sub


    ''' <summary>
    ''' _isbigger records only the last click, not the real size. Doubling then halving returns to
    ''' the start (284 to 568 to 284), but a manual resize between clicks makes the halving start
    ''' from the new size.
    ''' </summary>
    Private Sub PictureBox1_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles PictureBox1.Click
        If _isbigger = False Then
            Me.Width = Me.Width * 2
            Me.Height = Me.Height * 2
            Me.Text = "Photo Viewer - Click to shrink image"
            _isbigger = True
        Else
            Me.Width = Me.Width / 2
            Me.Height = Me.Height / 2
            Me.Text = "Photo Viewer - Click to enlarge image"
            _isbigger = False
        End If
    End Sub


    Private Sub btnCopyToClipboard_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnCopyToClipboard.Click
        'Copy the Image to the Clipboard  
        Dim data As New DataObject
        ' Passing True lets the clipboard also offer the image in formats converted from Bitmap.
        data.SetData(DataFormats.Bitmap, True, Me.PictureBox1.Image)
        Clipboard.SetDataObject(data)
    End Sub

#Region "SetButtonVisualStyles"
    ''' <summary>
    ''' Set Theme Color Extended
    ''' </summary>
    ''' <param name="ctl">Control</param>
    ''' <param name="booSet">Boolean. Value applied to UseVisualStyleBackColor of each button</param>
    ''' <remarks></remarks>
    Private Sub SetButtonVisualStyles(ByVal ctl As Control, ByVal booUseVisualStyle As Boolean)
        For Each c As Control In ctl.Controls
            ' Recursing first reaches buttons nested in containers such as GroupBox1.
            SetButtonVisualStyles(c, booUseVisualStyle)
            If TypeOf (c) Is Button Then
                DirectCast(c, Button).UseVisualStyleBackColor = booUseVisualStyle
            End If
        Next
    End Sub
#End Region

#Region "SetThemeColorEvents"
    ''' <summary>
    ''' Set Theme Color Events
    ''' </summary>
    ''' <param name="ctl">Control</param>
    ''' <param name="booSet">Boolean. When in use, set as True, else set as False</param>
    ''' <remarks></remarks>
    Private Sub SetThemeColorEvents(ByVal ctl As Control, ByVal booSet As Boolean)
        For Each c As Control In ctl.Controls
            SetThemeColorEvents(c, booSet)
            If TypeOf (c) Is Button Then
                If booSet Then
                    AddHandler c.MouseEnter, AddressOf SetButtonForeColor
                    AddHandler c.MouseLeave, AddressOf ResetButtonForeColor
                Else
                    RemoveHandler c.MouseEnter, AddressOf SetButtonForeColor
                    RemoveHandler c.MouseLeave, AddressOf ResetButtonForeColor
                End If
            End If
        Next
    End Sub
#End Region

#Region "SetButtonForeColor"
    ''' <summary>
    ''' Set Button ForeColor
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub SetButtonForeColor(ByVal sender As Object, ByVal e As EventArgs)
        Dim b As Control = DirectCast(sender, Control)
        b.ForeColor = Color.Black
        b.BackColor = AppConfig.HoverBackColor
        b = Nothing
    End Sub
#End Region

#Region "ResetButtonForeColor"
    ''' <summary>
    ''' Reset Button ForeColor
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub ResetButtonForeColor(ByVal sender As Object, ByVal e As EventArgs)
        Dim b As Control = DirectCast(sender, Control)
        b.ForeColor = Color.FromKnownColor(System.Drawing.KnownColor.ControlText)
        b.BackColor = Color.FromKnownColor(System.Drawing.KnownColor.Control)
        b = Nothing
    End Sub
#End Region

    Friend Function GetPictureBox50() As PictureBox
        Return PictureBox1
    End Function

End Class
