<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmProgress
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmProgress))
        Me.ProgBarPlusCurrentProgress = New BarControl
        Me.lblCurrentProgress = New System.Windows.Forms.Label
        Me.btnCancel = New System.Windows.Forms.Button
        Me.SuspendLayout()
        '
        'ProgBarPlusCurrentProgress
        '
        Me.ProgBarPlusCurrentProgress.BarBackColor = System.Drawing.Color.LightGray
        GradientStops1.SetColors(New System.Drawing.Color() {System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer)), System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer)), System.Drawing.Color.FromArgb(CType(CType(100, Byte), Integer), CType(CType(100, Byte), Integer), CType(CType(255, Byte), Integer)), System.Drawing.Color.FromArgb(CType(CType(25, Byte), Integer), CType(CType(25, Byte), Integer), CType(CType(255, Byte), Integer)), System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(255, Byte), Integer))})
        GradientStops1.SetPositions(New Single() {0.0!, 0.04968944!, 0.9937888!, 0.9968944!, 1.0!})
        Me.ProgBarPlusCurrentProgress.BarGradient = GradientStops1
        Me.ProgBarPlusCurrentProgress.BarColor = System.Drawing.Color.White
        Me.ProgBarPlusCurrentProgress.BarColorAlt = System.Drawing.Color.RoyalBlue
        Me.ProgBarPlusCurrentProgress.BarLengthMode = BarControl.SizeMode.Full
        Me.ProgBarPlusCurrentProgress.BarLengthValue = 25
        Me.ProgBarPlusCurrentProgress.BarPadding = New System.Windows.Forms.Padding(0)
        Me.ProgBarPlusCurrentProgress.BarFill = BarControl.FillKind.GradientLinear
        Me.ProgBarPlusCurrentProgress.BarHatchStyle = System.Drawing.Drawing2D.HatchStyle.SmallCheckerBoard
        Me.ProgBarPlusCurrentProgress.BarGradientMode = System.Drawing.Drawing2D.LinearGradientMode.Vertical
        Me.ProgBarPlusCurrentProgress.BarTexture = Nothing
        Me.ProgBarPlusCurrentProgress.BarWrapMode = System.Drawing.Drawing2D.WrapMode.Clamp
        Me.ProgBarPlusCurrentProgress.BarStyle = BarControl.BarStyleKind.Bar
        Me.ProgBarPlusCurrentProgress.Border = True
        Me.ProgBarPlusCurrentProgress.BorderColor = System.Drawing.Color.LightSteelBlue
        Me.ProgBarPlusCurrentProgress.BorderWidth = 1
        Me.ProgBarPlusCurrentProgress.Corners.All = 3
        Me.ProgBarPlusCurrentProgress.Corners.LowerLeft = 3
        Me.ProgBarPlusCurrentProgress.Corners.LowerRight = 3
        Me.ProgBarPlusCurrentProgress.Corners.UpperLeft = 3
        Me.ProgBarPlusCurrentProgress.Corners.UpperRight = 3
        Me.ProgBarPlusCurrentProgress.CornersApply = BarControl.AlignmentMode.Both
        Me.ProgBarPlusCurrentProgress.EdgeWidth = 1
        Me.ProgBarPlusCurrentProgress.EdgeSpacing = 5.0!
        Me.ProgBarPlusCurrentProgress.FillDirection = BarControl.BorderStyle2.Up_Right
        GradientEndPoints1.StartPoint = CType(resources.GetObject("GradientEndPoints1.StartPoint"), System.Drawing.PointF)
        GradientEndPoints1.EndPoint = CType(resources.GetObject("GradientEndPoints1.EndPoint"), System.Drawing.PointF)
        Me.ProgBarPlusCurrentProgress.FocalPoints = GradientEndPoints1
        Me.ProgBarPlusCurrentProgress.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ProgBarPlusCurrentProgress.ForeColor = System.Drawing.SystemColors.ControlText
        Me.ProgBarPlusCurrentProgress.Location = New System.Drawing.Point(13, 28)
        Me.ProgBarPlusCurrentProgress.Name = "ProgBarPlusCurrentProgress"
        Me.ProgBarPlusCurrentProgress.Orientation = BarControl.GlowStyle.Horizontal
        Me.ProgBarPlusCurrentProgress.Shape = BarControl.ContentKind.Rectangle
        Me.ProgBarPlusCurrentProgress.ShapeTextFont = New System.Drawing.Font("Microsoft Sans Serif", 30.0!)
        Me.ProgBarPlusCurrentProgress.Shadow = BarControl.LabelStyleKind.None
        Me.ProgBarPlusCurrentProgress.Show3D = False
        Me.ProgBarPlusCurrentProgress.Size = New System.Drawing.Size(528, 20)
        Me.ProgBarPlusCurrentProgress.TabIndex = 9
        Me.ProgBarPlusCurrentProgress.TextAlignment = System.Drawing.StringAlignment.Center
        Me.ProgBarPlusCurrentProgress.TextLineAlignment = System.Drawing.StringAlignment.Center
        Me.ProgBarPlusCurrentProgress.TextMain = ""
        Me.ProgBarPlusCurrentProgress.TextPlacement = BarControl.LabelPosition.OverBar
        Me.ProgBarPlusCurrentProgress.TextShadow = BarControl.LabelStyleKind.None
        Me.ProgBarPlusCurrentProgress.TextType = BarControl.LabelFormatKind.FormatStrPercent
        Me.ProgBarPlusCurrentProgress.Value = 10
        '
        'lblCurrentProgress
        '
        Me.lblCurrentProgress.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCurrentProgress.Location = New System.Drawing.Point(12, 7)
        Me.lblCurrentProgress.Name = "lblCurrentProgress"
        Me.lblCurrentProgress.Size = New System.Drawing.Size(531, 16)
        Me.lblCurrentProgress.TabIndex = 8
        Me.lblCurrentProgress.Text = "lblCurrentFile"
        Me.lblCurrentProgress.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'btnCancel
        '
        Me.btnCancel.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnCancel.Location = New System.Drawing.Point(240, 55)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(75, 25)
        Me.btnCancel.TabIndex = 1
        Me.btnCancel.Text = "Cancel"
        Me.btnCancel.UseVisualStyleBackColor = True
        '
        'frmProgress
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(555, 84)
        Me.Controls.Add(Me.ProgBarPlusCurrentProgress)
        Me.Controls.Add(Me.lblCurrentProgress)
        Me.Controls.Add(Me.btnCancel)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.Name = "frmProgress"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Working..."
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents ProgBarPlusCurrentProgress As BarControl
    Friend WithEvents lblCurrentProgress As System.Windows.Forms.Label
    Friend WithEvents btnCancel As System.Windows.Forms.Button
End Class
