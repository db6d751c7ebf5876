' Runs a form that reajusts a reference salary table by copying an origin table's levels into a
' destination table with a new vigência date. The user fills origin and destination through the
' PL1 picklist: choosing the origin sets sCodGrupo, and the destination list is then filtered to
' that group, so the origin should be picked first. cmdReajusta validates the inputs and runs
' sReajNormal, which turns each origin level into a destination level through oRjTabRef.
' cmdEfetiva then sets the vigência of the destination table and date.
Imports VBLibrary
Imports VBLibrary.VB6Methods

Friend Class f76ReajTabReferencia
	Inherits VBLibrary.VB6Form
#Region "Variaveis da Tela"
	''' <summary>
	''' Set only by the origin picklist selection. It is read by the destination picklist filter, by
	''' the reajuste and by Efetiva.
	''' </summary>
	Dim sCodGrupo As String = ""
	''' <summary>
	''' Its connection is set in Form_Load. sReajNormal sets its table and date parameters before
	''' each run.
	''' </summary>
	Dim oRjTabRef As New o76ReajTabReferencia
#End Region

	Private Sub cmdEfetiva_Click() Handles cmdEfetiva.Click
		On Error GoTo TrataErro
		If txTabela.Text = "" Then
			oErr.CR_Msg(179, cCR_16, "Crítica: Tabela Origem")
			Exit Sub
		End If
		If txCTabDest.Text = "" Then
			oErr.CR_Msg(179, cCR_16, "Crítica: Tabela Destino")
			Exit Sub
		End If
		If Not IsDate6(txDtVigTbDest.FormattedText) Then
			oErr.CR_Msg(22, cCR_16, "Crítica: Tabela Destino")
			txDtVigTbDest.SetFocus()
			Exit Sub
		End If
		If MsgBox6("Tem certeza?", MsgBoxStyle.Question + MsgBoxStyle.YesNo, "Confirmação") <> MsgBoxResult.Yes Then
			Exit Sub
		End If
		Dim TbSalRef As New o76TabSalRef
		With TbSalRef
			.BD = HSIS.BDConexao
			.TipoBanco = HSIS.BDClasse
			.CodEmpresa = P_EmpTabSalar
			.CodGrupo = sCodGrupo
			.CodTabela = txCTabDest.Text
			.DataVigencia = txDtVigTbDest.FormattedText
			.SetaVigencia()
		End With
FimSub:
		Exit Sub
