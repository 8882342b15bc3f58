<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmAd_MP3TE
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmAd_MP3TE))
        Me.lblLFAText = New System.Windows.Forms.Label()
        Me.btnVisitMP3TE = New System.Windows.Forms.Button()
        Me.chkSupressAd = New System.Windows.Forms.CheckBox()
        Me.btnSkipAd = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        '
        'lblLFAText
        '
        Me.lblLFAText.BackColor = System.Drawing.Color.LightSteelBlue
        Me.lblLFAText.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblLFAText.Location = New System.Drawing.Point(4, 6)
        Me.lblLFAText.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblLFAText.Name = "lblLFAText"
        Me.lblLFAText.Size = New System.Drawing.Size(466, 170)
        Me.lblLFAText.TabIndex = 1
        Me.lblLFAText.Text = resources.GetString("lblLFAText.Text")
        '
        'btnVisitMP3TE
        '
        Me.btnVisitMP3TE.BackColor = System.Drawing.SystemColors.Control
        Me.btnVisitMP3TE.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnVisitMP3TE.Location = New System.Drawing.Point(61, 184)
        Me.btnVisitMP3TE.Name = "btnVisitMP3TE"
        Me.btnVisitMP3TE.Size = New System.Drawing.Size(128, 25)
        Me.btnVisitMP3TE.TabIndex = 1
        Me.btnVisitMP3TE.Text = "Visit MP3TE Site"
        Me.btnVisitMP3TE.UseVisualStyleBackColor = True
        '
        'chkSupressAd
        '
        Me.chkSupressAd.AutoSize = True
        Me.chkSupressAd.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkSupressAd.Location = New System.Drawing.Point(274, 189)
        Me.chkSupressAd.Name = "chkSupressAd"
        Me.chkSupressAd.Size = New System.Drawing.Size(127, 17)
        Me.chkSupressAd.TabIndex = 3
        Me.chkSupressAd.Text = "Don't show again."
        Me.chkSupressAd.UseVisualStyleBackColor = True
        '
        'btnSkipAd
        '
        Me.btnSkipAd.BackColor = System.Drawing.SystemColors.Control
        Me.btnSkipAd.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnSkipAd.Location = New System.Drawing.Point(195, 184)
        Me.btnSkipAd.Name = "btnSkipAd"
        Me.btnSkipAd.Size = New System.Drawing.Size(73, 25)
        Me.btnSkipAd.TabIndex = 4
        Me.btnSkipAd.Text = "No, Thanks"
        Me.btnSkipAd.UseVisualStyleBackColor = True
        '
        'frmAd_MP3TE
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 16.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(474, 214)
        Me.ControlBox = False
        Me.Controls.Add(Me.btnSkipAd)
        Me.Controls.Add(Me.btnVisitMP3TE)
        Me.Controls.Add(Me.chkSupressAd)
        Me.Controls.Add(Me.lblLFAText)
        Me.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Margin = New System.Windows.Forms.Padding(4)
        Me.Name = "frmAd_MP3TE"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "About MP3 Tag Editor"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents lblLFAText As System.Windows.Forms.Label
    Friend WithEvents btnVisitMP3TE As System.Windows.Forms.Button
    Friend WithEvents chkSupressAd As System.Windows.Forms.CheckBox
    Friend WithEvents btnSkipAd As System.Windows.Forms.Button
End Class
