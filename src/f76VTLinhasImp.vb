''' <summary>
''' Prints a report filtered by the company code P_EmpPrest and an optional range of codes held in
''' txPrestI and txPrestF. The two pick buttons configure PL1 and call Ativa. PL1's Change event
''' then writes Retorno1 into the start or end box by index, or clears that box. The toolbar's
''' IMPRIME key runs sImprime, which checks the range, logs on, builds the selection and caption
''' formulas and runs Report1. Errors go to oErr, and the hourglass pointer is reset on every exit
''' path.
''' </summary>
Friend Class f76VTLinhasImp
    Inherits VBLibrary.VB6Form
	Dim Report1 As New CRRelMgr80.CRGerenciadorRelatorios
	Public cmdPLst As VBLibrary.VB6ControlArray(Of VBLibrary.VB6CommandButton)

	<System.Diagnostics.DebuggerNonUserCode()> Public Sub New()
		MyBase.New()
		InitializeComponents()
	End Sub

	<System.Diagnostics.DebuggerNonUserCode()> Protected Overrides Sub InitializeComponents()
		MyBase.ObjectIsInitializing = True
		InitializeComponent()
		cmdPLst = New VBLibrary.VB6ControlArray(Of VBLibrary.VB6CommandButton)(New VBLibrary.VB6CommandButton() {cmdPLst_000, cmdPLst_001})
		MyBase.ObjectIsInitializing = False
	End Sub
	
	''' <summary>
	''' Example: start "010" with an empty end copies "010" into the end box, so the selection keeps
	''' only code "010".
	''' </summary>
	Sub sImprime()
		On Error GoTo Erro_sImprime
		Dim cFormula As String = ""
		
		' An end code without a start code is rejected with message 24 before the pointer changes,
		' and focus moves to the first pick button.
		If txPrestI.Text = "" And txPrestF.Text <> "" Then
			oErr.CR_Msg(24, vbInformation, "Crítica")
			cmdPLst(0).SetFocus()
			Exit Sub
		End If
		
		If txPrestI.Text <> "" And txPrestF.Text = "" Then
			txPrestF.Text = txPrestI.Text
		End If
		
		Me.MousePointer = VBLibrary.VBRUN.MousePointerConstants.vbHourglass
		
		' Logon uses the stored connection's source, user and password before every run.
		Report1.LogOnServer(CR_oRegConexao.FonteDados, CR_oRegConexao.UserID, CR_oRegConexao.UserPWD)
		
		' The company clause is always present; the two range clauses, compared as quoted text,
		' are added only when a start code exists.
		cFormula = "{PRESTADOR_BENEFICIO.PRSCODEMPRESA} = '" & P_EmpPrest & "'"
		
		If txPrestI.Text <> "" Then
			cFormula = cFormula & " AND {LINHA.linCodPrestador} >='" & txPrestI.Text & "'"
			cFormula = cFormula & " AND {LINHA.linCodPrestador} <='" & txPrestF.Text & "'"
		End If
		
		Report1.SelectionFormula = cFormula
		
		' Single quotes in the company name are doubled so the literal stays closed; slot 0 holds
		' the name and slot 1 the range caption, emptied when no range is given.
		Report1.SetFormula("NomEmpr= '" & Replace(HSIS.NomeEmpresa, "'", "''") & "'", 0)
		
		If txPrestI.Text <> "" Then
			Report1.SetFormula("Selecao= 'Prestador Inicial: " & txPrestI.Text & "   Final: " & txPrestF.Text & "'", 1)
		Else
			Report1.SetFormula("", 1)
		End If
		
		Report1.ReportFileName = CR_f76MontaNomeExterno("rbLinh", False, 2)
		
		' A False result shows the report manager's own code and message; runtime errors jump to
		' Erro_sImprime instead, and both paths end at Saida_sImprime.
		If Not Report1.Action(1) Then
			Call oErr.CR_ExibeErros(Report1.CodErro, Report1.MsgErro, 16, "Impressão", 0)
		End If
		
Saida_sImprime: 
		Me.MousePointer = VBLibrary.VBRUN.MousePointerConstants.vbDefault
		
		Exit Sub
Erro_sImprime: 
		Call oErr.CR_ExibeErros(Err.Number, Err.Description, 16, "Impressão", 0)
		Resume Saida_sImprime
	End Sub
	
	''' <summary>
	''' Repeats the steps of sImprime under its own labels, so a change to the filter or formulas
	''' has to be made in both places.
	''' </summary>
	Private Sub cmdImprime_Click()
		On Error GoTo Erro_cmdImprime_Click
		Dim cFormula As String = ""
		
		If txPrestI.Text = "" And txPrestF.Text <> "" Then
			oErr.CR_Msg(24, vbInformation, "Crítica")
			cmdPLst(0).SetFocus()
			Exit Sub
		End If
		
		If txPrestI.Text <> "" And txPrestF.Text = "" Then
			txPrestF.Text = txPrestI.Text
		End If
		
		Me.MousePointer = VBLibrary.VBRUN.MousePointerConstants.vbHourglass
		
		Report1.LogOnServer(CR_oRegConexao.FonteDados, CR_oRegConexao.UserID, CR_oRegConexao.UserPWD)
		
		cFormula = "{PRESTADOR_BENEFICIO.PRSCODEMPRESA} = '" & P_EmpPrest & "'"
		
		If txPrestI.Text <> "" Then
			cFormula = cFormula & " AND {LINHA.linCodPrestador} >='" & txPrestI.Text & "'"
			cFormula = cFormula & " AND {LINHA.linCodPrestador} <='" & txPrestF.Text & "'"
		End If
		
		Report1.SelectionFormula = cFormula
		
		Report1.SetFormula("NomEmpr= '" & Replace(HSIS.NomeEmpresa, "'", "''") & "'", 0)
		
		If txPrestI.Text <> "" Then
			Report1.SetFormula("Selecao= 'Prestador Inicial: " & txPrestI.Text & "   Final: " & txPrestF.Text & "'", 1)
		Else
			Report1.SetFormula("", 1)
		End If
		
		Report1.ReportFileName = CR_f76MontaNomeExterno("rbLinh", False, 2)
		
		If Not Report1.Action(1) Then
			Call oErr.CR_ExibeErros(Report1.CodErro, Report1.MsgErro, 16, "Impressão", 0)
		End If
		
