' Dialog for editing or adding a fare price. In mode 0 on load, the stored date is shown in a
' locked box and the stored value is shown formatted; in any other mode both boxes start empty.
' SALVA checks the inputs and then unloads the form. Form_Unload uses lfCancela to decide the
' outcome: it either copies date and value back into CRVTLib and sets VT_CodRetorno to -1, or it
' sets VT_CodRetorno to 0.
Option Strict Off
Option Explicit On

Partial Friend Class f76VTPassagemEdita
	Inherits VBLibrary.VB6Form
	''' <summary>
	''' Stays True unless SALVA passes validation.
	''' </summary>
	Private lfCancela As Short


	Private Sub CRTBAR1_Clicado(ByVal Button As Object) Handles CRTBAR1.Clicado
		On Error GoTo TrataErro
		
		Select Case Button.Key
			Case "SAI"
				lfCancela = True
				VBLibrary.VB6Methods.Unload6(Me)
				Exit Sub
			' These keys match no action and fall through to Sair.
			Case "INCLUI", "EDITA", "EXCLUI"
			Case "SALVA"
				' The date is checked only in mode 1, because in mode 0 it is prefilled and
				' disabled.
				If Not VBLibrary.VB6Methods.IsDate6(IndData.Text) And CRVTLib.VT_ModoOperacao = 1 Then
					CR77Lib.oErr.CR_Msg(22, 64, "Crítica")
					IndData.SetFocus()
					Exit Sub
				End If
				If Not VBLibrary.VB6Methods.IsNumeric6(IndValor.Text) Then
					CR77Lib.oErr.CR_Msg(24, 64, "Crítica")
					IndValor.SetFocus()
					Exit Sub
				End If
				' lfCancela is set False on this path only, so Form_Unload copies the inputs back.
				lfCancela = False
				VBLibrary.VB6Methods.Unload6(Me)
				Exit Sub
			Case "CANCELA"
				lfCancela = True
				VBLibrary.VB6Methods.Unload6(Me)
				Exit Sub
		End Select
		
Sair: 
		
		Me.MousePointer = 0
		
		Exit Sub
		
TrataErro: 
		
		CR77Lib.oErr.CR_ExibeErros(Err.Number, Err.Description, 16, "Operação", 0)
		Resume Sair
	End Sub
	
	Private Sub Form_Load() Handles MyBase.Load
		CR77Lib.setaHelpContextID(Me)
		Me.Icon = CR77LibView.FMDI.Icon
		Call CR77LibView.CR_s76CenterForm(Me)
		CRTBAR1.CR_MostraTitulo(CR77LibLogin.HSIS.MostraTituloTBar)
		CRTBAR1.CR_SetBarra("0001100")
		If CRVTLib.VT_ModoOperacao = 0 Then
			Me.Caption = "Edita Preço Passagem"
			IndData.Enabled = False
			IndData.Text = CRVTLib.VT_linDataPreco
			IndValor.Text = VBLibrary.VB6Methods.Format6(CRVTLib.VT_linValorPassagem, "###,###,###,##0.00", 0, 0)
		Else
			Me.Caption = "Inclui Preço Passagem"
			IndData.Enabled = True
			IndData.Text = ""
			IndValor.Text = ""
		End If
		' Defaulting to True makes any close other than a valid SALVA count as a cancel.
		lfCancela = True
		
	End Sub
	
	Private Sub Form_Unload(ByRef Cancel As Short) Handles MyBase.Unload
		If lfCancela Then
			CRVTLib.VT_CodRetorno = 0
			IndData.Mask = ""
		Else
			CRVTLib.VT_linDataPreco = IndData.Text
			IndData.Mask = ""
			CRVTLib.VT_linValorPassagem = IndValor.Text
			CRVTLib.VT_CodRetorno = -1
		End If
	End Sub
	
	Private Sub IndData_GotFocus() Handles IndData.GotFocus
		IndData.Mask = "##/##/####"
	End Sub
	
	Private Sub IndValor_LostFocus() Handles IndValor.LostFocus
		IndValor.Text = VBLibrary.VB6Methods.Format6(IndValor.Text, "###,###,###,##0.00", 0, 0)
	End Sub
End Class
