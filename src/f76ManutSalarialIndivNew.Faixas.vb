' Loads and shows the data behind the individual salary maintenance screen. sMostraTela reads the
' person's current cargo and salary, then calls sBuscaDadosCargo, which resolves the group, class,
' current salary table and levels and ends in sBuscaTbSalRef for the reference table. sMontaFaixas
' fills grDistr with the reference table's salary bands and sets iNroNiveisRef and vFaixa.
' sMontaRTG reads those two values to show the same salary against percentage index bands, so
' sMontaFaixas must have run first, and both mark the matching row through MarcaCelula.
' sBuscaProgramacao lists scheduled changes in a tree whose node keys and tags TVProg_NodeClick
' reads back, while the lfLoading flag keeps the Change handlers quiet during programmatic
' filling.
Imports VB = Microsoft.VisualBasic
Imports VBLibrary
Imports VBLibrary.VBRUN

Partial Friend Class f76ManutSalarialIndivNew
	Inherits VBLibrary.VB6Form
	
	'** Controle de Loading da tela
	
	'** Variaveis para Aprovacoes
	
	'** variáveis para novo e-mail por tipoServico
	
	
	Private Sub TVProg_NodeClick(ByVal Node As VBLibrary.VB6Node) Handles TVProg.NodeClick
		' Any error shows a message titled "Seleção" and leaves the toolbar and cmdConsulta as
		' they were before the click.
		On Error GoTo L1
		
		' Only a service node ("S" key) can be consulted; the root and competence nodes ("C" key)
		' both disable consultation.
		If Node.Parent Is Nothing Then
			CRTBAR1.CR_SetBarra(("10202"))
			cmdConsulta.Enabled = False
		ElseIf VB.Left(Node.Key, 1) = "C" Then 
			CRTBAR1.CR_SetBarra(("10202"))
			cmdConsulta.Enabled = False
		ElseIf VB.Left(Node.Key, 1) = "S" Then 
			' Relies on the tree built by sBuscaProgramacao, where the parent competence node's
			' Tag holds the competence and the service node's Tag holds the service code.
			lCompetencia = Node.Parent.Tag
			iCodServico = Node.Tag
			
			cmdConsulta.Enabled = True
			CRTBAR1.CR_SetBarra(("20101"))
		End If
L0: 
		Exit Sub
		
