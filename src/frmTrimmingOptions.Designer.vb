<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmTrimmingOptions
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
        Me.btnReplace = New System.Windows.Forms.Button()
        Me.pnlButtons = New System.Windows.Forms.Panel()
        Me.btnCancel = New System.Windows.Forms.Button()
        Me.chkReplaceSquareBrackets = New System.Windows.Forms.CheckBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.chkReplaceRoundBrackets = New System.Windows.Forms.CheckBox()
        Me.chkReplaceDashes = New System.Windows.Forms.CheckBox()
        Me.txtReplaceUnderscoreQty = New System.Windows.Forms.TextBox()
        Me.chkReplaceUnderscores = New System.Windows.Forms.CheckBox()
        Me.txtReplaceSpaceQty = New System.Windows.Forms.TextBox()
        Me.chkReplaceSpaces = New System.Windows.Forms.CheckBox()
        Me.chkReplaceSharpChar = New System.Windows.Forms.CheckBox()
        Me.chkReplaceCurlyBraces = New System.Windows.Forms.CheckBox()
        Me.chkReplacePercentTwenty = New System.Windows.Forms.CheckBox()
        Me.txtReplaceDashQty = New System.Windows.Forms.TextBox()
        Me.txtReplaceDashWith = New System.Windows.Forms.TextBox()
        Me.txtReplaceUnderscoreWith = New System.Windows.Forms.TextBox()
        Me.txtReplaceSpaceWith = New System.Windows.Forms.TextBox()
        Me.txtReplaceSquareBracketsWith = New System.Windows.Forms.TextBox()
        Me.txtReplaceRoundBracketsWith = New System.Windows.Forms.TextBox()
        Me.txtReplaceCurlyBracesWith = New System.Windows.Forms.TextBox()
        Me.txtReplaceSharpCharWith = New System.Windows.Forms.TextBox()
        Me.txtReplacePercentTwentyWith = New System.Windows.Forms.TextBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.pnlButtons.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.SuspendLayout()
        '
        'btnReplace
        '
        Me.btnReplace.BackColor = System.Drawing.SystemColors.Control
        Me.btnReplace.Font = New System.Drawing.Font(ResourceStringReader.ResolveString(39322425), 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnReplace.Location = New System.Drawing.Point(3, 3)
        Me.btnReplace.Name = ResourceStringReader.ResolveString(39325711)
        Me.btnReplace.Size = New System.Drawing.Size(88, 25)
        Me.btnReplace.TabIndex = 25
        Me.btnReplace.Tag = ""
        Me.btnReplace.Text = ResourceStringReader.ResolveString(39325726)
        Me.btnReplace.UseVisualStyleBackColor = True
        '
        'pnlButtons
        '
        Me.pnlButtons.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.pnlButtons.Controls.Add(Me.btnReplace)
        Me.pnlButtons.Controls.Add(Me.btnCancel)
        Me.pnlButtons.Location = New System.Drawing.Point(24, 294)
        Me.pnlButtons.Name = ResourceStringReader.ResolveString(39325233)
        Me.pnlButtons.Size = New System.Drawing.Size(200, 31)
        Me.pnlButtons.TabIndex = 24
        '
        'btnCancel
        '
        Me.btnCancel.BackColor = System.Drawing.SystemColors.Control
        Me.btnCancel.Font = New System.Drawing.Font(ResourceStringReader.ResolveString(39322425), 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnCancel.Location = New System.Drawing.Point(109, 3)
        Me.btnCancel.Name = ResourceStringReader.ResolveString(39325740)
        Me.btnCancel.Size = New System.Drawing.Size(88, 25)
        Me.btnCancel.TabIndex = 26
        Me.btnCancel.Tag = ""
        Me.btnCancel.Text = ResourceStringReader.ResolveString(39321796)
        Me.btnCancel.UseVisualStyleBackColor = True
        '
        'chkReplaceSquareBrackets
        '
        Me.chkReplaceSquareBrackets.AutoSize = True
        Me.chkReplaceSquareBrackets.Font = New System.Drawing.Font(ResourceStringReader.ResolveString(39322593), 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkReplaceSquareBrackets.Location = New System.Drawing.Point(10, 38)
        Me.chkReplaceSquareBrackets.Name = ResourceStringReader.ResolveString(39341231)
        Me.chkReplaceSquareBrackets.Size = New System.Drawing.Size(41, 20)
        Me.chkReplaceSquareBrackets.TabIndex = 5
        Me.chkReplaceSquareBrackets.Text = ResourceStringReader.ResolveString(39340876)
        Me.chkReplaceSquareBrackets.UseVisualStyleBackColor = True
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font(ResourceStringReader.ResolveString(39322593), 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(88, 17)
        Me.Label1.Name = ResourceStringReader.ResolveString(39325499)
        Me.Label1.Size = New System.Drawing.Size(42, 16)
        Me.Label1.TabIndex = 37
        Me.Label1.Text = ResourceStringReader.ResolveString(39325699)
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font(ResourceStringReader.ResolveString(39322593), 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(5, 16)
        Me.Label2.Name = ResourceStringReader.ResolveString(39325799)
        Me.Label2.Size = New System.Drawing.Size(71, 16)
        Me.Label2.TabIndex = 38
        Me.Label2.Text = ResourceStringReader.ResolveString(39325810)
        '
        'chkReplaceRoundBrackets
        '
        Me.chkReplaceRoundBrackets.AutoSize = True
        Me.chkReplaceRoundBrackets.Font = New System.Drawing.Font(ResourceStringReader.ResolveString(39322593), 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkReplaceRoundBrackets.Location = New System.Drawing.Point(10, 66)
        Me.chkReplaceRoundBrackets.Name = ResourceStringReader.ResolveString(39340889)
        Me.chkReplaceRoundBrackets.Size = New System.Drawing.Size(41, 20)
        Me.chkReplaceRoundBrackets.TabIndex = 7
        Me.chkReplaceRoundBrackets.Text = ResourceStringReader.ResolveString(39340919)
        Me.chkReplaceRoundBrackets.UseVisualStyleBackColor = True
        '
        'chkReplaceDashes
        '
        Me.chkReplaceDashes.AutoSize = True
        Me.chkReplaceDashes.Font = New System.Drawing.Font(ResourceStringReader.ResolveString(39322593), 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkReplaceDashes.Location = New System.Drawing.Point(10, 204)
        Me.chkReplaceDashes.Name = ResourceStringReader.ResolveString(39340800)
        Me.chkReplaceDashes.Size = New System.Drawing.Size(92, 20)
        Me.chkReplaceDashes.TabIndex = 15
        Me.chkReplaceDashes.Text = ResourceStringReader.ResolveString(39340825)
        Me.chkReplaceDashes.UseVisualStyleBackColor = True
        '
        'txtReplaceUnderscoreQty
        '
        Me.txtReplaceUnderscoreQty.BackColor = System.Drawing.Color.LightSteelBlue
        Me.txtReplaceUnderscoreQty.Enabled = False
        Me.txtReplaceUnderscoreQty.Font = New System.Drawing.Font(ResourceStringReader.ResolveString(39322593), 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtReplaceUnderscoreQty.Location = New System.Drawing.Point(139, 228)
        Me.txtReplaceUnderscoreQty.Name = ResourceStringReader.ResolveString(39340840)
        Me.txtReplaceUnderscoreQty.Size = New System.Drawing.Size(35, 22)
        Me.txtReplaceUnderscoreQty.TabIndex = 19
        Me.txtReplaceUnderscoreQty.Text = ResourceStringReader.ResolveString(39337979)
        '
        'chkReplaceUnderscores
        '
        Me.chkReplaceUnderscores.AutoSize = True
        Me.chkReplaceUnderscores.Font = New System.Drawing.Font(ResourceStringReader.ResolveString(39322593), 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkReplaceUnderscores.Location = New System.Drawing.Point(10, 228)
        Me.chkReplaceUnderscores.Name = ResourceStringReader.ResolveString(39340998)
        Me.chkReplaceUnderscores.Size = New System.Drawing.Size(123, 20)
        Me.chkReplaceUnderscores.TabIndex = 18
        Me.chkReplaceUnderscores.Text = ResourceStringReader.ResolveString(39341026)
        Me.chkReplaceUnderscores.UseVisualStyleBackColor = True
        '
        'txtReplaceSpaceQty
        '
        Me.txtReplaceSpaceQty.BackColor = System.Drawing.Color.LightSteelBlue
        Me.txtReplaceSpaceQty.Enabled = False
        Me.txtReplaceSpaceQty.Font = New System.Drawing.Font(ResourceStringReader.ResolveString(39322593), 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtReplaceSpaceQty.Location = New System.Drawing.Point(139, 254)
        Me.txtReplaceSpaceQty.Name = ResourceStringReader.ResolveString(39341048)
        Me.txtReplaceSpaceQty.Size = New System.Drawing.Size(35, 22)
        Me.txtReplaceSpaceQty.TabIndex = 22
        Me.txtReplaceSpaceQty.Text = ResourceStringReader.ResolveString(39327092)
        '
        'chkReplaceSpaces
        '
        Me.chkReplaceSpaces.AutoSize = True
        Me.chkReplaceSpaces.Font = New System.Drawing.Font(ResourceStringReader.ResolveString(39322593), 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkReplaceSpaces.Location = New System.Drawing.Point(10, 254)
        Me.chkReplaceSpaces.Name = ResourceStringReader.ResolveString(39340947)
        Me.chkReplaceSpaces.Size = New System.Drawing.Size(92, 20)
        Me.chkReplaceSpaces.TabIndex = 21
        Me.chkReplaceSpaces.Text = ResourceStringReader.ResolveString(39340968)
        Me.chkReplaceSpaces.UseVisualStyleBackColor = True
        '
        'chkReplaceSharpChar
        '
        Me.chkReplaceSharpChar.AutoSize = True
        Me.chkReplaceSharpChar.Font = New System.Drawing.Font(ResourceStringReader.ResolveString(39322593), 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkReplaceSharpChar.Location = New System.Drawing.Point(10, 122)
        Me.chkReplaceSharpChar.Name = ResourceStringReader.ResolveString(39340987)
        Me.chkReplaceSharpChar.Size = New System.Drawing.Size(34, 20)
        Me.chkReplaceSharpChar.TabIndex = 11
        Me.chkReplaceSharpChar.Text = ResourceStringReader.ResolveString(39337755)
        Me.chkReplaceSharpChar.UseVisualStyleBackColor = True
        '
        'chkReplaceCurlyBraces
        '
        Me.chkReplaceCurlyBraces.AutoSize = True
        Me.chkReplaceCurlyBraces.Font = New System.Drawing.Font(ResourceStringReader.ResolveString(39322593), 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkReplaceCurlyBraces.Location = New System.Drawing.Point(10, 94)
        Me.chkReplaceCurlyBraces.Name = ResourceStringReader.ResolveString(39340629)
        Me.chkReplaceCurlyBraces.Size = New System.Drawing.Size(43, 20)
        Me.chkReplaceCurlyBraces.TabIndex = 9
        Me.chkReplaceCurlyBraces.Text = ResourceStringReader.ResolveString(39340657)
        Me.chkReplaceCurlyBraces.UseVisualStyleBackColor = True
        '
        'chkReplacePercentTwenty
        '
        Me.chkReplacePercentTwenty.AutoSize = True
        Me.chkReplacePercentTwenty.Font = New System.Drawing.Font(ResourceStringReader.ResolveString(39322593), 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkReplacePercentTwenty.Location = New System.Drawing.Point(10, 150)
        Me.chkReplacePercentTwenty.Name = ResourceStringReader.ResolveString(39340666)
        Me.chkReplacePercentTwenty.Size = New System.Drawing.Size(53, 20)
        Me.chkReplacePercentTwenty.TabIndex = 13
        Me.chkReplacePercentTwenty.Text = ResourceStringReader.ResolveString(39341221)
        Me.chkReplacePercentTwenty.UseVisualStyleBackColor = True
        '
        'txtReplaceDashQty
        '
        Me.txtReplaceDashQty.BackColor = System.Drawing.Color.LightSteelBlue
        Me.txtReplaceDashQty.Enabled = False
        Me.txtReplaceDashQty.Font = New System.Drawing.Font(ResourceStringReader.ResolveString(39322593), 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtReplaceDashQty.Location = New System.Drawing.Point(139, 202)
        Me.txtReplaceDashQty.Name = ResourceStringReader.ResolveString(39340568)
        Me.txtReplaceDashQty.Size = New System.Drawing.Size(35, 22)
        Me.txtReplaceDashQty.TabIndex = 16
        Me.txtReplaceDashQty.Text = ResourceStringReader.ResolveString(39327149)
        '
        'txtReplaceDashWith
        '
        Me.txtReplaceDashWith.BackColor = System.Drawing.Color.LightSteelBlue
        Me.txtReplaceDashWith.Enabled = False
        Me.txtReplaceDashWith.Font = New System.Drawing.Font(ResourceStringReader.ResolveString(39322593), 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtReplaceDashWith.Location = New System.Drawing.Point(186, 202)
        Me.txtReplaceDashWith.Name = ResourceStringReader.ResolveString(39340592)
        Me.txtReplaceDashWith.Size = New System.Drawing.Size(52, 22)
        Me.txtReplaceDashWith.TabIndex = 17
        Me.txtReplaceDashWith.Text = ResourceStringReader.ResolveString(39325931)
        '
        'txtReplaceUnderscoreWith
        '
        Me.txtReplaceUnderscoreWith.BackColor = System.Drawing.Color.LightSteelBlue
        Me.txtReplaceUnderscoreWith.Enabled = False
        Me.txtReplaceUnderscoreWith.Font = New System.Drawing.Font(ResourceStringReader.ResolveString(39322593), 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtReplaceUnderscoreWith.Location = New System.Drawing.Point(186, 228)
        Me.txtReplaceUnderscoreWith.Name = ResourceStringReader.ResolveString(39340747)
        Me.txtReplaceUnderscoreWith.Size = New System.Drawing.Size(52, 22)
        Me.txtReplaceUnderscoreWith.TabIndex = 20
        Me.txtReplaceUnderscoreWith.Text = ResourceStringReader.ResolveString(39325931)
        '
        'txtReplaceSpaceWith
        '
        Me.txtReplaceSpaceWith.BackColor = System.Drawing.Color.LightSteelBlue
        Me.txtReplaceSpaceWith.Enabled = False
        Me.txtReplaceSpaceWith.Font = New System.Drawing.Font(ResourceStringReader.ResolveString(39322593), 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtReplaceSpaceWith.Location = New System.Drawing.Point(186, 254)
        Me.txtReplaceSpaceWith.Name = ResourceStringReader.ResolveString(39340776)
        Me.txtReplaceSpaceWith.Size = New System.Drawing.Size(52, 22)
        Me.txtReplaceSpaceWith.TabIndex = 23
        Me.txtReplaceSpaceWith.Text = ResourceStringReader.ResolveString(39325931)
        '
        'txtReplaceSquareBracketsWith
        '
        Me.txtReplaceSquareBracketsWith.BackColor = System.Drawing.Color.LightSteelBlue
        Me.txtReplaceSquareBracketsWith.Enabled = False
        Me.txtReplaceSquareBracketsWith.Font = New System.Drawing.Font(ResourceStringReader.ResolveString(39322593), 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtReplaceSquareBracketsWith.Location = New System.Drawing.Point(83, 36)
        Me.txtReplaceSquareBracketsWith.Name = ResourceStringReader.ResolveString(39340674)
        Me.txtReplaceSquareBracketsWith.Size = New System.Drawing.Size(52, 22)
        Me.txtReplaceSquareBracketsWith.TabIndex = 6
        Me.txtReplaceSquareBracketsWith.Text = ResourceStringReader.ResolveString(39325931)
        '
        'txtReplaceRoundBracketsWith
        '
        Me.txtReplaceRoundBracketsWith.BackColor = System.Drawing.Color.LightSteelBlue
        Me.txtReplaceRoundBracketsWith.Enabled = False
        Me.txtReplaceRoundBracketsWith.Font = New System.Drawing.Font(ResourceStringReader.ResolveString(39322593), 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtReplaceRoundBracketsWith.Location = New System.Drawing.Point(83, 64)
        Me.txtReplaceRoundBracketsWith.Name = ResourceStringReader.ResolveString(39340711)
        Me.txtReplaceRoundBracketsWith.Size = New System.Drawing.Size(52, 22)
        Me.txtReplaceRoundBracketsWith.TabIndex = 8
        Me.txtReplaceRoundBracketsWith.Text = ResourceStringReader.ResolveString(39325931)
        '
        'txtReplaceCurlyBracesWith
        '
        Me.txtReplaceCurlyBracesWith.BackColor = System.Drawing.Color.LightSteelBlue
        Me.txtReplaceCurlyBracesWith.Enabled = False
        Me.txtReplaceCurlyBracesWith.Font = New System.Drawing.Font(ResourceStringReader.ResolveString(39322593), 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtReplaceCurlyBracesWith.Location = New System.Drawing.Point(83, 92)
        Me.txtReplaceCurlyBracesWith.Name = ResourceStringReader.ResolveString(39340361)
        Me.txtReplaceCurlyBracesWith.Size = New System.Drawing.Size(52, 22)
        Me.txtReplaceCurlyBracesWith.TabIndex = 10
        Me.txtReplaceCurlyBracesWith.Text = ResourceStringReader.ResolveString(39325931)
        '
        'txtReplaceSharpCharWith
        '
        Me.txtReplaceSharpCharWith.BackColor = System.Drawing.Color.LightSteelBlue
        Me.txtReplaceSharpCharWith.Enabled = False
        Me.txtReplaceSharpCharWith.Font = New System.Drawing.Font(ResourceStringReader.ResolveString(39322593), 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtReplaceSharpCharWith.Location = New System.Drawing.Point(83, 120)
        Me.txtReplaceSharpCharWith.Name = ResourceStringReader.ResolveString(39340393)
        Me.txtReplaceSharpCharWith.Size = New System.Drawing.Size(52, 22)
        Me.txtReplaceSharpCharWith.TabIndex = 12
        Me.txtReplaceSharpCharWith.Text = ResourceStringReader.ResolveString(39325931)
        '
        'txtReplacePercentTwentyWith
        '
        Me.txtReplacePercentTwentyWith.Font = New System.Drawing.Font(ResourceStringReader.ResolveString(39322593), 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtReplacePercentTwentyWith.Location = New System.Drawing.Point(83, 148)
        Me.txtReplacePercentTwentyWith.Name = ResourceStringReader.ResolveString(39340295)
        Me.txtReplacePercentTwentyWith.ReadOnly = True
        Me.txtReplacePercentTwentyWith.Size = New System.Drawing.Size(52, 22)
        Me.txtReplacePercentTwentyWith.TabIndex = 14
        Me.txtReplacePercentTwentyWith.TabStop = False
        Me.txtReplacePercentTwentyWith.Text = ResourceStringReader.ResolveString(39340329)
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font(ResourceStringReader.ResolveString(39322593), 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(7, 185)
        Me.Label3.Name = ResourceStringReader.ResolveString(39333389)
        Me.Label3.Size = New System.Drawing.Size(71, 16)
        Me.Label3.TabIndex = 64
        Me.Label3.Text = ResourceStringReader.ResolveString(39325810)
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font(ResourceStringReader.ResolveString(39322593), 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.Location = New System.Drawing.Point(143, 183)
        Me.Label4.Name = ResourceStringReader.ResolveString(39330895)
        Me.Label4.Size = New System.Drawing.Size(35, 16)
        Me.Label4.TabIndex = 65
        Me.Label4.Text = ResourceStringReader.ResolveString(39340341)
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Font = New System.Drawing.Font(ResourceStringReader.ResolveString(39322593), 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.Location = New System.Drawing.Point(192, 183)
        Me.Label5.Name = ResourceStringReader.ResolveString(39340350)
        Me.Label5.Size = New System.Drawing.Size(42, 16)
        Me.Label5.TabIndex = 66
        Me.Label5.Text = ResourceStringReader.ResolveString(39325699)
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.Label1)
        Me.GroupBox1.Controls.Add(Me.chkReplaceSquareBrackets)
        Me.GroupBox1.Controls.Add(Me.Label2)
        Me.GroupBox1.Controls.Add(Me.chkReplaceRoundBrackets)
        Me.GroupBox1.Controls.Add(Me.chkReplaceDashes)
        Me.GroupBox1.Controls.Add(Me.chkReplaceUnderscores)
        Me.GroupBox1.Controls.Add(Me.Label5)
        Me.GroupBox1.Controls.Add(Me.txtReplaceUnderscoreQty)
        Me.GroupBox1.Controls.Add(Me.Label4)
        Me.GroupBox1.Controls.Add(Me.chkReplaceSpaces)
        Me.GroupBox1.Controls.Add(Me.Label3)
        Me.GroupBox1.Controls.Add(Me.txtReplaceSpaceQty)
        Me.GroupBox1.Controls.Add(Me.txtReplacePercentTwentyWith)
        Me.GroupBox1.Controls.Add(Me.chkReplaceSharpChar)
        Me.GroupBox1.Controls.Add(Me.txtReplaceSharpCharWith)
        Me.GroupBox1.Controls.Add(Me.chkReplaceCurlyBraces)
        Me.GroupBox1.Controls.Add(Me.txtReplaceCurlyBracesWith)
        Me.GroupBox1.Controls.Add(Me.chkReplacePercentTwenty)
        Me.GroupBox1.Controls.Add(Me.txtReplaceRoundBracketsWith)
        Me.GroupBox1.Controls.Add(Me.txtReplaceDashQty)
        Me.GroupBox1.Controls.Add(Me.txtReplaceSquareBracketsWith)
        Me.GroupBox1.Controls.Add(Me.txtReplaceDashWith)
        Me.GroupBox1.Controls.Add(Me.txtReplaceSpaceWith)
        Me.GroupBox1.Controls.Add(Me.txtReplaceUnderscoreWith)
        Me.GroupBox1.Location = New System.Drawing.Point(4, 3)
        Me.GroupBox1.Name = ResourceStringReader.ResolveString(39321914)
        Me.GroupBox1.Size = New System.Drawing.Size(248, 285)
        Me.GroupBox1.TabIndex = 72
        Me.GroupBox1.TabStop = False
        '
        'frmTrimmingOptions
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(256, 330)
        Me.ControlBox = False
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.pnlButtons)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.KeyPreview = True
        Me.Name = ResourceStringReader.ResolveString(39340493)
        Me.ShowInTaskbar = False
        Me.SizeGripStyle = System.Windows.Forms.SizeGripStyle.Hide
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = ResourceStringReader.ResolveString(39340516)
        Me.TopMost = True
        Me.pnlButtons.ResumeLayout(False)
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents btnReplace As System.Windows.Forms.Button
    Friend WithEvents pnlButtons As System.Windows.Forms.Panel
    Friend WithEvents btnCancel As System.Windows.Forms.Button
    Friend WithEvents chkReplaceSquareBrackets As System.Windows.Forms.CheckBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents chkReplaceRoundBrackets As System.Windows.Forms.CheckBox
    Friend WithEvents chkReplaceDashes As System.Windows.Forms.CheckBox
    Friend WithEvents txtReplaceUnderscoreQty As System.Windows.Forms.TextBox
    Friend WithEvents chkReplaceUnderscores As System.Windows.Forms.CheckBox
    Friend WithEvents txtReplaceSpaceQty As System.Windows.Forms.TextBox
    Friend WithEvents chkReplaceSpaces As System.Windows.Forms.CheckBox
    Friend WithEvents chkReplaceSharpChar As System.Windows.Forms.CheckBox
    Friend WithEvents chkReplaceCurlyBraces As System.Windows.Forms.CheckBox
    Friend WithEvents chkReplacePercentTwenty As System.Windows.Forms.CheckBox
    Friend WithEvents txtReplaceDashQty As System.Windows.Forms.TextBox
    Friend WithEvents txtReplaceDashWith As System.Windows.Forms.TextBox
    Friend WithEvents txtReplaceUnderscoreWith As System.Windows.Forms.TextBox
    Friend WithEvents txtReplaceSpaceWith As System.Windows.Forms.TextBox
    Friend WithEvents txtReplaceSquareBracketsWith As System.Windows.Forms.TextBox
    Friend WithEvents txtReplaceRoundBracketsWith As System.Windows.Forms.TextBox
    Friend WithEvents txtReplaceCurlyBracesWith As System.Windows.Forms.TextBox
    Friend WithEvents txtReplaceSharpCharWith As System.Windows.Forms.TextBox
    Friend WithEvents txtReplacePercentTwentyWith As System.Windows.Forms.TextBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox

End Class
