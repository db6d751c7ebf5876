Partial Friend Class f76ReajTabSalarial

	''' <summary>
	''' Applies a dissídio calculated by sReajDissidio: see sEfetiva.
	''' </summary>
	Private Sub sEfetDissidio()
		Call sEfetiva("Dissídio")
	End Sub

	''' <summary>
	''' Applies a normal raise calculated by sReajNormal: see sEfetiva.
	''' </summary>
	Private Sub sEfetNormal()
		Call sEfetiva("Reajuste Normal")
	End Sub

	''' <summary>
	''' Each person in the log of C_TabCodIdentReaj moves to the destination table, class and new
	''' level with the new value (salary history through CRHistoricoSalarial); rows with level 0
	''' (value not found in the destination table) are skipped. The destination validity is then
	''' made the active one and the log is cleared.
	''' </summary>
	Private Sub sEfetiva(ByVal pTitulo As String)
		On Error GoTo Trata_Erro

		Dim oLogReaj As New o76LogReajuste
		Dim oHstSal As New CRHstSal80.CRHistoricoSalarial
		Dim oTbSal As New o76TabelaSalarial
		Dim iTot, iCont As Integer
		Dim fPercent As Single
		Dim iRet As Short
		Dim sNomeCargo As String

		Me.MousePointer = VBRUN.MousePointerConstants.vbHourglass

		oHstSal.CR_iBDClasse = HSIS.BDClasse
		oHstSal.CR_iBDConexao = HSIS.BDConexao
		If Not oHstSal.CR_Inicializa() Then GoTo Trata_Saida

		With oLogReaj
			.BDClasse = HSIS.BDClasse
			.BDConexao = HSIS.BDConexao
			.CodEmpresa = HSIS.CodEmpresa
			.CodIdentReaj = C_TabCodIdentReaj
			.TotalSet = True
			.MontaSet()
			If .Retorno <> 0 Then
				oErr.CR_Msg(185, 64, "Efetivação")
				GoTo Trata_Saida
			End If
			iTot = .CalcNroRegs
			If iTot <= 0 Then GoTo Trata_Saida
			fPercent = 100 / iTot

			oAudit.CR_Registra("Efetivação do Reajuste de Tabela Salarial (" & pTitulo & ") - Identif.: " & C_TabCodIdentReaj & " - " & C_TabDescricao)

			oHstSal.CR_iModoDoHistorico = CRHstSal80.crEnumHSModoHistorico.MHORealTime
			oHstSal.CR_aDataAlteracao = txeVigTabDest.FormattedText
			oHstSal.CR_iDataLimite = ""
			oHstSal.CR_iPodeDispensar = Not C_Opcoes.HistSalObrigatorio
			If oHstSal.CR_PedeDadosHistorico() = CRHstSal80.crEnumHSTipoRetorno.HSTA_Abandona Then GoTo Trata_Saida

			With oProgresso
				.CR_iAtivaGlobal = False
				.CR_iPermiteInterromper = False
				.CR_iTituloJanela = "Efetivação Reajuste Tabela Salarial - " & pTitulo
				.CR_iTituloProcesso = "Efetivando..."
				iRet = .CR_SetProgresso("", 0)
			End With

			iCont = 1
			Do While .Retorno = 0
				If .NivelAtual <> 0 Then
					sNomeCargo = oModObj.CR_f76GetNomeCargo(P_EmpCargo, .CodCargo)
					With oHstSal
						' No history entry may come before the contract start.
						If VBLibrary.VB6VariantMethods.DateDiff6("d", oLogReaj.DtInicioContrato, txeVigTabDest.FormattedText, FirstDayOfWeek.Sunday, FirstWeekOfYear.Jan1) < 0 Then
							.CR_aDataAlteracao = oLogReaj.DtInicioContrato
						Else
							.CR_aDataAlteracao = txeVigTabDest.FormattedText
						End If
						.CR_aCodPessoa = oLogReaj.CodPessoa
						.CR_aCodEmpresaCargo = P_EmpCargo
						.CR_aHSCodCargo = oLogReaj.CodCargo
						.CR_aHSDenominacao = sNomeCargo
						.CR_aHSCodGrupo = sCodGrupo
						.CR_aHSCodClasse = oLogReaj.CodClasse
						.CR_aHSCodTabela = txCodTabDest.Text
						.CR_aHSDataVigencia = txeVigTabDest.FormattedText
						.CR_aHSNroNivel = oLogReaj.NivelAtual
						.CR_aHSValorSalario = oLogReaj.ValorAtual
						.CR_aVariacaoPercentual = oLogReaj.VarPercentual
						.CR_aCodEmpresa = HSIS.CodEmpresa
						.CR_aNroFilial = oLogReaj.NroFilial
						.CR_aNroRegistro = oLogReaj.NroRegistro
						.CR_aNroMatricula = oLogReaj.NroMatricula
						.CR_AtualizaCargoSalario()
						If .CR_oRetorno <> 0 Then GoTo Trata_Saida
					End With
					oAudit.CR_Registra("Efetivação Reajuste Tabela Salarial - Identif.: " & C_TabCodIdentReaj & " Matr.: " & .NroMatricula &
						"  Tabela/Nível/Salário: " & txCodTabDest.Text & "/" & .NivelAtual & "/" & VB6Methods.Format6(.ValorAtual, "#,##0.00", 0, 0))
				End If
				iRet = oProgresso.CR_SetProgresso("Matrícula: " & .NroMatricula, iCont * fPercent)
				iCont = iCont + 1
				.LeProximo()
				VB6Methods.DoEvents6()
			Loop

			' The destination validity becomes the group's active one.
			With oTbSal
				.BD = HSIS.BDConexao
				.TipoBanco = HSIS.BDClasse
				.CodEmpresa = P_EmpTabSalar
				.CodGrupo = sCodGrupo
				.CodTabela = txCodTabDest.Text
				.DataVigencia = txeVigTabDest.FormattedText
				.TabVincSind = P_tbsParGbl4
				.CodSindicato = txCodSind.Text
				.SetaVigencia()
			End With

			.CodEmpresa = HSIS.CodEmpresa
			.CodIdentReaj = C_TabCodIdentReaj
			.LimpaLog()
		End With

Trata_Saida:
		oProgresso.CR_Termina()
		oLogReaj = Nothing
		oHstSal = Nothing
		Me.MousePointer = VBRUN.MousePointerConstants.vbDefault
		Exit Sub

Trata_Erro:
		iRet = oErr.CR_ExibeErros(Err.Number, Err.Description, cr16TratarErro, "Efetivação " & pTitulo, 0)
		Resume Trata_Saida
	End Sub

End Class
