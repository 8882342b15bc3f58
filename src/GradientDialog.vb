' Lets the user edit a gradient's center and focus through the Preview control, which holds the
' gradient. Left-click or left-drag on the preview sets the center as a fraction of the preview's
' size, and right-click resets it. The two trackbars set the focus in thousandths. When the dialog
' is shown, it snapshots the current values into SaveCenter, and Cancel writes that snapshot back.
Imports System.Drawing.Drawing2D

Friend Class GradientDialog
    ''' <summary>
    ''' Holds the center and focus captured in GradientDialog_Shown, so that CancelButton_Click can
    ''' restore them.
    ''' </summary>
    Private SaveCenter As GradientEndPoints = New GradientEndPoints

    Public Sub New()

        ' This call is required by the Windows Form Designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.

    End Sub

    Private Sub GradientDialog_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        ' Assigning DialogResult closes the form when it is shown modally.
        If e.KeyCode = Keys.Escape Then Me.DialogResult = Windows.Forms.DialogResult.Cancel
        If e.KeyCode = Keys.Enter Then Me.DialogResult = Windows.Forms.DialogResult.OK
    End Sub

    Private Sub FocalTrackBar_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles FocalXTrackBar.MouseDown, FocalYTrackBar.MouseDown

        If e.Button = Windows.Forms.MouseButtons.Right Then
            Dim tb As TrackBar = DirectCast(sender, TrackBar)
            ' Right-click returns that axis to 0, and UpdateLabels then pushes the new focus to
            ' the gradient.
            tb.Value = 0
            UpdateLabels()
        End If

    End Sub

    Private Sub FocalTrackBar_Scroll(ByVal sender As Object, ByVal e As System.EventArgs) Handles FocalXTrackBar.Scroll, FocalYTrackBar.Scroll
        UpdateLabels()
    End Sub

    Public Sub UpdateLabels()
        ' Trackbar integers are scaled by 1/1000, so a value of 250 becomes a focus coordinate of
        ' 0.25.
        Preview.GetGradient().SetFocus(New PointF(FocalXTrackBar.Value / 1000, FocalYTrackBar.Value / 1000))
        Preview.Invalidate()
        FocalXLabel.Text = Preview.GetGradient().GetFocus().X.ToString
        FocalYLabel.Text = Preview.GetGradient().GetFocus().Y.ToString

    End Sub

    Private Sub Preview_Mouse(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Preview.MouseMove, Preview.MouseDown

        If e.Button = Windows.Forms.MouseButtons.Left Then

            ' The pixel position becomes a fraction of the preview size; for example, x = 50 on a
            ' 200-pixel-wide preview gives 0.25.
            Preview.GetGradient().SetCenter(New PointF(e.X / Preview.Width, e.Y / Preview.Height))

        ElseIf e.Button = Windows.Forms.MouseButtons.Right Then

            Preview.GetGradient().SetCenter(New PointF(0.5, 0.5))

        End If

        Preview.Invalidate()

        ' This also runs on mouse moves with no button pressed, which just redisplays the current
        ' center.
        Me.ShowCoordinates(Preview.GetGradient().GetCenter().X, Preview.GetGradient().GetCenter().Y)

    End Sub

    Public Sub ShowCoordinates(ByVal x As Double, ByVal y As Double)
        CenterXLabel.Text = "Center X: " & Math.Round(x, 4)
        CenterYLabel.Text = "Center Y: " & Math.Round(y, 4)
    End Sub

    Private Sub GradientDialog_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Shown

        SaveCenter = New GradientEndPoints(Preview.GetGradient().GetCenter().X, Preview.GetGradient().GetCenter().Y, Preview.GetGradient().GetFocus().X, Preview.GetGradient().GetFocus().Y)

        ' This reverses the 1/1000 scaling, so a focus of 0.25 becomes 250. The result must fall
        ' within the trackbar's range, or the assignment throws.
        FocalXTrackBar.Value = SaveCenter.GetFocus().X * 1000
        FocalYTrackBar.Value = SaveCenter.GetFocus().Y * 1000

        ShowCoordinates(SaveCenter.GetCenter().X, SaveCenter.GetCenter().Y)

        FocalXLabel.Text = SaveCenter.GetFocus().X.ToString
        FocalYLabel.Text = SaveCenter.GetFocus().Y.ToString

    End Sub

    Private Sub CancelButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CancelButton.Click
        ' The gradient is rebuilt from the snapshot taken when the dialog was shown, discarding
        ' every edit.
        Preview.SetGradient(New GradientEndPoints(SaveCenter.GetCenter().X, SaveCenter.GetCenter().Y, SaveCenter.GetFocus().X, SaveCenter.GetFocus().Y))
    End Sub

End Class
