' A salary-maintenance screen for one employee at a time: the CRMATR1 selector picks the person,
' and the form then edits cargo, group, level value, gratifications, lotação and document data
' across the SSTab1 tabs. Form_Load must finish first: it binds every data object and the PL1
' picklist to the HSIS connection, configures MATRIC, starts the selector and fills the group
' combo. CRMATR1_Resposta then sets lCodPessoa, lMatricula, sNomePessoa and iNroFilial, which the
' picklists, grids, programming and vacancy routines read afterwards. The flags setaCB and
' lfLoading let code fill the combos without running their click handlers.
Imports VB = Microsoft.VisualBasic
Imports VBLibrary
Imports PelmeRa.CR77Lib
Imports PelmeRa.BasPrincipal
Imports CSEnumeradores.ModuloGlb
Imports CSEnumeradores.PrimariasBanco
Partial Friend Class f76ManutSalarialIndivNew
	Inherits VBLibrary.VB6Form

	''' <summary>
	''' Runs only when module 4 option 6 is "1". It checks that the person's recorded vacancy
	''' matches the current company, branch, lotação, person type and cargo. If it does not, it
	''' frees that vacancy and assigns another, either the one found automatically or one the user
	''' picks from PL1.
	''' </summary>
	Private Sub sTratamentoVagas()

		' The call fills I_sArgRet by reference. Only a trimmed "1" enables vacancy handling; any
		' other text, including empty, leaves it off. ivpmval is reassigned below.
		Dim ivpmval As Short = oFAD.CR_fGetOpcaoModulo(4, 6, I_sArgRet)
		Dim lNroVaga As Integer
		Dim lfVagaDisponivel As Integer
		Dim sCrit As String = ""
		Dim ivbVagas As Short
		Dim iVbUtilFiltroTipoPessoa As Short
		Dim sTipoPessoa As String = ""
		Dim sCodLotacao As String = ""

		If Trim(I_sArgRet) = "1" Then
			ivbVagas = 1
		Else
			ivbVagas = 0
		End If

		' Same rule for option 7 of module 4: only a trimmed "1" sets the flag to 1.
		oFAD.CR_fGetOpcaoModulo(4, 7, I_sArgRet)
		If Trim(I_sArgRet) = "1" Then
			iVbUtilFiltroTipoPessoa = 1
		Else
			iVbUtilFiltroTipoPessoa = 0
		End If

		If ivbVagas = 1 Then
			sCodLotacao = oModObj.CR_fGetCodLotPessoa(lCodPessoa)
			sTipoPessoa = oModObj.CR_fGetTipoPessoa(lCodPessoa)

			' lNroVaga starts at 0, so a 0 after this lookup means the person holds no vacancy,
			' and the routine stops without changing anything.
			ivpmval = oModObj.CR_f77VagaQuadroVagasBuscaVagaOcupante(HSIS.CodEmpresa, lCodPessoa, lNroVaga, 0)
			If lNroVaga = 0 Then
				MsgBox6("Colaborador sem atribuição de vaga! Ajuste a situação diretamente no Quadro de Vagas.", MsgBoxStyle.Critical, "Aviso")
				Exit Sub
			End If
			' The specific check compares the held vacancy against the cargo typed in txCargo, not
			' a stored cargo, so the caller must set txCargo before calling.
			If oModObj.CR_f77VagaQuadroVagasVerifVagaEspecifica(HSIS.CodEmpresa, iNroFilial, sCodLotacao, sTipoPessoa, txCargo.Text, lNroVaga) = False Then
				oModObj.CR_f77VagaQuadroVagasMarcaDesocupada(HSIS.CodEmpresa, lNroVaga)
				' On success this call leaves a vacancy number in lNroVaga and sets
				' lfVagaDisponivel. A value of 1 means that vacancy can be taken directly; any
				' other value falls through to manual selection.
				If oModObj.CR_f77VagaQuadroVagasVerifVaga(HSIS.CodEmpresa, iNroFilial, sCodLotacao, sTipoPessoa, txCargo.Text, lNroVaga, lfVagaDisponivel) = False Then
					MsgBox6("Não há vaga disponível no Quadro de Vagas (Empresa/Filial/Lotação/Cargo/TipoPessoa! Ajuste a situação diretamente no Quadro de Vagas.", MsgBoxStyle.Critical, "Aviso")
					Exit Sub
				ElseIf lfVagaDisponivel = 1 Then
					MsgBox6("Há uma vaga disponível no Quadro de Vagas (Empresa/Filial/Lotação/Cargo/TipoPessoa! Colaborador ocupará a vaga disponível. Nro.: " & CStr(lNroVaga), MsgBoxStyle.Critical, "Aviso")
					oModObj.CR_f77VagaQuadroVagasMarcaOcupada(HSIS.CodEmpresa, lNroVaga)
					oModObj.CR_f77VagaQuadroVagasSetaOcupante(HSIS.CodEmpresa, lNroVaga, lCodPessoa, oHistSal.CR_aDataAlteracao, 0)
				Else
					' PL1 is shared with cmdPlist_Click, so every property the vacancy list relies
					' on is set again here.
					MsgBox6("Selecione a seguir a nova vaga.", MsgBoxStyle.Critical, "Aviso")
					'------------------------------
					PL1.DBClasse = HSIS.BDClasse
					PL1.DBConexao = HSIS.BDConexao
					PL1.Indice = 4
					PL1.Tipo = 0
					PL1.Titulo = "Vagas"
					PL1.TituloCol1 = "Vaga"
					PL1.TituloCol2 = "Data Criação"
					PL1.Campo1 = "NroVaga"
					PL1.Campo2 = "DataCriacao"
					' The criteria list only enabled (Desabilitada = 0) and unoccupied (Ocupada =
					' 0) vacancies for this company, branch, lotação, person type and cargo,
					' lowest number first. Single quotes in the cargo code are doubled before
					' concatenation.
					sCrit = "CES_QL_VAGA"
					sCrit = sCrit & " WHERE CodEmpresa='" & HSIS.CodEmpresa & "'"
					sCrit = sCrit & " AND NroFilial=" & iNroFilial
					sCrit = sCrit & " AND CodEmpLotacao='" & P_EmpLotac & "'"
					sCrit = sCrit & " AND CodLotacao='" & sCodLotacao & "'"
					sCrit = sCrit & " AND TipoPessoa='" & sTipoPessoa & "'"
					sCrit = sCrit & " AND CodEmpCargo='" & P_EmpCargo & "'"
					sCrit = sCrit & " AND CodCargo='" & Replace(txCargo.Text, "'", "''") & "'"
					sCrit = sCrit & " AND Desabilitada = 0"
					sCrit = sCrit & " AND Ocupada = 0"
					PL1.Sql = sCrit
					PL1.SqlOrdCod = "ORDER BY NroVaga ASC"
					PL1.SqlOrdAlfa = ""
					PL1.Ativa()
					' Val turns an empty return (the list closed without a choice) into 0, which
					' takes the "no vacancy" branch.
					lNroVaga = Val(PL1.Retorno1)
					If lNroVaga > 0 Then
						MsgBox6("Colaborador ocupará a vaga informada. Nro.: " & CStr(lNroVaga), MsgBoxStyle.Critical, "Aviso")
						oModObj.CR_f77VagaQuadroVagasMarcaOcupada(HSIS.CodEmpresa, lNroVaga)
						oModObj.CR_f77VagaQuadroVagasSetaOcupante(HSIS.CodEmpresa, lNroVaga, lCodPessoa, oHistSal.CR_aDataAlteracao, 0)
					Else
						MsgBox6("Colaborador admitido sem atribuição de vaga! Ajuste a situação diretamente no Quadro de Vagas.", MsgBoxStyle.Critical, "Aviso")
					End If
				End If
			End If
		End If

	End Sub

	''' <summary>
	''' Appends one "code - name" entry per group of company P_EmpCargo; Retorno = 0 means a row was
	''' read. Form_Load adds the placeholder as item 0 first and wraps the call in setaCB, so
	''' selecting index 0 at the end does not trigger cbGrupos_Click. Any error jumps to SAI, which
	''' shows it and leaves the routine.
	''' </summary>
	Private Sub sCarregaGrupos()

		Dim oGrupo As o76Grupos

		On Error GoTo Erro_sCarregaGrupos

		oGrupo = New o76Grupos
		With oGrupo
			.BD = HSIS.BDConexao
			.TipoBanco = HSIS.BDClasse
			.CodEmpresa = P_EmpCargo
			.TotalSet = True
			.MontaSet()
			Do While .Retorno = 0
				cbGrupos.AddItem(.CodGrupo & " - " & .Denominacao, -1)
				.LeProximo()
				DoEvents6()
			Loop
		End With
		oGrupo = Nothing

		cbGrupos.ListIndex = 0

		Exit Sub

