' Edits or adds one vale transporte acquisition history entry (date, previous stock, acquisition)
' whose values live in shared CRVTLib fields. Form_Load fills the inputs from those fields when
' VT_ModoOperacao is 0, or clears them otherwise, and sets lfCancela so any close counts as
' cancelled. The toolbar SALVA path validates the three inputs and clears lfCancela before
' unloading. Form_Unload then either writes the values back and sets VT_CodRetorno to -1, or sets
' it to 0, so the caller reads the outcome from CRVTLib after the form closes.
Option Strict Off
Option Explicit On

Imports VB = Microsoft.VisualBasic
Friend Class f76VTAquisicaoHistEdita
	Inherits VBLibrary.VB6Form
	
	''' <summary>
	''' Read by Form_Unload: True discards the inputs, False writes them back to CRVTLib.
	''' </summary>
	Private lfCancela As Short
	
	<System.Diagnostics.DebuggerNonUserCode()> _
	Public Sub New()
		InitializeComponents()
	End Sub
	
	<System.Diagnostics.DebuggerNonUserCode()> _
	Protected Overrides Sub InitializeComponents()
		Me.ObjectIsInitializing = True
		InitializeComponent()
		Me.ObjectIsInitializing = False
	End Sub
	
	Private Sub cmdCancela_Click()
		lfCancela = True
		VBLibrary.VB6Methods.Unload6(Me)
	End Sub
	
	''' <summary>
	''' Checks date, then value, then acquisition, stops at the first bad field and focuses it; on
	''' success it unloads with lfCancela left as it was.
	''' </summary>
	Private Sub cmdOK_Click()
		If Not VBLibrary.VB6Methods.IsDate6(IndData.Text) Then
			Call CR77Lib.oErr.CR_Msg(22, 64, "Crítica")
			IndData.SetFocus()
			Exit Sub
		End If
		If Not VBLibrary.VB6Methods.IsNumeric6(IndValor.Text) Then
			Call CR77Lib.oErr.CR_Msg(24, 64, "Crítica")
			IndValor.SetFocus()
			Exit Sub
		End If
		If Not VBLibrary.VB6Methods.IsNumeric6(IndAqs.Text) Then
			Call CR77Lib.oErr.CR_Msg(24, 64, "Crítica")
			IndAqs.SetFocus()
			Exit Sub
		End If
		VBLibrary.VB6Methods.Unload6(Me)
	End Sub
	
	''' <summary>
	''' Dispatches on the button Key; keys not listed fall through to the pointer reset.
	''' </summary>
	Private Sub CRTBAR1_Clicado(ByVal Button As Object) Handles CRTBAR1.Clicado
		On Error GoTo Erro_CRTBAR_Clicado
		
		Select Case Button.Key
			Case "SAI"
				lfCancela = True
				VBLibrary.VB6Methods.Unload6(Me)
				Exit Sub
				
			' These keys do nothing here and leave through Sai_CRTBAR_Clicado.
			Case "INCLUI", "EDITA", "EXCLUI"
				
			Case "SALVA"
				' Same checks in the same order as cmdOK_Click, so the CDbl calls in Form_Unload
				' receive numeric text.
				If Not VBLibrary.VB6Methods.IsDate6(IndData.Text) Then
					Call CR77Lib.oErr.CR_Msg(22, 64, "Crítica")
					IndData.SetFocus()
					Exit Sub
				End If
				If Not VBLibrary.VB6Methods.IsNumeric6(IndValor.Text) Then
					Call CR77Lib.oErr.CR_Msg(24, 64, "Crítica")
					IndValor.SetFocus()
					Exit Sub
				End If
				If Not VBLibrary.VB6Methods.IsNumeric6(IndAqs.Text) Then
					Call CR77Lib.oErr.CR_Msg(24, 64, "Crítica")
					IndAqs.SetFocus()
					Exit Sub
				End If
				lfCancela = False
				VBLibrary.VB6Methods.Unload6(Me)
				Exit Sub
				
			Case "CANCELA"
				lfCancela = True
				VBLibrary.VB6Methods.Unload6(Me)
				Exit Sub
		End Select
		
Sai_CRTBAR_Clicado: 
		Me.MousePointer = 0
		Exit Sub
		
