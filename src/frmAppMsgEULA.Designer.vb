<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmAppMsgEULA
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    'Do not make modifications to this method body.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'Do not delete or modify the following procedure.
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmAppMsgEULA))
        Me.rtbEULA = New System.Windows.Forms.RichTextBox
        Me.btnAppMessageClose = New System.Windows.Forms.Button
        Me.btnCloseEULA = New System.Windows.Forms.Button
        Me.SuspendLayout()
        '
        'rtbEULA
        '
        Me.rtbEULA.BackColor = System.Drawing.Color.WhiteSmoke
        Me.rtbEULA.Location = New System.Drawing.Point(4, 4)
        Me.rtbEULA.Name = "rtbEULA"
        Me.rtbEULA.ReadOnly = True
        Me.rtbEULA.Size = New System.Drawing.Size(766, 508)
        Me.rtbEULA.TabIndex = 0
        Me.rtbEULA.Text = String.Empty
        '
        'btnAppMessageClose
        '
        Me.btnAppMessageClose.BackColor = System.Drawing.SystemColors.Control
        Me.btnAppMessageClose.Font = New System.Drawing.Font("Arial Black", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnAppMessageClose.Location = New System.Drawing.Point(136, 520)
        Me.btnAppMessageClose.Name = "btnAppMessageClose"
        Me.btnAppMessageClose.Size = New System.Drawing.Size(504, 32)
        Me.btnAppMessageClose.TabIndex = 1
        Me.btnAppMessageClose.Text = "I UNDERSTAND AND COMPLETERLY AGREE WITH THE ABOVE SOFTWARE LICENSE TERMS."
        Me.btnAppMessageClose.UseVisualStyleBackColor = True
        '
        'btnCloseEULA
        '
        Me.btnCloseEULA.BackColor = System.Drawing.SystemColors.Control
        Me.btnCloseEULA.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnCloseEULA.Location = New System.Drawing.Point(344, 524)
        Me.btnCloseEULA.Name = "btnCloseEULA"
        Me.btnCloseEULA.Size = New System.Drawing.Size(88, 25)
        Me.btnCloseEULA.TabIndex = 2
        Me.btnCloseEULA.Text = "Close"
        Me.btnCloseEULA.UseVisualStyleBackColor = True
        Me.btnCloseEULA.Visible = False
        '
        'frmAppMsgEULA
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(774, 560)
        Me.Controls.Add(Me.btnCloseEULA)
        Me.Controls.Add(Me.btnAppMessageClose)
        Me.Controls.Add(Me.rtbEULA)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmAppMsgEULA"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Application Message"
        Me.TopMost = True
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents rtbEULA As System.Windows.Forms.RichTextBox
    Friend WithEvents btnAppMessageClose As System.Windows.Forms.Button
    Friend WithEvents btnCloseEULA As System.Windows.Forms.Button
End Class
