' Asks the user what to do when a copy would overwrite a file that already exists at the
' destination, and reports the choice as a numeric code. The caller sets the file name, size and
' date properties before showing the form, because the Load handler reads them once to build the
' message and the two detail labels. Each button stores its code in miDialogResult and closes the
' form, and the caller reads it afterwards through dlgResult. On load, the form also walks every
' nested control to switch button hover colouring on or off according to
' AppConfig.UiSettings.HoverEffects.
Option Strict On
Option Explicit On

Public Class dlgFileOverwriteConfirm

    ''' <summary>
    ''' Code of the button that closed the form; it keeps the Int32 default of 0 if the form is
    ''' closed any other way.
    ''' </summary>
    Dim miDialogResult As Int32
    Dim msFullFileName As String
    Dim msCopyFileSize As String
    Dim msCopyFileDate As String
    Dim msCopyFileTime As String
    Dim msReplaceFileSize As String
    Dim msReplaceFileDate As String
    Dim msReplaceFileTime As String

    'Constructor
    Public Sub New()
        ' This call is required by the Windows Form Designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.

    End Sub

    ''' <summary>
    ''' The setters only store values, so changes made after Load has run do not reach the labels.
    ''' </summary>
    Public Property FullFileName() As String
        Get
            Return msFullFileName
        End Get
        Set(ByVal Value As String)
            msFullFileName = Value
        End Set
    End Property
    Public Property CopySize() As String
        Get
            Return msCopyFileSize
        End Get
        Set(ByVal Value As String)
            msCopyFileSize = Value
        End Set
    End Property
    Public Property CopyDate() As String
        Get
            Return msCopyFileDate
        End Get
        Set(ByVal Value As String)
            msCopyFileDate = Value
        End Set
    End Property
    Public Property CopyTime() As String
        Get
            Return msCopyFileTime
        End Get
        Set(ByVal Value As String)
            msCopyFileTime = Value
        End Set
    End Property
    Public Property ReplaceSize() As String
        Get
            Return msReplaceFileSize
        End Get
        Set(ByVal Value As String)
            msReplaceFileSize = Value
        End Set
    End Property
    Public Property ReplaceDate() As String
        Get
            Return msReplaceFileDate
        End Get
        Set(ByVal Value As String)
            msReplaceFileDate = Value
        End Set
    End Property
    Public Property ReplaceTime() As String
        Get
            Return msReplaceFileTime
        End Get
        Set(ByVal Value As String)
            msReplaceFileTime = Value
        End Set
    End Property

    Public ReadOnly Property dlgResult() As Int32
        Get
            Return miDialogResult
        End Get
    End Property

    ' This sub creates mouse enter mouse leave event handlers for all of 
    ' the buttons on the form when hover effects are on.  It also sets the 
    ' form button corners flat, so they are not rounded
    Private Sub dlgFileOverwriteConfirm_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Both calls read the same HoverEffects flag, so plain button back colours and hover
        ' handlers go together.
        AddHandlersRecursionBtns(Me, AppConfig.UiSettings.HoverEffects)
        SetButtonVisualStyles(Me, Not AppConfig.UiSettings.HoverEffects)

        Me.txtTargetFileName.Text = "The destination folder already contains the file, """ & FileHelpers.GetFileNameFromPath(Me.msFullFileName) & """."

        ' Two spaces separate the date from the size, and the strings are shown as the caller
        ' supplied them.
        Me.lblFileToCopyDetails.Text = msCopyFileDate & "  " & msCopyFileSize
        Me.lblFileToReplaceDetails.Text = msReplaceFileDate & "  " & msReplaceFileSize
    End Sub

    ''' <summary>
    ''' Buttons map to 2, 4, 6, 8 and 10, and the caller must compare dlgResult against these same
    ''' numbers.
    ''' </summary>
    Private Sub btnYes_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnYes.Click
        miDialogResult = 2
        Me.Close()
    End Sub

    Private Sub btnNo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnNo.Click
        miDialogResult = 4
        Me.Close()
    End Sub

    Private Sub btnYesToAll_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnYesToAll.Click
        miDialogResult = 6
        Me.Close()
    End Sub

    Private Sub btnNoToAll_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnNoToAll.Click
        miDialogResult = 8
        Me.Close()
    End Sub

    Private Sub btnMakeCopies_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnMakeCopies.Click
        miDialogResult = 10
        Me.Close()
    End Sub

    ''' <summary>
    ''' It recurses before the type check, so buttons inside panels or group boxes at any depth are
    ''' also reached.
    ''' </summary>
    Private Sub SetButtonVisualStyles(ByVal frmCtrl As Control, ByVal booUseVisualStyle As Boolean)
        For Each ctrl As Control In frmCtrl.Controls
            SetButtonVisualStyles(ctrl, booUseVisualStyle)
            If TypeOf ctrl Is Button Then
                ' With hover effects on, this is False, so the BackColor set by the mouse handlers
                ' is drawn instead of the theme colour.
                CType(ctrl, Button).UseVisualStyleBackColor = booUseVisualStyle
            End If
        Next
    End Sub

    ''' <summary>
    ''' With the flag off, RemoveHandler on a button that never had these handlers attached has no
    ''' effect, so the call is harmless.
    ''' </summary>
    Private Sub AddHandlersRecursionBtns(ByVal frmCtrl As Control, ByVal blnSetHandlers As Boolean)
        For Each ctrl As Control In frmCtrl.Controls
            AddHandlersRecursionBtns(ctrl, blnSetHandlers)
            If TypeOf ctrl Is Button Then
                If blnSetHandlers Then
                    AddHandler ctrl.MouseEnter, AddressOf BtnMouseEnter
                    AddHandler ctrl.MouseLeave, AddressOf BtnMouseLeave
                Else
                    RemoveHandler ctrl.MouseEnter, AddressOf BtnMouseEnter
                    RemoveHandler ctrl.MouseLeave, AddressOf BtnMouseLeave
                End If
            End If
        Next
    End Sub

    Private Sub BtnMouseEnter(ByVal sender As Object, ByVal e As System.EventArgs)
        ' DirectCast assumes the sender is a Control, which holds because these handlers are
        ' attached only to buttons.
        With DirectCast(sender, Control)
            .ForeColor = Color.Black
            .BackColor = AppConfig.HoverBackColor
        End With
    End Sub

    Private Sub BtnMouseLeave(ByVal sender As Object, ByVal e As System.EventArgs)
        With DirectCast(sender, Control)
            ' It resets the button to the system control colours, not to whatever colours it had
            ' before the mouse entered.
            .ForeColor = Color.FromKnownColor(KnownColor.ControlText)
            .BackColor = Color.FromKnownColor(KnownColor.Control)
        End With
    End Sub
End Class
