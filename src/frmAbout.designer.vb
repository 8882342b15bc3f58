#Region "Imports"
Option Explicit On
Option Strict On

Imports Microsoft.VisualBasic
Imports Microsoft.VisualBasic.ControlChars
Imports System
Imports System.ComponentModel

#End Region

Partial Public Class frmAbout
	Inherits System.Windows.Forms.Form
#Region " frmAbout Form "

#Region " Windows Form Designer generated code "

	<System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
		Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmAbout))
        GrpAbout = New System.Windows.Forms.GroupBox
        btnPurchase = New System.Windows.Forms.Button
        btnHelpAboutCredits = New System.Windows.Forms.Button
        LinkLabelVisitCompanyPage = New System.Windows.Forms.LinkLabel
        LinkLabelSendEmailToSupport = New System.Windows.Forms.LinkLabel
        lblBuildDate = New System.Windows.Forms.Label
        LinkLabelProductUpdate = New System.Windows.Forms.LinkLabel
        btnHelpAboutEULA = New System.Windows.Forms.Button
        LinkLabelVisitHomePage = New System.Windows.Forms.LinkLabel
        btnHelpAboutClose = New System.Windows.Forms.Button
        lblProductVersion = New System.Windows.Forms.Label
        LblEvaluationDaysRemaining = New System.Windows.Forms.Label
        lblCopyRight = New System.Windows.Forms.Label
        lblProductEdition = New System.Windows.Forms.Label
        lblProductName = New System.Windows.Forms.Label
        lblLicensedTo = New System.Windows.Forms.Label
        PictureBox1 = New System.Windows.Forms.PictureBox
        OpenFileDialogUnlockFile = New System.Windows.Forms.OpenFileDialog
        GrpAbout.SuspendLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'GrpAbout
        '
        Me.GrpAbout.Controls.Add(Me.btnPurchase)
        Me.GrpAbout.Controls.Add(Me.btnHelpAboutCredits)
        Me.GrpAbout.Controls.Add(Me.LinkLabelVisitCompanyPage)
        Me.GrpAbout.Controls.Add(Me.LinkLabelSendEmailToSupport)
        Me.GrpAbout.Controls.Add(Me.lblBuildDate)
        Me.GrpAbout.Controls.Add(Me.LinkLabelProductUpdate)
        Me.GrpAbout.Controls.Add(Me.btnHelpAboutEULA)
        Me.GrpAbout.Controls.Add(Me.LinkLabelVisitHomePage)
        Me.GrpAbout.Controls.Add(Me.btnHelpAboutClose)
        Me.GrpAbout.Controls.Add(Me.lblProductVersion)
        Me.GrpAbout.Controls.Add(Me.LblEvaluationDaysRemaining)
        Me.GrpAbout.Controls.Add(Me.lblCopyRight)
        Me.GrpAbout.Controls.Add(Me.lblProductEdition)
        Me.GrpAbout.Controls.Add(Me.lblProductName)
        Me.GrpAbout.Controls.Add(Me.lblLicensedTo)
        Me.GrpAbout.Controls.Add(Me.PictureBox1)
        Me.GrpAbout.Location = New System.Drawing.Point(6, 2)
        Me.GrpAbout.Name = ResourceStringReader.ResolveString(39324012)
        Me.GrpAbout.Size = New System.Drawing.Size(392, 344)
        Me.GrpAbout.TabIndex = 1
        Me.GrpAbout.TabStop = False
        '
        'btnPurchase
        '
        Me.btnPurchase.BackColor = System.Drawing.SystemColors.Control
        Me.btnPurchase.Font = New System.Drawing.Font(ResourceStringReader.ResolveString(39322425), 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnPurchase.Location = New System.Drawing.Point(154, 302)
        Me.btnPurchase.Name = ResourceStringReader.ResolveString(39324029)
        Me.btnPurchase.Size = New System.Drawing.Size(79, 25)
        Me.btnPurchase.TabIndex = 6
        Me.btnPurchase.Tag = ResourceStringReader.ResolveString(39323919)
        Me.btnPurchase.Text = ResourceStringReader.ResolveString(39323942)
        Me.btnPurchase.UseVisualStyleBackColor = True
        '
        'btnHelpAboutCredits
        '
        Me.btnHelpAboutCredits.BackColor = System.Drawing.Color.LightBlue
        Me.btnHelpAboutCredits.Font = New System.Drawing.Font(ResourceStringReader.ResolveString(39322593), 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnHelpAboutCredits.Location = New System.Drawing.Point(231, 241)
        Me.btnHelpAboutCredits.Name = ResourceStringReader.ResolveString(39323959)
        Me.btnHelpAboutCredits.Size = New System.Drawing.Size(72, 25)
        Me.btnHelpAboutCredits.TabIndex = 5
        Me.btnHelpAboutCredits.Tag = ResourceStringReader.ResolveString(39323919)
        Me.btnHelpAboutCredits.Text = ResourceStringReader.ResolveString(39324113)
        Me.btnHelpAboutCredits.UseVisualStyleBackColor = False
        Me.btnHelpAboutCredits.Visible = False
        '
        'LinkLabelVisitCompanyPage
        '
        Me.LinkLabelVisitCompanyPage.Location = New System.Drawing.Point(16, 250)
        Me.LinkLabelVisitCompanyPage.Name = ResourceStringReader.ResolveString(39324127)
        Me.LinkLabelVisitCompanyPage.Size = New System.Drawing.Size(110, 16)
        Me.LinkLabelVisitCompanyPage.TabIndex = 4
        Me.LinkLabelVisitCompanyPage.TabStop = True
        Me.LinkLabelVisitCompanyPage.Tag = ResourceStringReader.ResolveString(39324159)
        Me.LinkLabelVisitCompanyPage.Text = ResourceStringReader.ResolveString(39324062)
        Me.LinkLabelVisitCompanyPage.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.LinkLabelVisitCompanyPage.Visible = False
        '
        'LinkLabelSendEmailToSupport
        '
        Me.LinkLabelSendEmailToSupport.Location = New System.Drawing.Point(162, 84)
        Me.LinkLabelSendEmailToSupport.Name = ResourceStringReader.ResolveString(39324088)
        Me.LinkLabelSendEmailToSupport.Size = New System.Drawing.Size(157, 16)
        Me.LinkLabelSendEmailToSupport.TabIndex = 1
        Me.LinkLabelSendEmailToSupport.TabStop = True
        Me.LinkLabelSendEmailToSupport.Text = ResourceStringReader.ResolveString(39323738)
        Me.LinkLabelSendEmailToSupport.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblBuildDate
        '
        Me.lblBuildDate.Font = New System.Drawing.Font(ResourceStringReader.ResolveString(39322229), 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblBuildDate.Location = New System.Drawing.Point(0, 202)
        Me.lblBuildDate.Name = ResourceStringReader.ResolveString(39323649)
        Me.lblBuildDate.Size = New System.Drawing.Size(392, 16)
        Me.lblBuildDate.TabIndex = 16
        Me.lblBuildDate.Text = ResourceStringReader.ResolveString(39323666)
        Me.lblBuildDate.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'LinkLabelProductUpdate
        '
        Me.LinkLabelProductUpdate.Location = New System.Drawing.Point(163, 112)
        Me.LinkLabelProductUpdate.Name = ResourceStringReader.ResolveString(39323684)
        Me.LinkLabelProductUpdate.Size = New System.Drawing.Size(160, 16)
        Me.LinkLabelProductUpdate.TabIndex = 3
        Me.LinkLabelProductUpdate.TabStop = True
        Me.LinkLabelProductUpdate.Text = ResourceStringReader.ResolveString(39323843)
        Me.LinkLabelProductUpdate.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'btnHelpAboutEULA
        '
        Me.btnHelpAboutEULA.BackColor = System.Drawing.SystemColors.Control
        Me.btnHelpAboutEULA.Font = New System.Drawing.Font(ResourceStringReader.ResolveString(39322425), 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnHelpAboutEULA.Location = New System.Drawing.Point(243, 302)
        Me.btnHelpAboutEULA.Name = ResourceStringReader.ResolveString(39323878)
        Me.btnHelpAboutEULA.Size = New System.Drawing.Size(80, 25)
        Me.btnHelpAboutEULA.TabIndex = 7
        Me.btnHelpAboutEULA.Tag = ResourceStringReader.ResolveString(39323903)
        Me.btnHelpAboutEULA.Text = ResourceStringReader.ResolveString(39323836)
        Me.btnHelpAboutEULA.UseVisualStyleBackColor = True
        '
        'LinkLabelVisitHomePage
        '
        Me.LinkLabelVisitHomePage.Location = New System.Drawing.Point(173, 139)
        Me.LinkLabelVisitHomePage.Name = ResourceStringReader.ResolveString(39327561)
        Me.LinkLabelVisitHomePage.Size = New System.Drawing.Size(139, 16)
        Me.LinkLabelVisitHomePage.TabIndex = 4
        Me.LinkLabelVisitHomePage.TabStop = True
        Me.LinkLabelVisitHomePage.Tag = ResourceStringReader.ResolveString(39327588)
        Me.LinkLabelVisitHomePage.Text = ResourceStringReader.ResolveString(39327615)
        Me.LinkLabelVisitHomePage.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'btnHelpAboutClose
        '
        Me.btnHelpAboutClose.BackColor = System.Drawing.SystemColors.Control
        Me.btnHelpAboutClose.Font = New System.Drawing.Font(ResourceStringReader.ResolveString(39322425), 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnHelpAboutClose.Location = New System.Drawing.Point(65, 302)
        Me.btnHelpAboutClose.Name = ResourceStringReader.ResolveString(39327521)
        Me.btnHelpAboutClose.Size = New System.Drawing.Size(79, 25)
        Me.btnHelpAboutClose.TabIndex = 5
        Me.btnHelpAboutClose.Tag = ResourceStringReader.ResolveString(39323919)
        Me.btnHelpAboutClose.Text = ResourceStringReader.ResolveString(39323585)
        Me.btnHelpAboutClose.UseVisualStyleBackColor = True
        '
        'lblProductVersion
        '
        Me.lblProductVersion.Font = New System.Drawing.Font(ResourceStringReader.ResolveString(39322593), 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblProductVersion.Location = New System.Drawing.Point(3, 181)
        Me.lblProductVersion.Name = ResourceStringReader.ResolveString(39327545)
        Me.lblProductVersion.Size = New System.Drawing.Size(389, 16)
        Me.lblProductVersion.TabIndex = 9
        Me.lblProductVersion.Text = ResourceStringReader.ResolveString(39327697)
        Me.lblProductVersion.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'LblEvaluationDaysRemaining
        '
        Me.LblEvaluationDaysRemaining.Font = New System.Drawing.Font(ResourceStringReader.ResolveString(39322593), 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblEvaluationDaysRemaining.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LblEvaluationDaysRemaining.Location = New System.Drawing.Point(16, 272)
        Me.LblEvaluationDaysRemaining.Name = ResourceStringReader.ResolveString(39327711)
        Me.LblEvaluationDaysRemaining.Size = New System.Drawing.Size(358, 16)
        Me.LblEvaluationDaysRemaining.TabIndex = 7
        Me.LblEvaluationDaysRemaining.Text = ResourceStringReader.ResolveString(39327742)
        Me.LblEvaluationDaysRemaining.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'lblCopyRight
        '
        Me.lblCopyRight.Location = New System.Drawing.Point(6, 38)
        Me.lblCopyRight.Name = ResourceStringReader.ResolveString(39327678)
        Me.lblCopyRight.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblCopyRight.Size = New System.Drawing.Size(378, 16)
        Me.lblCopyRight.TabIndex = 5
        Me.lblCopyRight.Text = ResourceStringReader.ResolveString(39327315)
        Me.lblCopyRight.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblProductEdition
        '
        Me.lblProductEdition.Font = New System.Drawing.Font(ResourceStringReader.ResolveString(39327347), 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblProductEdition.Location = New System.Drawing.Point(7, 311)
        Me.lblProductEdition.Name = ResourceStringReader.ResolveString(39327359)
        Me.lblProductEdition.Size = New System.Drawing.Size(160, 24)
        Me.lblProductEdition.TabIndex = 4
        Me.lblProductEdition.Text = ResourceStringReader.ResolveString(39327255)
        Me.lblProductEdition.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblProductName
        '
        Me.lblProductName.Font = New System.Drawing.Font(ResourceStringReader.ResolveString(39327347), 18.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblProductName.Location = New System.Drawing.Point(5, 9)
        Me.lblProductName.Name = ResourceStringReader.ResolveString(39327277)
        Me.lblProductName.Size = New System.Drawing.Size(382, 28)
        Me.lblProductName.TabIndex = 3
        Me.lblProductName.Text = ResourceStringReader.ResolveString(39327424)
        Me.lblProductName.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblLicensedTo
        '
        Me.lblLicensedTo.Font = New System.Drawing.Font(ResourceStringReader.ResolveString(39322593), 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblLicensedTo.Location = New System.Drawing.Point(8, 250)
        Me.lblLicensedTo.Name = ResourceStringReader.ResolveString(39327445)
        Me.lblLicensedTo.Size = New System.Drawing.Size(374, 16)
        Me.lblLicensedTo.TabIndex = 1
        Me.lblLicensedTo.Text = ResourceStringReader.ResolveString(39327465)
        Me.lblLicensedTo.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'PictureBox1
        '
        Me.PictureBox1.Image = CType(resources.GetObject(ResourceStringReader.ResolveString(39327487)), System.Drawing.Image)
        Me.PictureBox1.Location = New System.Drawing.Point(59, 83)
        Me.PictureBox1.Name = ResourceStringReader.ResolveString(39325528)
        Me.PictureBox1.Size = New System.Drawing.Size(88, 88)
        Me.PictureBox1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.PictureBox1.TabIndex = 0
        Me.PictureBox1.TabStop = False
        '
        'OpenFileDialogUnlockFile
        '
        Me.OpenFileDialogUnlockFile.Filter = ResourceStringReader.ResolveString(39327383)
        Me.OpenFileDialogUnlockFile.FilterIndex = 5
        '
        'frmAbout
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.ClientSize = New System.Drawing.Size(404, 352)
        Me.Controls.Add(Me.GrpAbout)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject(ResourceStringReader.ResolveString(39327421)), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = ResourceStringReader.ResolveString(39327052)
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = ResourceStringReader.ResolveString(39327069)
        Me.GrpAbout.ResumeLayout(False)
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

	End Sub

#End Region

	Private components As System.ComponentModel.IContainer
	Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents btnHelpAboutClose As System.Windows.Forms.Button
    Friend WithEvents GrpAbout As System.Windows.Forms.GroupBox
    Friend WithEvents LinkLabelVisitHomePage As System.Windows.Forms.LinkLabel
	Friend WithEvents lblProductVersion As System.Windows.Forms.Label
	Friend WithEvents lblCopyRight As System.Windows.Forms.Label
	Friend WithEvents lblProductEdition As System.Windows.Forms.Label
	Friend WithEvents lblProductName As System.Windows.Forms.Label
	Friend WithEvents lblLicensedTo As System.Windows.Forms.Label
	Friend WithEvents LinkLabelProductUpdate As System.Windows.Forms.LinkLabel
	Friend WithEvents lblBuildDate As System.Windows.Forms.Label
	Friend WithEvents OpenFileDialogUnlockFile As System.Windows.Forms.OpenFileDialog
	Friend WithEvents LblEvaluationDaysRemaining As System.Windows.Forms.Label
	Friend WithEvents btnHelpAboutEULA As System.Windows.Forms.Button
	Friend WithEvents LinkLabelSendEmailToSupport As System.Windows.Forms.LinkLabel
	Friend WithEvents LinkLabelVisitCompanyPage As System.Windows.Forms.LinkLabel
	Friend WithEvents btnPurchase As System.Windows.Forms.Button
	Friend WithEvents btnHelpAboutCredits As System.Windows.Forms.Button
#End Region

	'Dispose is required to dispose the form's object list.
	Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
		If disposing Then
			If Not (components Is Nothing) Then
				components.Dispose()
			End If
		End If
		MyBase.Dispose(disposing)
	End Sub


End Class
