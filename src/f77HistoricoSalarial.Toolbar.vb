' Handles the toolbar of the salary history form by routing each button key to the tab that is
' active. The salary and gratification tabs are edited inline, in frames that oHistSal loads,
' saves and deletes. The complementary-remuneration and grade tabs open modal editors instead,
' passing P_ModoOperacao in and reading P_CodRetorno back. INCLUI and EDITA set liModoEdicao and
' lock the matrícula selector and the tabs; SALVA reads liModoEdicao to choose insert or update;
' CANCELA clears it and unlocks the screen. Each successful write or delete is recorded through
' oAudit and reloads that tab's grid.
Imports Microsoft.VisualBasic
Imports System
Imports System.ComponentModel
Imports System.Data.OleDb
Imports System.Windows.Forms
Imports VB = Microsoft.VisualBasic
Imports VBLibrary

Imports CRCustom80
Imports CRErro80
Imports CRSegMgr80
Imports CRToolBar80
Imports CRCalUnv80
Imports CRLib80
Imports CRLgnMgr80
Imports CRRegMgr80
Imports CREmpMgr80
Imports CRSelFilial80
Imports CRPLst80
Imports CRSelMat80
Imports CRSql80
Imports CRCfgMgr80
Imports CRRelMgr80
Imports CROpcMgr80
Imports CRLibFAD80
Imports CRHstSal80
Imports CRLicMgr80
Imports CRProg80
Imports CRAudit80
Imports CRResMgr80

#Disable Warning CC002 ' O domínio desse identificador não existe
#Disable Warning CC001 ' O domínio desse identificador não existe
#Disable Warning CC003 ' O domínio desse identificador não existe
#Disable Warning CC005 ' O domínio desse identificador não existe
#Disable Warning BC42105 ' Function doesn't return a value on all code paths
#Disable Warning BC42105 ' Function doesn't return a value on all code paths
#Disable Warning BC42105 ' Function doesn't return a value on all code paths
#Disable Warning BC42105 ' Function doesn't return a value on all code paths

