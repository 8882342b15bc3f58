<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmCustomStringReplace
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    Friend WithEvents ValueToReplaceLabel As System.Windows.Forms.Label
    Friend WithEvents ReplaceWithLabel As System.Windows.Forms.Label
    Friend WithEvents ButtonsPanel As System.Windows.Forms.Panel
    Friend WithEvents ReplaceButton As System.Windows.Forms.Button
    Friend Shadows WithEvents CancelButton As System.Windows.Forms.Button
    Friend WithEvents ValueToReplaceTextBox As System.Windows.Forms.TextBox
    Friend WithEvents ReplaceWithTextBox As System.Windows.Forms.TextBox
    Friend WithEvents PasteReplaceWithButton As System.Windows.Forms.Button
    Friend WithEvents PasteValueToReplaceButton As System.Windows.Forms.Button
    Friend WithEvents ReplaceGroupBox As System.Windows.Forms.GroupBox
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.ValueToReplaceLabel = New System.Windows.Forms.Label
        Me.ReplaceWithLabel = New System.Windows.Forms.Label
        Me.ButtonsPanel = New System.Windows.Forms.Panel
        Me.ReplaceButton = New System.Windows.Forms.Button
        Me.CancelButton = New System.Windows.Forms.Button
        Me.ValueToReplaceTextBox = New System.Windows.Forms.TextBox
        Me.ReplaceWithTextBox = New System.Windows.Forms.TextBox
        Me.PasteReplaceWithButton = New System.Windows.Forms.Button
        Me.PasteValueToReplaceButton = New System.Windows.Forms.Button
        Me.ReplaceGroupBox = New System.Windows.Forms.GroupBox
        Me.ButtonsPanel.SuspendLayout()
        Me.ReplaceGroupBox.SuspendLayout()
        Me.SuspendLayout()
        '
        'ValueToReplaceLabel
        '
        Me.ValueToReplaceLabel.AutoSize = True
        Me.ValueToReplaceLabel.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ValueToReplaceLabel.Location = New System.Drawing.Point(5, 16)
        Me.ValueToReplaceLabel.Name = "Label2"
        Me.ValueToReplaceLabel.Size = New System.Drawing.Size(71, 16)
        Me.ValueToReplaceLabel.TabIndex = 97
        Me.ValueToReplaceLabel.Text = "Replace this"
        '
        'ReplaceWithLabel
        '
        Me.ReplaceWithLabel.AutoSize = True
        Me.ReplaceWithLabel.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ReplaceWithLabel.Location = New System.Drawing.Point(5, 66)
        Me.ReplaceWithLabel.Name = "Label1"
        Me.ReplaceWithLabel.Size = New System.Drawing.Size(42, 16)
        Me.ReplaceWithLabel.TabIndex = 96
        Me.ReplaceWithLabel.Text = "With"
        '
        'ButtonsPanel
        '
        Me.ButtonsPanel.Controls.Add(Me.ReplaceButton)
        Me.ButtonsPanel.Controls.Add(Me.CancelButton)
        Me.ButtonsPanel.Location = New System.Drawing.Point(136, 132)
        Me.ButtonsPanel.Name = "pnlButtons"
        Me.ButtonsPanel.Size = New System.Drawing.Size(200, 31)
        Me.ButtonsPanel.TabIndex = 3
        '
        'ReplaceButton
        '
        Me.ReplaceButton.BackColor = System.Drawing.SystemColors.Control
        Me.ReplaceButton.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ReplaceButton.Location = New System.Drawing.Point(3, 3)
        Me.ReplaceButton.Name = "btnReplace"
        Me.ReplaceButton.Size = New System.Drawing.Size(88, 25)
        Me.ReplaceButton.TabIndex = 1
        Me.ReplaceButton.Tag = ""
        Me.ReplaceButton.Text = "Replace"
        Me.ReplaceButton.UseVisualStyleBackColor = True
        '
        'CancelButton
        '
        Me.CancelButton.BackColor = System.Drawing.SystemColors.Control
        Me.CancelButton.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CancelButton.Location = New System.Drawing.Point(109, 3)
        Me.CancelButton.Name = "btnCancel"
        Me.CancelButton.Size = New System.Drawing.Size(88, 25)
        Me.CancelButton.TabIndex = 2
        Me.CancelButton.Tag = ""
        Me.CancelButton.Text = "Cancel"
        Me.CancelButton.UseVisualStyleBackColor = True
        '
        'ValueToReplaceTextBox
        '
        Me.ValueToReplaceTextBox.BackColor = System.Drawing.Color.LightSteelBlue
        Me.ValueToReplaceTextBox.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ValueToReplaceTextBox.Location = New System.Drawing.Point(5, 35)
        Me.ValueToReplaceTextBox.Name = "txtValueToReplace"
        Me.ValueToReplaceTextBox.Size = New System.Drawing.Size(391, 22)
        Me.ValueToReplaceTextBox.TabIndex = 1
        '
        'ReplaceWithTextBox
        '
        Me.ReplaceWithTextBox.BackColor = System.Drawing.Color.LightSteelBlue
        Me.ReplaceWithTextBox.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ReplaceWithTextBox.Location = New System.Drawing.Point(5, 85)
        Me.ReplaceWithTextBox.Name = "txtReplaceWith"
        Me.ReplaceWithTextBox.Size = New System.Drawing.Size(391, 22)
        Me.ReplaceWithTextBox.TabIndex = 2
        Me.ReplaceWithTextBox.Text = "<Empty>"
        '
        'PasteReplaceWithButton
        '
        Me.PasteReplaceWithButton.BackColor = System.Drawing.SystemColors.Control
        Me.PasteReplaceWithButton.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.PasteReplaceWithButton.Location = New System.Drawing.Point(399, 83)
        Me.PasteReplaceWithButton.Name = "btnReplaceWithPaste"
        Me.PasteReplaceWithButton.Size = New System.Drawing.Size(56, 25)
        Me.PasteReplaceWithButton.TabIndex = 5
        Me.PasteReplaceWithButton.Tag = ""
        Me.PasteReplaceWithButton.Text = "Paste"
        Me.PasteReplaceWithButton.UseVisualStyleBackColor = True
        '
        'PasteValueToReplaceButton
        '
        Me.PasteValueToReplaceButton.BackColor = System.Drawing.SystemColors.Control
        Me.PasteValueToReplaceButton.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.PasteValueToReplaceButton.Location = New System.Drawing.Point(399, 33)
        Me.PasteValueToReplaceButton.Name = "tnReplaceValuePaste"
        Me.PasteValueToReplaceButton.Size = New System.Drawing.Size(56, 25)
        Me.PasteValueToReplaceButton.TabIndex = 4
        Me.PasteValueToReplaceButton.Tag = ""
        Me.PasteValueToReplaceButton.Text = "Paste"
        Me.PasteValueToReplaceButton.UseVisualStyleBackColor = True
        '
        'ReplaceGroupBox
        '
        Me.ReplaceGroupBox.Controls.Add(Me.ValueToReplaceLabel)
        Me.ReplaceGroupBox.Controls.Add(Me.ReplaceWithLabel)
        Me.ReplaceGroupBox.Controls.Add(Me.PasteValueToReplaceButton)
        Me.ReplaceGroupBox.Controls.Add(Me.ValueToReplaceTextBox)
        Me.ReplaceGroupBox.Controls.Add(Me.PasteReplaceWithButton)
        Me.ReplaceGroupBox.Controls.Add(Me.ReplaceWithTextBox)
        Me.ReplaceGroupBox.Location = New System.Drawing.Point(5, 6)
        Me.ReplaceGroupBox.Name = "GroupBox2"
        Me.ReplaceGroupBox.Size = New System.Drawing.Size(465, 118)
        Me.ReplaceGroupBox.TabIndex = 1
        Me.ReplaceGroupBox.TabStop = False
        '
        'frmCustomStringReplace
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(475, 173)
        Me.ControlBox = False
        Me.Controls.Add(Me.ReplaceGroupBox)
        Me.Controls.Add(Me.ButtonsPanel)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.KeyPreview = True
        Me.Name = "frmCustomStringReplace"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Replace String"
        Me.TopMost = True
        Me.ButtonsPanel.ResumeLayout(False)
        Me.ReplaceGroupBox.ResumeLayout(False)
        Me.ReplaceGroupBox.PerformLayout()
        Me.ResumeLayout(False)

    End Sub

End Class
