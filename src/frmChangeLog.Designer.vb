Imports System
Imports System.Collections.Generic
Imports System.Windows.Forms

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmChangeLog
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso Not components Is Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.pnlButtons = New System.Windows.Forms.Panel
        Me.btnContinue = New System.Windows.Forms.Button
        Me.txtRevisionText = New System.Windows.Forms.TextBox
        Me.pnlButtons.SuspendLayout()
        Me.SuspendLayout()
        '
        'pnlButtons
        '
        Me.pnlButtons.Controls.Add(Me.btnContinue)
        Me.pnlButtons.Location = New System.Drawing.Point(266, 363)
        Me.pnlButtons.Name = "pnlButtons"
        Me.pnlButtons.Size = New System.Drawing.Size(163, 28)
        Me.pnlButtons.TabIndex = 5
        '
        'btnContinue
        '
        Me.btnContinue.BackColor = System.Drawing.SystemColors.Control
        Me.btnContinue.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnContinue.Location = New System.Drawing.Point(5, 2)
        Me.btnContinue.Name = "btnContinue"
        Me.btnContinue.Size = New System.Drawing.Size(153, 24)
        Me.btnContinue.TabIndex = 3
        Me.btnContinue.Text = "&Close"
        Me.btnContinue.UseVisualStyleBackColor = True
        '
        'txtRevisionText
        '
        Me.txtRevisionText.BackColor = System.Drawing.Color.LightSteelBlue
        Me.txtRevisionText.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtRevisionText.Location = New System.Drawing.Point(4, 4)
        Me.txtRevisionText.Multiline = True
        Me.txtRevisionText.Name = "txtRevisionText"
        Me.txtRevisionText.ReadOnly = True
        Me.txtRevisionText.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtRevisionText.Size = New System.Drawing.Size(675, 358)
        Me.txtRevisionText.TabIndex = 7
        Me.txtRevisionText.Text = ResourceStringReader.ResolveString(39326015)
        '
        'frmChangeLog
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(678, 391)
        Me.ControlBox = False
        Me.Controls.Add(Me.txtRevisionText)
        Me.Controls.Add(Me.pnlButtons)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Name = "frmChangeLog"
        Me.ShowIcon = False
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "All Revisions"
        Me.pnlButtons.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents pnlButtons As System.Windows.Forms.Panel
    Friend WithEvents btnContinue As System.Windows.Forms.Button
    Friend WithEvents txtRevisionText As System.Windows.Forms.TextBox
End Class
