Partial Class f76TabGratificacaoReajuste

	''' <summary>
	''' Applies a raised bonus table: every active person of the company linked to the source table
	''' and validity moves to the destination table and validity (o76TabGratReajuste
	''' .AtualizaGratifPessoa), and a bonus history entry with the destination value is written
	''' unless the history prompt dispenses it.
	''' </summary>
	Private Sub cmdEfetiva_Click(ByVal sender As Object, ByVal e As System.EventArgs)
		Dim iRet As Short
		Dim eHist As CRHstSal80.crEnumHSTipoRetorno
		Dim dValAnt, dValNovo As Double
		Dim iCont As Integer
		Dim fPercent As Single

		' Errors jump to Erro, which reports them and resumes at FIM_Efetiva to reset the progress
		' bar and cursor.
		On Error GoTo Erro

		' The checks run in this order: source, destination, destination date, then that source
		' and destination differ. The first one that fails shows its message and stops before
		' anything is read.
		If txTabela.Text = "" Then
			CR77Lib.oErr.CR_Msg(328, vbOKOnly + vbCritical, "Crítica: Tabela Origem")
			Exit Sub
		End If
		If txCTabDest.Text = "" Then
			CR77Lib.oErr.CR_Msg(328, vbOKOnly + vbCritical, "Crítica: Tabela Destino")
			Exit Sub
		End If
		If Not VBLibrary.VB6Methods.IsDate6(txDtVigTbDest.Text) Then
			CR77Lib.oErr.CR_Msg(22, vbOKOnly + vbCritical, "Crítica: Tabela Destino")
			txDtVigTbDest.SetFocus()
			Exit Sub
		End If
		' Tables and validities are compared as typed text, so the same table with the same
		' validity text is refused.
		If (txTabela.Text = txCTabDest.Text) And (txVigTab.Text = txDtVigTbDest.Text) Then
			CR77Lib.oErr.CR_Msg(327, vbOKOnly + vbCritical, "Crítica")
			txDtVigTbDest.SetFocus()
			Exit Sub
		End If

		With oRjGrat
			' The destination must have been created by the raise first.
			.CodEmpresa = P_EmpTabSalar
			.CodTabela = txCTabDest.Text
			.DataVigencia = txDtVigTbDest.Text
			' ExisteTabela uses the company, table and validity just set. A nonzero Retorno aborts
			' before the confirmation prompt.
			.ExisteTabela()
			If .Retorno <> 0 Then
				CR77Lib.oErr.CR_Msg(328, vbOKOnly + vbCritical, "Crítica: Tabela Destino")
				Exit Sub
			End If

			If CR77Lib.oErr.CR_Msg(12, 292, "Confirma Efetivação") <> vbYes Then Exit Sub

			' The same object is then pointed at the source table and validity to open the people
			' to update.
			.CodTabela = txTabela.Text
			.DataVigencia = txVigTab.Text
			.MontaSetEfet(HSIS.CodEmpresa)
			If .Retorno <> 0 Then
				VBLibrary.VB6Methods.MsgBox6("Nenhum colaborador vinculado à tabela origem!", MsgBoxStyle.Information, "Gratificações")
				Exit Sub
			End If
			' Each person adds this much progress, so 8 people give 12.5 each.
			fPercent = 100 / .NroRegistros

			' The history prompt is shown once for the whole batch. Its answer in eHist decides,
			' for each person, whether a history row is written.
			oHistSal.CR_iBDClasse = HSIS.BDClasse
			oHistSal.CR_iBDConexao = HSIS.BDConexao
			If Not oHistSal.CR_Inicializa() Then Exit Sub
			oHistSal.CR_iModoDoHistorico = CRHstSal80.crEnumHSModoHistorico.MHORealTime
			oHistSal.CR_aDataAlteracao = txDtVigTbDest.Text
			oHistSal.CR_iDataLimite = ""
			oHistSal.CR_iPodeDispensar = Not C_Opcoes.HistSalObrigatorio
			eHist = oHistSal.CR_PedeDadosHistorico()
			If eHist = CRHstSal80.crEnumHSTipoRetorno.HSTA_Abandona Then Exit Sub

			CR77Lib.oAudit.CR_Registra("Efetivação do Reajuste de Gratificações - Tabela " & txTabela.Text & " " & txVigTab.Text & " para " & txCTabDest.Text & " " & txDtVigTbDest.Text)
			Me.MousePointer = VBLibrary.VBRUN.MousePointerConstants.vbHourglass
			iRet = CR77LibView.CR_fSetProgresso("Efetivação das Gratificações", 2, "Efetivando... ", "", 0)
			iCont = 1
			Do While .Retorno = 0
				' Both values are read before AtualizaGratifPessoa moves the person, one from the
				' source table and one from the destination table, for the same bonus code.
				dValAnt = .BuscaVlrGratif(P_EmpTabSalar, txTabela.Text, .CodGratificacao, txVigTab.Text)
				dValNovo = .BuscaVlrGratif(P_EmpTabSalar, txCTabDest.Text, .CodGratificacao, txDtVigTbDest.Text)
				' A failed update stops the batch at FIM_Efetiva, so the completion message is not
				' shown.
				If Not .AtualizaGratifPessoa(.CodPessoa, txCTabDest.Text, txDtVigTbDest.Text, txTabela.Text, txVigTab.Text) Then GoTo FIM_Efetiva

				If eHist <> CRHstSal80.crEnumHSTipoRetorno.crHSDispensaHistorico Then
					With oHistSal
						.CR_aCodPessoa = oRjGrat.CodPessoa
						.CR_aCodEmpresa = HSIS.CodEmpresa
						.CR_aCodEmpresaCargo = P_EmpCargo
						.CR_aNroFilial = oRjGrat.NroFilial
						.CR_aNroMatricula = oRjGrat.NroMatrExterno
						.CR_aNroRegistro = oRjGrat.NroRegistro
						.CR_aHGCodTabela = txCTabDest.Text
						.CR_aHGDataVigencia = txDtVigTbDest.Text
						.CR_aHGCodGratificacao = oRjGrat.CodGratificacao
						.CR_aHGDenominacao = oRjGrat.Denominacao
						.CR_aHGCodRubrica = oRjGrat.CodRubrica
						.CR_aHGValorGratificacao = dValNovo
						' The variation is taken over the source value, so 500 to 550 gives 10.00.
						' A zero source value records 0.
						If dValAnt > 0 Then
							.CR_aVariacaoPercentual = CDbl(VBLibrary.VB6Methods.Format6((dValNovo - dValAnt) * 100 / dValAnt, "#,##0.00", 0, 0))
						Else
							.CR_aVariacaoPercentual = 0
						End If
						.CR_Salva(CRHstSal80.CR_GRAT, CRHstSal80.CR_INCLUI)
						' A failed history save stops the batch the same way, without the
						' completion message.
						If .CR_oRetorno <> 0 Then GoTo FIM_Efetiva
					End With
				End If

				' CShort turns the running percentage into the whole number the progress call
				' takes.
				iRet = CR77LibView.CR_fSetProgresso("Efetivação das Gratificações", 1, "Efetivando...", "Matrícula: " & .NroMatrExterno, CShort(iCont * fPercent))
				iCont = iCont + 1
				.LeProximoEfet()
				VBLibrary.VB6Methods.DoEvents6()
			Loop
		End With

		VBLibrary.VB6Methods.MsgBox6("Efetivação concluída!", MsgBoxStyle.Information, "Gratificações")

FIM_Efetiva:
		CR77Lib.CR_sResetProgresso()
		Me.MousePointer = VBLibrary.VBRUN.MousePointerConstants.vbDefault
		Exit Sub
Erro:
		CR77Lib.oErr.CR_TrataErros(Err.Number, ErrorToString(), 0, "Efetivação de Gratificações")
		Resume FIM_Efetiva
	End Sub

End Class
