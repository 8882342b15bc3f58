''' <summary>
''' Simple dialog that sets DialogResult and closes itself. On load it applies the same hover
''' colouring as the progress form: hover handlers go on buttons under LayoutPanel, and the
''' visual-style colour setting goes on every button on the form, both driven by the application's
''' hover setting.
''' </summary>
Public Class dlgAdvise

    Private Sub dlgAdvise_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Hover handlers reach only buttons inside LayoutPanel, while the visual-style setting
        ' walks the whole form.
        CreateMouseEnterAndLeaveEvents(Me.LayoutPanel, AppConfig.UiSettings.HoverEffects)
        SetAllButtonUseVisualStyleBackColor(Me, Not AppConfig.UiSettings.HoverEffects)
    End Sub
    Private Sub OK_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OkButton.Click
        ' Setting DialogResult lets a caller of ShowDialog read OK once the form closes.
        DialogResult = System.Windows.Forms.DialogResult.OK
        Me.Close()
    End Sub

    Private Sub Cancel_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Close()
    End Sub

#Region "Set all OK and Cancel Button use.Visual.StyleBackColor to True or false"
    ''' <summary>
    ''' Recurses into each child first so nested buttons are reached; visual-style back colours stay
    ''' off while hover is enabled so the hover BackColor can show.
    ''' </summary>
    Private Sub SetAllButtonUseVisualStyleBackColor(ByVal f As Control, ByVal b As Boolean)
        For Each c As Control In f.Controls
            SetAllButtonUseVisualStyleBackColor(c, b)
            If TypeOf c Is Button Then
                CType(c, Button).UseVisualStyleBackColor = b

            End If
        Next c
    End Sub
#End Region

#Region "Set all controls to show that the Mouse is over the control"
    ''' <summary>
    ''' Passing True attaches the enter and leave handlers and passing False detaches them, walking
    ''' the control tree to any depth.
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
    ''' Mouse-leave resets to the system control colours, not to the button's earlier colours.
    ''' </summary>
    Private Sub RemoveButtonHandler(ByVal o As Object, ByVal e As System.EventArgs)
        With CType(o, Control)


            .ForeColor = System.Drawing.Color.FromKnownColor(System.Drawing.KnownColor.ControlText)
            .BackColor = System.Drawing.Color.FromKnownColor(System.Drawing.KnownColor.Control)

        End With

    End Sub
#End Region
End Class
