<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmRenameFile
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
        Me.pnlButtons = New System.Windows.Forms.Panel
        Me.btnGo = New System.Windows.Forms.Button
        Me.btnCancel = New System.Windows.Forms.Button
        Me.lblNewFileName = New System.Windows.Forms.Label
        Me.txtNewFilename = New System.Windows.Forms.TextBox
        Me.Label6 = New System.Windows.Forms.Label
        Me.txtSeparator = New System.Windows.Forms.TextBox
        Me.txtNumberStep = New System.Windows.Forms.TextBox
        Me.txtDigitMask = New System.Windows.Forms.TextBox
        Me.Label2 = New System.Windows.Forms.Label
        Me.Label4 = New System.Windows.Forms.Label
        Me.radPrefixMask = New System.Windows.Forms.RadioButton
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.radAppendMask = New System.Windows.Forms.RadioButton
        Me.btnPaste = New System.Windows.Forms.Button
        Me.btnUseParentFolderName = New System.Windows.Forms.Button
        Me.pnlButtons.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.SuspendLayout()
        '
        'pnlButtons
        '
        Me.pnlButtons.Controls.Add(Me.btnGo)
        Me.pnlButtons.Controls.Add(Me.btnCancel)
        Me.pnlButtons.Location = New System.Drawing.Point(166, 87)
        Me.pnlButtons.Name = "pnlButtons"
        Me.pnlButtons.Size = New System.Drawing.Size(200, 31)
        Me.pnlButtons.TabIndex = 6
        '
        'btnGo
        '
        Me.btnGo.BackColor = System.Drawing.SystemColors.Control
        Me.btnGo.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnGo.Location = New System.Drawing.Point(3, 3)
        Me.btnGo.Name = "btnGo"
        Me.btnGo.Size = New System.Drawing.Size(88, 25)
        Me.btnGo.TabIndex = 1
        Me.btnGo.Tag = ""
        Me.btnGo.Text = "Rename"
        Me.btnGo.UseVisualStyleBackColor = True
        '
        'btnCancel
        '
        Me.btnCancel.BackColor = System.Drawing.SystemColors.Control
        Me.btnCancel.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnCancel.Location = New System.Drawing.Point(109, 3)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(88, 25)
        Me.btnCancel.TabIndex = 2
        Me.btnCancel.Tag = ""
        Me.btnCancel.Text = "Cancel"
        Me.btnCancel.UseVisualStyleBackColor = True
        '
        'lblNewFileName
        '
        Me.lblNewFileName.AutoSize = True
        Me.lblNewFileName.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblNewFileName.Location = New System.Drawing.Point(4, 14)
        Me.lblNewFileName.Name = "lblNewFileName"
        Me.lblNewFileName.Size = New System.Drawing.Size(70, 16)
        Me.lblNewFileName.TabIndex = 30
        Me.lblNewFileName.Text = "New Name:"
        '
        'txtNewFilename
        '
        Me.txtNewFilename.BackColor = System.Drawing.Color.LightSteelBlue
        Me.txtNewFilename.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtNewFilename.Location = New System.Drawing.Point(77, 12)
        Me.txtNewFilename.Name = "txtNewFilename"
        Me.txtNewFilename.Size = New System.Drawing.Size(261, 22)
        Me.txtNewFilename.TabIndex = 1
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.Location = New System.Drawing.Point(301, 21)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(61, 15)
        Me.Label6.TabIndex = 39
        Me.Label6.Text = "Step Size:"
        '
        'txtSeparator
        '
        Me.txtSeparator.BackColor = System.Drawing.Color.LightSteelBlue
        Me.txtSeparator.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtSeparator.Location = New System.Drawing.Point(365, 19)
        Me.txtSeparator.Name = "txtSeparator"
        Me.txtSeparator.Size = New System.Drawing.Size(28, 21)
        Me.txtSeparator.TabIndex = 5
        Me.txtSeparator.Text = "-"
        Me.txtSeparator.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtNumberStep
        '
        Me.txtNumberStep.BackColor = System.Drawing.Color.LightSteelBlue
        Me.txtNumberStep.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtNumberStep.Location = New System.Drawing.Point(435, 19)
        Me.txtNumberStep.Name = "txtNumberStep"
        Me.txtNumberStep.Size = New System.Drawing.Size(36, 21)
        Me.txtNumberStep.TabIndex = 6
        Me.txtNumberStep.Text = "1"
        '
        'txtDigitMask
        '
        Me.txtDigitMask.BackColor = System.Drawing.Color.LightSteelBlue
        Me.txtDigitMask.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtDigitMask.Location = New System.Drawing.Point(190, 19)
        Me.txtDigitMask.Name = "txtDigitMask"
        Me.txtDigitMask.Size = New System.Drawing.Size(99, 21)
        Me.txtDigitMask.TabIndex = 4
        Me.txtDigitMask.Text = "00000000"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(150, 21)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(37, 15)
        Me.Label2.TabIndex = 36
        Me.Label2.Text = "Mask:"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.Location = New System.Drawing.Point(400, 21)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(32, 15)
        Me.Label4.TabIndex = 40
        Me.Label4.Text = "Sep:"
        '
        'radPrefixMask
        '
        Me.radPrefixMask.AutoSize = True
        Me.radPrefixMask.Checked = True
        Me.radPrefixMask.Location = New System.Drawing.Point(8, 19)
        Me.radPrefixMask.Name = "radPrefixMask"
        Me.radPrefixMask.Size = New System.Drawing.Size(56, 19)
        Me.radPrefixMask.TabIndex = 2
        Me.radPrefixMask.TabStop = True
        Me.radPrefixMask.Text = "Prefix:"
        Me.radPrefixMask.UseVisualStyleBackColor = True
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.radAppendMask)
        Me.GroupBox1.Controls.Add(Me.Label4)
        Me.GroupBox1.Controls.Add(Me.radPrefixMask)
        Me.GroupBox1.Controls.Add(Me.txtNumberStep)
        Me.GroupBox1.Controls.Add(Me.Label6)
        Me.GroupBox1.Controls.Add(Me.txtDigitMask)
        Me.GroupBox1.Controls.Add(Me.txtSeparator)
        Me.GroupBox1.Controls.Add(Me.Label2)
        Me.GroupBox1.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox1.Location = New System.Drawing.Point(3, 36)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(527, 47)
        Me.GroupBox1.TabIndex = 42
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Numbering"
        '
        'radAppendMask
        '
        Me.radAppendMask.AutoSize = True
        Me.radAppendMask.Location = New System.Drawing.Point(69, 19)
        Me.radAppendMask.Name = "radAppendMask"
        Me.radAppendMask.Size = New System.Drawing.Size(67, 19)
        Me.radAppendMask.TabIndex = 3
        Me.radAppendMask.Text = "Append:"
        Me.radAppendMask.UseVisualStyleBackColor = True
        '
        'btnPaste
        '
        Me.btnPaste.BackColor = System.Drawing.SystemColors.Control
        Me.btnPaste.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnPaste.Location = New System.Drawing.Point(473, 10)
        Me.btnPaste.Name = "btnPaste"
        Me.btnPaste.Size = New System.Drawing.Size(56, 25)
        Me.btnPaste.TabIndex = 8
        Me.btnPaste.Tag = ""
        Me.btnPaste.Text = "Paste"
        Me.btnPaste.UseVisualStyleBackColor = True
        '
        'btnUseParentFolderName
        '
        Me.btnUseParentFolderName.BackColor = System.Drawing.SystemColors.Control
        Me.btnUseParentFolderName.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnUseParentFolderName.Location = New System.Drawing.Point(344, 10)
        Me.btnUseParentFolderName.Name = "btnUseParentFolderName"
        Me.btnUseParentFolderName.Size = New System.Drawing.Size(123, 25)
        Me.btnUseParentFolderName.TabIndex = 7
        Me.btnUseParentFolderName.Tag = ""
        Me.btnUseParentFolderName.Text = "Use Parent Folder"
        Me.btnUseParentFolderName.UseVisualStyleBackColor = True
        '
        'frmRenameFile
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(533, 121)
        Me.ControlBox = False
        Me.Controls.Add(Me.btnUseParentFolderName)
        Me.Controls.Add(Me.btnPaste)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.pnlButtons)
        Me.Controls.Add(Me.lblNewFileName)
        Me.Controls.Add(Me.txtNewFilename)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.KeyPreview = True
        Me.Name = "frmRenameFile"
        Me.ShowInTaskbar = False
        Me.Text = "Rename File..."
        Me.TopMost = True
        Me.pnlButtons.ResumeLayout(False)
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents pnlButtons As System.Windows.Forms.Panel
    Friend WithEvents btnGo As System.Windows.Forms.Button
    Friend WithEvents btnCancel As System.Windows.Forms.Button
    Friend WithEvents lblNewFileName As System.Windows.Forms.Label
    Friend WithEvents txtNewFilename As System.Windows.Forms.TextBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents txtSeparator As System.Windows.Forms.TextBox
    Friend WithEvents txtNumberStep As System.Windows.Forms.TextBox
    Friend WithEvents txtDigitMask As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents radPrefixMask As System.Windows.Forms.RadioButton
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents radAppendMask As System.Windows.Forms.RadioButton
    Friend WithEvents btnPaste As System.Windows.Forms.Button
    Friend WithEvents btnUseParentFolderName As System.Windows.Forms.Button

End Class
