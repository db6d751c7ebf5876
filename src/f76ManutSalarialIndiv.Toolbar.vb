' Dispatches toolbar clicks by button key to exit, add, edit, delete, save and cancel actions,
' most of them branching on liOperacao: 0 is the salary record, 1 the individual gratification
' grid with its edit frame, and 3 the salary programming list. Saves and deletions collect history
' data through oHistSal or the approval log, persist through the business objects, write an audit
' line and, for bond type 1 or 2, request event codes through oModObj. Completed saves, deletions
' and programming inclusions end by triggering the toolbar's Cancela button, which restores the
' toolbar pattern and resets liModoEdicao. Runtime errors go to Trata_Erro, and normal or aborted
' paths leave through Trata_Sai to restore the mouse pointer.
Partial Friend Class f76ManutSalarialIndiv
    Inherits VBLibrary.VB6Form

#Region "Eventos da Classe"
    ''' <summary>
    ''' The same handler runs for every button; Button.Key picks the branch, and steps shared by
    ''' several branches, such as the history dialog and the event requests, are repeated inline in
    ''' each one.
    ''' </summary>
    Private Sub CRTBAR1_Clicado(ByVal Button As VBLibrary.VB6Button) Handles CRTBAR1.Clicado
        ' Any runtime error jumps to Trata_Erro, which reports it and resumes at Trata_Sai, so an
        ' error in the middle of a multi-step save stops the remaining steps.
        On Error GoTo Trata_Erro

        Dim lsSalario As Double
        Dim sNomErro As String
        Dim iResp As Integer

        sNomErro = ""

        ' A key not listed below matches no Case and falls straight through to Trata_Sai.
        Select Case Button.Key

            Case "SAI"
                Unload6(Me)
                Exit Sub

            Case "INCLUI"

                ' Adding needs the insert privilege; without it the click is ignored.
                If Not CR_f76ChecaUsrPriv(C_mtsUsrPriv, CRSegMgr80.crEnumPrivilegios.privInclui, 0) Then Exit Sub

                ' Gratification mode opens the edit frame in insert state and locks the tab
                ' control and CRMATR1 so the selected person cannot change until the edit is saved
                ' or cancelled.
                If liOperacao = 1 Then

                    frEdicaoGrat.Visible = True
                    frEdicaoGrat.Caption = "Inclusão"
                    frEdicaoGrat.ZOrder(0)

                    sLimpaTelaGrat()
                    ' liModoEdicao 1 marks an insert, while EDITA sets 0, so later code can tell a
                    ' new gratification from an edit of an existing one.
                    liModoEdicao = 1

                    SSTab1.Enabled = False
                    CRMATR1.CR_iBloqueado = True

                    ' Only the cmdPList(1) picker is enabled when the insert starts; cmdPList(2)
                    ' stays off.
                    cmdPList(1).Enabled = True
                    cmdPList(2).Enabled = False

                    ' The toolbar pattern string sets the button states for the edit; CANCELA
                    ' restores the idle pattern for each mode.
                    CRTBAR1.CR_SetBarra("202110")

                ElseIf liOperacao = 3 Then

                    'Inclui em programação de salários
                    CRTBAR1.CR_SetBarra("000220")

                    ' Programming mode opens f76SalarioProgramacao and hands it the current
                    ' person, position, level, salary and union, taken from the fields on this
                    ' form.
                    Load6(f76SalarioProgramacao)

                    With f76SalarioProgramacao

                        .CR_CodPessoa = lCodPessoa
                        .CR_NomePessoa = sNomePessoa
                        .CR_Matricula = lMatricula
                        .CR_CodCargoAtual = txCargo.Text
                        .CR_NomeCargoAtual = lblCargo.Caption
                        ' Val reads any leading number from the label, so an empty or non-numeric
                        ' label gives level 0.
                        .CR_NivelAtual = CShort(Val(lblNivel.Caption))
                        .CR_SalarioAtual = txValor.Text
                        .CR_CodSindicato = lsCodSind

                        ' A group code is passed only when the multiple-group option is on and a
                        ' group is loaded; otherwise the programming form gets an empty group.
                        If C_Opcoes.VincMultplGrupoCargo And P_crgCodGrupoCd <> "" Then
                            .CR_CodGrupoAtual = P_crgCodGrupoCd
                        Else
                            .CR_CodGrupoAtual = ""
                        End If

                        ' CR_Exibe is called before the list refresh below, so sBuscaProgramacao
                        ' reloads the programming list after the other form is used.
                        .CR_Exibe()

                        sBuscaProgramacao()

                        ' Triggering Cancela puts the toolbar back to the programming-mode
                        ' pattern.
                        CRTBAR1.CR_ClicaBotao(CRToolBar80.crEnumTBBotoes.tbbCancela)

                    End With

                End If

            Case "EDITA"
                ' lfLoading stays True while the fields are filled from the stored record, and is
                ' cleared again at the end of this branch.
                lfLoading = True

                ' The gratification is looked up by person, salary-table company, gratification
                ' code, table code and effective date taken from the selected grid row fields.
                With oGratIndiv

                    .CodPessoa = lCodPessoa
                    .CodEmpresa = P_EmpTabSalar
                    .CodGratificacao = txCodGratif.Text
                    .CodTabela = txCodTab.Text
                    .DataVigencia = txDtVig.Text

                    ' TotalSet False is set before MontaSet; a Retorno of 0 means the record was
                    ' loaded, and any other value leaves the screen unchanged with no message.
                    .TotalSet = False
                    .MontaSet()

                    If .Retorno = 0 Then

                        frEdicaoGrat.Visible = True
                        frEdicaoGrat.Caption = "Edição"
                        frEdicaoGrat.ZOrder(0)

                        cmdPList(1).Enabled = False
                        cmdPList(2).Enabled = False

                        ' Edit mode shows the stored denomination, value (e.g. 1234.5 displayed as
                        ' 1,234.50) and rubric, and disables both pickers so the key fields are
                        ' not changed.
                        liModoEdicao = 0
                        txDenom.Text = .Denominacao
                        txValorGratif.Text = Format6(.Valor, "#,##0.00")
                        txCodRub.Text = CStr(.CodRubrica)

                        CRTBAR1.CR_SetBarra("201210")

                        SSTab1.Enabled = False
                        CRMATR1.CR_iBloqueado = True

                    End If
                End With
                lfLoading = False

            Case "EXCLUI"

                If Not CR_f76ChecaUsrPriv(C_mtsUsrPriv, CRSegMgr80.crEnumPrivilegios.privExclui, 0) Then Exit Sub

                ' The user must confirm the deletion; answering No leaves through Trata_Sai
                ' without changing anything.
                iResp = oErr.CR_ExibeErros(12, "", 292, "Conformação", 1)
                If iResp = MsgBoxResult.No Then GoTo Trata_Sai

                Me.MousePointer = MousePointerConstants.vbHourglass

                ' Deleting a gratification goes through the history object so the removal is
                ' recorded as a history entry, not just deleted.
                If liOperacao = 1 Then
                    With oHistSal
                        ' The history dialog gets the current effective date as its limit when one
                        ' is loaded; it can be skipped only when the option making salary history
                        ' mandatory is off.
                        .CR_iModoDoHistorico = 0
                        If dDataVigencia <> "" Then
                            .CR_iDataLimite = dDataVigencia
                        Else
                            .CR_iDataLimite = ""
                        End If
                        .CR_iPodeDispensar = Not C_Opcoes.HistSalObrigatorio
                        ' Cancelling the history dialog aborts the deletion before any data is
                        ' written.
                        iGeraHist = .CR_PedeDadosHistorico()
                        If iGeraHist = crHSCancela Then GoTo Trata_Sai

                        .CR_aCodPessoa = lCodPessoa
                        .CR_aHGCodTabela = txCodTab.Text
                        .CR_aCodEmpresaCargo = P_EmpCargo
                        .CR_aHGCodGratificacao = txCodGratif.Text
                        .CR_aHGDataVigencia = txDtVig.Text
                        .CR_aHGDenominacao = txDenom.Text
                        .CR_aHGValorGratificacao = CDbl(txValorGratif.Text)
                        ' The percentage change is recorded as 0 for a removal.
                        .CR_aHGVariacaoPercentual = 0
                        .CR_aCodEmpresa = HSIS.CodEmpresa
                        .CR_aNroFilial = iNroFilial
                        .CR_aNroRegistro = lNroRegistro
                        .CR_aNroMatricula = lMatricula
                        ' The deletion is done by CR_AtualizaGratificacao in exclusion mode; on
                        ' failure the grid is not refreshed and no audit or event is recorded.
                        .CR_AtualizaGratificacao(CRHSExclusao)
                        If .CR_oRetorno <> CRServicoOK Then GoTo Trata_Sai

                        ' After a successful delete the grid is rebuilt and the toolbar reset,
                        ' then the audit line is written with the registration number.
                        sMontaGrid()
                        CRTBAR1.CR_ClicaBotao(CRToolBar80.crEnumTBBotoes.tbbCancela)

                        oAudit.CR_Registra("Salários/Manutenção Individual/Gratificações/Exclusão/Matrícula: " & CStr(lMatricula))

                        '============================   EVENTOS S-2206, S-2240 E S-2241  ===========================================================
                        If oModObj.CR_f77GetTipoVinculo(oModObj.CR_fGetTipoPessoa(lCodPessoa)) = 1 Then
                            ' Bond type 1 requests three event codes and bond type 2 requests one;
                            ' any other type requests none. The type lookup is repeated for the
                            ' ElseIf.
                            oModObj.CR_f77CtrGerEventoAlt("S-2206")
                            oModObj.CR_f77CtrGerEventoAlt("S-2240")
                            oModObj.CR_f77CtrGerEventoAlt("S-2241")

                            '============================   EVENTOS S-2306  ===========================================================
                        ElseIf oModObj.CR_f77GetTipoVinculo(oModObj.CR_fGetTipoPessoa(lCodPessoa)) = 2 Then
                            oModObj.CR_f77CtrGerEventoAlt("S-2306")

                        End If

                    End With
                ElseIf liOperacao = 3 Then
                    ' A programming entry is identified by person, competence and service code,
                    ' all taken from the loaded selection.
                    With oProgSal
                        .CodPessoa = lCodPessoa
                        .Competencia = lCompetencia
                        .CodServico = iCodServico
                        ' If Exclui fails, the list is not refreshed and no audit line is written.
                        .Exclui()
                        If .Retorno <> CRServicoOK Then GoTo Trata_Sai
                        sBuscaProgramacao()
                        CRTBAR1.CR_ClicaBotao(CRToolBar80.crEnumTBBotoes.tbbCancela)
                        oAudit.CR_Registra("Salários/Manutenção Individual/Programação/Exclusão/Matrícula: " & CStr(lMatricula))
                    End With
                End If

            Case "SALVA"

                ' Saving is checked against the insert privilege even for edits; a denied save
                ' cancels the edit instead of leaving it open.
                If Not CR_f76ChecaUsrPriv(C_mtsUsrPriv, CRSegMgr80.crEnumPrivilegios.privInclui, 0) Then
                    CRTBAR1.CR_ClicaBotao(CRToolBar80.crEnumTBBotoes.tbbCancela)
                    Exit Sub
                End If

                ' liOperacao 0 saves the position and salary; any other value falls to the
                ' gratification save in the Else branch.
                If liOperacao = 0 Then
                    ' When the level combo is active and its first entry is selected, the salary
                    ' matches no level of the table, so the save is refused.
                    If cbNiveis.Enabled And cbNiveis.SelectedIndex = 0 Then
                        MessageBox.Show("O salário informado não está dentro dos níveis da tabela salarial! Verifique.", "Aviso", MessageBoxButtons.OK, MessageBoxIcon.Information)
                        Exit Sub
                    End If
                    ' A position is required; focus moves to its picker. These validation exits
                    ' happen before the hourglass is set, so returning without Trata_Sai leaves
                    ' the pointer unchanged.
                    If Trim(txCargo.Text) = "" Then
                        oErr.CR_Msg(144, 16, "Crítica")
                        cmdPList(0).SetFocus()
                        Exit Sub
                    End If
                    ' An empty value is saved as 0, so it passes the numeric check and then has to
                    ' pass the comparisons below.
                    If Trim(txValor.Text) = "" Then txValor.Text = 0
                    If Not IsNumeric6(txValor.Text) Then
                        oErr.CR_Msg(168, 16, "Crítica")
                        Exit Sub
                    Else
                        lsSalario = CDbl(txValor.Text)
                    End If
                    ' A salary below lLogSalario is saved only if the user confirms with Yes.
                    If lsSalario < lLogSalario Then
                        If oErr.CR_Msg(459, 292, "Confirmação") <> MsgBoxResult.Yes Then Exit Sub
                    End If
                    ' When the original-change-date option is on, that field must hold a valid
                    ' date before anything is saved.
                    If C_Opcoes.DataAltOriginal Then
                        If Not IsDate6(txeDataAltOriginal.FormattedText) Then
                            oErr.CR_Msg(22, 16, "Crítica")
                            txeDataAltOriginal.SetFocus()
                            Exit Sub
                        End If
                    End If

                    ' Range checking against the reference bands runs only when the level combo is
                    ' disabled, so the combo check above and this one never both apply.
                    If C_Opcoes.VerificaSalNovo = True Then
                        If Not cbNiveis.Enabled Then
                            ' The band array's upper bound must equal the reference level count
                            ' and that count must be nonzero; otherwise the save is refused.
                            If Not (UBound6(vFaixa, 1) = iNroNiveisRef) Or iNroNiveisRef = 0 Then
                                sNomErro = "O número de níveis especificado para a tabela de referência está incompatível com o número de faixas ou não há tabela de referência definida!"
                                MsgBox6(sNomErro, 16, "Crítica")
                                Exit Sub
                            End If
                            ' vFaixa(1) is the minimum and vFaixa(iNroNiveisRef) the maximum; with
                            ' 5 bands from 3000 to 6000, a salary of 2800 is rejected with Minimum
                            ' 3,000.00 and Maximum 6,000.00 in the message.
                            If lsSalario < vFaixa(1) Or lsSalario > vFaixa(iNroNiveisRef) Then
                                sNomErro = "O valor do salário está fora das faixas de referência!"
                                sNomErro = sNomErro & " Mínimo: " & Format6(vFaixa(1), "#,##0.00")
                                sNomErro = sNomErro & " Máximo: " & Format6(vFaixa(iNroNiveisRef), "#,##0.00")
                                MsgBox6(sNomErro, 16, "Crítica")
                                Exit Sub
                            End If
                        End If
                    End If

                    ' From here on, every exit goes through Trata_Sai so the hourglass is reset.
                    Me.MousePointer = MousePointerConstants.vbHourglass

                    ' With reajuste approval on, the change is written as a pending approval log
                    ' record instead of updating the salary history; the lotação, union and
                    ' vacancy steps further down run only in the direct-update branch.
                    If C_Opcoes.AprovReajuste = 1 Then
                        With oHistSal
                            ' The history dialog only supplies the change date and reason for the
                            ' approval record; a cancel aborts the save.
                            iGeraHist = .CR_PedeDadosHistorico()
                            If iGeraHist = crHSCancela Then GoTo Trata_Sai
                            oLogApr.DataAlteracao = .CR_aDataAlteracao
                            oLogApr.CodMotivo = .CR_aCodMotivo
                        End With

                        With oLogApr
                            .CodPessoa = lCodPessoa
                            .CodTabela = lblTabSal.Caption
                            .CodCargo = txCargo.Text
                            .CodEmpresaCargo = P_EmpCargo
                            .CodClasse = lblClasse.Caption
                            .CodGrupo = sCodGrupo
                            .DataVigencia = dDataVigencia
                            .Denominacao = lblCargo.Caption
                            .NroNivel = CShort(Val(lblNivel.Caption))
                            .ValorSalario = txValor.Text

                            ' A previous salary of 0 gives a 0 percent change instead of a
                            ' division by zero.
                            If oSalPes.ValorSalario = 0 Then
                                .VariacaoPercentual = 0
                            Else
                                ' The change is new * 100 / old - 100, formatted to two decimals;
                                ' e.g. 5500 over 5000 gives 10.00.
                                .VariacaoPercentual = Format6(txValor.Text * 100 / oSalPes.ValorSalario - 100, "#,##0.00")
                            End If

                            .CodEmpresa = HSIS.CodEmpresa
                            .NroFilial = iNroFilial
                            .NroRegistro = lNroRegistro
                            .NroMatricula = lMatricula

                            ' Both approver fields start empty for a new request.
                            .UsuarioAprovador01 = ""
                            .UsuarioAprovador02 = ""

                            ' For this customer ID the two free-text boxes are split into four
                            ' 250-character slices each (1-250, 251-500, 501-750, 751-1000), so
                            ' text after the 1000th character is not stored.
                            If HSIS.CustomID = "CST0021" Then
                                .LogPessoal0 = Mid(txLogPess.Text, 1, 250)
                                .LogPessoal1 = Mid(txLogPess.Text, 251, 250)
                                .LogPessoal2 = Mid(txLogPess.Text, 501, 250)
                                .LogPessoal3 = Mid(txLogPess.Text, 751, 250)

                                .AvalDesemp0 = Mid(txAvalDesemp.Text, 1, 250)
                                .AvalDesemp1 = Mid(txAvalDesemp.Text, 251, 250)
                                .AvalDesemp2 = Mid(txAvalDesemp.Text, 501, 250)
                                .AvalDesemp3 = Mid(txAvalDesemp.Text, 751, 250)

                            End If

                            If C_Opcoes.DataAltOriginal Then
                                .DataAltOriginal = txeDataAltOriginal.FormattedText
                            End If

                            ' BuscaChave decides the save mode: Salva(1) when no record with this
                            ' key exists, Salva(0) when one does.
                            If Not .BuscaChave Then
                                .Salva(1)
                            Else
                                .Salva(0)
                            End If
                            ' A Retorno above 2 is shown as an error; 1 or 2 aborts silently; only
                            ' 0 continues to the audit and notice steps.
                            If .Retorno > 2 Then
                                iResp = oErr.CR_ExibeErros(.Retorno, "", 16, "Salva", 1)
                                GoTo Trata_Sai
                            ElseIf .Retorno <> 0 Then
                                GoTo Trata_Sai
                            End If
                        End With

                        ' Registra no Log de atividades
                        sNomErro = "Salários/Manutenção Individual/Salários/Log Alteração/Matrícula: " & CStr(lMatricula)
                        ' The audit line pairs the previous position and salary, kept in the trail
                        ' variables, with the new ones.
                        sNomErro = sNomErro & " Cargo/Salário Ant.: " & sCodCargoTrilha & " - " & sNomCargoTrilha & "/" & Format6(vVlrSalarTrilha, "#,##0.00")
                        sNomErro = sNomErro & " Cargo/Salário Atu.: " & txCargo.Text & " - " & lblCargo.Caption & "/" & Format6(txValor.Text, "#,##0.00")
                        oAudit.CR_Registra(sNomErro)

                        ' Controle de Avisos
                        If EmlLimSal <> 0 Then
                            ' A notice is saved only when a limit is set and the increase exceeds
                            ' it; e.g. 5000 raised to 5800 is an increase of 800.00, which passes
                            ' a limit of 500.
                            If Format6(txValor.Text - oSalPes.ValorSalario, "#,##0.00") > EmlLimSal Then
                                With oEmlCtrAvs
                                    .TipoAviso = 1
                                    .CodUsuario = HSIS.UsrNome
                                    .CodPessoa = lCodPessoa
                                    .TextoMens = "Reajuste salarial acima do limite de " & Format6(EmlLimSal, "#,##0.00")
                                    .TextoMens = .TextoMens & " (Sal.Anterior " & Format6(oSalPes.ValorSalario, "#,##0.00")
                                    .TextoMens = .TextoMens & " Sal.Novo " & Format6(txValor.Text, "#,##0.00") & ")"
                                    .Situacao = 0
                                    .Salva(1)
                                End With
                            End If
                        End If

                    Else
                        ' The direct-update path uses the same history dialog settings as the
                        ' deletion path.
                        With oHistSal
                            .CR_iModoDoHistorico = 0
                            If dDataVigencia <> "" Then
                                .CR_iDataLimite = dDataVigencia
                            Else
                                .CR_iDataLimite = ""
                            End If
                            .CR_iPodeDispensar = Not C_Opcoes.HistSalObrigatorio
                            iGeraHist = .CR_PedeDadosHistorico()
                            If iGeraHist = crHSCancela Then GoTo Trata_Sai

                            .CR_aCodPessoa = lCodPessoa
                            .CR_aHSCodTabela = lblTabSal.Caption
                            .CR_aHSCodCargo = txCargo.Text
                            .CR_aCodEmpresaCargo = P_EmpCargo
                            .CR_aHSCodClasse = lblClasse.Caption
                            .CR_aHSCodGrupo = sCodGrupo
                            .CR_aHSDataVigencia = dDataVigencia
                            .CR_aHSDenominacao = lblCargo.Caption
                            ' Position, level and salary are read from the screen fields, so they
                            ' must reflect the selection being saved.
                            .CR_aHSNroNivel = CShort(Val(lblNivel.Caption))
                            .CR_aHSValorSalario = txValor.Text
                            If oSalPes.ValorSalario = 0 Then
                                .CR_aVariacaoPercentual = 0
                            Else
                                .CR_aVariacaoPercentual = Format6(txValor.Text * 100 / oSalPes.ValorSalario - 100, "#,##0.00")
                            End If
                            .CR_aCodEmpresa = HSIS.CodEmpresa
                            .CR_aNroFilial = iNroFilial
                            .CR_aNroRegistro = lNroRegistro
                            .CR_aNroMatricula = lMatricula
                            ' CR_AtualizaCargoSalario writes the change; a failure stops before
                            ' the original date, events, audit and transfers.
                            .CR_AtualizaCargoSalario()
                            If .CR_oRetorno <> CRServicoOK Then GoTo Trata_Sai

                            '==== Grava Data Alteração Original ====
                            If C_Opcoes.DataAltOriginal Then
                                ' The original change date is stored against the person, change
                                ' date and reason that the history dialog just returned.
                                oModObj.CR_f77HistSalGravaDataAltOriginal(lCodPessoa, CStr(.CR_aDataAlteracao), .CR_aCodMotivo, txeDataAltOriginal.FormattedText)
                            End If

                            '============================   EVENTOS S-2206, S-2240 e S-2241  ===========================================================
                            If oModObj.CR_f77GetTipoVinculo(oModObj.CR_fGetTipoPessoa(lCodPessoa)) = 1 Then
                                ' Same bond-type routing as in the deletion path: type 1 requests
                                ' three event codes, type 2 one.
                                oModObj.CR_f77CtrGerEventoAlt("S-2206")
                                oModObj.CR_f77CtrGerEventoAlt("S-2240")
                                oModObj.CR_f77CtrGerEventoAlt("S-2241")

                                '============================   EVENTOS S-2306  ===========================================================
                            ElseIf oModObj.CR_f77GetTipoVinculo(oModObj.CR_fGetTipoPessoa(lCodPessoa)) = 2 Then
                                oModObj.CR_f77CtrGerEventoAlt("S-2306")

                            End If

                            ' CR_oRetorno is checked again after the event requests and before the
                            ' audit line is written.
                            If .CR_oRetorno <> CRServicoOK Then GoTo Trata_Sai

                            ' Registra no Log de atividades
                            sNomErro = "Salários/Manutenção Individual/Salários/Alteração/Matrícula: " & CStr(lMatricula)
                            sNomErro = sNomErro & " Cargo/Salário Ant.: " & sCodCargoTrilha & " - " & sNomCargoTrilha & "/" & Format6(vVlrSalarTrilha, "#,##0.00")
                            sNomErro = sNomErro & " Cargo/Salário Atu.: " & txCargo.Text & " - " & lblCargo.Caption & "/" & Format6(txValor.Text, "#,##0.00")
                            oAudit.CR_Registra(sNomErro)

                            ' Controle de Avisos
                            If EmlLimSal <> 0 Then
                                ' Unlike the approval branch, this notice text also includes the
                                ' difference between the new and previous salary.
                                If Format6(txValor.Text - oSalPes.ValorSalario, "#,##0.00") > EmlLimSal Then
                                    With oEmlCtrAvs
                                        .TipoAviso = 1
                                        .CodUsuario = HSIS.UsrNome
                                        .CodPessoa = lCodPessoa
                                        .TextoMens = "Reajuste salarial acima do limite de " & Format6(EmlLimSal, "#,##0.00")
                                        .TextoMens = .TextoMens & " (Sal.Anterior: " & Format6(oSalPes.ValorSalario, "#,##0.00")
                                        .TextoMens = .TextoMens & " Sal.Novo: " & Format6(txValor.Text, "#,##0.00")
                                        .TextoMens = .TextoMens & " Diferença: " & Format6(CDbl(txValor.Text - oSalPes.ValorSalario), "#,##0.00") & ")"
                                        .Situacao = 0
                                        .Salva(1)
                                    End With
                                End If
                            End If

                            ' sMostraTela is called after the save and the notice, before the
                            ' transfers below.
                            sMostraTela()
                        End With
                        'Transferência de Plano de Carreira
                        If Trim(txCodLotacao.Text) <> "" Then
                            ' A lotação transfer runs only when a lotação code is typed; the
                            ' person record is updated first with Salva(2).
                            With oPesPFU
                                .CodPessoa = lCodPessoa
                                .CodLotacao = Trim(txCodLotacao.Text)
                                .Salva(2)
                                If .Retorno <> CRServicoOK Then GoTo Trata_Sai
                                ' The lotação history entry uses the salary history change date as
                                ' its entry date and is skipped when that date is not valid;
                                ' Retorno 15 is accepted along with success.
                                If IsDate6(oHistSal.CR_aDataAlteracao) Then
                                    With oHstLot
                                        .CodPessoa = lCodPessoa
                                        .DataEntrada = oHistSal.CR_aDataAlteracao
                                        .CodLotacao = Trim(txCodLotacao.Text)
                                        .CodEmpresa = HSIS.CodEmpresa
                                        .NroFilial = iNroFilial
                                        .NroMatrExterno = lMatricula
                                        .NroRegistro = lNroRegistro
                                        .Salva(1)
                                        If (.Retorno <> CRServicoOK) And (.Retorno <> 15) Then GoTo Trata_Sai
                                    End With
                                End If
                            End With
                        End If
                        'Transferência de Filiação Sindical
                        If Trim(txCodSind.Text) <> "" Then
                            ' A union transfer runs only when a union code is typed; a failure
                            ' skips the vacancy handling that follows.
                            With oPesPFF
                                .CodPessoa = lCodPessoa
                                .CodSind = Trim(txCodSind.Text)
                                .SalvaSindicato()
                                If .Retorno <> CRServicoOK Then GoTo Trata_Sai
                            End With
                        End If
                        'Tratamento da vaga
                        sTratamentoVagas()

                    End If

                Else
                    ' Gratification saves need a table, a gratification and a rubric code; each
                    ' missing one focuses its own picker (cmdPList 1, 2 or 3).
                    If Trim(txCodTab.Text) = "" Then
                        oErr.CR_Msg(13, 16, "Crítica")
                        cmdPList(1).SetFocus()
                        Exit Sub
                    End If
                    If Trim(txCodGratif.Text) = "" Then
                        oErr.CR_Msg(13, 16, "Crítica")
                        cmdPList(2).SetFocus()
                        Exit Sub
                    End If
                    If Trim(txCodRub.Text) = "" Then
                        oErr.CR_Msg(13, 16, "Crítica")
                        cmdPList(3).SetFocus()
                        Exit Sub
                    End If
                    Me.MousePointer = MousePointerConstants.vbHourglass

                    ' The same history dialog rules apply to gratification saves, and a cancel
                    ' aborts the save.
                    With oHistSal
                        .CR_iModoDoHistorico = 0
                        If dDataVigencia <> "" Then
                            .CR_iDataLimite = dDataVigencia
                        Else
                            .CR_iDataLimite = ""
                        End If
                        .CR_iPodeDispensar = Not C_Opcoes.HistSalObrigatorio
                        iGeraHist = .CR_PedeDadosHistorico()
                        If iGeraHist = crHSCancela Then GoTo Trata_Sai

                        .CR_aCodPessoa = lCodPessoa
                        .CR_aCodEmpresaCargo = P_EmpCargo
                        .CR_aHGCodTabela = txCodTab.Text
                        .CR_aHGCodGratificacao = txCodGratif.Text
                        .CR_aHGDataVigencia = txDtVig.Text
                        .CR_aHGDenominacao = txDenom.Text
                        .CR_aHGValorGratificacao = CDbl(txValorGratif.Text)
                        .CR_aCodEmpresa = HSIS.CodEmpresa
                        .CR_aNroFilial = iNroFilial
                        .CR_aNroRegistro = lNroRegistro
                        .CR_aNroMatricula = lMatricula
                        .CR_aHGCodRubrica = txCodRub.Text
                        ' CR_AtualizaGratificacao runs in alteration mode for both inserts and
                        ' edits; the rubric is sent only on this path, not on deletion.
                        .CR_AtualizaGratificacao(CRHSAlteracao)
                        If .CR_oRetorno <> CRServicoOK Then GoTo Trata_Sai

                        '============================   EVENTOS S-2206  ===========================================================
                        If oModObj.CR_f77GetTipoVinculo(oModObj.CR_fGetTipoPessoa(lCodPessoa)) = 1 Then
                            ' Gratification changes request a single event code per bond type, not
                            ' the three used for deletions and salary saves.
                            oModObj.CR_f77CtrGerEventoAlt("S-2206")

                            '============================   EVENTOS S-2306  ===========================================================
                        ElseIf oModObj.CR_f77GetTipoVinculo(oModObj.CR_fGetTipoPessoa(lCodPessoa)) = 2 Then
                            oModObj.CR_f77CtrGerEventoAlt("S-2306")

                        End If
                        ' CR_oRetorno is checked again after the event requests, before the grid
                        ' is rebuilt and the audit line is written.
                        If .CR_oRetorno <> CRServicoOK Then GoTo Trata_Sai
                        sMontaGrid()
                        ' Registra no Log de atividades
                        sNomErro = "Salários/Manutenção Individual/Gratificações/Manutenção/Matrícula: " & CStr(lMatricula)
                        sNomErro = sNomErro & " Tab.Gratif./Gratif./Vigência/Valor: "
                        ' The audit line records table, gratification with its denomination,
                        ' effective date and formatted value.
                        sNomErro = sNomErro & txCodTab.Text & "/" & txCodGratif.Text & "-" & txDenom.Text & "/" & txDtVig.Text & "/" & Format6(txValorGratif.Text, "#,##0.00")
                        oAudit.CR_Registra(sNomErro)
                    End With
                End If

                ' Both save branches reach this only on success, and the Cancela trigger returns
                ' the toolbar and edit state to idle.
                CRTBAR1.CR_ClicaBotao(CRToolBar80.crEnumTBBotoes.tbbCancela)

            Case "CANCELA"

                ' Each mode gets its own idle toolbar pattern; only gratification mode has a frame
                ' and locks to undo.
                If liOperacao = 0 Then
                    CRTBAR1.CR_SetBarra("000220")
                ElseIf liOperacao = 3 Then
                    CRTBAR1.CR_SetBarra("10202")
                Else
                    CRTBAR1.CR_SetBarra("102220")

                    'Oculta frame de edição de Gratificações individuais
                    frEdicaoGrat.Visible = False

                    ' Re-enables the tab control and CRMATR1 locked by INCLUI and EDITA, so
                    ' another person can be selected.
                    SSTab1.Enabled = True
                    CRMATR1.CR_iBloqueado = False

                    ' Desmarca célula
                    grCot.Col = 0
                    ' Columns 0 to 4 of the current grid row are deselected and highlighting is
                    ' turned off, so no row looks selected after the edit ends.
                    grCot.ColSel = 4
                    grCot.HighLight = 0
                End If

                ' Resetting the edit mode in every mode keeps a later save from using a stale
                ' insert or edit mode.
                liModoEdicao = 0

        End Select

' Common exit: restores the default pointer whether the action finished, was cancelled or failed.
Trata_Sai:
        Me.MousePointer = MousePointerConstants.vbDefault
        Exit Sub

' Shows the runtime error number and description, resets the pointer and resumes at Trata_Sai, so
' nothing after the failing step runs.
Trata_Erro:
        iResp = 0
        iResp = oErr.CR_ExibeErros(Err.Number, Err.Description, 16, "Atualização", 0)
        Me.MousePointer = MousePointerConstants.vbDefault
        Resume Trata_Sai

    End Sub
#End Region

End Class
