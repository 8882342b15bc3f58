Option Explicit On
Imports ExpTreeLib
Imports System.IO
Imports System.IO.Path
Imports System.Security.Cryptography
Imports System.Windows.Forms.Form
Imports System.Data.DataException
Imports System.Text
Imports System.Net

''' <summary>
''' Collects a name, e-mail address and key number, downloads a license file from a remote host
''' built from AppConstants.bfi entries, decrypts it and checks its fields against what was typed
''' before storing registration data locally. btnRegister_Click drives the whole flow: it validates
''' input, deletes any old Lprx.ini in the bfo folder, probes the server with retries, downloads
''' Lprx.ini, then reads, decrypts and splits its first line. On a match it writes an encrypted copy
''' of the typed details to a file under bfm and an encrypted copy of the license fields to a value
''' under HKCU\Software, then sets AppConfig.aez False and AppConstants.bfq True and closes.
''' Load-time helpers walk the control tree to wire button hover styling, and the text box handlers
''' recolour fields as focus moves.
''' </summary>
Public Class frmAppRegister

#Region " RSA Variables/Declarations"
	'Declare the default public and private key.
	Private Rsa As New System.Security.Cryptography.RSACryptoServiceProvider
    ''' <summary>
    ''' Passing False exports only the public parameters, and only of the key generated at
    ''' construction, not of any key later loaded by FromXmlString.
    ''' </summary>
    Private PublicPrivateKeyXML As System.Security.Cryptography.RSAParameters = Rsa.ExportParameters(False)
	''' <summary>
	''' ASCII encoding turns characters outside the 7-bit range into '?', so such text does not
	''' round-trip through EncryptData and DecryptData.
	''' </summary>
	Private ByteConverter As New System.Text.ASCIIEncoding

#End Region
	Public WithEvents Dlw As ed
	Dim Nkx As Threading.Thread
	Dim oldstate As String
    Dim frmOwner As Form
    ''' <summary>
    ''' Set True on the paths that report the supplied details as invalid.
    ''' </summary>
    Dim bAllowCancel As Boolean
    Dim strFormTitle As String
    Dim lngCounter As Long
    Public booDropOut As Boolean
    Dim frmParent As Form
    Dim strStatus As String

	Private Sub frmAppRegister_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
		Me.Text = "Power File Renamer - Register Product " & AppConstants.beq
		SetupListView(GrpRegister, AppConfig.UiSettings.HoverEffects)
        ' IIf inverts the setting: with HoverEffects True, UseVisualStyleBackColor becomes False
        ' so the BackColor set by EnterCtrlStyle is actually shown.
        SetupListViewButtons(Me, CBool(IIf(AppConfig.UiSettings.HoverEffects, False, True)))
        Me.ActiveControl = txtFirstName
    End Sub
    ''' <summary>
    ''' Recurses before the type test, so buttons nested in group boxes or panels at any depth are
    ''' reached; the root control itself is never changed.
    ''' </summary>
    Private Sub SetupListViewButtons(ByVal ctlThrough As Control, ByVal blnStyle As Boolean)
        For Each anyControl As Control In ctlThrough.Controls
            SetupListViewButtons(anyControl, blnStyle)
            If TypeOf anyControl Is Button Then
                CType(anyControl, Button).UseVisualStyleBackColor = blnStyle
            End If
        Next
    End Sub
    ''' <summary>
    ''' Same depth-first walk as SetupListViewButtons. RemoveHandler on a control that never got the
    ''' handler does nothing, but calling with True twice attaches each handler twice.
    ''' </summary>
    Private Sub SetupListView(ByVal ctlThrough As Control, ByVal blnEnable As Boolean)
        For Each anyControl As Control In ctlThrough.Controls
            SetupListView(anyControl, blnEnable)
            If TypeOf anyControl Is Button Then
                If blnEnable Then
                    AddHandler anyControl.MouseEnter, AddressOf EnterCtrlStyle
                    AddHandler anyControl.MouseLeave, AddressOf LeaveCtrlStyle
                Else
                    RemoveHandler anyControl.MouseEnter, AddressOf EnterCtrlStyle
                    RemoveHandler anyControl.MouseLeave, AddressOf LeaveCtrlStyle
                End If
            End If
        Next
    End Sub
    Private Sub EnterCtrlStyle(ByVal sender As Object, ByVal e As System.EventArgs)
        With CType(sender, Control)
            .ForeColor = Color.Black
            .BackColor = AppConfig.HoverBackColor
        End With
    End Sub
    ''' <summary>
    ''' Restores the system Control and ControlText colours, not whatever colours the button had
    ''' before the mouse entered.
    ''' </summary>
    Private Sub LeaveCtrlStyle(ByVal sender As Object, ByVal e As System.EventArgs)
        With CType(sender, Control)
            .ForeColor = Color.FromKnownColor(System.Drawing.KnownColor.ControlText)
            .BackColor = Color.FromKnownColor(KnownColor.Control)
        End With
    End Sub
    Private Sub btnRegister_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnRegister.Click

        If Len(txtFirstName.Text) = 0 Or Len(txtLastName.Text) = 0 Or Len(txtEmailAddress.Text) = 0 Or Len(txtKeyNumber.Text) = 0 Then MsgBox("All fields must be filled in.") : Exit Sub

        Me.Cursor = System.Windows.Forms.Cursors.WaitCursor
        Me.Text = "Connecting..."
        ' DoEvents lets the cursor and title repaint before the blocking network calls.
        Application.DoEvents()

        ' Built from bfi entries 4 and 5 and reused for both the first request and the WebClient
        ' downloads.
        Dim MyCredentials As System.Net.NetworkCredential = New System.Net.NetworkCredential(CStr(AppConstants.bfi(4)), CStr(AppConstants.bfi(5)))
        ' Delete license file if it exists

        Try
            ' Removing a stale Lprx.ini first means the file read below comes from this run's
            ' download; the exception Kill raises when the file is absent is swallowed.
            Kill(AppConstants.bfo & "Lprx.ini")
        Catch ex As Exception
            ' Do nothing
        End Try


        Dim req As System.Net.WebRequest
        Dim resp As System.Net.WebResponse
        Dim UrlPath As String
        If Len(Trim(txtKeyNumber.Text)) > 0 Then
            ' Host from bfi(2), then the path prefix bfi(3) joined directly to the trimmed key
            ' with no separator.
            UrlPath = "http://" & AppConstants.bfi(2) & ".googlepages.com/" & AppConstants.bfi(3) & Trim(txtKeyNumber.Text)
            Try
                Me.Cursor = System.Windows.Forms.Cursors.WaitCursor
                '=============== DOWNLOAD THE LICENSE FILE ===============
                req = WebRequest.Create(UrlPath)
                ' Timeout is in milliseconds, so each attempt waits at most 10 seconds.
                req.Timeout = 10000
                req.PreAuthenticate = True
                req.Credentials = MyCredentials
                Dim intRetryCaunter As Integer
                ' Despite its name, this becomes True as soon as any response arrives, so True
                ' means the server was reached.
                Dim bFailed As Boolean = False
                Try
                    resp = req.GetResponse
                    bFailed = True
                Catch ex As Exception
                    ' After the first failure, up to 10 retries request the site root rather than
                    ' the license URL; any root response ends the loop. If all 10 fail, the
                    ' counter ends at 10 and bFailed stays False.
                    While intRetryCaunter < 10 And Not bFailed
                        intRetryCaunter = intRetryCaunter + 1
                        Application.DoEvents()
                        Try
                            Dim tmpUrlPath As String = "http://" & AppConstants.bfi(2) & ".googlepages.com/"
                            Dim tmpreq As System.Net.WebRequest = WebRequest.Create(tmpUrlPath)
                            tmpreq.Timeout = 10000
                            Dim tmpresp As System.Net.WebResponse = tmpreq.GetResponse
                            bFailed = True
                        Catch Errx As Exception
                            Application.DoEvents()
                        End Try
                    End While
                End Try
                req.Abort()
                ' False only when the license request and all ten root probes threw.
                If bFailed = False Then
                    MsgBox("The information you are providing is invalid. Please contact " & AppConstants.beq & " and present your registration information.")
                    bAllowCancel = True
                    Me.Cursor = System.Windows.Forms.Cursors.Arrow
                    Me.Text = "Power File Renamer - Register Product " & AppConstants.beq
                    Application.DoEvents()
                    Exit Sub
                End If
                Dim webClient As New System.Net.WebClient
                Dim intTry As Integer = 0
                ' Up to 10 attempts; once both downloads succeed, Exit While leaves the loop
                ' whether or not deleting cr.key works, so intTry stays below 10.
                While intTry < 10
                    Try
                        webClient.Credentials = MyCredentials
                        webClient.DownloadFile(UrlPath, AppConstants.bfo & "Lprx.ini")
                        ' Fetches Lprx.key beneath the license URL into cr.key and deletes it at
                        ' once; if this download throws, the attempt is counted and the loop
                        ' retries.
                        webClient.DownloadFile(UrlPath & "/Lprx.key", AppConstants.bfo & "cr.key")
                        Try
                            Kill(AppConstants.bfo & "cr.key")
                            Exit While
                        Catch exKill As Exception
                            Exit While
                        End Try
                    Catch ex As Exception
                        ' Matches the exact message text; any other failure, including the same
                        ' error worded differently, just counts as an ordinary retry.
                        If ex.Message.ToString = "The remote name could not be resolved: 'www.google.com'" Then
                            Me.Cursor = System.Windows.Forms.Cursors.Arrow
                            MsgBox("Internet Connection Lost. Your registration could not fully complete.")
                            MsgBox("Please try again later, or try to register on another computer after this failure. Your registration information is:" & AppConstants.beq & ResourceStringReader.ResolveString(39343261) & AppConfig.ProductDetails.akz)
                            Me.Cursor = System.Windows.Forms.Cursors.Arrow
                            Me.Text = "Power File Renamer - Register Product " & AppConstants.beq
                            Application.DoEvents()
                            Exit Sub
                        End If
                    End Try
                    intTry = intTry + 1
                End While
                ' Reaching 10 means every attempt threw with a message other than the one checked
                ' above.
                If intTry >= 10 Then
                    Me.Cursor = System.Windows.Forms.Cursors.Arrow
                    Me.Text = "Power File Renamer - Register Product " & AppConstants.beq
                    MsgBox("The connection has failed 10 times. Please Try to register at a later time.")
                    Exit Sub
                End If

            Catch ex As Exception
                ' These two messages take the empty branch and end the click silently at the Exit
                ' Sub below.
                If ex.Message.ToString = "The remote name could not be resolved: 'www.google.com'" Or ex.Message.ToString = "404 Not Found" Then
                ElseIf ex.Message.ToString = "The underlying connection was closed." Then
                    Me.Cursor = System.Windows.Forms.Cursors.Arrow
                    Me.Text = "Power File Renamer - Register Product " & AppConstants.beq
                    MsgBox("The information you are providing is invalid. Please contact " & AppConstants.beq & " and present your registration information.")
                    bAllowCancel = True
                    Exit Sub
                Else
                    Me.Cursor = System.Windows.Forms.Cursors.Arrow
                    Me.Text = "Power File Renamer - Register Product " & AppConstants.beq
                    MsgBox(ex.Message.ToString)
                End If
                Exit Sub
            End Try
        End If
        'OK, the key file and lic file have been downloaded. Continue now.
        Dim strLicLine(1) As String
        ' File number 1 is fixed, so FileOpen fails if that number is already open. Input reads
        ' only the first comma-delimited field of the first line, so the encrypted text must
        ' contain no comma.
        Dim iFileNo As Integer = 1 : FileOpen(iFileNo, AppConstants.bfo & "Lprx.ini", OpenMode.Input) : Input(iFileNo, strLicLine(0)) : FileClose(iFileNo)
        ' Key is aev, plus the part of ber before the resolved separator, plus a fixed suffix; the
        ' same key encrypts the registry value below, so both must change together. If ber lacks
        ' the separator, IndexOf gives -1 and Strings.Left throws ArgumentException.
        Dim strTmp0 As String = StringEncryption.Decrypt(strLicLine(0), AppConfig.aev & Strings.Left(AppConstants.ber, AppConstants.ber.IndexOf(ResourceStringReader.ResolveString(39322432))) & "SvPuKy_1_0_0_0_905.bfr")


        ' An empty result counts as a failed decrypt; End then terminates the whole application
        ' instead of returning to the form.
        If Len(strTmp0) = 0 Then
            MsgBox("The information provided proved invalid. A serial number is always provided with each product purchast." & AppConstants.beq & ResourceStringReader.ResolveString(39322432))
            Try
                Kill(AppConstants.bfo & "Lprx.ini")
            Catch Exc As Exception
            End Try
            End
        End If
        Try
            Kill(AppConstants.bfo & "Lprx.ini")
        Catch ex As Exception
            'No need to do anything here.
        End Try
        Dim str0() As String = strTmp0.Split(CChar("|"))

        ' Both sides are cut at the first occurrence of the same resolved separator; field 3 must
        ' contain it, or Left gets -1 and throws.
        If CStr(Strings.Left(str0(3), str0(3).IndexOf(ResourceStringReader.ResolveString(39322432)))) <> CStr(Strings.Left(AppConstants.ber, AppConstants.ber.IndexOf(ResourceStringReader.ResolveString(39322432)))) Then
            Me.Cursor = System.Windows.Forms.Cursors.Arrow
            Try
                Kill(AppConstants.bfo & "Cr.Key")
            Catch ex As Exception
            End Try
            Me.Cursor = System.Windows.Forms.Cursors.Arrow
            Me.Text = "Power File Renamer - Register Product " & AppConstants.beq
            MsgBox(ResourceStringReader.ResolveString(39339862) & AppConstants.beq & ResourceStringReader.ResolveString(39342603) & AppConstants.beq & ResourceStringReader.ResolveString(39342827))
            Me.Cursor = System.Windows.Forms.Cursors.Arrow
            Exit Sub
        End If

        Dim blSuccessOld As Boolean

        ' LCase makes the comparison case-insensitive but nothing is trimmed, so a trailing space
        ' in any box causes a mismatch.
        If LCase(txtFirstName.Text) = LCase(str0(0)) And _
        LCase(txtLastName.Text) = LCase(str0(1)) And _
        LCase(txtEmailAddress.Text) = LCase(str0(2)) Then
            blSuccessOld = True
        Else
            Me.Cursor = System.Windows.Forms.Cursors.Arrow
            Try
                Kill(AppConstants.bfo & "Cr.Key")
            Catch ex As Exception
            End Try
            Me.Text = "Power File Renamer - Register Product " & AppConstants.beq
            MsgBox("The information entered for the user name does not match with the information submitted during payment. Therefore, your registration could not be completed.")
            blSuccessOld = False
        End If

        If blSuccessOld = True Then

            Dim tmpStr As String, tmpStrEncrypt As String

            ' The user file keeps the names as typed, license field 4 and the machine name,
            ' encrypted with aev alone.
            tmpStr = txtFirstName.Text & "|" & txtLastName.Text & "|" & txtEmailAddress.Text & "|" & str0(4) & "|" & System.Environment.MachineName

            tmpStrEncrypt = StringEncryption.Encrypt(tmpStr, AppConfig.aev)
            Dim iFileNo1 As Integer = 1
            FileOpen(iFileNo1, AppConstants.bfm & ResourceStringReader.ResolveString(39336635), OpenMode.Output) : Print(CInt(iFileNo1), tmpStrEncrypt) : FileClose(iFileNo1)

            ' The registry copy uses license fields 0 to 3 as issued, not as typed, and the same
            ' composite key as the license file.
            tmpStr = str0(0) & "|" & str0(1) & "|" & str0(2) & "|" & str0(3) & "|" & System.Environment.MachineName
            tmpStrEncrypt = StringEncryption.Encrypt(tmpStr, AppConfig.aev & Strings.Left(AppConstants.ber, AppConstants.ber.IndexOf(ResourceStringReader.ResolveString(39322432))) & "SvPuKy_1_0_0_0_905.bfr")
            ' OpenSubKey is writable, and CreateSubKey opens the subkey if it exists, so
            ' registering again overwrites the value.
            Dim chk1 As Microsoft.Win32.RegistryKey, chkNew As Microsoft.Win32.RegistryKey = Microsoft.Win32.Registry.CurrentUser.OpenSubKey("Software", True)
            chk1 = chkNew.CreateSubKey(ResourceStringReader.ResolveString(39342432))
            chk1.SetValue("SvPuKy_1_0_0_0_905.bfr", tmpStrEncrypt)
            Me.Cursor = System.Windows.Forms.Cursors.Arrow
            ' Set only after the file and registry writes succeed, so an exception above leaves
            ' both flags unchanged.
            AppConfig.aez = False
            Application.DoEvents()
            AppConstants.bfq = True

            Me.Text = "Power File Renamer - Register Product " & AppConstants.beq
            Me.Cursor = System.Windows.Forms.Cursors.Arrow
            ' Close does not end this handler; the title and cursor resets after the If still run.
            Me.Close()
            Application.DoEvents()
        Else
            Me.Cursor = System.Windows.Forms.Cursors.Arrow
            Me.Text = "Power File Renamer - Register Product " & AppConstants.beq
            Exit Sub
        End If

        Me.Text = "Power File Renamer - Register Product " & AppConstants.beq
        Me.Cursor = System.Windows.Forms.Cursors.Arrow

    End Sub
	''' <summary>
	''' False selects PKCS#1 v1.5 padding, which limits input to the key size in bytes minus 11;
	''' with a 1024-bit key that is 117 ASCII characters.
	''' </summary>
	Private Function EncryptData(ByVal ClearString As String, ByVal Xmlstring As String) As Byte()
		Rsa.FromXmlString(Xmlstring)
		Dim ClearByteArray As Byte() = ByteConverter.GetBytes(ClearString)
		Dim EncryptedByteArray As Byte() = Rsa.Encrypt(ClearByteArray, False)
		Return EncryptedByteArray
	End Function

	' Decrypt encrypted information using a supplied Xml-formed string.
	Private Function DecryptData(ByVal EncryptedByteArray As Byte(), ByVal Xmlstring As String) As String
		' The XML must include the private parameters, or Decrypt throws CryptographicException.
		Rsa.FromXmlString(Xmlstring)
		Dim PlainText As Byte() = Rsa.Decrypt(EncryptedByteArray, False)
		Dim StringResult As String = ByteConverter.GetString(PlainText)
		Return StringResult
	End Function
    Private Sub btnCancel_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        MsgBox("You may register at a later time from the Help Menu, accessed through the main form. ", MsgBoxStyle.OkOnly)
        Me.Close()
    End Sub

    ''' <summary>
    ''' sender is Object, so BackColor is set by late binding; the focused box turns white and Leave
    ''' returns it to LightSteelBlue.
    ''' </summary>
    Private Sub txtControlIn(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtFirstName.Enter, txtLastName.Enter, txtEmailAddress.Enter, txtKeyNumber.Enter
        sender.BackColor = Color.White
    End Sub
    Private Sub txtControlOut(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtLastName.Leave, txtEmailAddress.Leave, txtKeyNumber.Leave, txtFirstName.Leave
        sender.BackColor = Color.LightSteelBlue
    End Sub
End Class
