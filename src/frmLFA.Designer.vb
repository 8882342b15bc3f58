<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmLFA
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso Not (components Is Nothing) Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmLFA))
        Me.lblLFAText = New System.Windows.Forms.Label
        Me.btnPurchase = New System.Windows.Forms.Button
        Me.btnContinue = New System.Windows.Forms.Button
        Me.btnVisitBlog = New System.Windows.Forms.Button
        Me.pnlButtons = New System.Windows.Forms.Panel
        Me.ToolTipLFA = New System.Windows.Forms.ToolTip(Me.components)
        Me.pnlButtons.SuspendLayout()
        Me.SuspendLayout()
        '
        'lblLFAText
        '
        Me.lblLFAText.BackColor = System.Drawing.Color.LightSteelBlue
        Me.lblLFAText.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblLFAText.Location = New System.Drawing.Point(4, 6)
        Me.lblLFAText.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblLFAText.Name = "lblLFAText"
        Me.lblLFAText.Size = New System.Drawing.Size(494, 170)
        Me.lblLFAText.TabIndex = 0
        Me.lblLFAText.Text = resources.GetString("lblLFAText.Text")
        '
        'btnPurchase
        '
        Me.btnPurchase.BackColor = System.Drawing.SystemColors.Control
        Me.btnPurchase.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnPurchase.Location = New System.Drawing.Point(3, 3)
        Me.btnPurchase.Name = "btnPurchase"
        Me.btnPurchase.Size = New System.Drawing.Size(96, 25)
        Me.btnPurchase.TabIndex = 1
        Me.btnPurchase.Text = "Purchase"
        Me.btnPurchase.UseVisualStyleBackColor = True
        '
        'btnContinue
        '
        Me.btnContinue.BackColor = System.Drawing.SystemColors.Control
        Me.btnContinue.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnContinue.Location = New System.Drawing.Point(109, 3)
        Me.btnContinue.Name = "btnContinue"
        Me.btnContinue.Size = New System.Drawing.Size(96, 25)
        Me.btnContinue.TabIndex = 2
        Me.btnContinue.Text = "Continue"
        Me.btnContinue.UseVisualStyleBackColor = True
        '
        'btnVisitBlog
        '
        Me.btnVisitBlog.BackColor = System.Drawing.Color.Silver
        Me.btnVisitBlog.Location = New System.Drawing.Point(4, 181)
        Me.btnVisitBlog.Name = "btnVisitBlog"
        Me.btnVisitBlog.Size = New System.Drawing.Size(126, 24)
        Me.btnVisitBlog.TabIndex = 3
        Me.btnVisitBlog.Text = "Visit our Blog!"
        Me.btnVisitBlog.UseVisualStyleBackColor = False
        Me.btnVisitBlog.Visible = False
        '
        'pnlButtons
        '
        Me.pnlButtons.Controls.Add(Me.btnPurchase)
        Me.pnlButtons.Controls.Add(Me.btnContinue)
        Me.pnlButtons.Location = New System.Drawing.Point(148, 180)
        Me.pnlButtons.Name = "pnlButtons"
        Me.pnlButtons.Size = New System.Drawing.Size(211, 30)
        Me.pnlButtons.TabIndex = 1
        '
        'frmLFA
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 16.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(502, 214)
        Me.ControlBox = False
        Me.Controls.Add(Me.btnVisitBlog)
        Me.Controls.Add(Me.pnlButtons)
        Me.Controls.Add(Me.lblLFAText)
        Me.Font = New System.Drawing.Font("Trebuchet MS", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Margin = New System.Windows.Forms.Padding(4)
        Me.Name = "frmLFA"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "License Flaws Found"
        Me.pnlButtons.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents lblLFAText As System.Windows.Forms.Label
    Friend WithEvents btnPurchase As System.Windows.Forms.Button
    Friend WithEvents btnContinue As System.Windows.Forms.Button
    Friend WithEvents btnVisitBlog As System.Windows.Forms.Button
    Friend WithEvents pnlButtons As System.Windows.Forms.Panel
    Friend WithEvents ToolTipLFA As System.Windows.Forms.ToolTip
End Class
