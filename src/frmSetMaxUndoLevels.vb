''' <summary>
''' A dialog for editing the maximum number of undo levels kept in AppConfig.UiSettings. On load it
''' styles its buttons and fills the numeric box from the setting. Save writes the value back as an
''' integer and closes; Cancel closes without writing. Button styling walks the whole control tree
''' and either hooks hover handlers that recolour a button or leaves the visual-style back colour
''' on.
''' </summary>
Public Class frmSetMaxUndoLevels


    Private Sub frmSetMaxUndoLevels_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Both calls use the same flag inverted, so hover colouring and the visual-style back
        ' colour are never both on.
        Me.SetFlatButtons(Me, AppConfig.UiSettings.HoverEffects)
        Me.UseVisualStyleBackColor(Me, Not AppConfig.UiSettings.HoverEffects)

        ' A NumericUpDown throws if the stored setting lies outside its Minimum and Maximum.
        NumUpDnMaxUndoLevels.Value = AppConfig.UiSettings.MaxUndoLevels
    End Sub

    Private Sub btnSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSave.Click
        ' Convert.ToInt32 rounds a Decimal half to even, so 2.5 becomes 2.
        AppConfig.UiSettings.MaxUndoLevels = Convert.ToInt32(NumUpDnMaxUndoLevels.Value)
        Me.Close()
    End Sub

    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        Me.Close()
    End Sub

    Private Sub UseVisualStyleBackColor(ByVal ctlParent As Control, ByVal bSet As Boolean)
        Dim ctrl As Control

        For Each ctrl In ctlParent.Controls
            ' Recursing first reaches buttons nested inside panels or group boxes.
            Me.UseVisualStyleBackColor(ctrl, bSet)
            If TypeOf ctrl Is Button = True Then
                ' Reset it's BackColor to force the repaint...
                Dim btn As Button = CType(ctrl, Button)

                btn.UseVisualStyleBackColor = bSet
            End If
        Next ctrl
    End Sub

    Private Sub SetFlatButtons(ByVal ctlParent As Control, ByVal bSet As Boolean)
        Dim ctrl As Control

        For Each ctrl In ctlParent.Controls
            Me.SetFlatButtons(ctrl, bSet)

            If TypeOf ctrl Is Button = True Then
                If bSet = True Then
                    AddHandler ctrl.MouseEnter, AddressOf Me.btnMouseEnter
                    AddHandler ctrl.MouseLeave, AddressOf Me.btnMouseLeave
                Else
                    ' Removing a handler that was never added does nothing, so this branch is
                    ' harmless on a fresh form.
                    RemoveHandler ctrl.MouseEnter, AddressOf Me.btnMouseEnter
                    RemoveHandler ctrl.MouseLeave, AddressOf Me.btnMouseLeave
                End If
            End If
        Next ctrl
    End Sub

    Private Sub btnMouseEnter(ByVal s As Object, ByVal e As EventArgs)
        Dim ctrl As Control = CType(s, Control)
        ctrl.ForeColor = Color.Black
        ctrl.BackColor = AppConfig.HoverBackColor
        ctrl = Nothing
    End Sub

    Private Sub btnMouseLeave(ByVal s As Object, ByVal e As EventArgs)
        Dim ctrl As Control = CType(s, Control)
        ' Leaving restores the system default colours, not whatever colours the button had before
        ' entering.
        ctrl.ForeColor = Color.FromKnownColor(KnownColor.ControlText)
        ctrl.BackColor = Color.FromKnownColor(KnownColor.Control)
        ctrl = Nothing
    End Sub

End Class