L1: 
		CR77Lib.oErr.CR_ExibeErros(Err.Number, Err.Description, 16, "Seleção", 0)
		Resume L0
	End Sub
	
	Private Sub txAtoDesignacao_Change() Handles txAtoDesignacao.Change
		' lfLoading is True while sMostraTela fills the fields, so loading data does not change
		' the toolbar state; only user edits do.
		If Not lfLoading Then
			CRTBAR1.CR_SetBarra(("202110"))
		End If
	End Sub
	
	
	Private Sub txAtoDispensa_Change() Handles txAtoDispensa.Change
		If Not lfLoading Then
			CRTBAR1.CR_SetBarra(("202110"))
		End If
	End Sub
	
	
	Private Sub txAtoIncorporacao_Change() Handles txAtoIncorporacao.Change
		If Not lfLoading Then
			CRTBAR1.CR_SetBarra(("202110"))
		End If
	End Sub
	
	
	Private Sub txAvalDesemp_Change() Handles txAvalDesemp.Change
		If Not lfLoading Then
			' The toolbar state depends on the options: with AprovReajuste = 1, a user with
			' I_fAprAltSalIndv and a nonzero level gets "000220"; every other case gets "000110".
			' The same rule repeats in txCargo, txLogPess and txValor.
			If C_CES.C_Opcoes.AprovReajuste = 1 Then
				If C_CES.I_fAprAltSalIndv And CR77LibLogin.HSIS.UsrNivel <> 0 Then
					CRTBAR1.CR_SetBarra(("000220"))
				Else
					CRTBAR1.CR_SetBarra(("000110"))
				End If
			Else
				CRTBAR1.CR_SetBarra(("000110"))
			End If
		End If
	End Sub
	
	
	
	
	Private Sub txCargo_Change() Handles txCargo.Change
		If Not lfLoading Then
			If C_CES.C_Opcoes.AprovReajuste = 1 Then
				If C_CES.I_fAprAltSalIndv And CR77LibLogin.HSIS.UsrNivel <> 0 Then
					CRTBAR1.CR_SetBarra(("000220"))
				Else
					CRTBAR1.CR_SetBarra(("000110"))
				End If
			Else
				CRTBAR1.CR_SetBarra(("000110"))
			End If
		End If
	End Sub
	
	
	Private Sub txeDataDocumento_Change() Handles txeDataDocumento.Change
		If Not lfLoading Then
			CRTBAR1.CR_SetBarra(("202110"))
		End If
	End Sub
	
	
	Private Sub txLogPess_Change() Handles txLogPess.Change
		If Not lfLoading Then
			If C_CES.C_Opcoes.AprovReajuste = 1 Then
				If C_CES.I_fAprAltSalIndv And CR77LibLogin.HSIS.UsrNivel <> 0 Then
					CRTBAR1.CR_SetBarra(("000220"))
				Else
					CRTBAR1.CR_SetBarra(("000110"))
				End If
			Else
				CRTBAR1.CR_SetBarra(("000110"))
			End If
		End If
	End Sub
	
	
	Private Sub txNumeroDocumento_Change() Handles txNumeroDocumento.Change
		If Not lfLoading Then
			CRTBAR1.CR_SetBarra(("202110"))
		End If
	End Sub
	
	
	Private Sub txTipoDocumento_Change() Handles txTipoDocumento.Change
		If Not lfLoading Then
			CRTBAR1.CR_SetBarra(("202110"))
		End If
	End Sub
	
	
	Private Sub txtObservacaoDoc_Change() Handles txtObservacaoDoc.Change
		If Not lfLoading Then
			CRTBAR1.CR_SetBarra(("202110"))
		End If
	End Sub
	
	
	Private Sub txValor_Change() Handles txValor.Change
		If Not lfLoading Then
			If C_CES.C_Opcoes.AprovReajuste = 1 Then
				If C_CES.I_fAprAltSalIndv And CR77LibLogin.HSIS.UsrNivel <> 0 Then
					CRTBAR1.CR_SetBarra(("000220"))
				Else
					CRTBAR1.CR_SetBarra(("000110"))
				End If
			Else
				CRTBAR1.CR_SetBarra(("000110"))
			End If
		End If
	End Sub
	
	Private Sub sBuscaTbSalRef()
		On Error GoTo L1

		' Needs both a cargo and a class (set by sBuscaDadosCargo); without them it only restores
		' the mouse pointer.
		If txCargo.Text = "" OrElse lblClasse.Caption = "" Then
			GoTo L0
		End If
		
		' Dropping to one row clears the old contents before the grid is resized to fit its height
		' at 230 units per row.
		grDistr.Rows = 1
		grDistr.Rows = (grDistr.Height / 230)
		
		'** Procura Tabela Vigente
		If CR77Lib.oModObj.CR_fGetTabSalVigente(1, sCodGrupo, sCodTabRef, dDataVigRef, 0, "") Then
			' An empty code means the group has no reference table in force; lblCodTabRef is
			' cleared, so sMontaRTG and sMontaFaixas later exit without drawing.
			If sCodTabRef = "" Then
				lblCodTabRef.Caption = ""
				lblTabRefVig.Caption = "Não há Tabela Salarial de Referência vigente para este Grupo"
			Else
				
				lblTabRefVig.Caption = "Vigência: " & dDataVigRef
				
				'** Busca Dados da Tabela referencia
				
				With oTabRef
					.CodEmpresa = CR77Lib.P_EmpCargo
					.CodGrupo = sCodGrupo
					.CodTabela = sCodTabRef
					.DataVigencia = dDataVigRef
					.TotalSet = False
					.MontaSet(crEnumTBRModoMontaSet.e0tbrSemDatas)
					If .Retorno = 0 Then
						lblCodTabRef.Caption = .CodTabela
						lblDenomTbRef.Caption = .Denominacao
						' optTipo_Click is called directly after selecting option 0, so the
						' display for that option is built here.
						optTipo(0).Value = True
						optTipo_Click(0)
					Else
						' When loading the table fails, the grid is disabled but lblCodTabRef
						' keeps its previous caption.
						grDistr.Enabled = False
					End If
				End With
				
			End If
		End If
L0: 
		Me.MousePointer = MousePointerConstants.vbDefault
		
		Exit Sub