TrataErro:
		Dim lRetorno As Short = oErr.CR_ExibeErros(Err.Number, Err.Description, cCR_16, "Efetiva Tabela de Referência", 0)
		Resume FimSub
	End Sub

	Private Sub cmdOpcArred_Click() Handles cmdOpcArred.Click
		f76Arredondamento.Show(1, Nothing)
	End Sub

	''' <summary>
	''' Index 0 lists origin tables and 1 lists destination tables. Index is stored in PL1.Indice so
	''' PL1_Change knows which fields to fill. The Replace calls double single quotes so the values
	''' stay inside the SQL literals.
	''' </summary>
	Private Sub cmdPlist_Click(ByRef Index As Short)
		Dim Sql As String = ""

		Me.MousePointer = VBRUN.MousePointerConstants.vbHourglass
		PL1.DBClasse = HSIS.BDClasse
		PL1.DBConexao = HSIS.BDConexao
		PL1.Tipo = CRPLst80.crEnumTipoPickList.crPLstSimples
		PL1.Indice = Index
		Select Case Index
			Case 0 'Seleção da Tabela Origem
				PL1.Titulo = "Tab. Salariais de Referência"
				' The column order decides PL1_Change's Retorno1..4: group, code, name, vigência.
				PL1.Campo1 = "TH.CodGrupo" : PL1.Campo2 = "TH.CodTabela" : PL1.Campo3 = "TH.Denominacao" : PL1.Campo4 = "TV.DataVigencia"
				PL1.TituloCol1 = "Grupo" : PL1.TituloCol2 = "Código" : PL1.TituloCol3 = "Denominação" : PL1.TituloCol4 = "Vigência"
				Sql = Sql & "CES_TABREF_HEADER TH, CES_TABREF_VIGENCIA TV"
				Sql = Sql & " WHERE TH.CodEmpresa=TV.CodEmpresa"
				Sql = Sql & " AND TH.CodGrupo=TV.CodGrupo"
				Sql = Sql & " AND TH.CodTabela=TV.CodTabela"
				Sql = Sql & " AND TH.CodEmpresa='" & Replace(P_EmpTabSalar, "'", "''") & "'"
				PL1.Sql = Sql
				PL1.SqlOrdCod = "ORDER BY TH.CodGrupo, TH.CodTabela ASC, TV.DataVigencia DESC"
			Case 1 'Seleção da Tabela Destino
				PL1.Titulo = "Tab. Salariais de Referência"
				' Only code and name come back (Retorno1, Retorno2), because the destination date
				' is typed by the user.
				PL1.Campo1 = "TH.CodTabela" : PL1.Campo2 = "TH.Denominacao" : PL1.Campo3 = "TV.DataVigencia"
				PL1.TituloCol1 = "Código" : PL1.TituloCol2 = "Denominação" : PL1.TituloCol3 = "Vigência"
				Sql = Sql & "CES_TABREF_HEADER TH, CES_TABREF_VIGENCIA TV"
				Sql = Sql & " WHERE TH.CodEmpresa=TV.CodEmpresa"
				Sql = Sql & " AND TH.CodGrupo=TV.CodGrupo"
				Sql = Sql & " AND TH.CodTabela=TV.CodTabela"
				Sql = Sql & " AND TH.CodEmpresa='" & Replace(P_EmpTabSalar, "'", "''") & "'"
				' Restricts the list to the origin's group.
				Sql = Sql & " AND TH.CodGrupo='" & Replace(sCodGrupo, "'", "''") & "'"
				PL1.Sql = Sql
				PL1.SqlOrdCod = "ORDER BY  TH.CodTabela ASC, TV.DataVigencia DESC"
		End Select

		PL1.Ativa()
		DoEvents6()

		'Força o Refresh na tela apos fechamento da PickList
		Me.Refresh()
	End Sub

	Private Sub cmdReajusta_Click() Handles cmdReajusta.Click
		If txTabela.Text = "" Then
			oErr.CR_Msg(179, cCR_16, "Crítica: Tabela Origem")
			Exit Sub
		End If
		If txCTabDest.Text = "" Then
			oErr.CR_Msg(179, cCR_16, "Crítica: Tabela Destino")
			Exit Sub
		End If
		If Not IsDate6(txDtVigTbDest.FormattedText) Then
			oErr.CR_Msg(22, cCR_16, "Crítica: Tabela Destino")
			txDtVigTbDest.SetFocus()
			Exit Sub
		End If
		If Len6(txNTabDest.Text) = 0 Then
			oErr.CR_Msg(14, cCR_16, "Crítica: Tabela Destino")
			txNTabDest.SetFocus()
			Exit Sub
		End If
		'Não permite reajuste com mesma data de vigência
		If txTabela.Text = txCTabDest.Text And txVigTab.Text = txDtVigTbDest.FormattedText Then
			oErr.CR_Msg(180, cCR_16, "Crítica")
			txDtVigTbDest.SetFocus()
			Exit Sub
		End If

		'Passa parametros Para o Reajuste
		If Not IsNumeric6(txPercent.Text) Then
			oErr.CR_Msg(177, cCR_16, "Crítica")
			Exit Sub
		End If
		'Confirma Reajuste
		If oErr.CR_Msg(12, 292, "Confirma Reajuste") = 6 Then
			sReajNormal()
		End If
	End Sub

	Private Sub CRTBAR1_Clicado(ByVal Button As Object) Handles CRTBAR1.Clicado
		On Error GoTo TrataErro
		Select Case Button.Key
			Case "SAI"
				Unload6(Me)
				Exit Sub
			Case "INCLUI", "EDITA", "EXCLUI", "SALVA", "CANCELA"
				'Feito nada pois não exite dados para modificar.
			Case "IMPRIME"
				'Feito nada pois não exite dados para imprimir.
		End Select
FimSub:
		Me.MousePointer = VBRUN.MousePointerConstants.vbDefault
		Exit Sub
TrataErro:
		Dim lRetorno As Short = oErr.CR_ExibeErros(Err.Number, Err.Description, cCR_16, "Operação", 0)
		Resume FimSub
	End Sub

	Private Sub Form_Load() Handles MyBase.Load
		setaHelpContextID(Me)
		Me.Icon = FMDI.Icon
		Me.Top = 45
		Me.Left = 45

		'CR01 CR_SetBarra (Passa qual a opção valida para a barra de
		'ferramentas, de acordo com a tela que esta sendo apresentada)
		CRTBAR1.CR_MostraTitulo(HSIS.MostraTituloTBar)
		CRTBAR1.CR_SetBarra("0000000")

		With oRjTabRef
			.BDConexao = HSIS.BDConexao
			.BDClasse = HSIS.BDClasse
		End With

		lblGrupoOrigem.Caption = ""

		I_ProcGeracaoAtivo += 1
	End Sub

	''' <summary>
	''' CalcNroNiveis sizes the progress steps, e.g. 4 levels give nvPerc 25, so progress reads 25,
	''' 50, 75, 100. A count of 0 shows a message. A negative count exits silently. cmdEfetiva is
	''' disabled up front and re-enabled only if the loop completes.
	''' </summary>
	Private Sub sReajNormal()
		On Error GoTo TrataErro
		Dim iRet As Short
		Me.MousePointer = VBRUN.MousePointerConstants.vbHourglass
		With oProgresso
			.CR_iAtivaGlobal = False
			.CR_iPermiteInterromper = False
			.CR_iTituloJanela = "Reajuste Tabela de Referência"
			.CR_iTituloProcesso = "Inicializando..."
			iRet = .CR_SetProgresso("", 0)
		End With
		DoEvents6()
		cmdEfetiva.Enabled = False
		Dim RC As Boolean
		Dim nvPerc As Single
		Dim Cont As Integer
		Dim NJuros As Double
		With oRjTabRef
			.CodEmpresa = P_EmpTabSalar
			.CodGrupo = sCodGrupo
			.CodTabOrig = txTabela.Text
			.DtVigOrigem = txVigTab.Text
			.CodTabDest = txCTabDest.Text
			.NomeTbDest = txNTabDest.Text
			.DtVigDest = txDtVigTbDest.FormattedText

			.Inicializa()

			If .Retorno = 0 Then
				'Calcula Número de níveis da tabela
				Cont = .CalcNroNiveis
				If Cont > 0 Then
					nvPerc = 100 / Cont
					'Inicializa loop interno
					.NivelAbre()
				Else
					If Cont = 0 Then
						oErr.CR_Msg(253, cCR_16, "Tabela Origem")
					End If
					GoTo FimSub
				End If
				oProgresso.CR_iTituloProcesso = "Reajustando a Tabela..."
				Cont = 1
				' The loop stops once .Retorno becomes nonzero after NivelLeProximo.
				Do While .Retorno = 0
					'Faz Reajuste
					NJuros = (.NValorNivel * CDbl(Me.txPercent.Text))

					' Rounded with the global mode and interval, which can be changed through
					' cmdOpcArred.
					NJuros = C_fArredonda(NJuros, I_ModoArredonda, I_IntervArredondam)

					RC = .InsereNivel(.NCodClasse, .NNroNivel, NJuros)
					' A failed insert leaves cmdEfetiva disabled, so a partial table cannot be
					' made effective.
					If Not RC Then GoTo FimSub
					iRet = oProgresso.CR_SetProgresso("Nivel " & .NNroNivel, nvPerc * Cont)
					Cont = Cont + 1

					'Proximo Nivel.
					.NivelLeProximo()
					DoEvents6()
				Loop

				cmdEfetiva.Enabled = True
			End If
		End With