' Any runtime error is shown, then control resumes at the pointer reset.
Erro_CRTBAR_Clicado: 
		Call CR77Lib.oErr.CR_ExibeErros(Err.Number, Err.Description, 16, "Operação", 0)
		Resume Sai_CRTBAR_Clicado
	End Sub
	
	Private Sub Form_Load() Handles MyBase.Load
		
		Call CR77Lib.setaHelpContextID(Me)
		Me.Icon = CR77LibView.FMDI.Icon
		Call CR77LibView.CR_s76CenterForm(Me)
		Call CRTBAR1.CR_MostraTitulo((CR77LibLogin.HSIS.MostraTituloTBar))
		Call CRTBAR1.CR_SetBarra("0001100")
		' Type 3 shows amounts with two decimals and any other type shows whole numbers, e.g. 1234
		' displays as 1,234.00 or 1,234 in a comma-grouping locale.
		If CRVTLib.VT_aqvTipoPassagem = 3 Then
			Label2.Caption = "Estoque Ant.(Vlr.)"
		Else
			Label2.Caption = "Estoque Ant.(Qtde.)"
		End If
		If CRVTLib.VT_aqvTipoPassagem = 3 Then
			Label3.Caption = "Aquisição (Vlr.)"
		Else
			Label3.Caption = "Aquisição (Qtde.)"
		End If
		If CRVTLib.VT_ModoOperacao = 0 Then
			Me.Caption = "Edita Histórico Aquis. Vale Transporte"
			' In edit mode the date is locked, so only the two amounts can change.
			IndData.Enabled = False
			IndData.Text = CRVTLib.VT_aqvDtAquisicao
			If CRVTLib.VT_aqvTipoPassagem = 3 Then
				IndValor.Text = VBLibrary.VB6Methods.Format6(CRVTLib.VT_aqvEstqAnt, "###,###,###,##0.00", 0, 0)
			Else
				IndValor.Text = VBLibrary.VB6Methods.Format6(CRVTLib.VT_aqvEstqAnt, "###,###,###,##0", 0, 0)
			End If
			If CRVTLib.VT_aqvTipoPassagem = 3 Then
				IndAqs.Text = VBLibrary.VB6Methods.Format6(CRVTLib.VT_aqvAquisicao, "###,###,###,##0.00", 0, 0)
			Else
				IndAqs.Text = VBLibrary.VB6Methods.Format6(CRVTLib.VT_aqvAquisicao, "###,###,###,##0", 0, 0)
			End If
		Else
			Me.Caption = "Inclui Histórico Aquis. Vale Transporte"
			IndData.Enabled = True
			IndData.Text = ""
			IndValor.Text = ""
			IndAqs.Text = ""
		End If
		' Set last, so any unload not started by SALVA counts as cancelled and writes nothing back.
		lfCancela = True
	End Sub
	
	Private Sub Form_Unload(ByRef Cancel As Short) Handles MyBase.Unload
		' A cancelled close reports 0 and leaves the CRVTLib values untouched.
		If lfCancela Then
			CRVTLib.VT_CodRetorno = 0
			IndData.Mask = ""
			Exit Sub
		End If
		' The date text is read while the mask is still applied, and only then is the mask
		' removed.
		CRVTLib.VT_aqvDtAquisicao = IndData.Text
		IndData.Mask = ""
		CRVTLib.VT_aqvEstqAnt = CDbl(IndValor.Text)
		CRVTLib.VT_aqvAquisicao = CDbl(IndAqs.Text)
		CRVTLib.VT_CodRetorno = -1
	End Sub
	
	''' <summary>
	''' Reformats on leaving the field with the same pattern Form_Load used, keeping the display
	''' consistent.
	''' </summary>
	Private Sub IndAqs_LostFocus() Handles IndAqs.LostFocus
		If CRVTLib.VT_aqvTipoPassagem = 3 Then
			IndAqs.Text = VBLibrary.VB6Methods.Format6(IndAqs.Text, "###,###,###,##0.00", 0, 0)
		Else
			IndAqs.Text = VBLibrary.VB6Methods.Format6(IndAqs.Text, "###,###,###,##0", 0, 0)
		End If
	End Sub
	
	Private Sub IndData_GotFocus() Handles IndData.GotFocus
		
		' The mask is applied only once the date gets focus; Form_Unload removes it.
		IndData.Mask = "##/##/####"
		
	End Sub
	
	Private Sub IndValor_LostFocus() Handles IndValor.LostFocus
		If CRVTLib.VT_aqvTipoPassagem = 3 Then
			IndValor.Text = VBLibrary.VB6Methods.Format6(IndValor.Text, "###,###,###,##0.00", 0, 0)
		Else
			IndValor.Text = VBLibrary.VB6Methods.Format6(IndValor.Text, "###,###,###,##0", 0, 0)
		End If
	End Sub
End Class