L1: 
		CR77Lib.oErr.CR_ExibeErros(Err.Number, Err.Description, 16, "Busca Tabela Referência", 0)
		Resume L0
	End Sub
	
	''' <summary>
	''' Draws grDistr as index bands around a central salary: row 0 is below the first index, rows 1
	''' to n are the n index levels, and row n+1 is above the last index. The current salary's row
	''' is then highlighted.
	''' </summary>
	Private Sub sMontaRTG()
		Dim iNroNvRTG As Short
		Dim iNvCelCor As Short
		Dim iNvMarcada As Short
		Dim iNvAux01 As Short
		Dim iSalRef As Double
		Dim ixAux01, dVlrAux01 As Double
		
		Dim vVlrRTG() As Double
		
		On Error GoTo L1
		
		Dim vHist2 As New Stack(Of Integer)
		
		If lblCodTabRef.Caption = "" Then
			GoTo L0
		End If
		
		'Nro de Niveis da Tabela de Referência
		If iNroNiveisRef = 0 Then
			GoTo L0
		End If
		
		With grDistr
			.Rows = 0
			.Rows = (grDistr.Height / 230)
			
			.Col = 0
			.ColWidth(0) = 2170
		End With
		
		With oTabRef
			.CodEmpresa = CR77Lib.P_EmpCargo
			.CodGrupo = sCodGrupo
			.CodTabela = sCodTabRef
			' CarregaParametros fills vIdxRTG(1..n) with percentages and returns n; zero levels
			' leaves the grid blank.
			iNroNvRTG = .CarregaParametros(vIdxRTG)
		End With
		
		If iNroNvRTG > 0 Then
			' The reference salary is the middle level of vFaixa. Example: with 5 levels, (1 + 5)
			' / 2 = 3 picks vFaixa(3).
			iSalRef = vFaixa((1 + iNroNiveisRef) / 2)
			
			dVlrAux01 = CDbl(txValor.Text)
			
			If C_CES.C_Opcoes.RtgDecimal Then
				' Salary as a percentage of the reference. Example: 5500 against 5000 gives
				' 110.00, or 110 when rounded half up by Fix(x + 0.5).
				lblIndiceRTG.Caption = VB6Methods.Format6(dVlrAux01 * 100 / iSalRef, "#,##0.00", 0, 0)
			Else
				lblIndiceRTG.Caption = VB6Methods.Format6(Fix(dVlrAux01 * 100 / iSalRef + 0.5), "#,##0", 0, 0)
			End If
			
			' The middle index level becomes the "Centro" row, for example level 4 of 7.
			iNvCelCor = (1 + iNroNvRTG) / 2
			
			ReDim vVlrRTG(iNroNvRTG)
			
			For iNvAux01 = 1 To iNroNvRTG
				ixAux01 = vIdxRTG(iNvAux01) / 100
				' Each level value is the reference salary times its percentage. Formatting it and
				' storing it back into a Double rounds it to cents before the band comparisons
				' below.
				vVlrRTG(iNvAux01) = VB6Methods.Format6(iSalRef * ixAux01, "#,##0.00", 0, 0)
				VB6Methods.DoEvents6()
			Next 
			
			'** Monta Distribuição 1ª Linha (Faixa - Menos de x RTG)
			With grDistr
				.Rows = iNroNvRTG + 2
				.Row = 0
				.Col = 0
				
				.ColAlignment(0) = MSFlexGridLib.AlignmentSettings.flexAlignLeftBottom
				
				' Row 0 gets only an upper limit (column 2); rows below the centre get a range
				' from their own value to 0.01 under the next one.
				.Text = "Menos de " & VB6Methods.Format6(vIdxRTG(1), "#,##0.00", 0, 0) & "%"
				
				.Col = 2
				
				.ColAlignment(2) = MSFlexGridLib.AlignmentSettings.flexAlignRightCenter
				
				.Text = VB6Methods.Format6(vVlrRTG(1), "#,##0.00", 0, 0)
				
				For iNvAux01 = 1 To iNvCelCor - 1
					.Row = iNvAux01
					
					.Col = 0
					
					.ColAlignment(0) = MSFlexGridLib.AlignmentSettings.flexAlignLeftBottom
					
					.Text = "Min      " & VB6Methods.Format6(vIdxRTG(iNvAux01), "#,##0.00", 0, 0) & " %"
					
					.Col = 1
					
					.ColAlignment(1) = MSFlexGridLib.AlignmentSettings.flexAlignRightCenter
					
					.Text = VB6Methods.Format6(vVlrRTG(iNvAux01), "#,##0.00", 0, 0)
					
					.Col = 2
					
					.ColAlignment(2) = MSFlexGridLib.AlignmentSettings.flexAlignRightCenter
					
					.Text = VB6Methods.Format6(vVlrRTG(iNvAux01 + 1) - 0.01, "#,##0.00", 0, 0)
					
					VB6Methods.DoEvents6()
				Next 
				
				' The centre row shows only its exact value in column 1, so it matches only a
				' salary equal to that value.
				.Row = iNvCelCor
				
				.Col = 0
				
				.ColAlignment(0) = MSFlexGridLib.AlignmentSettings.flexAlignLeftBottom
				
				.Text = "Centro 100,00 %"
				.Col = 1
				
				.ColAlignment(1) = MSFlexGridLib.AlignmentSettings.flexAlignRightCenter
				
				.Text = VB6Methods.Format6(vVlrRTG(iNvCelCor), "#,##0.00", 0, 0)
				
				For iNvAux01 = iNvCelCor + 1 To iNroNvRTG
					.Row = iNvAux01
					
					.Col = 0
					
					.ColAlignment(0) = MSFlexGridLib.AlignmentSettings.flexAlignLeftBottom
					
					.Text = "Max     " & VB6Methods.Format6(vIdxRTG(iNvAux01), "#,##0.00", 0, 0) & " %"
					
					.Col = 1
					
					.ColAlignment(1) = MSFlexGridLib.AlignmentSettings.flexAlignRightCenter
					
					' Rows above the centre start 0.01 over the previous level and end at their
					' own value.
					.Text = VB6Methods.Format6(vVlrRTG(iNvAux01 - 1) + 0.01, "#,##0.00", 0, 0)
					
					.Col = 2
					
					.ColAlignment(2) = MSFlexGridLib.AlignmentSettings.flexAlignRightCenter
					
					.Text = VB6Methods.Format6(vVlrRTG(iNvAux01), "#,##0.00", 0, 0)
					
					VB6Methods.DoEvents6()
				Next 
				
				
				.Row = iNroNvRTG + 1
				
				.Col = 0
				
				.Text = "Mais de    " & VB6Methods.Format6(vIdxRTG(iNroNvRTG), "#,##0.00", 0, 0) & " %"
				
				.Col = 1
				
				.ColAlignment(1) = MSFlexGridLib.AlignmentSettings.flexAlignRightCenter
				
				.Text = VB6Methods.Format6(vVlrRTG(iNroNvRTG) + 0.01, "#,##0.00", 0, 0)
				
			End With
			
			'Marca celula
			
			If dVlrAux01 > vVlrRTG(iNroNvRTG) Then
				iNvMarcada = iNroNvRTG + 1
				
				MarcaCelula(iNvMarcada, dVlrAux01)
			ElseIf dVlrAux01 < vVlrRTG(1) Then 
				iNvMarcada = 0
				MarcaCelula(iNvMarcada, dVlrAux01)
			Else
				For iNvAux01 = 1 To iNroNvRTG
					
					If iNvAux01 = iNvCelCor Then
						If dVlrAux01 = vVlrRTG(iNvAux01) Then
							iNvMarcada = iNvAux01 
							MarcaCelula(iNvMarcada, dVlrAux01)
						End If
					ElseIf iNvAux01 < iNvCelCor Then 
						If dVlrAux01 >= vVlrRTG(iNvAux01) And dVlrAux01 < vVlrRTG(iNvAux01 + 1) Then
							iNvMarcada = iNvAux01
							MarcaCelula(iNvMarcada, dVlrAux01)
						End If
						
					Else
						If iNvAux01 = iNvCelCor + 1 Then
							' The first level above the centre uses a strict lower bound, because
							' a salary equal to the centre value belongs to the centre row.
							If dVlrAux01 > vVlrRTG(iNvAux01 - 1) And dVlrAux01 < vVlrRTG(iNvAux01) Then
								iNvMarcada = iNvAux01
								MarcaCelula(iNvMarcada, dVlrAux01)
							End If
							
						Else
							If dVlrAux01 >= vVlrRTG(iNvAux01 - 1) And dVlrAux01 < vVlrRTG(iNvAux01) Then
								iNvMarcada = iNvAux01
								MarcaCelula(iNvMarcada, dVlrAux01)
							End If
							
						End If
					End If
					VB6Methods.DoEvents6()
				Next 
				
			End If
			
		End If
		
		' Keeps at least 11 rows so the grid still fills its area when there are few levels.
		If grDistr.Rows < 11 Then grDistr.Rows = 11
L0: 
		Me.MousePointer = MousePointerConstants.vbDefault
		
		Exit Sub
		
L1: 
		CR77Lib.oErr.CR_ExibeErros(Err.Number, Err.Description, 16, "Monta Indice RTG", 0)
		Resume L0
		
	End Sub
	
	''' <summary>
	''' Fills grDistr with the reference table's salary bands for the current class and highlights
	''' the current salary. It also stores iNroNiveisRef and vFaixa for sMontaRTG.
	''' </summary>
	Private Sub sMontaFaixas()
		Dim vHist2 As New Stack(Of Integer)
		
		Dim iCodFxVlr, iNvAux01 As Short
		
		Dim dSalAtual As Double
		
		On Error GoTo L1
		
		If lblCodTabRef.Caption = "" Then
			GoTo L0
		End If
		
		With grDistr
			.Rows = 0
			' Sized from the previous level count until CarregaNiveis returns the new one.
			.Rows = CInt(iNroNiveisRef)
			
			.ColWidth(0) = 2900
			.ColWidth(1) = 1500
			.ColWidth(2) = 1500
		End With
		
		With oTabRef
			.CodEmpresa = CR77Lib.P_EmpCargo
			.CodGrupo = sCodGrupo
			.CodTabela = sCodTabRef
			.DataVigencia = dDataVigRef
			
			' Fills vFaixa(1..n) with the level limits for sCodClasse and returns n.
			iNroNiveisRef = .CarregaNiveis(vFaixa, sCodClasse)
		End With
		
		'Nro de Niveis da Tabela de Referência
		If iNroNiveisRef > 0 Then
			With grDistr
				.Rows = iNroNiveisRef + 2
				For iNvAux01 = 1 To iNroNiveisRef
					' Level i goes to row i - 1: the first row is "Até" up to vFaixa(1), and later
					' rows run from the previous limit plus 0.01 up to their own limit.
					.Row = iNvAux01 - 1
					.Col = 0
					
					.ColAlignment(0) = MSFlexGridLib.AlignmentSettings.flexAlignLeftBottom
					If iNvAux01 = 1 Then
						.Text = "Até"
						
						.Col = 2
						
						.ColAlignment(2) = MSFlexGridLib.AlignmentSettings.flexAlignRightCenter
						
						.Text = VB6Methods.Format6(vFaixa((iNvAux01)), "#,##0.00", 0, 0)
					Else
						.Text = "Entre"
						
						.Col = 1
						
						.ColAlignment(1) = MSFlexGridLib.AlignmentSettings.flexAlignRightCenter
						
						.Text = VB6Methods.Format6(vFaixa(iNvAux01 - 1) + 0.01, "#,##0.00", 0, 0)
						
						.Col = 2
						
						.ColAlignment(2) = MSFlexGridLib.AlignmentSettings.flexAlignRightCenter
						
						.Text = VB6Methods.Format6(vFaixa(iNvAux01), "#,##0.00", 0, 0)
					End If
					
					VB6Methods.DoEvents6()
				Next 
				
				
				' Row n is the open band above the last level.
				.Row = iNroNiveisRef
				
				.Col = 0
				
				.Text = "Acima de"
				
				.Col = 1
				
				.ColAlignment(1) = MSFlexGridLib.AlignmentSettings.flexAlignRightCenter
				
				.Text = VB6Methods.Format6(vFaixa(iNroNiveisRef) + 0.01, "#,##0.00", 0, 0)
				
			End With
			
			'** Marca Célula
			dSalAtual = CDbl(txValor.Text)
			
			' Example with limits 3000, 3500 and 4000: a salary of 3600 satisfies 3500 < 3600 <=
			' 4000 at i = 2 and marks row 2, the "Entre 3.500,01 4.000,00" row. A salary of 3000
			' marks row 0, and 4100 marks row 3.
			If dSalAtual > vFaixa(iNroNiveisRef) Then
				iCodFxVlr = iNroNiveisRef
				MarcaCelula(iCodFxVlr, dSalAtual)
			ElseIf dSalAtual <= vFaixa(1) Then 
				iCodFxVlr = 0
				MarcaCelula(iCodFxVlr, dSalAtual)
			Else
				For iNvAux01 = 1 To iNroNiveisRef - 1
					If dSalAtual > vFaixa(iNvAux01) And dSalAtual <= vFaixa(iNvAux01 + 1) Then
						iCodFxVlr = iNvAux01
						MarcaCelula(iCodFxVlr, dSalAtual)
					End If
					VB6Methods.DoEvents6()
				Next 
			End If
			
		End If
		
		' Keeps at least 13 rows so the grid fills its area.
		If grDistr.Rows < 13 Then grDistr.Rows = 13
L0: 
		Me.MousePointer = MousePointerConstants.vbDefault
		
		Exit Sub
		
L1: 
		CR77Lib.oErr.CR_ExibeErros(Err.Number, Err.Description, 16, "Monta Faixas", 0)
		Resume L0
	End Sub
	
	''' <summary>
	''' Rows are zero-based grid rows. All four columns of iLinha get the highlight colour, and
	''' column 3 shows the salary, leaving the grid's current cell at (iLinha, 3).
	''' </summary>
	Public Sub MarcaCelula(ByVal iLinha As Short, ByVal lValor As Double)
		With grDistr
			.Row = iLinha
			.Col = 0
			
			.CellBackColor = VB6Support.FromOleColor6(&H80FFFF)
			
			.Col = 1
			
			.CellBackColor = VB6Support.FromOleColor6(&H80FFFF)
			
			.Col = 2
			
			.CellBackColor = VB6Support.FromOleColor6(&H80FFFF)
			.Col = 3
			
			.CellBackColor = VB6Support.FromOleColor6(&H80FFFF)
			
			.ColAlignment(3) = MSFlexGridLib.AlignmentSettings.flexAlignRightCenter
			
			.Text = VB6Methods.Format6(lValor, "#,##0.00", 0, 0)
			
		End With
	End Sub
	
	''' <summary>
	''' With On Error Resume Next, a failing step is skipped without any message, so execution still
	''' reaches the lines that reset lfLoading and the mouse pointer.
	''' </summary>
	Public Sub sMostraTela()
		On Error Resume Next
		
		Me.MousePointer = MousePointerConstants.vbHourglass
		
		lfLoading = True
		lblGrupo.Caption = ""
		lblClasse.Caption = ""
		
		With oSalPes
			.CodPessoa = lCodPessoa
			.MontaSet(CR77Lib.P_EmpCargo)
			
			' Return code 1 shows message 183, and any other nonzero return sets lfErro without a
			' message. In both cases the cargo fields are left empty, but the log texts below are
			' still loaded.
			If .Retorno = 1 Then
				Me.MousePointer = MousePointerConstants.vbDefault
				
				CR77Lib.oErr.CR_Msg((183), 16, "Busca")
				lfErro = True
				
			ElseIf .Retorno Then 
				Me.MousePointer = MousePointerConstants.vbDefault
				
				lfErro = True
			Else
				txCargo.Text = .CodCargo
				C_CES.P_crgCodCargo = txCargo.Text
				
				lblCargo.Caption = "" & .CargoDenominacao
				C_CES.P_crgDenominacao = lblCargo.Caption
				
				lsCodSind = .CodSindicato
				iNroNivel = .NivelSalarial
				' txCargo and P_crgCodGrupoCd must be set before sBuscaDadosCargo, which reads
				' both to locate the cargo.
				C_CES.P_crgCodGrupoCd = .CodTabSalarial

				If iNroNivel > 0 Then
					lblNivel.Caption = iNroNivel
				End If
				
				txValor.Text = VB6Methods.Format6(.ValorSalario, "#,##0.00", 0, 0)
				
				lNroRegistro = .NroRegistro
				lLogSalario = .ValorSalario
				
				sBuscaDadosCargo()
				
				sCodCargoTrilha = .CodCargo ' V9
				sNomCargoTrilha = .CargoDenominacao ' V9
				vVlrSalarTrilha = .ValorSalario ' V9
				
			End If
		End With
		
		With oLogApr
			.CodPessoa = lCodPessoa
			.MontaSet()
			
			' Each text is stored in four parts and joined here; lfLoading is still True, so the
			' Change handlers do not change the toolbar.
			txLogPess.Text = .LogPessoal0 & .LogPessoal1 & .LogPessoal2 & .LogPessoal3
			txAvalDesemp.Text = .AvalDesemp0 & .AvalDesemp1 & .AvalDesemp2 & .AvalDesemp3
		End With
		
		lfLoading = False
		Me.MousePointer = MousePointerConstants.vbDefault
		
	End Sub
	
	''' <summary>
	''' Rebuilds TVProg with a root node, one node per competence and, under it, one node per
	''' scheduled service. The keys and tags set here are what TVProg_NodeClick reads.
	''' </summary>
	Private Sub sBuscaProgramacao()
		On Error GoTo L1
		
		Dim vServicos(3) As String
		Dim lCompetenciaSrv As Integer
		Dim hNodeCom, hNodeCCT, hNodeCSrv As VBLibrary.VB6Node

		Me.MousePointer = MousePointerConstants.vbHourglass

		' The array index is the service code, so codes 0 to 3 are supported; any other code
		' raises an error and stops the tree at that point.
		vServicos(0) = "Movimentação Vertical" 'upgrade se novos serviços forem criados
		vServicos(1) = "Movimentação Horizontal"
		vServicos(2) = "Alteração Salarial Direta"
		vServicos(3) = "Reajuste Individual"
		
		With TVProg
			.Nodes.Clear()
			
			.Style = MSComctlLib.TreeStyleConstants.tvwTreelinesPlusMinusPictureText
			
			.Indentation = 2
			
			.LabelEdit = MSComctlLib.LabelEditConstants.tvwManual
			.ImageList = CR77LibView.FMDI.ImageList1
			
			hNodeCCT = .Nodes.Add(Nothing, 2, "Root", "Alterações Programadas", 0, 0)
			
			hNodeCCT.Image = 6
			hNodeCCT.Expanded = True
		End With
		
		' A new competence node is created only when the competence differs from the previous
		' record's. Records must therefore arrive grouped by competence, or adding an existing "C"
		' key fails.
		lCompetenciaSrv = 0
		
		With oProgSal
			.CodPessoa = lCodPessoa
			.TotalSet = True
			.MontaSet()
			
			Do While .Retorno = 0
				If lCompetenciaSrv <> .Competencia Then
					' Example: competence 202403 gets the key "C202403" and shows as "2024/03".
					hNodeCom = TVProg.Nodes.Add("Root", 4, "C" & CStr(.Competencia), VB6Methods.Format6(.Competencia, "####\/0#", 0, 0), 0, 0)
					lCompetenciaSrv = .Competencia
					hNodeCom.Tag = .Competencia
					
					' Image 14 marks an executed competence and image 15 a pending one.
					If .Executado = 1 Then
						hNodeCom.Image = 14
					Else
						hNodeCom.Image = 15
					End If
					
					hNodeCom.Expanded = True
				End If
				
				' The key joins the competence and the service code, so each service appears once
				' per competence.
				hNodeCSrv = TVProg.Nodes.Add("C" & CStr(.Competencia), 4, "S" & CStr(.Competencia) & CStr(.CodServico), vServicos((.CodServico)), 0, 0)
				hNodeCSrv.Tag = .CodServico
				hNodeCSrv.Image = 9
				
				.LeProximo()
				
				VB6Methods.DoEvents6()
			Loop 
		End With
		
L0: 
		Me.MousePointer = MousePointerConstants.vbDefault
		
		Exit Sub
		
L1: 
		CR77Lib.oErr.CR_ExibeErros(Err.Number, Err.Description, 16, "Busca Programação", 0)
		Resume L0
		Resume 
		
	End Sub
	
	''' <summary>
	''' Resolves the cargo's group and class, syncs cbGrupos, loads the salary table in force with
	''' its levels into cbNiveis, and always ends by loading the reference table, except when the
	''' cargo lookup returns 2.
	''' </summary>
	Private Sub sBuscaDadosCargo()
		Dim iAux As Short
		
		On Error GoTo L2
		
		Me.MousePointer = MousePointerConstants.vbHourglass
		
		'Procura os dados do cargo
		sCodGrupo = ""
		sCodClasse = ""
		
		With oCargoClasse
			.CodEmpresa = CR77Lib.P_EmpCargo
			.CodCargo = txCargo.Text
			' The group filter is applied only when a cargo may belong to several groups and a
			' group is already known; otherwise the lookup takes the cargo's own group.
			If C_CES.C_Opcoes.VincMultplGrupoCargo And C_CES.P_crgCodGrupoCd <> "" Then
				.CodGrupo = C_CES.P_crgCodGrupoCd
			Else
				.CodGrupo = "" ' upgrade para não filtrar grupo
			End If
			.LocalizaCargo()
			
			If .Retorno = 0 Then
				sCodGrupo = .CodGrupo
				sCodClasse = .CodClasse
				
				lblClasse.Caption = sCodClasse
				
				lblGrupo.Caption = sCodGrupo & "-" & .Denominacao
				
			' Return code 2 skips everything below. Other nonzero codes continue with an empty
			' group, which leads to the "no group" branch.
			ElseIf .Retorno = 2 Then 
				GoTo L1
			End If
		End With
		
		If cbGrupos.ListCount > 0 Then
			If sCodGrupo <> "" Then
				' setaCB is True only while this code changes ListIndex. Index 1 is selected first
				' so the first group is chosen when no item matches.
				setaCB = True
				cbGrupos.ListIndex = 1
				setaCB = False
				
				For iAux = 1 To cbGrupos.ListCount - 1
					' Items are compared by the trimmed text before their first "-". An item
					' without "-" makes Left receive -1 and raises an error, which goes to the
					' handler.
					If sCodGrupo = Trim(VB.Left(cbGrupos.List(iAux), InStr(cbGrupos.List(iAux), "-") - 1)) Then
						setaCB = True
						cbGrupos.ListIndex = iAux
						setaCB = False
						Exit For
					End If
				Next 
				
				If C_CES.C_Opcoes.VincMultplGrupoCargo = False Then
					cbGrupos.Enabled = False
				End If
			Else
				setaCB = True
				cbGrupos.ListIndex = 0
				setaCB = False
			End If
		Else
			cbGrupos.Enabled = False
		End If
		
		cbNiveis.Enabled = False
		
		'Procura a TS vigente para o Grupo
		
		If sCodGrupo <> "" Then
			' Mode 0 asks for the salary table in force, passing the cargo's union code. It fills
			' sCodTabela and dDataVigencia.
			If CR77Lib.oModObj.CR_fGetTabSalVigente(0, sCodGrupo, sCodTabela, dDataVigencia, CRObsoletas.P_tbsParGbl4, lsCodSind) Then
				If sCodTabela = "" Then
					lblTabSalVig.Caption = "Não há Tabela Salarial vigente para este Grupo"
					'SVN877 - 13/02/2007 - Procura Tab Ref para Cargo c/ grupo sem TS vigente
					sBuscaTbSalRef()
					' With no table in force the salary must be typed, so txValor is enabled; the
					' jump skips the second sBuscaTbSalRef call.
					txValor.Enabled = True
					GoTo L1
				Else
					lblTabSalVig.Caption = "Vigência: " & dDataVigencia
					With oTabSal
						.CodEmpresa = CR77Lib.P_EmpCargo
						.CodGrupo = sCodGrupo
						.CodTabela = sCodTabela
						.DataVigencia = dDataVigencia
						.TotalSet = False
						.MontaSet(crEnumTBSModoMontaSet.e0tbsSemDatas)
						
						If .Retorno = 0 Then
							lblTabSal.Caption = sCodTabela
							lblTabSalNome.Caption = .Denominacao
							
							.CarregaNiveis(cbNiveis, sCodClasse)
							' Return code 1 reports message 253 and leaves cbNiveis disabled.
							If .Retorno = 1 Then
								iAux = CR77Lib.oErr.CR_ExibeErros((253), "", 16, "Crítica", 1)
							ElseIf .Retorno = 0 Then 
								cbNiveis.Enabled = True
								' The stored level is used as the list index only when it is
								' between 1 and the last item; otherwise item 0 is selected.
								If iNroNivel > 0 And iNroNivel < cbNiveis.ListCount Then
									cbNiveis.ListIndex = iNroNivel
								Else
									cbNiveis.ListIndex = 0
								End If
							End If
						End If
					End With
				End If
			End If
			
			sBuscaTbSalRef()
			
		Else
			
			'SVN993 Procura Tab Ref para Cargo s/ grupo
			sBuscaTbSalRef()
			' Without a group there is no salary table, so the value is entered by hand.
			txValor.Enabled = True
			
			lblGrupo.Caption = "Este Cargo não está associado a um Grupo de Atividades"
			
		End If
L1: 
		Me.MousePointer = MousePointerConstants.vbDefault
		
		Exit Sub
		
L2: 
		iAux = CR77Lib.oErr.CR_ExibeErros(Err.Number, Err.Description, 16, "Busca Dados do Cargo", 0)
		Resume L1
		
	End Sub
	
	Private Sub txValorIncFuncConf_Change() Handles txValorIncFuncConf.Change
		' Same rule as the other document fields: only edits made after loading change the toolbar
		' state.
		If Not lfLoading Then
			CRTBAR1.CR_SetBarra(("202110"))
		End If
	End Sub
	
	
	
End Class