Erro_sCarregaGrupos:
		GoTo SAI

SAI:
		oErr.CR_ExibeErros(Err.Number, Err.Description, 16, "Carrega Grupos", 0)

	End Sub

	''' <summary>
	''' Ignored while setaCB is set. The group code is the text before the first hyphen: "012 -
	''' Vendas" gives InStr 5, and Left of 4 characters trimmed gives "012". The placeholder has no
	''' hyphen, so choosing it clears sCodGrupoCb.
	''' </summary>
	Private Sub cbGrupos_Click() Handles cbGrupos.Click

		Dim ivX As Short

		If setaCB = False Then
			ivX = InStr(cbGrupos.Text, "-")
			If cbGrupos.Text <> "" And ivX <> 0 Then
				sCodGrupoCb = Trim(VB.Left(cbGrupos.Text, ivX - 1))
				' C_CES.P_crgCodGrupoCd is what the cargo picklist in cmdPlist_Click filters by
				' when several groups per cargo are enabled.
				C_CES.P_crgCodGrupoCd = sCodGrupoCb
				sBuscaDadosCargo()
				txValor.Text = ""
				' Returning the level combo to index 0 leaves txValor empty, because
				' cbNiveis_Click only acts on indexes above 0.
				If cbNiveis.ListCount > 0 Then
					cbNiveis.ListIndex = 0
				End If
			Else
				sCodGrupoCb = ""
			End If
		End If

	End Sub

	''' <summary>
	''' Index 0 is skipped. ItemData carries the level number, and the value is the trimmed text
	''' after the first hyphen. For example, "3 - 1500,00" has length 11 with the hyphen at 3, so
	''' Right takes 8 characters and gives "1500,00".
	''' </summary>
	Private Sub cbNiveis_Click() Handles cbNiveis.Click

		If Not lfLoading Then
			If cbNiveis.ListIndex > 0 Then
				iNroNivel = cbNiveis.ItemData(cbNiveis.ListIndex)
				lblNivel.Caption = CStr(iNroNivel)
				txValor.Text = Trim(VB.Right(cbNiveis.Text, Len6(cbNiveis.Text) - InStr(cbNiveis.Text, "-")))
				If Not lfLoading Then CRTBAR1.CR_SetBarra("000110")
			End If
		End If

	End Sub

	''' <summary>
	''' Opens the consultation form for the selected person, passing the current competência and
	''' service code.
	''' </summary>
	Private Sub cmdConsulta_Click() Handles cmdConsulta.Click

		' REV1

		Load6(f76SalarioProgConsulta)
		With f76SalarioProgConsulta
			.CR_CodPessoa = lCodPessoa
			.CR_NomePessoa = sNomePessoa
			.CR_Matricula = lMatricula
			.CR_ExibeConsulta(lCompetencia, iCodServico)
		End With

		' REV1

	End Sub

	''' <summary>
	''' Needs the user's delete privilege. The programming list is reloaded only when
	''' LimpaProgramacao reports Retorno = 0.
	''' </summary>
	Private Sub cmdLimpa_Click() Handles cmdLimpa.Click

		If CR_f76ChecaUsrPriv(C_CES.C_mtsUsrPriv, crUsrExcluir, 0) Then
			With oProgSal
				.CodPessoa = lCodPessoa
				.LimpaProgramacao()
				If .Retorno = 0 Then
					sBuscaProgramacao()
				End If
			End With
		End If

	End Sub

	''' <summary>
	''' Sets up the shared PL1 picklist for the button Index and opens it with Ativa. Properties a
	''' case does not assign keep whatever an earlier call set, such as Campo3 and TituloCol3 from
	''' cases 1 and 2.
	''' </summary>
	Private Sub cmdPlist_Click(ByRef Index As Short)

		Dim sCrit As String = ""

		MousePointer = 11
		With PL1
			.Indice = Index
			.Tipo = 0

			Select Case Index

				Case 0

					' Picking a new cargo invalidates the chosen level, so it is cleared first.
					iNroNivel = 0
					lblNivel.Caption = ""
					' REV1
					C_CES.P_crgCodGrupoCd = sCodGrupoCb
					' REV1
					.Titulo = "Cargos"
					.Campo1 = "C.CodCargo"
					.Campo2 = "C.Denominacao"
					' Without the multiple-group option, or with no group chosen, every enabled
					' cargo of the company is listed. Otherwise the list joins CES_CLASSE_CARGO
					' and keeps only the cargos of the chosen group.
					If (C_CES.C_Opcoes.VincMultplGrupoCargo = False) Or (C_CES.P_crgCodGrupoCd = "") Then
						.Sql = "CES_CARGO C WHERE C.CodEmpresa='" & P_EmpCargo & "' AND C.Habilitado=0"
					Else
						sCrit = "CES_CARGO C, CES_CLASSE_CARGO CC WHERE C.CodEmpresa='" & P_EmpCargo & "' AND C.Habilitado=0"
						sCrit = sCrit & " AND C.CodEmpresa=CC.CodEmpresa AND C.CodCargo=CC.CodCargo AND CC.CodGrupo = '" & C_CES.P_crgCodGrupoCd & "'"
						.Sql = sCrit
					End If
					' With numeric cargo codes, the sort expression depends on BDClasse so that
					' codes order by value; as plain text, "10" would come before "9".
					If oModObj.CR_f76CodCargoNumerico Then
						If HSIS.BDClasse = 0 Then
							.SqlOrdCod = "ORDER BY Val(C.Codcargo) ASC"
						ElseIf HSIS.BDClasse = 1 Then
							.SqlOrdCod = "ORDER BY TO_NUMBER(C.Codcargo) ASC"
						ElseIf HSIS.BDClasse = 2 Or HSIS.BDClasse = 3 Or HSIS.BDClasse = 4 Then
							.SqlOrdCod = "ORDER BY Cast(C.Codcargo as int) ASC"
						Else
							.SqlOrdCod = "ORDER BY TO_NUMBER(C.Codcargo) ASC"
						End If
					Else
						.SqlOrdCod = "ORDER BY C.Codcargo ASC"
					End If
					.SqlOrdAlfa = "ORDER BY C.Denominacao ASC"

				Case 1 'tabela de gratificações
					.Titulo = "Tabelas de Gratificações"
					.Campo1 = "DISTINCT gtfCodTabela"
					.Campo2 = "gtfDenominacao"
					.Campo3 = "gtfDataVigencia"
					.TituloCol3 = "Vigência"
					sCrit = "GRATIFICACAO"
					sCrit = sCrit & " WHERE gtfCodEmpresa='" & P_EmpTabSalar & "'"
					.Sql = sCrit
					.SqlOrdCod = "ORDER BY gtfCodTabela ASC"

				Case 2 'Valores de Gratificações
					.Titulo = "Valores de Gratificações"
					.Campo1 = "gvlCodGratificacao"
					.Campo2 = "gvlDenominacao"
					.Campo3 = "gvlValorGratificacao"
					.TituloCol3 = "Valor"
					sCrit = "GRATIF_VALOR"
					sCrit = sCrit & " WHERE gvlCodEmpresa='" & P_EmpTabSalar & "'"
					sCrit = sCrit & " AND gvlCodTabela='" & Replace(txCodTab.Text, "'", "''") & "'"
					' The vigência date typed in txDtVig is formatted for the active database
					' class. This list therefore depends on txCodTab and txDtVig being filled.
					sCrit = sCrit & " AND gvlDataVigencia=" & oLib.CR_FormatData(txDtVig.Text, HSIS.BDClasse)
					.Sql = sCrit

				Case 3 'RUBRICAS
					.Titulo = "Rubricas"
					.Campo1 = "rubCodigoRubrica"
					.Campo2 = "rubDenominacao"
					sCrit = "RUBRICA WHERE rubCodEmpresa='" & P_EmpRubrica & "'"
					sCrit = sCrit & " AND (rubTipo='P' OR rubTipo='A')"
					sCrit = sCrit & " AND (rubHabilitada=0 OR rubHabilitada is null)"
					.Sql = sCrit
					.SqlOrdCod = "ORDER BY rubCodigoRubrica ASC"
					.SqlOrdAlfa = "ORDER BY rubDenominacao ASC"

					'UPGRADE_WARNING: Case semântico detectado. Clique aqui para obter mais informações: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="124BDFC8-B826-475D-A107-7E70125DA57C"'
				Case 11 'LOTACAO
					.Titulo = "Lotação"
					.Campo1 = "lotCodLotacao"
					.Campo2 = "lotDenominacao"
					.Sql = "LOTACAO WHERE lotCodEmpresa='" & P_EmpLotac & "' AND lotHabilitado=0"
					.SqlOrdCod = "ORDER BY lotCodLotacao ASC"
					.SqlOrdAlfa = "ORDER BY lotDenominacao ASC"

					'UPGRADE_WARNING: Case semântico detectado. Clique aqui para obter mais informações: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="124BDFC8-B826-475D-A107-7E70125DA57C"'
				Case 15
					.Titulo = "Sindicatos"
					.Campo1 = "sinCodSindicato"
					.Campo2 = "sinNomeSindicato"
					.Sql = "SINDICATO WHERE (sinHabilitado Is Null or sinHabilitado = 0)"
					.SqlOrdCod = "ORDER BY  sinCodSindicato ASC"
					.SqlOrdAlfa = "ORDER BY sinNomeSindicato ASC"

					'UPGRADE_WARNING: Case semântico detectado. Clique aqui para obter mais informações: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="124BDFC8-B826-475D-A107-7E70125DA57C"'
				Case 16
					' REV5
					PL1.Tipo = crPkLstMemTipoDoc
					PL1.Titulo = "Tipos de Documento"
					PL1.Sql = "TPDOCUM"
					' REV5

			End Select
			.Ativa()

		End With

	End Sub

	Private Sub cmdPList_GotFocus(ByRef Index As Short)

		' Button 0 opens the cargo list, and focusing it clears the screen first.
		If Index = 0 Then
			sLimpaTela()
		End If

	End Sub

	Private Sub CRMATR1_Erro(ByVal CodErro As Integer, ByVal Descricao As String, ByVal Onde As String, ByVal Tipo As Short) Handles CRMATR1.Erro
		oErr.CR_ExibeErros(CodErro, Descricao, 16, Onde, Tipo)
	End Sub

	''' <summary>
	''' Status True means a person was chosen. False resets the screen and restarts the selector.
	''' </summary>
	Private Sub CRMATR1_Resposta(ByVal Status As Boolean) Handles CRMATR1.Resposta

		If Status Then

			lCodPessoa = CRMATR1.CR_oCodPessoa
			lMatricula = CRMATR1.CR_oMatricula
			sNomePessoa = CRMATR1.CR_oNomePessoa
			' REV9
			iNroFilial = CRMATR1.CR_oNroFilial
			' REV9
			If Trim(CRMATR1.CR_oUltimaSituacao) = "3" Then
				MsgBox6("O Colaborador selecionado está desligado. Certifique-se se houver alteração!", MsgBoxStyle.Critical, "Crítica")
			End If
			SSTab1.Enabled = True
			SSTab1.Tab = 0
			sLimpaTela()
			sMostraTela()
		Else

			' REV1
			lfLoading = True
			SSTab1.Tab = 0
			SSTab1.Enabled = False
			' REV1
			lCodPessoa = -1
			lMatricula = -1
			sLimpaTela()
			sNomePessoa = ""
			txValor.Text = ""
			ReDim vFaixa(0)
			iNroNiveisRef = 0
			CRTBAR1.CR_SetBarra("000220")
			MATRIC.Candidato = 0
			CR_fStartMATRIC(CRMATR1)
			' REV1
			lfLoading = False
			' REV1

		End If

	End Sub


	''' <summary>
	''' If oHistSal fails to initialise, the form unloads before any other setup runs.
	''' </summary>
	Private Sub Form_Load() Handles MyBase.Load

		Dim sRet As String = ""

		Call setaHelpContextID(Me)

		sRet = ""

		Me.Icon = FMDI.Icon

		Me.Top = 45
		Me.Left = 45
		Me.Width = 8745
		Me.Height = 9250

		Me.frEdicaoGrat.Top = 3600
		Me.frEdicaoGrat.Left = 1200

		lblTipoDocumento.Caption = ""

		CRTBAR1.CR_SetBarra("000220") 'inicia com o botao de habilitar

		' When AprovReajuste is 1, frDestino is hidden and frTabSal is moved to 3000.
		If C_CES.C_Opcoes.AprovReajuste = 1 Then

			Me.frDestino.Visible = False
			Me.frTabSal.Top = 3000
		Else

			Me.frDestino.Visible = True
			Me.frTabSal.Top = 2580
		End If

		' Tab 4 is shown only for one CustomID value.
		If HSIS.CustomID = "CST0021" Then
			Me.SSTab1.TabVisible(4) = True
		Else
			Me.SSTab1.TabVisible(4) = False
		End If

		With oPesPFU
			.BD = HSIS.BDConexao
			.TipoBanco = HSIS.BDClasse
		End With

		With oHstLot
			.BD = HSIS.BDConexao
			.TipoBanco = HSIS.BDClasse
		End With

		With oPesPFF
			.BD = HSIS.BDConexao
			.TipoBanco = HSIS.BDClasse
		End With

		With oHistSal
			.CR_iBDClasse = HSIS.BDClasse
			.CR_iBDConexao = HSIS.BDConexao
			If .CR_Inicializa = False Then
				Unload6(Me)
				Exit Sub
			End If
		End With

		With oSalPes
			.BD = HSIS.BDConexao
			.TipoBanco = HSIS.BDClasse
		End With

		With oCargoClasse
			.BD = HSIS.BDConexao
			.TipoBanco = HSIS.BDClasse
		End With

		With oTabSal
			.BD = HSIS.BDConexao
			.TipoBanco = HSIS.BDClasse
		End With

		With oTabRef
			.BD = HSIS.BDConexao
			.TipoBanco = HSIS.BDClasse
		End With

		With oGratIndiv
			.BD = HSIS.BDConexao
			.TipoBanco = HSIS.BDClasse
		End With

		With oProgSal
			.BDConexao = HSIS.BDConexao
			.BDClasse = HSIS.BDClasse
		End With

		With oLogApr
			.BDConexao = HSIS.BDConexao
			.BDClasse = HSIS.BDClasse
		End With

		With oEmlCtrAvs
			.BDConexao = HSIS.BDConexao
			.BDClasse = HSIS.BDClasse
		End With

		'Componente PickList
		With PL1
			.DBClasse = HSIS.BDClasse
			.DBConexao = HSIS.BDConexao
		End With

		lfErro = False

		lblCargo.Caption = ""
		lblClasse.Caption = ""
		lblGrupo.Caption = ""
		lblTabSalVig.Caption = ""
		lblTabRefVig.Caption = ""
		lblTabSalNome.Caption = ""
		lblNivel.Caption = ""

		ReDim vFaixa(0)

		' When global parameter 4 is 1, the frame caption states that the salary table is tied to
		' a union.
		P_tbsParGbl4 = Val(oModObj.CR_fGetParamGlobal(4))
		If P_tbsParGbl4 = 1 Then
			frTabSal.Caption &= "  (Tabela Salarial Vinculada a Sindicato)"
		End If

		'Verifica se o parametro do modulo usa seleção de Beneficio/modalidade por cargo
		With C_CES.oOpcMgr
			.CR_NroModulo = 2
			I_sArgRet = .CR_GetValorOpcao(0)
			If I_sArgRet = "" Or I_sArgRet = "0" Then
				lfBenefPorCargo = False
			Else
				lfBenefPorCargo = True
			End If
			.CR_NroModulo = HSIS.NroModulo
			I_sArgRet = .CR_GetValorOpcao(0)
		End With

		Me.SSTab1.Enabled = False
		Me.SSTab1.Tab = 0

		With MATRIC
			.Cadastro = crPFFUN
			.Pessoa = crTipoFisica
			.Situacao = crTodas
			.PermiteSelecao = True
		End With

		' If the selector cannot start, the form unloads, and the grid, limit and groups are never
		' prepared.
		If CR_fStartMATRIC(CRMATR1) Then

			With grCot
				.Cols = 5
				' One row per 285 twips of height; for example, a height of 2850 gives 10 rows.
				' Row 0 becomes the header that sMontaGrid keeps.
				.Rows = .Height / 285
				.FixedAlignment(0) = 2
				.FixedAlignment(1) = 2
				.FixedAlignment(2) = 2
				.FixedAlignment(3) = 2
				.FixedAlignment(4) = 2
				.ColWidth(0) = 1310
				.ColWidth(1) = 1850
				.ColWidth(2) = 1310
				.ColWidth(3) = 1630
				.ColWidth(4) = 1500
				.Row = 0
				.Col = 0
				.Text = "Gratif."
				.Col = 1
				.Text = "Valor"
				.Col = 2
				.Text = "tabela"
				.Col = 3
				.Text = "Vigencia"
				.Col = 4
				.Text = "Rubrica"
				.ColAlignment(4) = 5
			End With

			'Guarda os dados de configuração do módulo
			Call oFAD.CR_fGetOpcaoModulo(9, 14, sRet)
			' Any non-numeric option value, empty included, is replaced by 0 so that CDbl cannot
			' fail.
			If Not IsNumeric6(Trim(sRet)) Then
				sRet = 0
			End If
			EmlLimSal = CDbl(sRet)

			' setaCB keeps cbGrupos_Click from reacting while the placeholder and groups are added
			' and index 0 is selected.
			setaCB = True
			cbGrupos.AddItem("<Selecione um Grupo de Atividades>", -1)
			Call sCarregaGrupos()
			setaCB = False
		Else

			Unload6(Me)

		End If

	End Sub

	Private Sub sLimpaTela()

		txCargo.Text = ""
		lblGrupo.Caption = ""
		lblClasse.Caption = ""
		lblNivel.Caption = ""
		lblTabSal.Caption = ""
		lblTabSalNome.Caption = ""
		lblTabSalVig.Caption = ""
		lblCargo.Caption = ""
		txValor.Enabled = False
		cbNiveis.Enabled = False
		lblCodTabRef.Caption = ""
		lblDenomTbRef.Caption = ""
		lblTabRefVig.Caption = ""

		txCodLotacao.Text = ""

		txCodSind.Text = ""
		txLogPess.Text = ""
		txAvalDesemp.Text = ""

		' REV5
		txNumeroDocumento.Text = ""
		txTipoDocumento.Text = ""
		lblTipoDocumento.Caption = ""
		txeDataDocumento.Text = ""
		txtObservacaoDoc.Text = ""
		' REV5

		With grDistr
			' Setting Rows to 0 first drops all existing rows. The grid is then rebuilt empty at
			' one row per 230 twips of height.
			.Rows = 0
			.Rows = .Height / 230
		End With

	End Sub

	Private Sub sLimpaTelaGrat()

		txCodTab.Text = ""
		txDtVig.Text = ""
		txCodGratif.Text = ""
		txDenom.Text = ""
		txValorGratif.Text = ""
		txCodRub.Text = ""
		txAtoDesignacao.Text = ""
		txAtoDispensa.Text = ""
		txAtoIncorporacao.Text = ""
		mskDtIncConf.Text = ""
		mskDtFimConf.Text = ""
		mskDtInicioConf.Text = ""
		txValorIncFuncConf.Text = ""
		' Option 0 of opConfIncorporada is the default choice after clearing.
		opConfIncorporada(0).Value = True

	End Sub

	''' <summary>
	''' Rows = 1 keeps only the header row from Form_Load, then the grid is resized to fit its
	''' height. Each gratification goes into the next row, and the grid grows when a row is needed
	''' past the end: with 10 rows, writing row 9 makes iLin 10, which exceeds 9, so Rows becomes
	''' 11.
	''' </summary>
	Private Sub sMontaGrid()

		Dim iLin As Short

		On Error GoTo Erro_sMontaGrid

		MousePointer = 11

		With grCot
			.Rows = 1
			.Rows = .Height / 235
			With oGratIndiv
				.CodPessoa = lCodPessoa
				.CodEmpresa = P_EmpTabSalar
				.TotalSet = True
				.MontaSet()
				iLin = 1
				Do While .Retorno = 0
					grCot.Row = iLin
					grCot.Col = 0
					grCot.ColAlignment(0) = 2
					grCot.Text = .CodGratificacao
					grCot.Col = 1
					grCot.ColAlignment(1) = 1
					grCot.Text = Format6(.Valor, "#,##0.00", 0, 0)
					grCot.Col = 2
					grCot.ColAlignment(2) = 2
					grCot.Text = .CodTabela
					grCot.Col = 3
					grCot.ColAlignment(3) = 2
					grCot.Text = Format6(.DataVigencia, "dd/mm/yyyy", 0, 0)
					grCot.Col = 4
					grCot.ColAlignment(4) = 5
					grCot.Text = .CodRubrica
					iLin = iLin + 1
					If iLin > grCot.Rows - 1 Then
						grCot.Rows = iLin + 1
					End If
					.LeProximo()
				Loop
			End With
		End With

SAI_OK:
		MousePointer = 0
		Exit Sub

Erro_sMontaGrid:
		GoTo SAI

SAI:
		oErr.CR_ExibeErros(Err.Number, Err.Description, 16, "Exibição da Tela", 0)
		' After showing the error, execution resumes at SAI_OK so the mouse pointer is always
		' restored.
		Resume SAI_OK

	End Sub

	Private Sub Form_QueryUnload(ByRef Cancel As Short, ByRef UnloadMode As Short) Handles Me.QueryUnload

		'UPGRADE_NOTE: On Error foi atualizada para On Error Resume Next. Clique aqui para obter mais informações: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="2EED02CB-5C0E-4DC1-AE94-4FAA3A30F51A"'
		On Error Resume Next

		' Closing is questioned only while the crCRTBanc toolbar button is active. A Yes answer
		' cancels the close and clicks that button instead.
		If CRTBAR1.CR_BotaoAtivo(crCRTBanc) Then

			If oErr.CR_ExibeErros(1, "", 36, "Confirmação", 1) = MsgBoxResult.Yes Then
				Cancel = True
				CRTBAR1.CR_ClicaBotao(crCRTBanc)
			End If

		End If

	End Sub

	Private Sub Form_Unload(ByRef Cancel As Short) Handles Me.Unload

		'UPGRADE_NOTE: On Error foi atualizada para On Error Resume Next. Clique aqui para obter mais informações: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="2EED02CB-5C0E-4DC1-AE94-4FAA3A30F51A"'
		On Error Resume Next

		oHistSal = Nothing

	End Sub

	''' <summary>
	''' Clicking a row with an empty first column clicks toolbar button 7. Otherwise the selection
	''' extends from column 0 to column 4, highlighting the whole row.
	''' </summary>
	Private Sub grCot_Click() Handles grCot.Click

		With grCot
			.Col = 0
			If .Text = "" Then
				CRTBAR1.CR_ClicaBotao(7)
			Else
				.HighLight = 1
				.ColSel = 4
			End If
		End With

	End Sub

End Class
