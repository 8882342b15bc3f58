Partial Class GradientDialog
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim GradientStops1 As GradientStops = New GradientStops
        Dim GradientEndPoints1 As GradientEndPoints = New GradientEndPoints
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(GradientDialog))
        Me.ApplyButton = New System.Windows.Forms.Button
        Me.FocalXTrackBar = New System.Windows.Forms.TrackBar
        Me.FocalYTrackBar = New System.Windows.Forms.TrackBar
        Me.ShapeHolderPanel = New System.Windows.Forms.Panel
        Me.Preview = New BarControl
        Me.FocalYLabel = New System.Windows.Forms.Label
        Me.FocalXLabel = New System.Windows.Forms.Label
        Me.CenterXLabel = New System.Windows.Forms.Label
        Me.CenterYLabel = New System.Windows.Forms.Label
        Me.CancelButton = New System.Windows.Forms.Button
        CType(Me.FocalXTrackBar, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.FocalYTrackBar, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.ShapeHolderPanel.SuspendLayout()
        Me.SuspendLayout()
        '
        'ApplyButton
        '
        Me.ApplyButton.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.ApplyButton.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.ApplyButton.Location = New System.Drawing.Point(106, 301)
        Me.ApplyButton.Name = "butApply"
        Me.ApplyButton.Size = New System.Drawing.Size(67, 23)
        Me.ApplyButton.TabIndex = 0
        Me.ApplyButton.Text = "&Apply"
        '
        'FocalXTrackBar
        '
        Me.FocalXTrackBar.LargeChange = 10
        Me.FocalXTrackBar.Location = New System.Drawing.Point(12, 218)
        Me.FocalXTrackBar.Maximum = 1000
        Me.FocalXTrackBar.Name = "tbarFocalX"
        Me.FocalXTrackBar.Size = New System.Drawing.Size(200, 45)
        Me.FocalXTrackBar.TabIndex = 3
        Me.FocalXTrackBar.TickFrequency = 50
        Me.FocalXTrackBar.TickStyle = System.Windows.Forms.TickStyle.TopLeft
        Me.FocalXTrackBar.Value = 500
        '
        'FocalYTrackBar
        '
        Me.FocalYTrackBar.Location = New System.Drawing.Point(218, 12)
        Me.FocalYTrackBar.Maximum = 1000
        Me.FocalYTrackBar.Name = "tbarFocalY"
        Me.FocalYTrackBar.Orientation = System.Windows.Forms.Orientation.Vertical
        Me.FocalYTrackBar.Size = New System.Drawing.Size(45, 200)
        Me.FocalYTrackBar.TabIndex = 3
        Me.FocalYTrackBar.TickFrequency = 50
        Me.FocalYTrackBar.TickStyle = System.Windows.Forms.TickStyle.TopLeft
        Me.FocalYTrackBar.Value = 500
        '
        'ShapeHolderPanel
        '
        Me.ShapeHolderPanel.Controls.Add(Me.Preview)
        Me.ShapeHolderPanel.Location = New System.Drawing.Point(12, 12)
        Me.ShapeHolderPanel.Name = "panShapeHolder"
        Me.ShapeHolderPanel.Size = New System.Drawing.Size(200, 200)
        Me.ShapeHolderPanel.TabIndex = 4
        '
        'Preview
        '
        GradientStops1.SetColors(New System.Drawing.Color() {System.Drawing.Color.White, System.Drawing.Color.White})
        GradientStops1.SetPositions(New Single() {0.0!, 1.0!})
        Me.Preview.SetBarStops(GradientStops1)
        Me.Preview.SetBarColor(System.Drawing.Color.Blue)
        Me.Preview.SetBackgroundColor(System.Drawing.Color.White)
        Me.Preview.SetSizeMode(BarControl.SizeMode.Full)
        Me.Preview.SetBarSize(25)
        Me.Preview.SetBarPadding(New System.Windows.Forms.Padding(0))
        Me.Preview.SetFillKind(BarControl.FillKind.Solid)
        Me.Preview.SetHatchStyle(System.Drawing.Drawing2D.HatchStyle.SmallCheckerBoard)
        Me.Preview.SetGradientMode(System.Drawing.Drawing2D.LinearGradientMode.Horizontal)
        Me.Preview.SetTexture(Nothing)
        Me.Preview.SetWrapMode(System.Drawing.Drawing2D.WrapMode.Clamp)
        Me.Preview.SetBarStyle(BarControl.BarStyleKind.Bar)
        Me.Preview.SetCornerRadius(5.0!)
        Me.Preview.SetFrameStyle(System.Windows.Forms.BorderStyle.None)
        Me.Preview.SetBorderWidth(1)
        Me.Preview.GetBarMargins().SetAll(0)
        Me.Preview.GetBarMargins().SetBottom(0)
        Me.Preview.GetBarMargins().SetLeft(0)
        Me.Preview.GetBarMargins().SetRight(0)
        Me.Preview.GetBarMargins().SetTop(0)
        Me.Preview.SetAlignment(BarControl.AlignmentMode.Both)
        Me.Preview.SetBorderStyle(BarControl.BorderStyle2.Up_Right)
        GradientEndPoints1.SetCenter(CType(resources.GetObject("TheShape.GradientCenter"), System.Drawing.PointF))
        GradientEndPoints1.SetFocus(CType(resources.GetObject("TheShape.GradientFocusCenter"), System.Drawing.PointF))
        Me.Preview.SetGradient(GradientEndPoints1)
        Me.Preview.SetSpacing(1)
        Me.Preview.Location = New System.Drawing.Point(0, 0)
        Me.Preview.Name = "TheShape"
        Me.Preview.SetGlowStyle(BarControl.GlowStyle.Horizontal)
        Me.Preview.SetContentKind(BarControl.ContentKind.Rectangle)
        Me.Preview.SetLabelFont(New System.Drawing.Font("Verdana", 30.0!))
        Me.Preview.SetLabelStyle(BarControl.LabelStyleKind.None)
        Me.Preview.Size = New System.Drawing.Size(200, 200)
        Me.Preview.TabIndex = 0
        Me.Preview.SetTextAlignH(System.Drawing.StringAlignment.Center)
        Me.Preview.SetTextAlignV(System.Drawing.StringAlignment.Center)
        Me.Preview.SetLabelPosition(BarControl.LabelPosition.OverBar)
        Me.Preview.SetThemeLabelStyle(BarControl.LabelStyleKind.None)
        Me.Preview.SetLabelFormat(BarControl.LabelFormatKind.None)
        Me.Preview.SetTransparency(100)
        '
        'FocalYLabel
        '
        Me.FocalYLabel.Location = New System.Drawing.Point(220, 208)
        Me.FocalYLabel.Name = "lblFy"
        Me.FocalYLabel.Size = New System.Drawing.Size(37, 17)
        Me.FocalYLabel.TabIndex = 5
        Me.FocalYLabel.Text = "Fy"
        Me.FocalYLabel.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'FocalXLabel
        '
        Me.FocalXLabel.Location = New System.Drawing.Point(206, 230)
        Me.FocalXLabel.Name = "lblFx"
        Me.FocalXLabel.Size = New System.Drawing.Size(37, 17)
        Me.FocalXLabel.TabIndex = 5
        Me.FocalXLabel.Text = "Fx"
        Me.FocalXLabel.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'CenterXLabel
        '
        Me.CenterXLabel.AutoSize = True
        Me.CenterXLabel.Location = New System.Drawing.Point(14, 272)
        Me.CenterXLabel.Name = "lblCx"
        Me.CenterXLabel.Size = New System.Drawing.Size(48, 13)
        Me.CenterXLabel.TabIndex = 6
        Me.CenterXLabel.Text = "Center X"
        '
        'CenterYLabel
        '
        Me.CenterYLabel.AutoSize = True
        Me.CenterYLabel.Location = New System.Drawing.Point(132, 272)
        Me.CenterYLabel.Name = "lblCy"
        Me.CenterYLabel.Size = New System.Drawing.Size(48, 13)
        Me.CenterYLabel.TabIndex = 7
        Me.CenterYLabel.Text = "Center Y"
        '
        'CancelButton
        '
        Me.CancelButton.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.CancelButton.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.CancelButton.Location = New System.Drawing.Point(179, 301)
        Me.CancelButton.Name = "butCancel"
        Me.CancelButton.Size = New System.Drawing.Size(67, 23)
        Me.CancelButton.TabIndex = 0
        Me.CancelButton.Text = "&Cancel"
        '
        'GradientDialog
        '
        Me.AcceptButton = Me.ApplyButton
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(258, 336)
        Me.Controls.Add(Me.CancelButton)
        Me.Controls.Add(Me.ApplyButton)
        Me.Controls.Add(Me.CenterYLabel)
        Me.Controls.Add(Me.CenterXLabel)
        Me.Controls.Add(Me.FocalXLabel)
        Me.Controls.Add(Me.FocalYLabel)
        Me.Controls.Add(Me.ShapeHolderPanel)
        Me.Controls.Add(Me.FocalYTrackBar)
        Me.Controls.Add(Me.FocalXTrackBar)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmGradientEditor"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Gradient Editor"
        CType(Me.FocalXTrackBar, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.FocalYTrackBar, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ShapeHolderPanel.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents ApplyButton As System.Windows.Forms.Button
    Friend WithEvents FocalXTrackBar As System.Windows.Forms.TrackBar
    Friend WithEvents FocalYTrackBar As System.Windows.Forms.TrackBar
    Friend WithEvents ShapeHolderPanel As System.Windows.Forms.Panel
    Friend WithEvents FocalYLabel As System.Windows.Forms.Label
    Friend WithEvents FocalXLabel As System.Windows.Forms.Label
    Friend WithEvents CenterXLabel As System.Windows.Forms.Label
    Friend WithEvents CenterYLabel As System.Windows.Forms.Label
    Friend Shadows WithEvents CancelButton As System.Windows.Forms.Button
    Friend WithEvents Preview As BarControl
End Class
