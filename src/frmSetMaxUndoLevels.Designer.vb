<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class frmSetMaxUndoLevels
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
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
        Me.NumUpDnMaxUndoLevels = New System.Windows.Forms.NumericUpDown()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.pnlButtons = New System.Windows.Forms.Panel()
        Me.btnSave = New System.Windows.Forms.Button()
        Me.btnCancel = New System.Windows.Forms.Button()
        Me.txtConfirmText = New System.Windows.Forms.TextBox()
        CType(Me.NumUpDnMaxUndoLevels, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlButtons.SuspendLayout()
        Me.SuspendLayout()
        '
        'NumUpDnMaxUndoLevels
        '
        Me.NumUpDnMaxUndoLevels.Font = New System.Drawing.Font(ResourceStringReader.ResolveString(39322593), 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.NumUpDnMaxUndoLevels.Location = New System.Drawing.Point(231, 73)
        Me.NumUpDnMaxUndoLevels.Maximum = New Decimal(New Integer() {10000, 0, 0, 0})
        Me.NumUpDnMaxUndoLevels.Name = ResourceStringReader.ResolveString(39341483)
        Me.NumUpDnMaxUndoLevels.Size = New System.Drawing.Size(61, 22)
        Me.NumUpDnMaxUndoLevels.TabIndex = 1
        Me.NumUpDnMaxUndoLevels.Value = New Decimal(New Integer() {25, 0, 0, 0})
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font(ResourceStringReader.ResolveString(39322229), 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(77, 76)
        Me.Label1.Name = ResourceStringReader.ResolveString(39325499)
        Me.Label1.Size = New System.Drawing.Size(151, 16)
        Me.Label1.TabIndex = 3
        Me.Label1.Text = ResourceStringReader.ResolveString(39341124)
        '
        'pnlButtons
        '
        Me.pnlButtons.Controls.Add(Me.btnSave)
        Me.pnlButtons.Controls.Add(Me.btnCancel)
        Me.pnlButtons.Location = New System.Drawing.Point(84, 111)
        Me.pnlButtons.Name = ResourceStringReader.ResolveString(39325233)
        Me.pnlButtons.Size = New System.Drawing.Size(200, 31)
        Me.pnlButtons.TabIndex = 2
        '
        'btnSave
        '
        Me.btnSave.BackColor = System.Drawing.SystemColors.Control
        Me.btnSave.Font = New System.Drawing.Font(ResourceStringReader.ResolveString(39322425), 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnSave.Location = New System.Drawing.Point(3, 3)
        Me.btnSave.Name = ResourceStringReader.ResolveString(39341150)
        Me.btnSave.Size = New System.Drawing.Size(88, 25)
        Me.btnSave.TabIndex = 1
        Me.btnSave.Tag = String.Empty
        Me.btnSave.Text = ResourceStringReader.ResolveString(39341164)
        Me.btnSave.UseVisualStyleBackColor = True
        '
        'btnCancel
        '
        Me.btnCancel.BackColor = System.Drawing.SystemColors.Control
        Me.btnCancel.Font = New System.Drawing.Font(ResourceStringReader.ResolveString(39322425), 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnCancel.Location = New System.Drawing.Point(109, 3)
        Me.btnCancel.Name = ResourceStringReader.ResolveString(39325740)
        Me.btnCancel.Size = New System.Drawing.Size(88, 25)
        Me.btnCancel.TabIndex = 2
        Me.btnCancel.Tag = String.Empty
        Me.btnCancel.Text = ResourceStringReader.ResolveString(39321796)
        Me.btnCancel.UseVisualStyleBackColor = True
        '
        'txtConfirmText
        '
        Me.txtConfirmText.BackColor = System.Drawing.SystemColors.Control
        Me.txtConfirmText.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txtConfirmText.Font = New System.Drawing.Font(ResourceStringReader.ResolveString(39322229), 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtConfirmText.Location = New System.Drawing.Point(12, 12)
        Me.txtConfirmText.Multiline = True
        Me.txtConfirmText.Name = ResourceStringReader.ResolveString(39321735)
        Me.txtConfirmText.ReadOnly = True
        Me.txtConfirmText.Size = New System.Drawing.Size(351, 57)
        Me.txtConfirmText.TabIndex = 33
        Me.txtConfirmText.Text = ResourceStringReader.ResolveString(39341177)
        '
        'frmSetMaxUndoLevels
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(369, 150)
        Me.ControlBox = False
        Me.Controls.Add(Me.txtConfirmText)
        Me.Controls.Add(Me.pnlButtons)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.NumUpDnMaxUndoLevels)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Name = ResourceStringReader.ResolveString(39341195)
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = ResourceStringReader.ResolveString(39329131)
        CType(Me.NumUpDnMaxUndoLevels, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlButtons.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents NumUpDnMaxUndoLevels As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents pnlButtons As System.Windows.Forms.Panel
    Friend WithEvents btnSave As System.Windows.Forms.Button
    Friend WithEvents btnCancel As System.Windows.Forms.Button
    Friend WithEvents txtConfirmText As System.Windows.Forms.TextBox
End Class
