''' <summary>
''' Progress window whose cancel button sets two public flags that calling code can poll:
''' booProgressCancel and booProgressRetry. The button's current caption decides what a click means.
''' One caption closes the form, another asks whether to retry, and any other caption asks the user
''' to confirm cancelling. On load, hover colouring for buttons is added or removed according to the
''' application's hover setting. The flags are only ever set to True here, and nothing in this class
''' resets them.
''' </summary>
Public Class _frmProgress
    Public booProgressCancel As Boolean
    Public booProgressRetry As Boolean
    Private Sub frmProgress_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Hover handlers cover only buttons inside GrpProgress, while the visual-style setting
        ' below walks every control on the form.
        CreateMouseEnterAndLeaveEvents(Me.GrpProgress, AppConfig.UiSettings.HoverEffects)
        SetAllButtonUseVisualStyleBackColor(Me, Not AppConfig.UiSettings.HoverEffects)

        Me.ActiveControl = Me.GrpProgress
    End Sub
    ''' <summary>
    ''' Recurses before the type check so buttons nested at any depth are reached; with hover on,
    ''' visual-style colours are turned off so the BackColor set on hover can show.
    ''' </summary>
    Private Sub SetAllButtonUseVisualStyleBackColor(ByVal f As Control, ByVal b As Boolean)
        For Each c As Control In f.Controls
            SetAllButtonUseVisualStyleBackColor(c, b)
            If TypeOf c Is Button Then
                CType(c, Button).UseVisualStyleBackColor = b

            End If
        Next c
    End Sub
    ''' <summary>
    ''' Passing True attaches the enter and leave handlers, and passing False detaches them;
    ''' detaching a handler that was never attached does nothing.
    ''' </summary>
    Private Sub CreateMouseEnterAndLeaveEvents(ByVal f As Control, ByVal b As Boolean)
        For Each c As Control In f.Controls
            CreateMouseEnterAndLeaveEvents(c, b)
            If TypeOf c Is Button Then
                If b = True Then
                    AddHandler c.MouseEnter, AddressOf AddButtonHandler
                    AddHandler c.MouseLeave, AddressOf RemoveButtonHandler

                Else
                    RemoveHandler c.MouseEnter, AddressOf AddButtonHandler
                    RemoveHandler c.MouseLeave, AddressOf RemoveButtonHandler

                End If

            End If
        Next c
    End Sub
    ''' <summary>
    ''' Mouse-enter colours: black text on the application's configured hover colour.
    ''' </summary>
    Private Sub AddButtonHandler(ByVal o As Object, ByVal e As System.EventArgs)
        With CType(o, Control)

            .ForeColor = System.Drawing.Color.Black
            .BackColor = AppConfig.HoverBackColor

        End With

    End Sub
    ''' <summary>
    ''' Mouse-leave restores the system control colours rather than whatever colours the button had
    ''' before.
    ''' </summary>
    Private Sub RemoveButtonHandler(ByVal o As Object, ByVal e As System.EventArgs)
        With CType(o, Control)


            .ForeColor = System.Drawing.Color.FromKnownColor(System.Drawing.KnownColor.ControlText)
            .BackColor = System.Drawing.Color.FromKnownColor(System.Drawing.KnownColor.Control)

        End With

    End Sub

    Private Sub btnProgressCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnProgressCancel.Click
        ' The caption is compared with resolved resource text, so the caption must have been set
        ' from the same resource string for this branch to match.
        If Me.BtnProgressCancel.Text = ResourceStringReader.ResolveString(39323585) Then
            Me.Close()
            Exit Sub
        End If

        If Me.BtnProgressCancel.Text = ResourceStringReader.ResolveString(39324375) Then
            ' Yes sets the retry flag and No sets the cancel flag; either way the form stays open.
            Dim beeRetryResult As MsgBoxResult = MsgBox("Do you want to retry the remaining documents? ", MsgBoxStyle.YesNo, "Try again")

            If beeRetryResult = MsgBoxResult.No Then
                Me.booProgressCancel = True
            Else
                Me.booProgressRetry = True
            End If
            Exit Sub
        End If


        ' Only a Yes answer sets the cancel flag, and No leaves both flags and the form unchanged.
        Dim beeResult As MsgBoxResult = MsgBox("Do you really want to cancel?", MsgBoxStyle.YesNo, "Cancel")

        If beeResult = MsgBoxResult.No Then
        Else
            Me.booProgressCancel = True
        End If

    End Sub
End Class
