''' <summary>
''' Collects the character-replacement options for trimming and returns them through public arrays
''' and a flag. On load, VisualizeState copies the saved AppConfig.UiSettings values into the
''' controls and places the window. Hover handlers and button styles are applied next. While the
''' form is open, Enter/Leave handlers keep each replacement box holding either user text or a
''' resource-resolved placeholder, and each quantity box stores a count as the length of its text.
''' Replace, by button or Enter key, fills arrReplaceTypesEnabled, arrReplaceValues and
''' arrReplaceQty, writes the settings back through SaveOptionsToMemory, sets booProceedWithReplace
''' and closes. Cancel closes with the flag False, and Closing always records the window position.
''' </summary>
Public Class frmTrimmingOptions

    ''' <summary>
    ''' Labels for the 11 replacement slots (indices 0 to 10). The slots line up with
    ''' arrReplaceValues, arrReplaceQty and arrReplaceTypesEnabled: 0-1 square brackets, 2-3 round
    ''' brackets, 4-5 curly braces, 6 sharp, 7 percent-twenty, 8 dashes, 9 underscores, 10 spaces.
    ''' </summary>
    Public arrReplaceTypes() As String = New String(10) {ResourceStringReader.ResolveString(39337955), ResourceStringReader.ResolveString(39337963), ResourceStringReader.ResolveString(39337779), ResourceStringReader.ResolveString(39337787), ResourceStringReader.ResolveString(39337859), ResourceStringReader.ResolveString(39337867), ResourceStringReader.ResolveString(39337755), ResourceStringReader.ResolveString(39341221), ResourceStringReader.ResolveString(39327149), ResourceStringReader.ResolveString(39337979), ResourceStringReader.ResolveString(39327092)}
    ''' <summary>
    ''' Replacement text for each slot, which btnReplace_Click overwrites for every slot. Slot 7
    ''' starts with a resource value, and all other slots start empty.
    ''' </summary>
    Public arrReplaceValues() As String = New String(10) {String.Empty, String.Empty, String.Empty, String.Empty, String.Empty, String.Empty, String.Empty, ResourceStringReader.ResolveString(39327092), String.Empty, String.Empty, String.Empty}
    ''' <summary>
    ''' Per-slot repeat count. btnReplace_Click only writes slots 8 to 10, taking each count from
    ''' the length of the matching quantity textbox.
    ''' </summary>
    Public arrReplaceQty() As Integer = New Integer(10) {1, 1, 1, 1, 1, 1, 1, 1, 1, 1, 1}


    ''' <summary>
    ''' Which slots take part in the replace. btnReplace_Click sets all 11 slots from the
    ''' checkboxes, and bracket options switch two adjacent slots together.
    ''' </summary>
    Public arrReplaceTypesEnabled() As Boolean = New Boolean(10) {False, False, False, False, False, False, False, False, False, False, False}

    ''' <summary>
    ''' Four flags, of which this form only ever sets index 3, and it sets that one to True on
    ''' Replace.
    ''' </summary>
    Public arrReplaceInEnabled() As Boolean = New Boolean(3) {False, False, False, False}

    ''' <summary>
    ''' Result flag that tells whether the form closed through Replace (True) or through Cancel
    ''' (False).
    ''' </summary>
    Public booProceedWithReplace As Boolean = False

    Private Sub frmTrimmingOptions_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        ' The controls must be filled from the settings before anything else runs, because later
        ' handlers read their state.
        VisualizeState() 'read options and visualize the state

        ' Hover colours are wired only to buttons inside pnlButtons, and only when hover effects
        ' are on.
        recurseEnableControls(Me.pnlButtons, AppConfig.UiSettings.HoverEffects)

        ' The value is inverted because a button using the visual-style back colour ignores its
        ' BackColor. With hover effects on, visual styles are turned off so the hover colour can
        ' show.
        SetButtonVisualStyles(Me, Not AppConfig.UiSettings.HoverEffects)

    End Sub

    ''' <summary>
    ''' Runs on every close, whether from Replace or Cancel, so the position is saved either way.
    ''' </summary>
    Private Sub frmTrimmingOptions_Closing(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles MyBase.Closing
        'save the window position for the next run
        AppConfig.WindowSettings.TrimmingOptionsLeft = Me.Left
        AppConfig.WindowSettings.TrimmingOptionsTop = Me.Top
    End Sub

    Private Sub frmTrimmingOptions_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles MyBase.KeyPress
        ' Carriage Return acts as Replace. A form-level KeyPress only sees keys typed in child
        ' controls when KeyPreview is enabled. Setting Handled stops the key being processed
        ' further.
        If e.KeyChar = ControlChars.Cr Then
            btnReplace_Click(New Object, New System.EventArgs)
            e.Handled = True
        End If
    End Sub

    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        ' Marks the dialog as abandoned, so no replace results should be used.
        booProceedWithReplace = False
        Me.Close()
    End Sub

    Private Sub txtReplaceSquareBracketsWith_Enter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtReplaceSquareBracketsWith.Enter
        ' Clears the box on focus so the user types over the placeholder. txt_Enter also handles
        ' this event and colours the box.
        txtReplaceSquareBracketsWith.Text = String.Empty
    End Sub

    Private Sub txtReplaceSquareBracketsWith_Leave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtReplaceSquareBracketsWith.Leave
        ' Restores the placeholder if the box was left empty. btnReplace_Click later turns that
        ' placeholder back into an empty replacement value.
        If txtReplaceSquareBracketsWith.Text = String.Empty Then txtReplaceSquareBracketsWith.Text = ResourceStringReader.ResolveString(39325931)
    End Sub

    Private Sub txtReplaceRoundBracketsWith_Enter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtReplaceRoundBracketsWith.Enter
        ' Same clear-on-focus behaviour as the square-bracket box.
        txtReplaceRoundBracketsWith.Text = String.Empty
    End Sub

    Private Sub txtReplaceCurlyBracesWith_Enter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtReplaceCurlyBracesWith.Enter
        txtReplaceCurlyBracesWith.Text = String.Empty
    End Sub

    Private Sub txtReplaceSharpCharWith_Enter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtReplaceSharpCharWith.Enter
        txtReplaceSharpCharWith.Text = String.Empty
    End Sub

    Private Sub txtReplaceDashWith_Enter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtReplaceDashWith.Enter
        txtReplaceDashWith.Text = String.Empty
    End Sub

    Private Sub txtReplaceUnderscoreWith_Enter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtReplaceUnderscoreWith.Enter
        txtReplaceUnderscoreWith.Text = String.Empty
    End Sub

    Private Sub txtReplaceSpaceWith_Enter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtReplaceSpaceWith.Enter
        txtReplaceSpaceWith.Text = String.Empty
    End Sub

    Private Sub txtReplaceRoundBracketsWith_Leave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtReplaceRoundBracketsWith.Leave
        ' Same placeholder restore, here testing for a length of zero.
        If txtReplaceRoundBracketsWith.Text.Length = 0 Then txtReplaceRoundBracketsWith.Text = ResourceStringReader.ResolveString(39325931)
    End Sub

    Private Sub txtReplaceCurlyBracesWith_Leave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtReplaceCurlyBracesWith.Leave
        If txtReplaceCurlyBracesWith.Text.Length = 0 Then txtReplaceCurlyBracesWith.Text = ResourceStringReader.ResolveString(39325931)
    End Sub

    Private Sub txtReplaceSharpCharWith_Leave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtReplaceSharpCharWith.Leave
        If txtReplaceSharpCharWith.Text.Length = 0 Then txtReplaceSharpCharWith.Text = ResourceStringReader.ResolveString(39325931)
    End Sub

    Private Sub txtReplaceDashWith_Leave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtReplaceDashWith.Leave
        ' The dash, underscore and space boxes get the placeholder only on Leave. VisualizeState
        ' loads their saved text as it is, without this default.
        If txtReplaceDashWith.Text.Length = 0 Then txtReplaceDashWith.Text = ResourceStringReader.ResolveString(39325931)
    End Sub

    Private Sub txtReplaceUnderscoreWith_Leave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtReplaceUnderscoreWith.Leave
        If txtReplaceUnderscoreWith.Text.Length = 0 Then txtReplaceUnderscoreWith.Text = ResourceStringReader.ResolveString(39325931)
    End Sub

    Private Sub txtReplaceSpaceWith_Leave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtReplaceSpaceWith.Leave
        If txtReplaceSpaceWith.Text.Length = 0 Then txtReplaceSpaceWith.Text = ResourceStringReader.ResolveString(39325931)
    End Sub

    Private Sub txtReplaceDashQty_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtReplaceDashQty.TextChanged
        ' The count is the number of characters in this box, not a numeric value. An emptied box
        ' is refilled with the resource text, and the caret is placed after its first character so
        ' typing continues.
        If txtReplaceDashQty.Text.Length = 0 Then

            txtReplaceDashQty.Text = ResourceStringReader.ResolveString(39327149)

            txtReplaceDashQty.SelectionStart = 1
        End If

        ' The checkbox label shows the current count, for example "3" followed by the resource
        ' suffix when the box holds three characters.
        chkReplaceDashes.Text = txtReplaceDashQty.Text.Length & ResourceStringReader.ResolveString(39340419)

    End Sub


    Private Sub txtReplaceUnderscoreQty_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtReplaceUnderscoreQty.TextChanged
        ' Same length-as-count rule as the dash quantity box, using the underscore resource text.
        If txtReplaceUnderscoreQty.Text.Length = 0 Then

            txtReplaceUnderscoreQty.Text = ResourceStringReader.ResolveString(39337979)

            txtReplaceUnderscoreQty.SelectionStart = 1
        End If

        chkReplaceUnderscores.Text = txtReplaceUnderscoreQty.Text.Length & ResourceStringReader.ResolveString(39340435)

    End Sub

    Private Sub txtReplaceSpaceQty_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtReplaceSpaceQty.TextChanged
        ' Same length-as-count rule for spaces, using its own resource text.
        If txtReplaceSpaceQty.Text.Length = 0 Then

            txtReplaceSpaceQty.Text = ResourceStringReader.ResolveString(39327092)

            txtReplaceSpaceQty.SelectionStart = 1
        End If

        chkReplaceSpaces.Text = txtReplaceSpaceQty.Text.Length & ResourceStringReader.ResolveString(39340454)

    End Sub


    Private Sub chkReplaceSquareBrackets_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkReplaceSquareBrackets.CheckedChanged
        ' The replacement box can only be edited while its option is checked.
        If chkReplaceSquareBrackets.Checked Then
            txtReplaceSquareBracketsWith.Enabled = True
        Else
            txtReplaceSquareBracketsWith.Enabled = False
        End If
    End Sub

    Private Sub chkReplaceRoundBrackets_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkReplaceRoundBrackets.CheckedChanged
        If chkReplaceRoundBrackets.Checked Then
            txtReplaceRoundBracketsWith.Enabled = True
        Else
            txtReplaceRoundBracketsWith.Enabled = False
        End If
    End Sub

    Private Sub chkReplaceCurlyBraces_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkReplaceCurlyBraces.CheckedChanged
        If chkReplaceCurlyBraces.Checked Then
            txtReplaceCurlyBracesWith.Enabled = True
        Else
            txtReplaceCurlyBracesWith.Enabled = False
        End If
    End Sub

    Private Sub chkReplaceSharpChar_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkReplaceSharpChar.CheckedChanged
        If chkReplaceSharpChar.Checked Then
            txtReplaceSharpCharWith.Enabled = True
        Else
            txtReplaceSharpCharWith.Enabled = False
        End If
    End Sub

    Private Sub chkReplacePercentTwenty_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkReplacePercentTwenty.CheckedChanged

    End Sub

    Private Sub chkReplaceDashes_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkReplaceDashes.CheckedChanged
        ' The dash option controls both its replacement box and its quantity box.
        If chkReplaceDashes.Checked Then
            txtReplaceDashWith.Enabled = True
            txtReplaceDashQty.Enabled = True
        Else
            txtReplaceDashWith.Enabled = False
            txtReplaceDashQty.Enabled = False
        End If
    End Sub

    Private Sub chkReplaceUnderscores_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkReplaceUnderscores.CheckedChanged
        ' Enables the underscore replacement and quantity boxes together.
        If chkReplaceUnderscores.Checked Then
            txtReplaceUnderscoreWith.Enabled = True
            txtReplaceUnderscoreQty.Enabled = True
        Else
            txtReplaceUnderscoreWith.Enabled = False
            txtReplaceUnderscoreQty.Enabled = False
        End If
    End Sub

    Private Sub chkReplaceSpaces_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkReplaceSpaces.CheckedChanged
        ' Enables the space replacement and quantity boxes together.
        If chkReplaceSpaces.Checked Then
            txtReplaceSpaceWith.Enabled = True
            txtReplaceSpaceQty.Enabled = True
        Else
            txtReplaceSpaceWith.Enabled = False
            txtReplaceSpaceQty.Enabled = False
        End If
    End Sub

    ''' <summary>
    ''' Writes the current control state into AppConfig.UiSettings so VisualizeState can restore it
    ''' next time. Text is stored exactly as shown, placeholder included, while the quantities are
    ''' stored as text lengths, matching how VisualizeState rebuilds them.
    ''' </summary>
    Private Sub SaveOptionsToMemory()
        'save to mem
        AppConfig.UiSettings.ReplaceSquareBrackets = chkReplaceSquareBrackets.Checked
        AppConfig.UiSettings.ReplaceRoundBrackets = chkReplaceRoundBrackets.Checked
        AppConfig.UiSettings.ReplaceCurlyBraces = chkReplaceCurlyBraces.Checked
        AppConfig.UiSettings.ReplaceSharpChar = chkReplaceSharpChar.Checked
        AppConfig.UiSettings.ReplacePercentTwenty = chkReplacePercentTwenty.Checked
        AppConfig.UiSettings.ReplaceDashes = chkReplaceDashes.Checked
        AppConfig.UiSettings.ReplaceUnderscores = chkReplaceUnderscores.Checked
        AppConfig.UiSettings.ReplaceSpaces = chkReplaceSpaces.Checked

        AppConfig.UiSettings.ReplaceSquareBracketsWith = txtReplaceSquareBracketsWith.Text
        AppConfig.UiSettings.ReplaceRoundBracketsWith = txtReplaceRoundBracketsWith.Text
        AppConfig.UiSettings.ReplaceCurlyBracesWith = txtReplaceCurlyBracesWith.Text
        AppConfig.UiSettings.ReplaceSharpCharWith = txtReplaceSharpCharWith.Text
        AppConfig.UiSettings.ReplacePercentTwentyWith = txtReplacePercentTwentyWith.Text

        AppConfig.UiSettings.ReplaceDashQty = txtReplaceDashQty.Text.Length
        AppConfig.UiSettings.ReplaceUnderscoreQty = txtReplaceUnderscoreQty.Text.Length
        AppConfig.UiSettings.ReplaceSpaceQty = txtReplaceSpaceQty.Text.Length

        AppConfig.UiSettings.ReplaceDashWith = txtReplaceDashWith.Text
        AppConfig.UiSettings.ReplaceUnderscoreWith = txtReplaceUnderscoreWith.Text
        AppConfig.UiSettings.ReplaceSpaceWith = txtReplaceSpaceWith.Text

    End Sub

    ''' <summary>
    ''' Fills the controls from AppConfig.UiSettings and positions the window. Setting Checked here
    ''' can raise the CheckedChanged handlers, which then enable or disable the matching textboxes.
    ''' </summary>
    Private Sub VisualizeState()

        'Restore last position
        If AppConfig.WindowSettings.TrimmingOptionsLeft = 0 And AppConfig.WindowSettings.TrimmingOptionsTop = 0 Then
            ' Treats a saved position of 0,0 as never saved and centres the form instead of
            ' placing it at the screen corner.
            Me.StartPosition = FormStartPosition.CenterScreen
        Else
            Me.Left = AppConfig.WindowSettings.TrimmingOptionsLeft
            Me.Top = AppConfig.WindowSettings.TrimmingOptionsTop
        End If

        'read ops to GUI
        chkReplaceSquareBrackets.Checked = AppConfig.UiSettings.ReplaceSquareBrackets
        chkReplaceRoundBrackets.Checked = AppConfig.UiSettings.ReplaceRoundBrackets
        chkReplaceCurlyBraces.Checked = AppConfig.UiSettings.ReplaceCurlyBraces
        chkReplaceSharpChar.Checked = AppConfig.UiSettings.ReplaceSharpChar
        chkReplacePercentTwenty.Checked = AppConfig.UiSettings.ReplacePercentTwenty
        chkReplaceDashes.Checked = AppConfig.UiSettings.ReplaceDashes
        chkReplaceUnderscores.Checked = AppConfig.UiSettings.ReplaceUnderscores
        chkReplaceSpaces.Checked = AppConfig.UiSettings.ReplaceSpaces

        txtReplaceSquareBracketsWith.Text = AppConfig.UiSettings.ReplaceSquareBracketsWith
        ' An empty saved value is shown as the placeholder, the same text the Leave handlers
        ' restore.
        If txtReplaceSquareBracketsWith.Text.Length = 0 Then txtReplaceSquareBracketsWith.Text = ResourceStringReader.ResolveString(39325931)

        txtReplaceRoundBracketsWith.Text = AppConfig.UiSettings.ReplaceRoundBracketsWith
        If txtReplaceRoundBracketsWith.Text.Length = 0 Then txtReplaceRoundBracketsWith.Text = ResourceStringReader.ResolveString(39325931)

        txtReplaceCurlyBracesWith.Text = AppConfig.UiSettings.ReplaceCurlyBracesWith
        If txtReplaceCurlyBracesWith.Text.Length = 0 Then txtReplaceCurlyBracesWith.Text = ResourceStringReader.ResolveString(39325931)

        txtReplaceSharpCharWith.Text = AppConfig.UiSettings.ReplaceSharpCharWith
        If txtReplaceSharpCharWith.Text.Length = 0 Then txtReplaceSharpCharWith.Text = ResourceStringReader.ResolveString(39325931)

        txtReplacePercentTwentyWith.Text = AppConfig.UiSettings.ReplacePercentTwentyWith
        ' The percent-twenty box falls back to a different resource text than the placeholder that
        ' btnReplace_Click compares against.
        If txtReplacePercentTwentyWith.Text.Length = 0 Then txtReplacePercentTwentyWith.Text = ResourceStringReader.ResolveString(39340329)

        'Setup the quantities
        txtReplaceDashQty.Text = FileHelpers.RepeatString(ResourceStringReader.ResolveString(39327149), AppConfig.UiSettings.ReplaceDashQty)
        txtReplaceUnderscoreQty.Text = FileHelpers.RepeatString(ResourceStringReader.ResolveString(39337979), AppConfig.UiSettings.ReplaceUnderscoreQty)
        txtReplaceSpaceQty.Text = FileHelpers.RepeatString(ResourceStringReader.ResolveString(39327092), AppConfig.UiSettings.ReplaceSpaceQty)

        'the remaining: txtReplaceDashWith, txtReplaceUnderscoreWith, txtReplaceSpaceWith
        txtReplaceDashWith.Text = AppConfig.UiSettings.ReplaceDashWith
        txtReplaceUnderscoreWith.Text = AppConfig.UiSettings.ReplaceUnderscoreWith
        txtReplaceSpaceWith.Text = AppConfig.UiSettings.ReplaceSpaceWith

    End Sub

    ''' <summary>
    ''' Turns the controls into the public result arrays, saves the settings, sets
    ''' booProceedWithReplace and closes. Each checked option enables its slot or slots, and its
    ''' value is the box text unless that text equals the placeholder, in which case the value is
    ''' empty. Each unchecked option disables its slot or slots and clears the value.
    ''' </summary>
    Private Sub btnReplace_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnReplace.Click

        ' Set on every Replace, regardless of the options chosen.
        arrReplaceInEnabled(3) = True

        'Setup the square brackets
        If chkReplaceSquareBrackets.Checked = True Then
            arrReplaceTypesEnabled(0) = True
            arrReplaceTypesEnabled(1) = True
            ' Both bracket slots get the same text. A box still showing the placeholder means
            ' "replace with nothing".
            If txtReplaceSquareBracketsWith.Text <> ResourceStringReader.ResolveString(39325931) Then
                arrReplaceValues(0) = txtReplaceSquareBracketsWith.Text
                arrReplaceValues(1) = txtReplaceSquareBracketsWith.Text
            Else
                arrReplaceValues(0) = String.Empty
                arrReplaceValues(1) = String.Empty
            End If
        Else
            arrReplaceTypesEnabled(0) = False
            arrReplaceTypesEnabled(1) = False
            arrReplaceValues(0) = String.Empty
            arrReplaceValues(1) = String.Empty
        End If

        'Setup the round brackets
        If chkReplaceRoundBrackets.Checked = True Then
            arrReplaceTypesEnabled(2) = True
            arrReplaceTypesEnabled(3) = True
            If txtReplaceRoundBracketsWith.Text <> ResourceStringReader.ResolveString(39325931) Then
                arrReplaceValues(2) = txtReplaceRoundBracketsWith.Text
                arrReplaceValues(3) = txtReplaceRoundBracketsWith.Text
            Else
                arrReplaceValues(2) = String.Empty
                arrReplaceValues(3) = String.Empty
            End If
        Else
            arrReplaceTypesEnabled(2) = False
            arrReplaceTypesEnabled(3) = False
            arrReplaceValues(2) = String.Empty
            arrReplaceValues(3) = String.Empty
        End If

        'Setup the curly braces
        If chkReplaceCurlyBraces.Checked = True Then
            arrReplaceTypesEnabled(4) = True
            arrReplaceTypesEnabled(5) = True
            If txtReplaceCurlyBracesWith.Text <> ResourceStringReader.ResolveString(39325931) Then
                arrReplaceValues(4) = txtReplaceCurlyBracesWith.Text
                arrReplaceValues(5) = txtReplaceCurlyBracesWith.Text
            Else
                arrReplaceValues(4) = String.Empty
                arrReplaceValues(5) = String.Empty
            End If
        Else
            arrReplaceTypesEnabled(4) = False
            arrReplaceTypesEnabled(5) = False
            arrReplaceValues(4) = String.Empty
            arrReplaceValues(5) = String.Empty
        End If

        'Setup the #s
        If chkReplaceSharpChar.Checked = True Then
            arrReplaceTypesEnabled(6) = True
            ' The sharp option uses a single slot, 6.
            If txtReplaceSharpCharWith.Text <> ResourceStringReader.ResolveString(39325931) Then
                arrReplaceValues(6) = txtReplaceSharpCharWith.Text
            Else
                arrReplaceValues(6) = String.Empty
            End If
        Else
            arrReplaceTypesEnabled(6) = False
            arrReplaceValues(6) = String.Empty
        End If

        'Setup the %20
        If chkReplacePercentTwenty.Checked = True Then
            arrReplaceTypesEnabled(7) = True
            ' Compared against the shared placeholder rather than the percent-twenty default text
            ' set in VisualizeState.
            If txtReplacePercentTwentyWith.Text <> ResourceStringReader.ResolveString(39325931) Then
                arrReplaceValues(7) = txtReplacePercentTwentyWith.Text
            Else
                arrReplaceValues(7) = String.Empty
            End If
        Else
            arrReplaceTypesEnabled(7) = False
            arrReplaceValues(7) = String.Empty
        End If

        'Setup the dashes
        If chkReplaceDashes.Checked = True Then
            arrReplaceTypesEnabled(8) = True
            ' The count is taken only when real replacement text is given. For example, "_" with a
            ' three-character quantity box gives slot 8 the value "_" and the count 3. When the
            ' box holds the placeholder, the value is emptied but arrReplaceQty(8) keeps its
            ' earlier value.
            If txtReplaceDashWith.Text <> ResourceStringReader.ResolveString(39325931) Then
                arrReplaceValues(8) = txtReplaceDashWith.Text
                arrReplaceQty(8) = txtReplaceDashQty.Text.Length
            Else
                arrReplaceValues(8) = String.Empty
            End If
        Else
            arrReplaceTypesEnabled(8) = False
            arrReplaceValues(8) = String.Empty
            ' Resets the dash count to 1 when the option is off.
            arrReplaceQty(8) = 1
        End If

        'Setup the underscores
        If chkReplaceUnderscores.Checked = True Then
            arrReplaceTypesEnabled(9) = True
            If txtReplaceUnderscoreWith.Text <> ResourceStringReader.ResolveString(39325931) Then
                arrReplaceValues(9) = txtReplaceUnderscoreWith.Text
                ' Same rule as dashes, applied to slot 9.
                arrReplaceQty(9) = txtReplaceUnderscoreQty.Text.Length
            Else
                arrReplaceValues(9) = String.Empty
            End If
        Else
            arrReplaceTypesEnabled(9) = False
            arrReplaceValues(9) = String.Empty
            arrReplaceQty(9) = 1
        End If

        'Setup the spaces
        If chkReplaceSpaces.Checked = True Then
            arrReplaceTypesEnabled(10) = True
            If txtReplaceSpaceWith.Text <> ResourceStringReader.ResolveString(39325931) Then
                arrReplaceValues(10) = txtReplaceSpaceWith.Text
                ' Same rule applied to slot 10.
                arrReplaceQty(10) = txtReplaceSpaceQty.Text.Length
            Else
                arrReplaceValues(10) = String.Empty
            End If
        Else
            arrReplaceTypesEnabled(10) = False
            arrReplaceValues(10) = String.Empty
            ' When the space option is off, its count becomes 0, while dashes and underscores
            ' reset to 1.
            arrReplaceQty(10) = 0
        End If


        ' Settings are saved only on Replace, so Cancel keeps whatever was stored before.
        SaveOptionsToMemory() 'Save all settings in memory

        ' The flag is set before Close so it is already True when the Closing handler runs.
        booProceedWithReplace = True
        Me.Close()
    End Sub

    ''' <summary>
    ''' Walks the whole control tree depth-first, children before the parent's own check, and sets
    ''' UseVisualStyleBackColor on every Button it finds.
    ''' </summary>
    Private Sub SetButtonVisualStyles(ByVal aCtrl As System.Windows.Forms.Control, ByVal booUseVisualStyle As Boolean)
        Dim ctl As System.Windows.Forms.Control
        For Each ctl In aCtrl.Controls
            SetButtonVisualStyles(ctl, booUseVisualStyle)
            If TypeOf (ctl) Is System.Windows.Forms.Button Then
                CType(ctl, System.Windows.Forms.Button).UseVisualStyleBackColor = booUseVisualStyle
            End If
        Next ctl
    End Sub

    ''' <summary>
    ''' Depth-first walk that attaches or detaches the hover handlers on every Button under aCtrl.
    ''' Each call with True adds another subscription, so calling it twice would run each handler
    ''' twice per event.
    ''' </summary>
    Private Sub recurseEnableControls(ByVal aCtrl As System.Windows.Forms.Control, ByVal bool As Boolean)
        Dim ctl As System.Windows.Forms.Control
        For Each ctl In aCtrl.Controls
            recurseEnableControls(ctl, bool)
            If TypeOf (ctl) Is System.Windows.Forms.Button Then

                If bool = True Then
                    AddHandler ctl.MouseEnter, AddressOf ButtonMouseEnter
                    AddHandler ctl.MouseLeave, AddressOf ButtonMouseLeave
                Else
                    RemoveHandler ctl.MouseEnter, AddressOf ButtonMouseEnter
                    RemoveHandler ctl.MouseLeave, AddressOf ButtonMouseLeave
                End If

            End If
        Next ctl
    End Sub

    Private Sub ButtonMouseEnter(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim cont As System.Windows.Forms.Control

        cont = CType(sender, System.Windows.Forms.Control)
        cont.ForeColor = Color.Black
        ' The hover colour comes from AppConfig. ButtonMouseLeave puts back the system colours.
        cont.BackColor = AppConfig.HoverBackColor
        cont = Nothing
    End Sub

    Private Sub ButtonMouseLeave(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim cont As System.Windows.Forms.Control
        cont = CType(sender, System.Windows.Forms.Control)
        ' Resets to the system ControlText and Control colours rather than to any colour set in
        ' the designer.
        cont.ForeColor = Color.FromKnownColor(System.Drawing.KnownColor.ControlText)
        cont.BackColor = Color.FromKnownColor(System.Drawing.KnownColor.Control)
        cont = Nothing
    End Sub


    Private Sub txt_Enter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtReplaceDashQty.Enter, txtReplaceSpaceQty.Enter, txtReplaceUnderscoreQty.Enter, txtReplaceSharpCharWith.Enter, txtReplaceSpaceWith.Enter, txtReplaceDashWith.Enter, txtReplaceUnderscoreWith.Enter, txtReplaceSquareBracketsWith.Enter, txtReplaceRoundBracketsWith.Enter, txtReplaceCurlyBracesWith.Enter, txtReplacePercentTwentyWith.Enter
        ' Uses late-bound CallByName to set the property whose name comes from the resource string
        ' to white on focus, for every textbox listed. txt_Leave sets it to LightSteelBlue.
        CallByName(sender, ResourceStringReader.ResolveString(39329540), CallType.Let, Color.White)
    End Sub

    Private Sub txt_Leave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtReplaceDashQty.Leave, txtReplaceSpaceQty.Leave, txtReplaceUnderscoreQty.Leave, txtReplaceSharpCharWith.Leave, txtReplaceSpaceWith.Leave, txtReplaceDashWith.Leave, txtReplaceUnderscoreWith.Leave, txtReplaceSquareBracketsWith.Leave, txtReplaceRoundBracketsWith.Leave, txtReplaceCurlyBracesWith.Leave, txtReplacePercentTwentyWith.Leave
        ' Sets the same late-bound property to LightSteelBlue when the control loses focus.
        CallByName(sender, ResourceStringReader.ResolveString(39329540), CallType.Let, Color.LightSteelBlue)
    End Sub

    ''' <summary>
    ''' Gets and sets m_booIPodMode. The field is also public, so both routes change the same value.
    ''' </summary>
    Public Property IPodMode() As Boolean

        Get
            Return m_booIPodMode
        End Get

        Set(ByVal Value As Boolean)
            m_booIPodMode = Value
        End Set

    End Property

    Public m_booIPodMode As Boolean = False

End Class