FimSub:
		' Reached on success, early exit and error alike. It closes the progress window and
		' restores the cursor.
		oProgresso.CR_Termina()
		Me.MousePointer = VBRUN.MousePointerConstants.vbDefault
		Exit Sub
TrataErro:
		Dim lRetorno As Short = oErr.CR_ExibeErros(Err.Number, Err.Description, cCR_16, "Reajuste Tabela de Referência", 0)
		Resume FimSub
	End Sub

	Private Sub Form_Unload(ByRef Cancel As Short) Handles MyBase.Unload
		On Error Resume Next
		I_ProcGeracaoAtivo -= 1
	End Sub

	''' <summary>
	''' A false Status means the list was closed without a choice. Only the cursor, set to hourglass
	''' in cmdPlist_Click, is reset.
	''' </summary>
	Private Sub PL1_Change(ByVal Indice As Short, ByVal Status As Boolean) Handles PL1.Change
		If Not Status Then GoTo FimSub
		Select Case Indice
			Case 0
				sCodGrupo = PL1.Retorno1
				txTabela.Text = PL1.Retorno2
				' Formatted so the same-date check in cmdReajusta compares like strings.
				txVigTab.Text = Format6(PL1.Retorno4, "dd/mm/yyyy", 0, 0)
				txTabNome.Text = PL1.Retorno3

				lblGrupoOrigem.Caption = sCodGrupo & "-" & oModObj.CR_fGetNomeGrupoAtividade(sCodGrupo)
			Case 1
				txCTabDest.Text = PL1.Retorno1
				txNTabDest.Text = PL1.Retorno2
		End Select
FimSub:
		Me.MousePointer = VBRUN.MousePointerConstants.vbDefault
	End Sub

	Private Sub PL1_TrapError(ByVal Tipo As Short, ByVal CodErro As Integer, ByVal Descricao As String, ByVal OndeOcorreu As String) Handles PL1.TrapError
		oErr.CR_TrataErros(CodErro, Descricao, cCR_16, "Picklist")
		Me.MousePointer = VBRUN.MousePointerConstants.vbDefault
	End Sub

	''' <summary>
	''' Enter (13) is discarded, and '.' (46) is turned into ',' (44) so the decimal separator typed
	''' is always a comma.
	''' </summary>
	Private Sub txPercent_KeyPress(ByRef KeyAscii As Short) Handles txPercent.KeyPress
		If KeyAscii = 13 Then
			KeyAscii = 0
		End If
		If KeyAscii = 46 Then KeyAscii = 44
	End Sub
End Class