Partial Friend Class f77HistoricoSalarial
	Inherits VBLibrary.VB6Form

	'************************************************************
	'* CODIGO LEGADO: COMANDOS VB6 EMULADOS                     *
	'*                                                          *
	'* AS INSTRUCOES ABAIXO DESTE BLOCO SAO CODIGO LEGADO       *
	'* MANTIDAS PARA COMPATIBILIDADE.                           *
	'************************************************************


	Private Sub CRTBAR1_Clicado(ByVal Button As VBLibrary.VB6Button) Handles CRTBAR1.Clicado

		' Any runtime error, including one raised inside the library calls, abandons the rest of
		' the button action and jumps to TrataErro.
		On Error GoTo TrataErro
		' Filled by CR_f77HistSalBuscaDataAltOriginal in EDITA; it starts empty so that Format6
		' always receives a string.
		Dim sMesAno As String = ""

		' Keys are matched as exact strings, and a key not listed here does nothing.
		Select Case Button.Key
			Case "SAI"
				VB6Methods.Unload6(Me)
			Case "INCLUI"
				' Inclusion needs the insert privilege; if the check fails, nothing further
				' happens in this handler.
				If CR_f76ChecaUsrPriv(lsUsrPrivInd, CRSegMgr80.crEnumPrivilegios.PRIV_INCLUI, 0) Then
					' Salary tab: the frame is brought to the front and cleared, then the
					' identification fields are prefilled from the current employee context and
					' the registration number looked up for lCodPessoa.
					If P_hslTabAtiva = CONST_TAB_HISTSAL Then '-- histórico salarial tab selecionada
						frEdicaoHS.Visible = True
						frEdicaoHS.Caption = "Inclusão"
						frEdicaoHS.ZOrder(0)
						cmdPlst(0).Enabled = True 'botão Calendário
						txeData.SetFocus()
						' The clear runs before the prefill below, so those identification values
						' survive it.
						sLimpaTela(CONST_TAB_HISTSAL)
						txCodEmpresa.Text = HSIS.CodEmpresa
						txNroFilial.Text = CStr(iNroFilial)
						txNroMatric.Text = CStr(lMatricula)
						txNroRegistro.Text = CStr(oModObj.CR_fGetNroRegistro(lCodPessoa))
					ElseIf P_hslTabAtiva = CONST_TAB_HISTGRAT Then '-- histórico gratificação tab selecionada
						frEdicaoHG.Visible = True
						frEdicaoHG.Caption = "Inclusão"
						frEdicaoHG.ZOrder(0)
						cmdPlst(9).Enabled = True
						cmdPlst(8).Enabled = True
						cmdPlst(7).Enabled = True
						txeHGData.SetFocus()
						sLimpaTela(CONST_TAB_HISTGRAT)
						txHGCodEmpresa.Text = HSIS.CodEmpresa
						txHGNroFilial.Text = CStr(iNroFilial)
						txHGNroMatricula.Text = CStr(lMatricula)
						txHGNroRegistro.Text = CStr(oModObj.CR_fGetNroRegistro(lCodPessoa))
					End If

					' This If is separate from the one above. Salary and gratification tabs fall
					' into its final Else, which is what puts them into inclusion mode.
					If P_hslTabAtiva = CONST_TAB_HISTREMCOMP Then
						P_ModoOperacao = 1
						' The modal Show blocks until the editor closes; 1 in P_ModoOperacao asks
						' it to include. If P_CodRetorno comes back 0, the handler leaves without
						' reloading the grid.
						f76HistSalRemCompEdita.Show(1, Nothing)

						If P_CodRetorno = 0 Then
							Exit Sub
						End If
						sMostraGridRC()
					ElseIf P_hslTabAtiva = CONST_TAB_HISTSALGRADE Then
						P_ModoOperacao = 1
						f76HistSalGradeEdita.Show(1, Nothing)
						If P_CodRetorno = 0 Then
							Exit Sub
						End If
						sMostraGridGR()
					Else
						' Only the salary and gratification tabs get here. Locking CRMATR1 and
						' SSTab1 keeps the employee and the tab fixed while the frame is open;
						' CANCELA releases both.
						liModoEdicao = CONST_MODO_INCLUSAO
						CRMATR1.CR_iBloqueado = True
						SSTab1.Enabled = False
						CRTBAR1.CR_SetBarra("2221102")

					End If

				End If

			Case "EDITA"
				' lfLoading stays True while the record is loaded into the fields and is cleared
				' at the end of this case.
				lfLoading = True
				' Edit mode is set before any tab test, so the modal-editor tabs also leave this
				' case with CONST_MODO_EDICAO.
				liModoEdicao = CONST_MODO_EDICAO
				' The record to load is keyed by the person together with what the frame's fields
				' currently hold: date and motive for salary; for gratification, also the position
				' employer, the table and the gratification code.
				With oHistSal                  '--pega parametro da tela que clicou botão editar para carregar registro
					.CR_aCodPessoa = lCodPessoa
					If (P_hslTabAtiva = CONST_TAB_HISTSAL) Then     '-- histórico salarial tab selecionada
						frEdicaoHS.Visible = True
						frEdicaoHS.Caption = "Edita Histórico Salarial"
						frEdicaoHS.ZOrder(0)
						' The date field and its picker are disabled because they are part of the
						' key of the record being edited.
						txeData.Enabled = False
						cmdPlst(0).Enabled = False
						.CR_aDataAlteracao = txeData.FormattedText
						.CR_aCodMotivo = txMotivoAlter.Text
						' The fields, toolbar and locks change only when CR_oRetorno is CR_OK.
						' Otherwise the frame is shown with whatever it already held.
						.CR_MontaSet(CRHstSal80.crEnumHSSelectSet.CR_HS_SET_SALARIO, CRHstSal80.crEnumHSModoSet.CR_HS_SET_MODO_EDICAO)
						If (.CR_oRetorno = CR_OK) Then  '-- carrega os dados na tela
							txCodCargo.Text = .CR_aHSCodCargo
							txDenomCargo.Text = .CR_aHSDenominacao
							txCodGrupo.Text = .CR_aHSCodGrupo
							txClasse.Text = .CR_aHSCodClasse
							txNroNivel.Text = CStr(.CR_aHSNroNivel)
							txCodTabela.Text = .CR_aHSCodTabela
							txeDataVigencia.Text = CStr(.CR_aHSDataVigencia)
							' Format6 with "#,##0.00" writes 1234.5 as 1,234.50, using the
							' system's separators.
							txValor.Text = VB6Methods.Format6(.CR_aHSValorSalario, "#,##0.00", 0, 0)
							txVarPercentual.Text = VB6Methods.Format6(.CR_aVariacaoPercentual, "#,##0.00", 0, 0)
							lblHSMotivo.Caption = oModObj.CR_fGetDescrCarac("HSTSALAR", Trim(txMotivoAlter.Text))

							txCodEmpresa.Text = .CR_aCodEmpresa
							txNroFilial.Text = CStr(.CR_aNroFilial)
							txNroMatric.Text = CStr(.CR_aNroMatricula)
							txNroRegistro.Text = CStr(.CR_aNroRegistro)

							' When IdDataAltOriginal is on, the original change date for the same
							' person, date and motive is fetched into sMesAno and shown as
							' dd/mm/yyyy.
							If IdDataAltOriginal Then
								oModObj.CR_f77HistSalBuscaDataAltOriginal(lCodPessoa, CStr(.CR_aDataAlteracao), .CR_aCodMotivo, sMesAno)
								txeDataAltOriginal.Text = VB6Methods.Format6(sMesAno, "dd/mm/yyyy", 0, 0)
							End If

							CRTBAR1.CR_SetBarra("2222102")
							CRMATR1.CR_iBloqueado = True
							SSTab1.Enabled = False
						End If
					ElseIf (P_hslTabAtiva = CONST_TAB_HISTGRAT) Then '-- histórico gratificação tab selecionada
						frEdicaoHG.Visible = True
						frEdicaoHG.Caption = "Edita Histórico Gratificação"
						frEdicaoHG.ZOrder(0)
						txeHGData.Enabled = False
						cmdPlst(9).Enabled = False
						cmdPlst(8).Enabled = False
						cmdPlst(7).Enabled = False 'botão Tabela de Gratificações
						.CR_aDataAlteracao = txeHGData.FormattedText
						.CR_aCodMotivo = txHGCodMotivo.Text
						' The gratification key adds P_EmpCargo, the table and the gratification
						' code to the date and motive.
						.CR_aCodEmpresaCargo = P_EmpCargo
						.CR_aHGCodTabela = txHGCodTab.Text
						.CR_aHGCodGratificacao = txHGCodGratif.Text
						.CR_MontaSet(CRHstSal80.crEnumHSSelectSet.CR_HS_SET_GRATIFICACAO, CRHstSal80.crEnumHSModoSet.CR_HS_SET_MODO_EDICAO)
						If (.CR_oRetorno = CR_OK) Then   '-- carrega os dados na tela
							lblHGMotivo.Caption = oModObj.CR_fGetDescrCarac("HSTSALAR", Trim(txHGCodMotivo.Text))

							txHGCodTab.Text = .CR_aHGCodTabela
							txHGDataVigencia.Text = VB6Methods.Format6(.CR_aHGDataVigencia, "dd/mm/yyyy", 0, 0)
							txHGValor.Text = VB6Methods.Format6(.CR_aHGValorGratificacao, "#,##0.00", 0, 0)
							txHGCodGratif.Text = .CR_aHGCodGratificacao
							txHGDenomGratif.Text = .CR_aHGDenominacao
							txHGVarPercentual.Text = VB6Methods.Format6(.CR_aVariacaoPercentual, "#,##0.00", 0, 0)
							txHGCodEmpresa.Text = .CR_aCodEmpresa
							txHGNroFilial.Text = CStr(.CR_aNroFilial)
							txHGNroMatricula.Text = CStr(.CR_aNroMatricula)
							txHGNroRegistro.Text = CStr(.CR_aNroRegistro)

							CRTBAR1.CR_SetBarra("2222102")
							CRMATR1.CR_iBloqueado = True
							SSTab1.Enabled = False

						End If

					End If

				End With      '--oHistSal
				' The modal editor gets CONST_MODO_EDICAO and the grid reloads only when
				' P_CodRetorno is nonzero. The toolbar button is clicked in either case, so the
				' bar leaves the edit state even when nothing was changed.
				If P_hslTabAtiva = CONST_TAB_HISTREMCOMP Then
					P_ModoOperacao = CONST_MODO_EDICAO
					f76HistSalRemCompEdita.Show(1, Nothing)
					If (P_CodRetorno <> 0) Then
						sMostraGridRC()
					End If
					'Então clicar para liberar os botões da barra
					CRTBAR1.CR_ClicaBotao(CR_BTN_FLECHA2)  'botão SALVA
				End If
				If P_hslTabAtiva = CONST_TAB_HISTSALGRADE Then
					P_ModoOperacao = CONST_MODO_EDICAO
					f76HistSalGradeEdita.Show(1, Nothing)
					If (P_CodRetorno <> 0) Then
						sMostraGridGR()
					End If
					'Então clicar para liberar os botões da barra
					CRTBAR1.CR_ClicaBotao(CR_BTN_FLECHA2)  'botão SALVA
				End If

				' Reached only on the normal path; an error jumps to TrataErro first.
				lfLoading = False

			Case "EXCLUI"
				' Deletion needs the delete privilege plus the user's confirmation, and answering
				' No leaves at once.
				If CR_f76ChecaUsrPriv(lsUsrPrivInd, CRSegMgr80.crEnumPrivilegios.PRIV_EXCLUI, 0) Then
					If (oErr.CR_ExibeErros(12, "", 292, "Confirmação", 1)) = vbNo Then
						Exit Sub
					End If
					With oHistSal               '--pega parametro da tela que clicou botão editar
						.CR_aCodPessoa = lCodPessoa
						' The deleted record is identified by the same key fields that EDITA reads
						' from the frame.
						If P_hslTabAtiva = CONST_TAB_HISTSAL Then    '-- histórico salarial tab selecionada
							.CR_aDataAlteracao = txeData.FormattedText
							.CR_aCodMotivo = txMotivoAlter.Text
							.CR_Exclui(CRHstSal80.crEnumHSSelectSet.CR_HS_SET_SALARIO)
							If .CR_oRetorno = CR_OK Then
								' The toolbar click, the audit entry and the grid reload happen
								' only after a successful delete; a failure leaves the screen as
								' it was.
								CRTBAR1.CR_ClicaBotao(CR_BTN_FLECHA2)  'botão SALVA
								oAudit.CR_Registra("Historico Salarial/Exclui/Salário/Matricula: " + CStr(lMatricula) + " Motivo/Data: " + txMotivoAlter.Text + "/" + txeData.FormattedText)
								sMostraGridSL()
							End If
						ElseIf (P_hslTabAtiva = CONST_TAB_HISTGRAT) Then   '-- histórico gratificação tab selecionada
							.CR_aDataAlteracao = txeHGData.FormattedText
							.CR_aCodMotivo = txHGCodMotivo.Text
							.CR_aCodEmpresaCargo = P_EmpCargo
							.CR_aHGCodTabela = txHGCodTab.Text
							.CR_aHGCodGratificacao = txHGCodGratif.Text
							.CR_Exclui(CRHstSal80.crEnumHSSelectSet.CR_HS_SET_GRATIFICACAO)
							If .CR_oRetorno = CR_OK Then
								CRTBAR1.CR_ClicaBotao(CR_BTN_FLECHA2) 'botão SALVA
								oAudit.CR_Registra("Historico Salarial/Exclui/Gratificação/Matricula: " + CStr(lMatricula) + " Motivo/Data: " + txHGCodMotivo.Text + "/" + txeHGData.FormattedText)
								sMostraGridGF()
							End If
						End If

					End With      '--oHistSal
					' For these tabs the key comes from the grid's current row: column 0 holds the
					' date and column 1 the motive. Each Col must be set before Text is read,
					' because Text returns the cell in the selected column.
					If (P_hslTabAtiva = CONST_TAB_HISTREMCOMP) Then
						grRem.Col = 0
						P_hslData = grRem.Text

						grRem.Col = 1
						p_hslMotivo = grRem.Text

						' oHistComp and oHistGrad expose Exclui and Retorno instead of the
						' CR_-prefixed members used by oHistSal.
						With oHistComp
							.CodPessoa = lCodPessoa
							.DataAlteracao = P_hslData
							.TipoAlteracao = p_hslMotivo
							.Exclui()
							If .Retorno = CR_OK Then
								CRTBAR1.CR_ClicaBotao(CR_BTN_FLECHA2) 'botão SALVA
								oAudit.CR_Registra("Historico Salarial/Exclui/Rem. Complementar/Matricula: " + CStr(lMatricula) + " Motivo/Data: " + p_hslMotivo + "/" & P_hslData)
								sMostraGridRC()
							End If
						End With
					ElseIf (P_hslTabAtiva = CONST_TAB_HISTSALGRADE) Then
						grGrade.Col = 0
						P_hslData = grGrade.Text

						grGrade.Col = 1
						p_hslMotivo = grGrade.Text

						With oHistGrad
							.CodPessoa = lCodPessoa
							.DataAlteracao = P_hslData
							.TipoAlteracao = p_hslMotivo
							.Exclui()
							If .Retorno = CR_OK Then
								CRTBAR1.CR_ClicaBotao(CR_BTN_FLECHA2) 'botão SALVA
								oAudit.CR_Registra("Historico Salarial/Exclui/Grade/Matricula: " + CStr(lMatricula) + " Motivo/Data: " + p_hslMotivo + "/" & P_hslData)
								sMostraGridGR()
							End If
						End With
					End If

				End If

			Case "SALVA"
				' Saving checks the insert privilege for both inclusion and edit. After either
				' tab's branch the toolbar button is clicked even if CR_Salva failed; a failed
				' validation skips that click by leaving the sub.
				If (CR_f76ChecaUsrPriv(lsUsrPrivInd, CRSegMgr80.crEnumPrivilegios.PRIV_INCLUI, 0)) Then

					'---------------- Validações
					If P_hslTabAtiva = CONST_TAB_HISTSAL Then
						'-----valida dados Geral Histórico Salarial
						If Not (VB6Methods.IsDate6(txeData.FormattedText)) Then
							' On the first failed check a message is shown, focus moves to the
							' offending field (for the motive, to its picker button) and the sub
							' exits. Nothing is saved and the form stays in edit mode.
							oErr.CR_Msg(24, 16, "Crítica")
							txeData.SetFocus()
							Exit Sub
						End If
						If Trim(txMotivoAlter.Text) = "" Then
							oErr.CR_Msg(24, 16, "Crítica")
							cmdPlst(2).SetFocus()
							Exit Sub
						End If

						If Me.IdDataAltOriginal Then
							If Not (VB6Methods.IsDate6(txeDataAltOriginal.FormattedText)) Then
								oErr.CR_Msg(22, 16, "Crítica")
								txeDataAltOriginal.SetFocus()
								Exit Sub
							End If
						End If

						'-----valida dados Salariais histórico salarial
						If Trim(txCodCargo.Text) = "" Then
							oErr.CR_Msg(24, 16, "Crítica")
							txCodCargo.SetFocus()
							Exit Sub
						End If
						If Trim(txDenomCargo.Text) = "" Then
							oErr.CR_Msg(24, 16, "Crítica")
							txDenomCargo.SetFocus()
							Exit Sub
						End If
						' A validity date is demanded only when a table code is present. If the
						' table code is empty, the validity date and level are cleared so that no
						' stale values are saved.
						If Trim(txCodTabela.Text) <> "" Then
							If oModObj.GetTextBoxValue(txeDataVigencia) = "" Then
								oErr.CR_Msg(22, 16, "Crítica")
								txeDataVigencia.SetFocus()
								Exit Sub
							ElseIf Not (VB6Methods.IsDate6(txeDataVigencia.FormattedText)) Then
								oErr.CR_Msg(22, 16, "Crítica")
								txeDataVigencia.SetFocus()
								Exit Sub
							End If
						Else
							txeDataVigencia.Text = ""
							txNroNivel.Text = ""
						End If
						' The level is optional, but if filled it must be numeric; Val at the save
						' turns an empty level into 0.
						If (Trim(txNroNivel.Text) <> "") Then
							If Not VB6Methods.IsNumeric6(txNroNivel.Text) Then
								oErr.CR_Msg(24, 16, "Crítica")
								txNroNivel.SetFocus()
								Exit Sub
							End If
						End If

						If Not VB6Methods.IsNumeric6(txValor.Text) Then
							oErr.CR_Msg(24, 16, "Crítica")
							txValor.SetFocus()
							Exit Sub
						End If
						If Not VB6Methods.IsNumeric6(txVarPercentual.Text) Then
							oErr.CR_Msg(168, 16, "Crítica")
							txVarPercentual.SetFocus()
							Exit Sub
						End If

						'---- valida parametros infos adicionais (apontados por cmdPlst(3).-> 'botao EMPRESA)
						If Trim(txCodEmpresa.Text) = "" Then
							oErr.CR_Msg(24, 16, "Crítica")
							cmdPlst(3).SetFocus()
							Exit Sub
						End If
						If Trim(txNroFilial.Text) = "" Then
							oErr.CR_Msg(24, 16, "Crítica")
							cmdPlst(4).SetFocus()
							Exit Sub
						End If
						If Trim(txNroMatric.Text) = "" Then
							oErr.CR_Msg(24, 16, "Crítica")
							txNroMatric.SetFocus()
							Exit Sub
						End If
						If Trim(txNroRegistro.Text) = "" Then
							oErr.CR_Msg(24, 16, "Crítica")
							txNroRegistro.SetFocus()
							Exit Sub
						End If


						'-------------- Gravação
						With oHistSal
							'---------- Preenche parametros e salva
							.CR_aCodPessoa = lCodPessoa
							.CR_aDataAlteracao = txeData.FormattedText
							.CR_aCodMotivo = txMotivoAlter.Text
							.CR_aCodEmpresaCargo = P_EmpCargo
							.CR_aHSCodCargo = txCodCargo.Text
							.CR_aHSDenominacao = txDenomCargo.Text
							.CR_aHSCodGrupo = txCodGrupo.Text
							.CR_aHSCodClasse = txClasse.Text
							' Val reads leading digits: "3" gives 3, "" gives 0 and "3a" gives 3.
							.CR_aHSNroNivel = (Val(txNroNivel.Text))
							.CR_aHSCodTabela = txCodTabela.Text
							' An empty validity date is stored as an empty string instead of the
							' masked FormattedText.
							If oModObj.GetTextBoxValue(txeDataVigencia) <> "" Then
								.CR_aHSDataVigencia = txeDataVigencia.FormattedText
							Else
								.CR_aHSDataVigencia = ""
							End If
							.CR_aHSValorSalario = txValor.Text
							.CR_aVariacaoPercentual = txVarPercentual.Text
							.CR_aCodEmpresa = txCodEmpresa.Text
							.CR_aNroFilial = txNroFilial.Text
							.CR_aNroMatricula = txNroMatric.Text
							.CR_aNroRegistro = txNroRegistro.Text

							' liModoEdicao, set by INCLUI or EDITA, decides whether CR_Salva
							' inserts or updates.
							.CR_Salva(CRHstSal80.crEnumHSSelectSet.CR_HS_SET_SALARIO, liModoEdicao)
							'Inclusão/Alteração da Data Alteração Original do ESocial
							If Me.IdDataAltOriginal AndAlso .CR_oRetorno = CR_OK Then
								oModObj.CR_f77HistSalGravaDataAltOriginal(.CR_aCodPessoa, .CR_aDataAlteracao, .CR_aCodMotivo, txeDataAltOriginal.FormattedText)
							End If
							If .CR_oRetorno = CR_OK Then
								' The audit text reads "Inclui" in inclusion mode and "Edita"
								' otherwise, followed by the date, position and formatted salary.
								oAudit.CR_Registra("Histórico Salarial/" + If(liModoEdicao = CONST_MODO_INCLUSAO, "Inclui", "Edita") + "/Salário/Matrícula: " + CStr(lMatricula) + " Data: " + txeData.FormattedText + " Cargo/Salário: " + txCodCargo.Text + "-" + txDenomCargo.Text + "/" + VB6Methods.Format6(txValor.Text, "#,##0.00", 0, 0))

								sMostraGridSL()
							End If
						End With
					ElseIf P_hslTabAtiva = CONST_TAB_HISTGRAT Then
						'-----valida dados Geral Histórico Salarial
						If Not (VB6Methods.IsDate6(txeHGData.FormattedText)) Then
							' Gratification validation mirrors the salary one, but the validity
							' date is not checked here.
							oErr.CR_Msg(24, 16, "Crítica")
							txeHGData.SetFocus()
							Exit Sub
						End If
						If Trim(txHGCodMotivo.Text) = "" Then
							oErr.CR_Msg(24, 16, "Crítica")
							cmdPlst(9).SetFocus()
							Exit Sub
						End If

						'-----valida dados gratificação históric salarial
						If Trim(txHGCodTab.Text) = "" Then
							oErr.CR_Msg(24, 16, "Crítica")
							cmdPlst(7).SetFocus()
							Exit Sub
						End If
						If Trim(txHGCodGratif.Text) = "" Then
							oErr.CR_Msg(24, 16, "Crítica")
							cmdPlst(8).SetFocus()
							Exit Sub
						End If
						If Trim(txHGDenomGratif.Text) = "" Then
							oErr.CR_Msg(24, 16, "Crítica")
							txHGDenomGratif.SetFocus()
							Exit Sub
						End If
						If Not VB6Methods.IsNumeric6(txHGValor.Text) Then
							oErr.CR_Msg(168, 16, "Crítica")
							txHGValor.SetFocus()
							Exit Sub
						End If
						If Not VB6Methods.IsNumeric6(txHGVarPercentual.Text) Then
							oErr.CR_Msg(168, 16, "Crítica")
							txHGVarPercentual.SetFocus()
							Exit Sub
						End If

						'---- valida parametros infos adicionais (apontados por cmdPlst(10).-> 'botao EMPRESA)
						If Trim(txHGCodEmpresa.Text) = "" Then
							oErr.CR_Msg(24, 16, "Crítica")
							cmdPlst(10).SetFocus()
							Exit Sub
						End If
						If Trim(txHGNroFilial.Text) = "" Then
							oErr.CR_Msg(24, 16, "Crítica")
							cmdPlst(11).SetFocus()
							Exit Sub
						End If
						If Trim(txHGNroMatricula.Text) = "" Then
							oErr.CR_Msg(24, 16, "Crítica")
							txHGNroMatricula.SetFocus()
							Exit Sub
						End If
						If Trim(txHGNroRegistro.Text) = "" Then
							oErr.CR_Msg(24, 16, "Crítica")
							txHGNroRegistro.SetFocus()
							Exit Sub
						End If

						'-------------- Gravação

						With oHistSal
							'---------- Preenche parametros e salva
							.CR_aCodPessoa = lCodPessoa
							.CR_aDataAlteracao = txeHGData.FormattedText
							.CR_aCodMotivo = txHGCodMotivo.Text
							.CR_aCodEmpresaCargo = P_EmpCargo
							.CR_aHGCodTabela = txHGCodTab.Text
							' Unlike the salary tab, the validity date is passed as raw Text, not
							' FormattedText.
							.CR_aHGDataVigencia = txHGDataVigencia.Text
							.CR_aHGCodGratificacao = txHGCodGratif.Text
							.CR_aHGDenominacao = txHGDenomGratif.Text
							.CR_aHGValorGratificacao = txHGValor.Text
							.CR_aVariacaoPercentual = txHGVarPercentual.Text
							.CR_aCodEmpresa = txHGCodEmpresa.Text
							.CR_aNroFilial = txHGNroFilial.Text
							.CR_aNroMatricula = txHGNroMatricula.Text
							.CR_aNroRegistro = txHGNroRegistro.Text
							.CR_Salva(CRHstSal80.crEnumHSSelectSet.CR_HS_SET_GRATIFICACAO, liModoEdicao)
							If .CR_oRetorno = CR_OK Then
								oAudit.CR_Registra("Histórico de Gratificações/" + If(liModoEdicao = CONST_MODO_INCLUSAO, "Inclui", "Edita") + "/Gratificação/Matrícula: " + CStr(lMatricula) + " Data: " + txeHGData.FormattedText + " Tabela/Gratificação: " + txHGCodTab.Text + "-" + txHGCodGratif.Text + "-" + txHGDenomGratif.Text + " Data Tabela/Valor:" + txHGDataVigencia.Text + "/" + VB6Methods.Format6(txHGValor.Text, "#,##0.00", 0, 0))
								sMostraGridGF()
							End If
						End With

					End If

					'Botão Edição Concluida
					CRTBAR1.CR_ClicaBotao(CR_BTN_FLECHA2)
				End If

			Case "CANCELA"
				' Any tab other than salary is treated here as the gratification tab. Mode 0 and
				' the unlocking of CRMATR1 and SSTab1 undo what INCLUI and EDITA set.
				If P_hslTabAtiva = CONST_TAB_HISTSAL Then  '-- histórico salarial tab selecionada
					frEdicaoHS.Visible = False
					frEdicaoHS.Caption = "<>"
					sLimpaTela(CONST_TAB_HISTSAL)
				Else                                     '--  histórico gratificação tab selecionada
					frEdicaoHG.Visible = False
					frEdicaoHG.Caption = "<>"
					sLimpaTela(CONST_TAB_HISTGRAT)
				End If
				liModoEdicao = 0
				CRTBAR1.CR_SetBarra("1222201")
				CRMATR1.CR_iBloqueado = False
				SSTab1.Enabled = True
			Case "IMPRIME"
				' Printing needs the report privilege. The employee context is handed over through
				' the P_hsl variables before the report form opens non-modally.
				If ((CR_f76ChecaUsrPriv(lsUsrPrivInd, CRSegMgr80.crEnumPrivilegios.PRIV_RELATORIO, 0))) Then

					P_hslCodPessoa = lCodPessoa
					P_hslNroFilial = iNroFilial
					P_hslCodAgrupMatr = sCodAgrupMatr
					P_hslMatricula = lMatricula

					With f77HistoricoSalImprime
						.Show(0, Nothing)
					End With
					' Show(0) returns at once; DoEvents6 and Refresh let pending window messages
					' and painting run before the handler ends.
					VB6Methods.DoEvents6()
					Me.Refresh()
				End If

		End Select

		' Keeps the normal path from running into the error handler.
		Exit Sub
TrataErro:
		' The error is shown through oErr and its answer is not used; the sub then ends.
		Select Case oErr.CR_ExibeErros(Err.Number, Err.Description, 16, "Operação", 0)
		End Select

	End Sub
#Enable Warning CC005 ' O domínio desse identificador não existe
#Enable Warning CC003 ' O domínio desse identificador não existe
#Enable Warning CC001 ' O domínio desse identificador não existe
#Enable Warning CC002 ' O domínio desse identificador não existe
End Class
