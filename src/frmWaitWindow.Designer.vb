<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmWaitWindow
	Inherits System.Windows.Forms.Form
	Private components As _
	 System.ComponentModel.IContainer
	Friend WithEvents Label1 As _
	 Label
	Friend WithEvents TextBox1 As _
	 TextBox
	Friend WithEvents TextBox2 As _
	 TextBox
	Friend WithEvents TextBox4 As _
	 TextBox
	Friend WithEvents TextBox3 As _
	 TextBox
	Friend WithEvents TextBox8 As _
	 TextBox
	Friend WithEvents TextBox7 As _
	 TextBox
	Friend WithEvents TextBox6 As _
	 TextBox
	Friend WithEvents TextBox5 As _
	 TextBox
	Friend WithEvents btnSignalCancel As _
	 Button
	Friend WithEvents tmrVisualEffect As _
	 Timer
	<System.Diagnostics.DebuggerNonUserCode> _
	 Protected Overloads Overrides Sub Dispose(ByVal disposing As _
	 Boolean)
		Try 
			If (disposing AndAlso (Not (Me.components) Is Nothing)) Then
				Me.components.Dispose
			End If
		Finally
			MyBase.Dispose(disposing)
		End Try
	End Sub
	<System.Diagnostics.DebuggerStepThrough> _
	 Private Sub InitializeComponent()
		Me.components = New System.ComponentModel.Container
		Me.Label1 = New Label
		Me.TextBox1 = New TextBox
		Me.TextBox2 = New TextBox
		Me.TextBox4 = New TextBox
		Me.TextBox3 = New TextBox
		Me.TextBox8 = New TextBox
		Me.TextBox7 = New TextBox
		Me.TextBox6 = New TextBox
		Me.TextBox5 = New TextBox
		Me.btnSignalCancel = New Button
		Me.tmrVisualEffect = New Timer(Me.components)
		Me.SuspendLayout
		'
		'Label1
		'
		Me.Label1.Font = New Font("Verdana", 9.75!, FontStyle.Bold, GraphicsUnit.Point, CType(0, Byte))
		Me.Label1.ForeColor = Color.SteelBlue
		Me.Label1.Location = New Point(9, 9)
		Me.Label1.Name = "Label1"
		Me.Label1.Size = New Size(410, 23)
		Me.Label1.TabIndex = 0
		Me.Label1.Text = "Please wait ..."
		Me.Label1.TextAlign = ContentAlignment.MiddleCenter
		'
		'TextBox1
		'
		Me.TextBox1.BackColor = SystemColors.Control
		Me.TextBox1.BorderStyle = BorderStyle.FixedSingle
		Me.TextBox1.Location = New Point(24, 37)
		Me.TextBox1.Name = "TextBox1"
		Me.TextBox1.ReadOnly = true
		Me.TextBox1.Size = New Size(42, 20)
		Me.TextBox1.TabIndex = 1
		'
		'TextBox2
		'
		Me.TextBox2.BackColor = SystemColors.Control
		Me.TextBox2.BorderStyle = BorderStyle.FixedSingle
		Me.TextBox2.Location = New Point(72, 37)
		Me.TextBox2.Name = "TextBox2"
		Me.TextBox2.ReadOnly = true
		Me.TextBox2.Size = New Size(42, 20)
		Me.TextBox2.TabIndex = 2
		'
		'TextBox4
		'
		Me.TextBox4.BackColor = SystemColors.Control
		Me.TextBox4.BorderStyle = BorderStyle.FixedSingle
		Me.TextBox4.Location = New Point(169, 37)
		Me.TextBox4.Name = "TextBox4"
		Me.TextBox4.ReadOnly = true
		Me.TextBox4.Size = New Size(42, 20)
		Me.TextBox4.TabIndex = 4
		'
		'TextBox3
		'
		Me.TextBox3.BackColor = SystemColors.Control
		Me.TextBox3.BorderStyle = BorderStyle.FixedSingle
		Me.TextBox3.Location = New Point(121, 37)
		Me.TextBox3.Name = "TextBox3"
		Me.TextBox3.ReadOnly = true
		Me.TextBox3.Size = New Size(42, 20)
		Me.TextBox3.TabIndex = 3
		'
		'TextBox8
		'
		Me.TextBox8.BackColor = SystemColors.Control
		Me.TextBox8.BorderStyle = BorderStyle.FixedSingle
		Me.TextBox8.Location = New Point(363, 37)
		Me.TextBox8.Name = "TextBox8"
		Me.TextBox8.ReadOnly = true
		Me.TextBox8.Size = New Size(42, 20)
		Me.TextBox8.TabIndex = 8
		'
		'TextBox7
		'
		Me.TextBox7.BackColor = SystemColors.Control
		Me.TextBox7.BorderStyle = BorderStyle.FixedSingle
		Me.TextBox7.Location = New Point(315, 37)
		Me.TextBox7.Name = "TextBox7"
		Me.TextBox7.ReadOnly = true
		Me.TextBox7.Size = New Size(42, 20)
		Me.TextBox7.TabIndex = 7
		'
		'TextBox6
		'
		Me.TextBox6.BackColor = SystemColors.Control
		Me.TextBox6.BorderStyle = BorderStyle.FixedSingle
		Me.TextBox6.Location = New Point(266, 37)
		Me.TextBox6.Name = "TextBox6"
		Me.TextBox6.ReadOnly = true
		Me.TextBox6.Size = New Size(42, 20)
		Me.TextBox6.TabIndex = 6
		'
		'TextBox5
		'
		Me.TextBox5.BackColor = SystemColors.Control
		Me.TextBox5.BorderStyle = BorderStyle.FixedSingle
		Me.TextBox5.Location = New Point(218, 37)
		Me.TextBox5.Name = "TextBox5"
		Me.TextBox5.ReadOnly = true
		Me.TextBox5.Size = New Size(42, 20)
		Me.TextBox5.TabIndex = 5
		'
		'btnSignalCancel
		'
		Me.btnSignalCancel.Location = New Point(175, 63)
		Me.btnSignalCancel.Name = "btnSignalCancel"
		Me.btnSignalCancel.Size = New Size(79, 24)
		Me.btnSignalCancel.TabIndex = 9
		Me.btnSignalCancel.Text = "Cancel"
		Me.btnSignalCancel.UseVisualStyleBackColor = true
		Me.btnSignalCancel.Visible = false
		'
		'tmrVisualEffect
		'
		Me.tmrVisualEffect.Enabled = true
		Me.tmrVisualEffect.Interval = 150
		'
		'frmWaitWindow
		'
		Me.AutoScaleDimensions = New SizeF(6!, 13!)
		Me.AutoScaleMode = AutoScaleMode.Font
		Me.ClientSize = New Size(434, 94)
		Me.ControlBox = false
		Me.Controls.Add(Me.btnSignalCancel)
		Me.Controls.Add(Me.TextBox8)
		Me.Controls.Add(Me.TextBox7)
		Me.Controls.Add(Me.TextBox6)
		Me.Controls.Add(Me.TextBox5)
		Me.Controls.Add(Me.TextBox4)
		Me.Controls.Add(Me.TextBox3)
		Me.Controls.Add(Me.TextBox2)
		Me.Controls.Add(Me.TextBox1)
		Me.Controls.Add(Me.Label1)
		Me.ForeColor = Color.FromArgb(CType(CType(64,Byte),Integer), CType(CType(64,Byte),Integer), CType(CType(64,Byte),Integer))
		Me.FormBorderStyle = FormBorderStyle.FixedToolWindow
		Me.Name = "frmWaitWindow"
		Me.StartPosition = FormStartPosition.CenterScreen
		Me.TopMost = true
		Me.ResumeLayout(false)
		Me.PerformLayout
	End Sub
End Class
