''' <summary>
''' The corner editor of the bar's smart-tag list: a preview of the bar (ThePanel) over a picture
''' box, with a slider for each corner, one for the main bar's rounding and one for transparency.
''' ThePanel.Corners follows the sliders.
''' </summary>
Friend Class SettingsForm
    Inherits Form

    Friend PictureBox As New PictureBox
    Friend ThePanel As New BarControl
    Friend WithEvents HScrollBar_TopLeft As New TrackBar
    Friend WithEvents HScrollBar_TopRight As New TrackBar
    Friend WithEvents HScrollBar_BottomLeft As New TrackBar
    Friend WithEvents HScrollBar_BottomRight As New TrackBar
    Friend WithEvents HScrollBar_MainBarRounding As New TrackBar
    Friend HScrollBar_TransPercent As New TrackBar
    Private OK_Button As New Button
    Private Cancel_Button As New Button

    Public Sub New()
        Text = "Corners"
        ClientSize = New Size(440, 330)
        FormBorderStyle = Windows.Forms.FormBorderStyle.FixedDialog
        PictureBox.SetBounds(10, 10, 200, 200)
        ThePanel.SetBounds(0, 0, 200, 200)
        ThePanel.Value = 100
        PictureBox.Controls.Add(ThePanel)
        HScrollBar_TransPercent.SetBounds(10, 215, 200, 45)
        HScrollBar_TransPercent.Maximum = 100
        Dim intTop As Integer = 10
        For Each slider As TrackBar In New TrackBar() {HScrollBar_TopLeft, HScrollBar_TopRight, HScrollBar_BottomLeft, HScrollBar_BottomRight, HScrollBar_MainBarRounding}
            slider.SetBounds(225, intTop, 200, 45)
            intTop += 50
            Controls.Add(slider)
        Next
        OK_Button.Text = "OK"
        OK_Button.DialogResult = Windows.Forms.DialogResult.OK
        OK_Button.SetBounds(270, 295, 75, 25)
        Cancel_Button.Text = "Cancel"
        Cancel_Button.DialogResult = Windows.Forms.DialogResult.Cancel
        Cancel_Button.SetBounds(355, 295, 75, 25)
        Controls.AddRange(New Control() {PictureBox, HScrollBar_TransPercent, OK_Button, Cancel_Button})
        AcceptButton = OK_Button
        CancelButton = Cancel_Button
    End Sub

    Private Sub Corner_ValueChanged(ByVal sender As Object, ByVal e As EventArgs) Handles HScrollBar_TopLeft.ValueChanged, HScrollBar_TopRight.ValueChanged, HScrollBar_BottomLeft.ValueChanged, HScrollBar_BottomRight.ValueChanged, HScrollBar_MainBarRounding.ValueChanged
        ThePanel.Corners = New ProgBar.CornersProperty(CShort(HScrollBar_BottomLeft.Value), CShort(HScrollBar_BottomRight.Value), CShort(HScrollBar_TopLeft.Value), CShort(HScrollBar_TopRight.Value))
        ThePanel.Corners.MainBarRounding = CShort(HScrollBar_MainBarRounding.Value)
        ThePanel.Invalidate()
    End Sub

End Class
