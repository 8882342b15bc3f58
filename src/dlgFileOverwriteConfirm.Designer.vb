<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class dlgFileOverwriteConfirm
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
        Me.txtTargetFileName = New System.Windows.Forms.TextBox
        Me.tlPnlMultiFileButtons = New System.Windows.Forms.TableLayoutPanel
        Me.btnYesToAll = New System.Windows.Forms.Button
        Me.btnNoToAll = New System.Windows.Forms.Button
        Me.btnYes = New System.Windows.Forms.Button
        Me.btnNo = New System.Windows.Forms.Button
        Me.tlPnlSingleFileButtons = New System.Windows.Forms.TableLayoutPanel
        Me.lblFileToCopy = New System.Windows.Forms.Label
        Me.lblFileToReplace = New System.Windows.Forms.Label
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.lblFileToReplaceDetails = New System.Windows.Forms.Label
        Me.lblFileToCopyDetails = New System.Windows.Forms.Label
        Me.btnMakeCopies = New System.Windows.Forms.Button
        Me.tlPnlMultiFileButtons.SuspendLayout()
        Me.tlPnlSingleFileButtons.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.SuspendLayout()
        '
        'txtTargetFileName
        '
        Me.txtTargetFileName.BackColor = System.Drawing.SystemColors.Control
        Me.txtTargetFileName.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txtTargetFileName.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtTargetFileName.Location = New System.Drawing.Point(5, 6)
        Me.txtTargetFileName.Multiline = True
        Me.txtTargetFileName.Name = "txtTargetFileName"
        Me.txtTargetFileName.ReadOnly = True
        Me.txtTargetFileName.Size = New System.Drawing.Size(454, 18)
        Me.txtTargetFileName.TabIndex = 4
        Me.txtTargetFileName.Text = "The following file already exists in the destination folder:"
        '
        'tlPnlMultiFileButtons
        '
        Me.tlPnlMultiFileButtons.ColumnCount = 2
        Me.tlPnlMultiFileButtons.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle)
        Me.tlPnlMultiFileButtons.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle)
        Me.tlPnlMultiFileButtons.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 23.0!))
        Me.tlPnlMultiFileButtons.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 23.0!))
        Me.tlPnlMultiFileButtons.Controls.Add(Me.btnYesToAll, 0, 0)
        Me.tlPnlMultiFileButtons.Controls.Add(Me.btnNoToAll, 1, 0)
        Me.tlPnlMultiFileButtons.Location = New System.Drawing.Point(191, 103)
        Me.tlPnlMultiFileButtons.Name = "TableLayoutPanel1"
        Me.tlPnlMultiFileButtons.RowCount = 1
        Me.tlPnlMultiFileButtons.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.tlPnlMultiFileButtons.Size = New System.Drawing.Size(171, 38)
        Me.tlPnlMultiFileButtons.TabIndex = 2
        '
        'btnYesToAll
        '
        Me.btnYesToAll.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.btnYesToAll.BackColor = System.Drawing.Color.Silver
        Me.btnYesToAll.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnYesToAll.Location = New System.Drawing.Point(3, 6)
        Me.btnYesToAll.Name = "btnYesToAll"
        Me.btnYesToAll.Size = New System.Drawing.Size(78, 25)
        Me.btnYesToAll.TabIndex = 1
        Me.btnYesToAll.Text = "Yes to All"
        Me.btnYesToAll.UseVisualStyleBackColor = True
        '
        'btnNoToAll
        '
        Me.btnNoToAll.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.btnNoToAll.BackColor = System.Drawing.Color.Silver
        Me.btnNoToAll.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnNoToAll.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnNoToAll.Location = New System.Drawing.Point(88, 6)
        Me.btnNoToAll.Name = "btnNoToAll"
        Me.btnNoToAll.Size = New System.Drawing.Size(78, 25)
        Me.btnNoToAll.TabIndex = 2
        Me.btnNoToAll.Text = "No to All"
        Me.btnNoToAll.UseVisualStyleBackColor = True
        '
        'btnYes
        '
        Me.btnYes.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.btnYes.BackColor = System.Drawing.Color.Silver
        Me.btnYes.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnYes.Location = New System.Drawing.Point(3, 6)
        Me.btnYes.Name = "btnYes"
        Me.btnYes.Size = New System.Drawing.Size(78, 25)
        Me.btnYes.TabIndex = 1
        Me.btnYes.Text = "Replace"
        Me.btnYes.UseVisualStyleBackColor = True
        '
        'btnNo
        '
        Me.btnNo.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.btnNo.BackColor = System.Drawing.Color.Silver
        Me.btnNo.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnNo.Location = New System.Drawing.Point(88, 6)
        Me.btnNo.Name = "btnNo"
        Me.btnNo.Size = New System.Drawing.Size(78, 25)
        Me.btnNo.TabIndex = 2
        Me.btnNo.Text = "Do not Replace"
        Me.btnNo.UseVisualStyleBackColor = True
        '
        'tlPnlSingleFileButtons
        '
        Me.tlPnlSingleFileButtons.ColumnCount = 2
        Me.tlPnlSingleFileButtons.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle)
        Me.tlPnlSingleFileButtons.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle)
        Me.tlPnlSingleFileButtons.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 23.0!))
        Me.tlPnlSingleFileButtons.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 23.0!))
        Me.tlPnlSingleFileButtons.Controls.Add(Me.btnNo, 1, 0)
        Me.tlPnlSingleFileButtons.Controls.Add(Me.btnYes, 0, 0)
        Me.tlPnlSingleFileButtons.Location = New System.Drawing.Point(14, 103)
        Me.tlPnlSingleFileButtons.Name = "tlPnlSingleFileButtons"
        Me.tlPnlSingleFileButtons.RowCount = 1
        Me.tlPnlSingleFileButtons.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.tlPnlSingleFileButtons.Size = New System.Drawing.Size(170, 38)
        Me.tlPnlSingleFileButtons.TabIndex = 1
        '
        'lblFileToCopy
        '
        Me.lblFileToCopy.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblFileToCopy.Location = New System.Drawing.Point(7, 21)
        Me.lblFileToCopy.Name = "lblFileToCopy"
        Me.lblFileToCopy.Size = New System.Drawing.Size(109, 18)
        Me.lblFileToCopy.TabIndex = 10
        Me.lblFileToCopy.Text = "Replace with:"
        '
        'lblFileToReplace
        '
        Me.lblFileToReplace.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblFileToReplace.Location = New System.Drawing.Point(7, 43)
        Me.lblFileToReplace.Name = "lblFileToReplace"
        Me.lblFileToReplace.Size = New System.Drawing.Size(109, 18)
        Me.lblFileToReplace.TabIndex = 11
        Me.lblFileToReplace.Text = "Existing File:"
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.lblFileToReplaceDetails)
        Me.GroupBox1.Controls.Add(Me.lblFileToCopyDetails)
        Me.GroupBox1.Controls.Add(Me.lblFileToCopy)
        Me.GroupBox1.Controls.Add(Me.lblFileToReplace)
        Me.GroupBox1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox1.Location = New System.Drawing.Point(4, 25)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(455, 70)
        Me.GroupBox1.TabIndex = 12
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "File Details:"
        '
        'lblFileToReplaceDetails
        '
        Me.lblFileToReplaceDetails.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblFileToReplaceDetails.Location = New System.Drawing.Point(122, 43)
        Me.lblFileToReplaceDetails.Name = "lblFileToReplaceDetails"
        Me.lblFileToReplaceDetails.Size = New System.Drawing.Size(326, 18)
        Me.lblFileToReplaceDetails.TabIndex = 13
        Me.lblFileToReplaceDetails.Text = "1,234 KB  Dec 12 2007  09:22:45 PM"
        '
        'lblFileToCopyDetails
        '
        Me.lblFileToCopyDetails.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblFileToCopyDetails.Location = New System.Drawing.Point(122, 19)
        Me.lblFileToCopyDetails.Name = "lblFileToCopyDetails"
        Me.lblFileToCopyDetails.Size = New System.Drawing.Size(326, 18)
        Me.lblFileToCopyDetails.TabIndex = 12
        Me.lblFileToCopyDetails.Text = "1,234 KB  Dec 12 2007  09:22:45 PM"
        '
        'btnMakeCopies
        '
        Me.btnMakeCopies.BackColor = System.Drawing.Color.Silver
        Me.btnMakeCopies.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnMakeCopies.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnMakeCopies.Location = New System.Drawing.Point(367, 110)
        Me.btnMakeCopies.Name = "btnMakeCopies"
        Me.btnMakeCopies.Size = New System.Drawing.Size(90, 25)
        Me.btnMakeCopies.TabIndex = 3
        Me.btnMakeCopies.Text = "Make Copy"
        Me.btnMakeCopies.UseVisualStyleBackColor = True
        '
        'dlgFileOverwriteConfirm
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(464, 145)
        Me.ControlBox = False
        Me.Controls.Add(Me.btnMakeCopies)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.tlPnlMultiFileButtons)
        Me.Controls.Add(Me.txtTargetFileName)
        Me.Controls.Add(Me.tlPnlSingleFileButtons)
        Me.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.Name = "dlgFileOverwriteConfirm"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "File Already Exists"
        Me.TopMost = True
        Me.tlPnlMultiFileButtons.ResumeLayout(False)
        Me.tlPnlSingleFileButtons.ResumeLayout(False)
        Me.GroupBox1.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents txtTargetFileName As System.Windows.Forms.TextBox
    Friend WithEvents tlPnlMultiFileButtons As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents btnYesToAll As System.Windows.Forms.Button
    Friend WithEvents btnNoToAll As System.Windows.Forms.Button
    Friend WithEvents btnYes As System.Windows.Forms.Button
    Friend WithEvents btnNo As System.Windows.Forms.Button
    Friend WithEvents tlPnlSingleFileButtons As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents lblFileToCopy As System.Windows.Forms.Label
    Friend WithEvents lblFileToReplace As System.Windows.Forms.Label
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents lblFileToReplaceDetails As System.Windows.Forms.Label
    Friend WithEvents lblFileToCopyDetails As System.Windows.Forms.Label
    Friend WithEvents btnMakeCopies As System.Windows.Forms.Button
End Class
