#Region "Imports"
Option Explicit On

Imports Microsoft.VisualBasic
Imports Microsoft.VisualBasic.ControlChars
Imports System
Imports System.ComponentModel
Imports System.Diagnostics
Imports System.IO
#End Region

Partial Public Class frmAbout

#Region "Variables"
    Private lookdirfirst As String
    Private intLevel As Long
    ''' <summary>
    ''' Public so that code outside FileFind can stop a search that is running.
    ''' </summary>
    Public booDropOut As Boolean
    Private frmAboutCredit As System.Windows.Forms.Form
    Private strUnlockFilePath As String
#End Region  'Variables

#Region "Methods"
#Region "Initialization Code"

	Public Sub New()
		MyBase.New()

		'This call is required by the Windows Form Designer.
		InitializeComponent()

	End Sub

#End Region  'Initialization Code

#Region "Private Methods"
    Private Sub frmAbout_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load


        'Set the form caption and text
        Me.Text = ResourceStringReader.ResolveString(39327081) & AppConstants.ProductName & ResourceStringReader.ResolveString(39327092) & AppConfig.ProductDetails.Version

        'Set form text and captions
        If AppConfig.LicenseDetails.LicensedTo <> ResourceStringReader.ResolveString(39327100) And AppConfig.LicenseDetails.Company <> ResourceStringReader.ResolveString(39326988) And AppConfig.LicenseDetails.LicenseKey <> ResourceStringReader.ResolveString(39327005) And AppConfig.LicenseDetails.SerialNumber <> ResourceStringReader.ResolveString(39327022) Then
            Me.lblLicensedTo.Text = ResourceStringReader.ResolveString(39327168) & AppConfig.LicenseDetails.LicensedTo & ResourceStringReader.ResolveString(39327092) & AppConfig.LicenseDetails.Company
        Else
            Me.lblLicensedTo.Text = ResourceStringReader.ResolveString(39327190)
        End If
        Me.lblProductName.Text = AppConstants.ProductName
        Me.lblProductEdition.Text = AppConfig.ProductDetails.Version
        Me.lblProductVersion.Text = ResourceStringReader.ResolveString(39327220) & AppConfig.ProductDetails.VersionInfo

        Me.lblBuildDate.Text = ResourceStringReader.ResolveString(39327109) & AppConfig.ProductDetails.BuildDate
        ' Both folders are listed only when they differ, so a shared folder is not printed twice.
        If AppConstants.ProgramDirectory <> AppConstants.DataDirectory Then
            Me.lblCopyRight.Text = ResourceStringReader.ResolveString(39327126) & AppConstants.ProgramDirectory & ResourceStringReader.ResolveString(39327149) & AppConstants.DataDirectory & ResourceStringReader.ResolveString(39327092) & AppConstants.ApplicationVersion
        Else
            Me.lblCopyRight.Text = ResourceStringReader.ResolveString(39327126) & AppConstants.DataDirectory & ResourceStringReader.ResolveString(39327092) & AppConstants.ApplicationVersion
        End If

        ' Adds the hover handlers when HoverEffects is true and removes them when it is false.
        ' Each call with true adds another copy, so this should run once per form instance.
        SetButtonHoverEffects(Me.GrpAbout, AppConfig.UiSettings.HoverEffects)
        ' The argument is the inverse of HoverEffects. With hover effects on, buttons stop drawing
        ' the visual-style background so that the BackColor set by EnterMouse and ExitMouse is
        ' visible.
        SetButtonVisualStyles(Me, Not AppConfig.UiSettings.HoverEffects)

        Me.ActiveControl = Me.GrpAbout

	End Sub

    Private Sub frmAbout_Activated(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Activated


    End Sub

#Region "Help related "

    ''' -----------------------------------------------------------------------------
    ''' <summary>
    ''' Change the visual state on all buttons
    ''' </summary>
    ''' <param name="ctlContainer">a container to be scanned and buttons changed, should be a groupbox/panel or strip container</param>
    '''<param name="noHelp">true or false if help or not</param>
    ''' <remarks>
    ''' Also iterate all controls in container and subcontainers
    ''' </remarks>
    ''' -----------------------------------------------------------------------------
    Private Sub SetButtonVisualStyles(ByVal ctlContainer As System.Windows.Forms.Control, ByVal booUseVisualStyle As Boolean)

        ' Children are handled first, so buttons inside nested containers at any depth are
        ' reached.
        For Each ctlChild As System.Windows.Forms.Control In ctlContainer.Controls
            Call SetButtonVisualStyles(ctlChild, booUseVisualStyle)
            If TypeOf ctlChild Is Button Then
                DirectCast(ctlChild, Button).UseVisualStyleBackColor = booUseVisualStyle
            End If
        Next

    End Sub

    ''' -----------------------------------------------------------------------------
    ''' <summary>
    ''' Changes the display features of the buttons on any container
    ''' </summary>
    ''' <param name="ctlContainer">a container to be scanned, should be groupbox/panel or strip container</param>
    '''<param name="noHelp">set if we are in help mode or not</param>
    ''' <remarks>
    ''' Also iterate all controls in container and subcontainers
    ''' </remarks>
    ''' -----------------------------------------------------------------------------
    Private Sub SetButtonHoverEffects(ByVal ctlContainer As System.Windows.Forms.Control, ByVal booHover As Boolean)

        For Each ctlChild As System.Windows.Forms.Control In ctlContainer.Controls
            Call SetButtonHoverEffects(ctlChild, booHover)
            If TypeOf ctlChild Is Button Then
                If booHover Then
                    AddHandler ctlChild.MouseEnter, AddressOf EnterMouse
                    AddHandler ctlChild.MouseLeave, AddressOf ExitMouse
                Else
                    RemoveHandler ctlChild.MouseEnter, AddressOf EnterMouse
                    RemoveHandler ctlChild.MouseLeave, AddressOf ExitMouse
                End If
            End If

        Next

    End Sub
    ''' -----------------------------------------------------------------------------
    ''' <summary>
    ''' EnterMouse()
    ''' Cursor entering on the button
    ''' </summary>
    ''' -----------------------------------------------------------------------------
    Private Sub EnterMouse(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs)

        ' The cast holds because these handlers are attached to Button controls only.
        Dim ctlTarget As System.Windows.Forms.Control = CType(eventSender, System.Windows.Forms.Control)

        ctlTarget.ForeColor = Color.Black       'Change the text colour to black
        ctlTarget.BackColor = AppConfig.HoverBackColor    'Change the background hover colour

        ctlTarget = Nothing

    End Sub
    ''' -----------------------------------------------------------------------------
    ''' <summary>
    ''' ExitMouse()
    ''' exiting on the button
    ''' </summary>
    ''' -----------------------------------------------------------------------------
    Private Sub ExitMouse(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs)

        Dim ctlTarget As System.Windows.Forms.Control = CType(eventSender, System.Windows.Forms.Control)

        ' After the first hover, the button keeps these system colours instead of any BackColor
        ' set in the designer.
        ctlTarget.ForeColor = System.Drawing.Color.FromKnownColor(System.Drawing.KnownColor.ControlText)  'Normal Windows XP Text color
        ctlTarget.BackColor = System.Drawing.Color.FromKnownColor(System.Drawing.KnownColor.Control)      'Normal Windows XP Control background

        ctlTarget = Nothing

    End Sub


#End Region 'Help related


#End Region  'Private Methods

#Region "Public Methods"
    Private Sub btnHelpAboutEULA_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles btnHelpAboutEULA.Click
        Call AppDialogs.ShowEula(True)
    End Sub

    ''' -----------------------------------------------------------------------------
    ''' <summary>
    ''' btnHelpAboutClose_Click()
    ''' </summary>
    ''' <param name="eventSender"></param>
    ''' <param name="eventArgs"></param>
    ''' -----------------------------------------------------------------------------
    Private Sub btnHelpAboutClose_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles btnHelpAboutClose.Click
        Me.Close()
    End Sub

    Private Sub LinkLabelVisitHomePage_LinkClicked(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles LinkLabelVisitHomePage.LinkClicked
        ' A string passed to Process.Start in .NET Framework goes through the shell, so a web
        ' address opens in the default browser.
        Process.Start(AppConfig.ProductDetails.HomePage)
    End Sub

	Private Sub LinkLabelProductUpdate_LinkClicked(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles LinkLabelProductUpdate.LinkClicked
		' The wait cursor stays in place until CheckForUpdates returns.
		Me.Cursor = System.Windows.Forms.Cursors.WaitCursor
        Call UpdateChecker.CheckForUpdates(False, 1)
		Me.Cursor = System.Windows.Forms.Cursors.Arrow
	End Sub

    Private Sub LinkLabelCompanyHomePage_LinkClicked(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.LinkLabelLinkClickedEventArgs)
        Process.Start(AppConfig.ProductDetails.CompanyWebSite)
    End Sub


    ''' -----------------------------------------------------------------------------
    ''' <summary>
    ''' LinkLabelSendEmailToSupport_LinkClicked()
    ''' Send email to support
    ''' </summary>
    ''' <param name="eventSender"></param>
    ''' <param name="eventArgs"></param>
    ''' -----------------------------------------------------------------------------
    Private Sub LinkLabelSendEmailToSupport_LinkClicked(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles LinkLabelSendEmailToSupport.LinkClicked

		Dim ProcessStartInfo1 As New ProcessStartInfo()
		Dim sdum As String = ResourceStringReader.ResolveString(39324474) & AppConfig.ProductDetails.SupportEmail
		'
		ProcessStartInfo1.FileName = sdum
		' With shell execute, the resource prefix plus SupportEmail is opened by the handler
		' registered for it, not started as a program.
		ProcessStartInfo1.UseShellExecute = True
		Dim sInfo As System.Diagnostics.Process = System.Diagnostics.Process.Start(ProcessStartInfo1)

    End Sub

	''' -----------------------------------------------------------------------------
	''' <summary>
	''' Locates the unlock file used to get the days evaluation period
	''' </summary>
	''' <param name="strMode">the mode that the program will be running in</param>
	''' <returns>path name of the selected file</returns>
	''' -----------------------------------------------------------------------------
    Public Function LocateUnlockFile(ByVal strMode As String) As String


		' Returns an empty string unless strMode matches the resource value and the dialog leaves
		' a file name set.
		Dim strFound		As String = string.empty


        Dim lnFileLookingFor As String = ResourceStringReader.ResolveString(39327157)
		Dim booFound As Boolean = True

		'now we test for the option selected
		'has the program been installed and the key is manual and they are trying to find it
		If strMode = ResourceStringReader.ResolveString(39326788) Then

			'set return dialogreturn property
			OpenFileDialogUnlockFile.RestoreDirectory = True


			' With RestoreDirectory set, the dialog puts back the process's current directory when
			' it closes.
			OpenFileDialogUnlockFile.ShowDialog()

			If OpenFileDialogUnlockFile.FileName.Length > 0 Then
				'set strFound to the result, found
				strFound = OpenFileDialogUnlockFile.FileName

			End If
		End If

		Return strFound


	End Function


	''' <summary>
	''' Recursive search whose location objects are reached only by late binding (CallByName and For
	''' Each over Object), which this file allows because Option Strict is not set. Member names are
	''' looked up at run time, so a wrong member fails only when called.
	''' </summary>
	Private Function FileFind(ByVal location As Object, ByVal lookDir As String, ByVal lookFile As String, ByVal booExact As Boolean) As String

		Dim findFilename As String = string.empty

		' When booDropOut is already set, nothing is searched and an empty string is returned.
		If booDropOut Then
		Else
			'look at the root level for the file
			If Dir(lookDir & ResourceStringReader.ResolveString(39322866) & lookFile & ResourceStringReader.ResolveString(39322748), FileAttribute.Normal).Length > 0 Then

				For Each filesfound As Object In CallByName(location, ResourceStringReader.ResolveString(39326807), CallType.Get)
					If lookDir <> lookdirfirst Then
						lookdirfirst = lookDir
					End If
					' DoEvents keeps the form responsive during long searches, and it also lets
					' other handlers run, including any that set booDropOut.
					Application.DoEvents()

					'preset return value to found because we found the file and it exists
					'if this is not done then the un nested folders have no values
					'other wise the result is not returned on the first time through
					Dim fn As String = CStr(CallByName(filesfound, ResourceStringReader.ResolveString(39326819), CallType.Get))
					' Matching is a case-insensitive prefix test. For example, lookFile "abc"
					' matches "ABC.txt" and "abcdef" but not "xabc".
					If Microsoft.VisualBasic.Left(LCase(fn), Len(lookFile)) = LCase(lookFile) Then findFilename = lookDir

				Next

			End If
			Application.DoEvents()


			'if this is a directory and not a file then drill down to the bottom one
			Try

				If Not booDropOut Then
					For Each Foundlocations As Object In CallByName(location, ResourceStringReader.ResolveString(39326828), CallType.Get)

						' intLevel counts the current nesting depth and is restored after each
						' call returns.
						intLevel = intLevel + 1
						Dim subFilename As String = FileFind(Foundlocations, lookDir & ResourceStringReader.ResolveString(39322866) & CallByName(Foundlocations, ResourceStringReader.ResolveString(39326819), CallType.Get), lookFile, booExact)
						If Len(subFilename) > 0 Then findFilename = subFilename
						intLevel = intLevel - 1
						' Checked after every subfolder so a stop request ends the walk at each
						' level on the way back up.
						If booDropOut Then
							Exit For
						End If
					Next

				End If
			Catch ex As Exception

			End Try
		End If
		Return (findFilename)
	End Function

    ''' -----------------------------------------------------------------------------
    ''' <summary>
    ''' View the web page for this company licence
    ''' </summary>
    ''' <param name="eventSender"></param>
    ''' <param name="eventArgs"></param>
    ''' -----------------------------------------------------------------------------
    Private Sub LinkLabelVisitCompanyPage_LinkClicked(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles LinkLabelVisitCompanyPage.LinkClicked

        ' The page address is HomePage followed by a suffix resolved from resources.
        Process.Start(AppConfig.ProductDetails.HomePage & ResourceStringReader.ResolveString(39326847))

    End Sub

	Private Sub btnHelpAboutCredits_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles btnHelpAboutCredits.Click

	End Sub

    Private Sub btnPurchase_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPurchase.Click

        ' The purchase page address is HomePage followed by a suffix resolved from resources.
        Process.Start(AppConfig.ProductDetails.HomePage & ResourceStringReader.ResolveString(39326737))

    End Sub

#End Region  'Public Methods
#End Region  'Methods

End Class  'frmAbout
