''' <summary>
''' Rename options dialog. The caller sets the old name, path and item count, then reads the results
''' after it closes.
''' </summary>
Public Class frmRenameFile
    ' Declare the public variables
    Public strOldFilename As String = String.Empty
    Public strFilePath As String = String.Empty
    Public booActionSave As Boolean = False
    Private intSelectedItemsCount As Integer = 0
    Private strNewFilename As String = String.Empty
    Private booAppendMaskFlag As Boolean = False
    Private strDigitMask As String = String.Empty
    Private strSeparatorMark As String = String.Empty
    Private intNumberStepSize As Integer = 0
    Private booSetupFlag As Boolean = True

    Public Property SelectedItemsCount() As Integer
        Get
            Return intSelectedItemsCount
        End Get
        Set(ByVal Value As Integer)
            intSelectedItemsCount = Value
        End Set
    End Property

    Public ReadOnly Property NewFileName() As String
        Get
            Return strNewFilename
        End Get
    End Property

    Public ReadOnly Property AppendMode() As Boolean
        Get
            Return booAppendMaskFlag
        End Get
    End Property

    Public Property DigitMask() As String
        Get
            Return strDigitMask
        End Get
        Set(ByVal Value As String)
            strDigitMask = Value
        End Set
    End Property

    Public ReadOnly Property MaskSeperator() As String
        Get
            Return strSeparatorMark
        End Get
    End Property

    Public ReadOnly Property NumberStep() As Integer
        Get
            Return intNumberStepSize
        End Get
    End Property

    Private Sub frmRenameFile_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
        ' Set the windows position.
        LoadMyFormSettings()

        ' Set the mouse enter / leave events for every button.
        SetControlMouseEvents(Me, AppConfig.UiSettings.HoverEffects)

        ' Set the buttons style.
        SetButtonStyle(Me, Not AppConfig.UiSettings.HoverEffects)

        ' Loop the filename then backword until find the first '.' for remove the file extension.
        Dim strOldFilenameWithoutExt As String = String.Empty
        Dim intCntr As Integer
        ' Scans from the end, so only the last extension goes: "a.b.txt" becomes "a.b". A name
        ' with no dot, or one like ".txt", leaves this empty.
        For intCntr = Len(strOldFilename) To 1 Step -1
            If Mid(strOldFilename, intCntr, 1) = "." Then
                strOldFilenameWithoutExt = Microsoft.VisualBasic.Left(strOldFilename, intCntr - 1)
                Exit For
            End If
        Next

        ' If the filename withour the extension setted show it, otherwise show the filename.
        If Len(strOldFilenameWithoutExt) > 0 Then
            ' An empty result falls back to the whole name, so the box never starts blank for a
            ' non-empty name.
            txtNewFilename.Text = strOldFilenameWithoutExt
        Else
            txtNewFilename.Text = strOldFilename
        End If
        ' Load reads intSelectedItemsCount, so SelectedItemsCount must be set before the form is
        ' shown.
        Me.Text = Me.Text + " - " + intSelectedItemsCount.ToString + " Item(s) Selected"

        ' Set the focus
        Me.ActiveControl = btnGo
        Me.ActiveControl = txtNewFilename

        ' Cleared last, so the TextChanged raised by LoadMyFormSettings does not rebuild the mask.
        booSetupFlag = False
    End Sub

    ''' <summary>
    ''' This runs on every close, Cancel included, so numbering choices typed before cancelling are
    ''' still saved.
    ''' </summary>
    Private Sub frmRenameFile_Closing(ByVal eventSender As System.Object, ByVal eventArgs As System.ComponentModel.CancelEventArgs) Handles MyBase.Closing
        ' Save the form settings
        AppConfig.WindowSettings.strWindowLeft = Me.Left
        AppConfig.WindowSettings.strWindowTop = Me.Top

        If radAppendMask.Checked = True Then
            AppConfig.NumberingMask.booAppend = True
        Else
            AppConfig.NumberingMask.booAppend = False
        End If

        AppConfig.NumberingMask.strDigitMask = txtDigitMask.Text
        AppConfig.NumberingMask.strSeparator = txtSeparator.Text
        ' Val reads only a leading number, so text such as "abc" is saved as step 0.
        AppConfig.NumberingMask.intNumberStep = CInt(Val(txtNumberStep.Text))
    End Sub

    Private Sub LoadMyFormSettings()
        ' Set the windows position.
        If AppConfig.WindowSettings.strWindowLeft = 0 And AppConfig.WindowSettings.strWindowTop = 0 Then
            Me.StartPosition = FormStartPosition.CenterScreen
        Else
            Me.Left = AppConfig.WindowSettings.strWindowLeft
            Me.Top = AppConfig.WindowSettings.strWindowTop
        End If

        If AppConfig.NumberingMask.booAppend = True Then
            radAppendMask.Checked = True
        Else
            radPrefixMask.Checked = True
        End If

        txtDigitMask.Text = AppConfig.NumberingMask.strDigitMask
        txtSeparator.Text = AppConfig.NumberingMask.strSeparator
        txtNumberStep.Text = CStr(AppConfig.NumberingMask.intNumberStep)
    End Sub

    Private Sub btnCancel_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles btnCancel.Click
        Me.Close()
    End Sub

    Private Sub btnGo_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles btnGo.Click
        If Trim(txtNewFilename.Text).Length = 0 Then
            MsgBox("Invalid Length. Please go back and enter a valid name.", MsgBoxStyle.OkOnly)
        Else
            strNewFilename = Trim(txtNewFilename.Text)
            booAppendMaskFlag = radAppendMask.Checked
            strDigitMask = txtDigitMask.Text
            strSeparatorMark = txtSeparator.Text
            intNumberStepSize = Val(txtNumberStep.Text)
            ' Set only here, so the caller can tell a confirmed rename from Cancel, which leaves
            ' it False.
            booActionSave = True
            Me.Close()
        End If
    End Sub

    ''' <summary>
    ''' KeyPreview is on, so Return from any textbox confirms the dialog. Handled stops the key from
    ''' also reaching the focused control.
    ''' </summary>
    Private Sub frmRenameFile_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles MyBase.KeyPress
        If eventArgs.KeyChar = Microsoft.VisualBasic.ChrW(Keys.Return) Then
            btnGo_Click(New Object, New EventArgs())
            eventArgs.Handled = True
        End If
    End Sub

    ''' <summary>
    ''' If the clipboard holds no text, GetData returns Nothing and the box is cleared.
    ''' </summary>
    Private Sub btnPaste_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnPaste.Click
        ' Paste the data from clipboard into the txtNewFileName.Text textbox.
        txtNewFilename.Text = System.Windows.Forms.Clipboard.GetData(DataFormats.Text)
    End Sub

    ''' <summary>
    ''' Runs only after Load has finished, because loading the saved step would otherwise overwrite
    ''' the saved digit mask. The count passed to RepeatString is the digit count of items times
    ''' step, e.g. 25 items at step 4 gives 100, so 3.
    ''' </summary>
    Private Sub txtNumberStep_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtNumberStep.TextChanged
        ' Check the form setup flag.
        If booSetupFlag = False Then
            ' Build the digit mask long enough for the highest filename counter.
            txtDigitMask.Text = FileHelpers.RepeatString("00000000", Len(Trim(Str(intSelectedItemsCount * Val(txtNumberStep.Text)))))
        End If
    End Sub

    Private Sub btnUseParentFolderName_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnUseParentFolderName.Click
        txtNewFilename.Text = FileHelpers.GetFileNameFromPath(strFilePath)
    End Sub

    Private Sub SetButtonStyle(ByVal ctlControl As Control, ByVal booFlag As Boolean)
        Dim ctlControlOne As Control

        ' Recursive because the Rename and Cancel buttons sit inside pnlButtons, not on the form
        ' itself.
        For Each ctlControlOne In ctlControl.Controls
            SetButtonStyle(ctlControlOne, booFlag)

            If TypeOf ctlControlOne Is Button Then
                CType(ctlControlOne, Button).UseVisualStyleBackColor = booFlag
            End If
        Next
    End Sub

    Private Sub SetControlMouseEvents(ByVal ctrControl As Control, ByVal booFlag As Boolean)
        Dim ctlControlOne As Control

        For Each ctlControlOne In ctrControl.Controls
            SetControlMouseEvents(ctlControlOne, booFlag)

            If TypeOf ctlControlOne Is Button Then
                If booFlag = True Then
                    AddHandler ctlControlOne.MouseEnter, AddressOf frmMouseEnter
                    AddHandler ctlControlOne.MouseLeave, AddressOf frmMouseLeave
                Else
                    RemoveHandler ctlControlOne.MouseEnter, AddressOf frmMouseEnter
                    RemoveHandler ctlControlOne.MouseLeave, AddressOf frmMouseLeave
                End If
            End If
        Next
    End Sub

    Private Sub frmMouseEnter(ByVal sender As Object, ByVal e As System.EventArgs)
        ' Object is typed for easy refrencing.
        With CType(sender, Control)
            ' Once the mouse button has been placed over a control, set the color of the
            ' control e.g. let it appear to be selected.
            .ForeColor = Color.Black
            .BackColor = AppConfig.HoverBackColor
        End With
    End Sub

    Private Sub frmMouseLeave(ByVal sender As Object, ByVal e As System.EventArgs)
        ' Object is typed for easy refrencing. 
        With CType(sender, Control)
            ' Once the mouse button has moved off a control, set the color of the
            ' control back to the original.
            .ForeColor = Drawing.Color.FromKnownColor(KnownColor.ControlText)
            .BackColor = Drawing.Color.FromKnownColor(KnownColor.Control)
        End With
    End Sub

    ''' <summary>
    ''' Focused textboxes turn white, and the Leave handler restores the designer color.
    ''' </summary>
    Private Sub frmBrmEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtNewFilename.Enter, txtSeparator.Enter, txtNumberStep.Enter, txtDigitMask.Enter
        ' Object is typed for easy refrencing.
        Dim objControl As Object
        objControl = sender

        ' Once a textbox object gets the focus.
        objControl.BackColor = Color.White
    End Sub

    Private Sub frmBrmLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtNewFilename.Leave, txtSeparator.Leave, txtNumberStep.Leave, txtDigitMask.Leave
        ' Object is typed for easy refrencing.
        Dim objControl As Object
        objControl = sender

        ' Once a textbox object loses the focus, set it back to its light steel blue color.
        objControl.BackColor = Color.LightSteelBlue
    End Sub
End Class
