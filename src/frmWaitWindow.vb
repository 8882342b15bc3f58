''' <summary>
''' Shows a small wait dialog with a message, an optional cancel button and a row of eight text
''' boxes whose highlight sweeps back and forth. The caller sets the public fields before the form
''' loads, because the Load handler reads them only once to pick the text, the visible controls and
''' the height. Each timer tick advances a shared step counter and direction flag and colours one
''' box PowderBlue with the rest White. Pressing cancel records the request in a public flag and
''' closes the form, so the caller can read the flag afterwards.
''' </summary>
Public Class frmWaitWindow
	''' <summary>
	''' Read only in Load, so changes after the form has loaded are not shown; an empty value or
	''' Nothing falls back to the default text.
	''' </summary>
	Public m_strWaitMessage As _
	 String = String.Empty
	''' <summary>
	''' Only the cancel button sets this, and it does so before closing, so it stays False when the
	''' form is closed any other way.
	''' </summary>
	Public m_booSignalCancel As _
	 Boolean = False
	Public m_booShowCancel As _
	 Boolean = False
	Public m_booSupressEffects As _
	 Boolean = False
	''' <summary>
	''' Chooses which Select in the tick handler runs; it flips each time the lit box reaches either
	''' end of the sweep.
	''' </summary>
	Private m_booEffectReverse As _
	 Boolean = False
	''' <summary>
	''' Position within the current sweep; the tick handler sets it to 0 or 8 at each turn so the
	''' next increment lands on the right box.
	''' </summary>
	Private m_intEffectStep As _
	 Integer = 0
	Public Sub New()
		MyBase.New
		Me.InitializeComponent
	End Sub
	Private Sub btnSignalCancel_Click(ByVal sender As _
	 Object, ByVal e As _
	 EventArgs) Handles btnSignalCancel.Click
		Me.m_booSignalCancel = True
		Me.Close
	End Sub
	''' <summary>
	''' All sizing here depends on the public fields having been set before the form is shown.
	''' </summary>
	Private Sub frmWaitWindow_Load(ByVal sender As _
	 Object, ByVal e As _
	 EventArgs) Handles MyBase.Load
		If (Me.m_booShowCancel = true) Then
			Me.btnSignalCancel.Visible = true
		End If
		If (Len(Me.m_strWaitMessage) > 0) Then
			Me.Label1.Text = Me.m_strWaitMessage
		Else
			Me.Label1.Text = "Please wait ..."
		End If
		' The cancel option needs the taller height to leave room for the button.
		If (Me.m_booShowCancel = true) Then
			Me.btnSignalCancel.Visible = true
			Me.Height = 96
		Else
			Me.Height = 70
		End If
		' This runs after the cancel sizing, so a height of 40 replaces 96 or 70 whenever effects
		' are suppressed.
		If (Me.m_booSupressEffects = True) Then
			Me.TextBox1.Visible = False
			Me.TextBox2.Visible = False
			Me.TextBox3.Visible = False
			Me.TextBox4.Visible = False
			Me.TextBox5.Visible = False
			Me.TextBox6.Visible = False
			Me.TextBox7.Visible = False
			Me.TextBox8.Visible = False
			Me.Height = 40
		End If
		' Putting focus on the label means neither a text box nor the cancel button starts out
		' focused.
		Me.ActiveControl = Me.Label1
		Me.Label1.Focus
	End Sub
	''' <summary>
	''' Trace from a step of 0 in the forward direction: ticks light boxes 1 to 7, then reverse
	''' ticks light 8, 7, 6 and so on down to 2, then forward resumes at 1. This gives an even
	''' ping-pong sweep in which each end box is lit once per pass.
	''' </summary>
	Private Sub tmrVisualEffect_Tick(ByVal sender As _
	 Object, ByVal e As _
	 EventArgs) Handles tmrVisualEffect.Tick
		Me.m_intEffectStep += 1
		' Reached only after a reverse pass leaves the step at 8, so the next forward tick starts
		' again at box 1; neither Select has a case for 8.
		If (Me.m_intEffectStep > 8) Then
			Me.m_intEffectStep = 1
		End If
		If (Me.m_booEffectReverse = False) Then
			Dim dim1 As _
			 Integer = Me.m_intEffectStep
			Select Case dim1
				Case 1
					Me.TextBox1.BackColor = Color.PowderBlue
					Me.TextBox2.BackColor = Color.White
					Me.TextBox3.BackColor = Color.White
					Me.TextBox4.BackColor = Color.White
					Me.TextBox5.BackColor = Color.White
					Me.TextBox6.BackColor = Color.White
					Me.TextBox7.BackColor = Color.White
					Me.TextBox8.BackColor = Color.White
				Case 2
					Me.TextBox1.BackColor = Color.White
					Me.TextBox2.BackColor = Color.PowderBlue
					Me.TextBox3.BackColor = Color.White
					Me.TextBox4.BackColor = Color.White
					Me.TextBox5.BackColor = Color.White
					Me.TextBox6.BackColor = Color.White
					Me.TextBox7.BackColor = Color.White
					Me.TextBox8.BackColor = Color.White
				Case 3
					Me.TextBox1.BackColor = Color.White
					Me.TextBox2.BackColor = Color.White
					Me.TextBox3.BackColor = Color.PowderBlue
					Me.TextBox4.BackColor = Color.White
					Me.TextBox5.BackColor = Color.White
					Me.TextBox6.BackColor = Color.White
					Me.TextBox7.BackColor = Color.White
					Me.TextBox8.BackColor = Color.White
				Case 4
					Me.TextBox1.BackColor = Color.White
					Me.TextBox2.BackColor = Color.White
					Me.TextBox3.BackColor = Color.White
					Me.TextBox4.BackColor = Color.PowderBlue
					Me.TextBox5.BackColor = Color.White
					Me.TextBox6.BackColor = Color.White
					Me.TextBox7.BackColor = Color.White
					Me.TextBox8.BackColor = Color.White
				Case 5
					Me.TextBox1.BackColor = Color.White
					Me.TextBox2.BackColor = Color.White
					Me.TextBox3.BackColor = Color.White
					Me.TextBox4.BackColor = Color.White
					Me.TextBox5.BackColor = Color.PowderBlue
					Me.TextBox6.BackColor = Color.White
					Me.TextBox7.BackColor = Color.White
					Me.TextBox8.BackColor = Color.White
				Case 6
					Me.TextBox1.BackColor = Color.White
					Me.TextBox2.BackColor = Color.White
					Me.TextBox3.BackColor = Color.White
					Me.TextBox4.BackColor = Color.White
					Me.TextBox5.BackColor = Color.White
					Me.TextBox6.BackColor = Color.PowderBlue
					Me.TextBox7.BackColor = Color.White
					Me.TextBox8.BackColor = Color.White
				Case 7
					Me.TextBox1.BackColor = Color.White
					Me.TextBox2.BackColor = Color.White
					Me.TextBox3.BackColor = Color.White
					Me.TextBox4.BackColor = Color.White
					Me.TextBox5.BackColor = Color.White
					Me.TextBox6.BackColor = Color.White
					Me.TextBox7.BackColor = Color.PowderBlue
					Me.TextBox8.BackColor = Color.White
					' The step resets to 0 so that the next tick becomes 1, which in the reverse
					' branch lights box 8.
					Me.m_booEffectReverse = True
					Me.m_intEffectStep = 0
			End Select
			Return
		End If
		' In this direction a step of n lights box 9 − n, so steps 1 to 7 walk from box 8 down to
		' box 2.
		Dim dim2 As _
		 Integer = Me.m_intEffectStep
		Select Case dim2
			Case 1
				Me.TextBox1.BackColor = Color.White
				Me.TextBox2.BackColor = Color.White
				Me.TextBox3.BackColor = Color.White
				Me.TextBox4.BackColor = Color.White
				Me.TextBox5.BackColor = Color.White
				Me.TextBox6.BackColor = Color.White
				Me.TextBox7.BackColor = Color.White
				Me.TextBox8.BackColor = Color.PowderBlue
			Case 2
				Me.TextBox1.BackColor = Color.White
				Me.TextBox2.BackColor = Color.White
				Me.TextBox3.BackColor = Color.White
				Me.TextBox4.BackColor = Color.White
				Me.TextBox5.BackColor = Color.White
				Me.TextBox6.BackColor = Color.White
				Me.TextBox7.BackColor = Color.PowderBlue
				Me.TextBox8.BackColor = Color.White
			Case 3
				Me.TextBox1.BackColor = Color.White
				Me.TextBox2.BackColor = Color.White
				Me.TextBox3.BackColor = Color.White
				Me.TextBox4.BackColor = Color.White
				Me.TextBox5.BackColor = Color.White
				Me.TextBox6.BackColor = Color.PowderBlue
				Me.TextBox7.BackColor = Color.White
				Me.TextBox8.BackColor = Color.White
			Case 4
				Me.TextBox1.BackColor = Color.White
				Me.TextBox2.BackColor = Color.White
				Me.TextBox3.BackColor = Color.White
				Me.TextBox4.BackColor = Color.White
				Me.TextBox5.BackColor = Color.PowderBlue
				Me.TextBox6.BackColor = Color.White
				Me.TextBox7.BackColor = Color.White
				Me.TextBox8.BackColor = Color.White
			Case 5
				Me.TextBox1.BackColor = Color.White
				Me.TextBox2.BackColor = Color.White
				Me.TextBox3.BackColor = Color.White
				Me.TextBox4.BackColor = Color.PowderBlue
				Me.TextBox5.BackColor = Color.White
				Me.TextBox6.BackColor = Color.White
				Me.TextBox7.BackColor = Color.White
				Me.TextBox8.BackColor = Color.White
			Case 6
				Me.TextBox1.BackColor = Color.White
				Me.TextBox2.BackColor = Color.White
				Me.TextBox3.BackColor = Color.PowderBlue
				Me.TextBox4.BackColor = Color.White
				Me.TextBox5.BackColor = Color.White
				Me.TextBox6.BackColor = Color.White
				Me.TextBox7.BackColor = Color.White
				Me.TextBox8.BackColor = Color.White
			Case 7
				Me.TextBox1.BackColor = Color.White
				Me.TextBox2.BackColor = Color.PowderBlue
				Me.TextBox3.BackColor = Color.White
				Me.TextBox4.BackColor = Color.White
				Me.TextBox5.BackColor = Color.White
				Me.TextBox6.BackColor = Color.White
				Me.TextBox7.BackColor = Color.White
				Me.TextBox8.BackColor = Color.White
				Me.m_booEffectReverse = False
				' Setting the step to 8 makes the next increment give 9, which wraps to 1 and
				' lights box 1 in the forward branch.
				Me.m_intEffectStep = 8
		End Select
	End Sub
End Class