Saida_cmdImprime_Click: 
		Me.MousePointer = VBLibrary.VBRUN.MousePointerConstants.vbDefault
		
		Exit Sub
Erro_cmdImprime_Click: 
		Call oErr.CR_ExibeErros(Err.Number, Err.Description, 16, "Impressão", 0)
		Resume Saida_cmdImprime_Click
	End Sub
	
	''' <summary>
	''' Index goes into PL1.Indice so PL1_Change knows which box to fill; the list shows codes and
	''' names of the current company where prsHabilitado is null or 0. The hourglass set here is
	''' reset in PL1_Change or PL1_TrapError.
	''' </summary>
	Private Sub cmdPlst_Click(ByRef Index As Short)
		Me.MousePointer = VBLibrary.VBRUN.MousePointerConstants.vbHourglass
		
		PL1.DBClasse = HSIS.BDClasse
		PL1.DBConexao = HSIS.BDConexao
		
		PL1.Indice = Index
		
		Select Case Index
			
			Case 0, 1
				PL1.Tipo = CRPLst80.crEnumTipoPickList.crFixa
				PL1.Titulo = "Prestadores de Benefícios"
				PL1.Campo1 = "prsCodPrestador"
				PL1.Campo2 = "prsRazaoSocial"
				PL1.Sql = "PRESTADOR_BENEFICIO WHERE prsCodEmpresa='" & Replace(P_EmpPrest, "'", "''") & "' AND (prsHabilitado Is Null OR prsHabilitado = 0)"
				PL1.SqlOrdCod = "ORDER BY prsCodPrestador ASC"
				PL1.SqlOrdAlfa = "ORDER BY prsRazaoSocial ASC"
		End Select
		
		PL1.Ativa()
	End Sub
	
	Private Sub cmdTelaOK_Click()
		VBLibrary.VB6Methods.Unload6(Me)
	End Sub
	
	''' <summary>
	''' Unknown keys do nothing; errors are reported under "Operação" and leave through GoTo.
	''' </summary>
	Private Sub CRTBAR1_Clicado(ByVal Button As Object) Handles CRTBAR1.Clicado
		On Error GoTo Erro_Button
		Select Case Button.Key
			Case "SAI"
				VBLibrary.VB6Methods.Unload6(Me)
			Case "IMPRIME"
				sImprime()
		End Select
		
Saida_Button: 
		
		Exit Sub
Erro_Button: 
		Call oErr.CR_ExibeErros(Err.Number, Err.Description, 16, "Operação", 0)
		GoTo Saida_Button
	End Sub
	
	Private Sub Form_Load() Handles MyBase.Load
		
		Call setaHelpContextID(Me)
		
		Call CR_s76CenterForm(Me)
        CRTBAR1.CR_MostraTitulo(HSIS.MostraTituloTBar)
		CRTBAR1.CR_SetBarra("0000001")
		
		' Replaces the instance created at declaration and sets its preview title, so printing
		' uses the object made here.
		Report1 = New CRRelMgr80.CRGerenciadorRelatorios()
		Call CR_s77SetRPreviewDim(Report1, "Linhas de Transporte")
		
	End Sub
	
	Private Sub Form_Unload(ByRef Cancel As Short) Handles MyBase.Unload
    End Sub
	
	Private Sub PL2_TrapError(ByVal CodErro As Integer, ByVal Descricao As String)
		Call oErr.CR_TrataErros(CodErro, Descricao, 16, "Picklist")
	End Sub
	
	Private Sub PL1_Change(ByVal Indice As Short, ByVal Status As Boolean) Handles PL1.Change
		
		' When Status is False, the box for that index is emptied rather than keeping its previous
		' code.
		If Not Status Then
			Select Case Indice
				Case 0
					txPrestI.Text = ""
				Case 1
					txPrestF.Text = ""
			End Select
			Me.MousePointer = VBLibrary.VBRUN.MousePointerConstants.vbDefault
			Exit Sub
		End If
		
		Select Case Indice
			Case 0
				txPrestI.Text = PL1.Retorno1
			Case 1
				txPrestF.Text = PL1.Retorno1
		End Select
		
		Me.MousePointer = VBLibrary.VBRUN.MousePointerConstants.vbDefault
	End Sub
	
	Private Sub PL1_TrapError(ByVal Tipo As Short, ByVal CodErro As Integer, ByVal Descricao As String, ByVal OndeOcorreu As String) Handles PL1.TrapError
		Call oErr.CR_TrataErros(CodErro, Descricao, 16, "Picklist")
		Me.MousePointer = VBLibrary.VBRUN.MousePointerConstants.vbDefault
	End Sub
End Class
