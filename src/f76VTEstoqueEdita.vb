' Edits or adds one branch's ticket stock figure and exchanges data with the caller through the
' shared VT_ variables. Form_Load uses VT_ModoOperacao to choose edit mode (branch fixed, fields
' filled) or insert mode (branch picked through PL1), and VT_linTpFacial to choose value or
' quantity formatting. The toolbar's save validates and unloads, then Form_Unload writes the
' fields back and sets VT_CodRetorno.
Option Strict Off
Option Explicit On

Imports VB = Microsoft.VisualBasic
Imports VBLibrary
Imports VBLibrary.VB6Constants
Imports VBLibrary.VB6Methods

Partial Friend Class f76VTEstoqueEdita
	Inherits VB6Form
	''' <summary>
	''' Stays True unless save passes validation, so every other way of closing reports a cancel to
	''' the caller.
	''' </summary>
	Dim lfCancela As Short
	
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
	
	Private Sub cmdPlist_Click() Handles cmdPlist.Click
		' The hourglass is reset only when PL1 raises Change or TrapError.
		Me.MousePointer = VBRUN.MousePointerConstants.vbHourglass
		
		PL1.DBClasse = HSIS.BDClasse
		PL1.DBConexao = HSIS.BDConexao
		PL1.Tipo = CRPLst80.crEnumTipoPickList.tCodigo
		PL1.Titulo = "Filiais"
		PL1.Campo1 = "filNroFilial"
		PL1.Campo2 = "filNomeFilial"
		' Apostrophes in the company code are doubled so the value stays inside the SQL literal;
		' only branches with filHabilitado null or 0 are listed.
		PL1.Sql = "FILIAL WHERE filCodEmpresa='" & Replace(HSIS.CodEmpresa, "'", "''") & "' AND (filHabilitado Is Null OR filHabilitado = 0)"
		PL1.SqlOrdCod = "ORDER BY filNroFilial ASC"
		PL1.Ativa()
	End Sub
	
	Private Sub CRTBAR1_Clicado(ByVal Button As Object) Handles CRTBAR1.Clicado
		On Error GoTo TrataErro
		Select Case Button.Key
			Case "SAI"
				lfCancela = True
				Unload6(Me)
				
			Case "INCLUI", "EDITA", "EXCLUI"
				
			Case "SALVA"
				If Trim(txNroFilial.Text) = "" Then
					oErr.CR_Msg(24, vbInformation, "Crítica")
					cmdPlist.SetFocus()
					Exit Sub
				End If
				' A blank stock field is saved as 0 rather than rejected.
				If Trim(IndValor.Text) = "" Then
					IndValor.Text = 0
				End If
				If IsNumeric6(IndValor.Text) = False Then
					oErr.CR_Msg(24, vbInformation, "Crítica")
					IndValor.SetFocus()
					Exit Sub
				End If
				lfCancela = False
				Unload6(Me)
				
			Case "CANCELA"
				lfCancela = True
				Unload6(Me)
				
		End Select
		
TrataSaida: 
		Me.MousePointer = vbDefault
		Exit Sub
TrataErro: 
		Dim dummy As Short
		dummy = oErr.CR_ExibeErros(Err.Number, Err.Description, 16, "Operação", 0)
		Resume TrataSaida
	End Sub
	
	Private Sub Form_Load() Handles MyBase.Load
		
		setaHelpContextID(Me)
		Me.Icon = FMDI.Icon
		Call CR_s76CenterForm(Me)
		
		CRTBAR1.CR_MostraTitulo(HSIS.MostraTituloTBar)
		Call CRTBAR1.CR_SetBarra("0001100")
		
		'0-Quantidade, 1-Valores
		If VT_linTpFacial = 1 Then
			Label7.Caption = "Estoque (Valor)"
		Else
			Label7.Caption = "Estoque (Qtde)"
		End If
		
		If VT_ModoOperacao = 0 Then
			Me.Caption = "Edita Estoque de Passagens"
			cmdPlist.Enabled = False
			txNroFilial.Text = CStr(VT_linNroFilial)
			txNomeFilial.Text = VT_linNomeFilial
			If VT_linTpFacial = 1 Then
				IndValor.Text = Format6(VT_linEstoque, "###,###,###,##0.00", 0, 0)
			Else
				IndValor.Text = Format6(VT_linEstoque, "###,###,###,##0", 0, 0)
			End If
		Else
			Me.Caption = "Inclui Estoque de Passagens"
			cmdPlist.Enabled = True
			txNroFilial.Text = ""
			txNomeFilial.Text = ""
			IndValor.Text = ""
		End If
		' Set after the fields are filled so closing the window without saving also returns a
		' cancel.
		lfCancela = True
		
	End Sub
	
	Private Sub Form_Unload(ByRef Cancel As Short) Handles MyBase.Unload
		If lfCancela Then
			VT_CodRetorno = 0
		Else
			' Relies on the save checks having run; IndValor may hold Format6 output with group
			' separators.
			VT_linNroFilial = CShort(txNroFilial.Text)
			VT_linNomeFilial = txNomeFilial.Text
			VT_linEstoque = CDbl(IndValor.Text)
			
			VT_CodRetorno = True
		End If
	End Sub
	
	Private Sub IndValor_LostFocus() Handles IndValor.LostFocus
		
		'0-Quantidade, 1-Valores
		If VT_linTpFacial = 1 Then
			' Reformats on leaving the field, with two decimals for values and none for
			' quantities, matching Form_Load.
			IndValor.Text = Format6(IndValor.Text, "###,###,###,##0.00", 0, 0)
		Else
			IndValor.Text = Format6(IndValor.Text, "###,###,###,##0", 0, 0)
		End If
		
	End Sub
	
	Private Sub PL1_Change(ByVal Indice As Short, ByVal Status As Boolean) Handles PL1.Change
		
		' A false Status leaves the current branch fields unchanged.
		If Status Then
			txNroFilial.Text = PL1.Retorno1
			txNomeFilial.Text = PL1.Retorno2
		End If
		Me.MousePointer = VBRUN.MousePointerConstants.vbDefault
		
	End Sub
	
	Private Sub PL1_TrapError(ByVal Tipo As Short, ByVal CodErro As Integer, ByVal Descricao As String, ByVal OndeOcorreu As String) Handles PL1.TrapError
		
		Call oErr.CR_TrataErros(CodErro, Descricao, 16, "Picklist")
		Me.MousePointer = VBRUN.MousePointerConstants.vbDefault
		
	End Sub


End Class
