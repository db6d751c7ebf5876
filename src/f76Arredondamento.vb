' Lets the user pick one of seven modes and, for mode 5 only, an interval, keeping both in shared
' values I_ModoArredonda and I_IntervArredondam. Load clamps the stored mode and selects its
' option, clicks update the mode and enable the interval box, and OK validates then unloads.
Option Strict Off
Option Explicit On

Imports VB = Microsoft.VisualBasic
Imports VBLibrary
Imports VBLibrary.VB6
Imports VB6 = VBLibrary.VB6Methods
Imports VBLibrary.Support

Partial Friend Class f76Arredondamento
	Inherits VB6Form
	
	Private Sub cmdOK_Click() Handles cmdOK.Click
		
		On Error Resume Next
		
		
		' Only mode 5 checks the interval: non-numeric text gives message 168, and a value below 2
		' gives message 486 (1 fails, 2 passes).
		If I_ModoArredonda = 5 Then
			If Not VB6.IsNumeric6(txVlrIntervalo.Text) Then
				Call oErr.CR_Msg(168, 16, "Crítica")
				txVlrIntervalo.SetFocus()
				Exit Sub
			ElseIf Val(txVlrIntervalo.Text) < 2 Then 
				Call oErr.CR_Msg(486, 16, "Crítica")
				txVlrIntervalo.SetFocus()
				Exit Sub
			End If
		End If
		
		' The box text is stored for every mode, not just mode 5.
		I_IntervArredondam = txVlrIntervalo.Text
		VB6.Unload6(Me)
		
	End Sub
	
	Private Sub Form_Load() Handles MyBase.Load
		
		setaHelpContextID(Me)
		
		Call CR_s76CenterForm(Me)
		
		' Falls back to 0 so the option index stays within 0 to 6.
		If I_ModoArredonda < 0 Or I_ModoArredonda > 6 Then I_ModoArredonda = 0
		
		optArredon(I_ModoArredonda).Value = True
		
	End Sub
	
	Private Sub Form_Unload(ByRef Cancel As Short) Handles MyBase.Unload
		
		On Error Resume Next
		
	End Sub
	
	Private Sub optArredon_Click(ByRef Index As Short)
		
		On Error Resume Next
		
		Dim i As Short
		' The first checked button sets the mode.
		For i = 0 To 6
			If optArredon(i).Value Then
				I_ModoArredonda = i
				Exit For
			End If
		Next 
		
		If I_ModoArredonda = 5 Then
			txVlrIntervalo.Enabled = True
		Else
			txVlrIntervalo.Enabled = False
		End If
		
	End Sub
	
	Private Sub txVlrIntervalo_KeyPress(ByRef KeyAscii As Short) Handles txVlrIntervalo.KeyPress
		
		' Enter, comma and period are discarded, so decimal separators can't be typed.
		If KeyAscii = 13 Then
			KeyAscii = 0
		End If
		
		If KeyAscii = 44 Then
			KeyAscii = 0
		End If
		
		If KeyAscii = 46 Then
			KeyAscii = 0
		End If
		
	End Sub
End Class
