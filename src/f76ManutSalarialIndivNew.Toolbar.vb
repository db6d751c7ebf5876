' Handles every toolbar click on the individual salary maintenance form, branching first on the
' button key and then on liOperacao, which picks the active section: salaries (0), gratifications
' (1) or salary programming (3). Inclusion and editing open or fill the gratification frame, or
' hand the person's current data to the programming form. Deletion and saving go through oHistSal
' for history, then the grid or screen is refreshed, an audit line is written and, for some link
' types, a change event is queued. Saving a salary either writes a log pending approval (oLogApr)
' or applies the change at once, together with lotação, sindicato and vacancy updates. Several
' steps share the form-level state liModoEdicao, which marks the gratification frame as inclusion
' (1) or edition (0) between the INCLUI or EDITA click and the later SALVA or CANCELA click.
Imports VBLibrary.VB6Methods
Imports VBLibrary.VB6ArrayMethods

Partial Friend Class f76ManutSalarialIndivNew
    Inherits VBLibrary.VB6Form


    ''' <summary>
    ''' Keys not listed below fall through the Select and do nothing. Failures after the mouse
    ''' pointer is set use Exit Select instead of Exit Sub, so control still reaches L6 and the
    ''' pointer is restored. In SALVA, Exit Select also skips the final CR_ClicaBotao(7), so the
    ''' screen stays in its editing state.
    ''' </summary>
    Private Sub CRTBAR1_Clicado(ByVal Button As VBLibrary.VB6Button) Handles CRTBAR1.Clicado
        ' Any runtime error jumps to L7, which shows the error and then resumes at L6 to restore
        ' the mouse pointer.
        On Error GoTo L7

        ' Holds the typed salary once it passes the numeric check, and is reused below for the
        ' reference-range check.
        Dim vlVal As Double
        Dim iRet As Short
        Dim sCon As String = ""
        Dim sNroDoc As String = ""
        Dim sTipoDoc As String = ""
        Dim sDataDoc As String = ""
        Dim sObsDoc As String = ""

        ' INCLUI and EXCLUI act only on liOperacao 1 and 3. SALVA treats 0 as salaries and any
        ' other value as gratifications.
        Select Case Button.Key
            Case "SAI" 'Sair
                ' Leaves straight away, without passing through L6.
                Unload6(Me)
                Exit Sub
            Case "INCLUI" 'Inclui
                ' Without inclusion privilege the click is ignored and the screen is left
                ' unchanged.
                If Not CR_f76ChecaUsrPriv(C_mtsUsrPriv, CRSegMgr80.crEnumPrivilegios.privInclusao, 0) Then
                    Exit Sub
                End If
                If liOperacao = 1 Then
                    frEdicaoGrat.Visible = True
                    frEdicaoGrat.Caption = "Inclusão"
                    frEdicaoGrat.ZOrder(0)   'esta instrução faz o frame ficar por cima dos demais no form
                    SSTab2.Tab = 0
                    sLimpaTelaGrat()
                    ' Marks the frame as a new gratification, so SALVA includes it without
                    ' deleting a previous row first.
                    liModoEdicao = 1
                    ' The tabs and the matrícula control stay locked while the frame is open.
                    ' CANCELA unlocks them again.
                    SSTab1.Enabled = False
                    CRMATR1.CR_iBloqueado = True
                    'oesconder botao de dados confirmacao
                    cmdPList(1).Enabled = True
                    cmdPList(2).Enabled = False
                    CRTBAR1.CR_SetBarra("202110")

                ElseIf liOperacao = 3 Then
                    'oesconder botao de dados confirmacao
                    CRTBAR1.CR_SetBarra("000220")
                    ' The programming form is loaded and given the person's current cargo, level,
                    ' salary and sindicato before CR_Exibe. The list is reloaded with
                    ' sBuscaProgramacao only after CR_Exibe returns.
                    Load6(My.Forms.f76SalarioProgramacao)
                    With My.Forms.f76SalarioProgramacao
                        .CR_CodPessoa = lCodPessoa
                        .CR_NomePessoa = sNomePessoa
                        .CR_Matricula = lMatricula
                        .CR_CodCargoAtual = txCargo.Text
                        .CR_NomeCargoAtual = lblCargo.Caption
                        .CR_NivelAtual = Val(lblNivel.Caption)
                        .CR_SalarioAtual = txValor.Text
                        .CR_CodSindicato = lsCodSind
                        ' A group code is passed only when the multiple-group option is on and a
                        ' group is set. Otherwise the programming form gets an empty group.
                        If C_Opcoes.VincMultplGrupoCargo And P_crgCodGrupoCd <> "" Then
                            .CR_CodGrupoAtual = P_crgCodGrupoCd
                        Else
                            .CR_CodGrupoAtual = ""
                        End If
                        .CR_Exibe()
                        sBuscaProgramacao()
                        CRTBAR1.CR_ClicaBotao(7)
                    End With
                End If
            Case "EDITA" 'Edita
                ' lfLoading stays True only while the controls are filled from the loaded
                ' gratification.
                lfLoading = True

                With oGratIndiv 'tabela de gratificacoes
                    ' The gratification is looked up by person, salary-table company,
                    ' gratification code, table and vigência. The frame opens only when MontaSet
                    ' leaves Retorno at 0, so a failed lookup changes nothing on screen.
                    .CodPessoa = lCodPessoa
                    .CodEmpresa = P_EmpTabSalar
                    .CodGratificacao = txCodGratif.Text
                    .CodTabela = txCodTab.Text
                    .DataVigencia = txDtVig
                    .TotalSet = False
                    .MontaSet()

                    If .Retorno = 0 Then
                        frEdicaoGrat.Visible = True
                        SSTab2.Tab = 0
                        frEdicaoGrat.Caption = "Edição"
                        frEdicaoGrat.ZOrder(0)   'esta instrução faz o frame ficar por cima dos demais no form
                        cmdPList(1).Enabled = False
                        cmdPList(2).Enabled = False
                        ' Edition mode, which makes SALVA delete the existing gratification before
                        ' including it again.
                        liModoEdicao = 0

                        txDenom.Text = .Denominacao
                        txValorGratif.Text = Format6(.Valor, "#,##0.00", 0, 0)
                        txCodRub.Text = .CodRubrica
                        txAtoDesignacao.Text = .AtoDesignacao
                        txAtoDispensa.Text = .AtoDispensa
                        txAtoIncorporacao.Text = .AtoIncorporacao
                        mskDtInicioConf.Text = .DataInicio
                        mskDtFimConf.Text = .DataFim
                        mskDtIncConf.Text = .DataIncorporacao
                        ' The stored IncorporaFuncao value is used directly as the index of the
                        ' option button to select, so 0 selects opConfIncorporada(0) and 1 selects
                        ' opConfIncorporada(1).
                        opConfIncorporada(.IncorporaFuncao).Value = True
                        txValorIncFuncConf.Text = Format6(.ValorIncorporacao, "#,##0.00", 0, 0)
                        CRTBAR1.CR_SetBarra("201210")
                        SSTab1.Enabled = False
                        CRMATR1.CR_iBloqueado = True
                    End If
                End With
                lfLoading = False

            Case "EXCLUI" 'Exclui
                ' Deletion needs the exclusion privilege. A No answer to the confirmation leaves
                ' the Select before the pointer changes or any record is touched.
                If Not CR_f76ChecaUsrPriv(C_mtsUsrPriv, CRSegMgr80.crEnumPrivilegios.privExclusao, 0) Then
                    Exit Sub
                End If

                If oErr.CR_ExibeErros(12, "", 292, "Conformação", 1) = MsgBoxResult.No Then
                    Exit Select
                End If

                Me.MousePointer = 11

                If liOperacao = 1 Then 'Gratificacoes
                    With oHistSal
                        .CR_iModoDoHistorico = CRHstSal80.crEnumHSModoHistorico.CR_fModoHistExcluir
                        ' The current vigência date, when one is loaded, is passed as the history
                        ' date limit. Otherwise the limit is empty.
                        If dDataVigencia <> "" Then
                            .CR_iDataLimite = dDataVigencia
                        Else
                            .CR_iDataLimite = ""
                        End If
                        ' The user may skip the history entry only when the option that makes
                        ' salary history mandatory is off.
                        .CR_iPodeDispensar = Not C_Opcoes.HistSalObrigatorio
                        'Chamando o Historico para gratificacao
                        iGeraHist = .CR_PedeDadosHistorico()
                        ' Cancelling the history dialog stops the deletion before the
                        ' gratification is removed.
                        If iGeraHist = CRHstSal80.crEnumHSTipoRetorno.CR_fRetornoCancelar Then Exit Select
                        'Se a dispensa estiver desmarcada, entao terá historico
                        .CR_aCodPessoa = lCodPessoa
                        .CR_aHGCodTabela = txCodTab.Text            'codtab
                        .CR_aCodEmpresaCargo = P_EmpCargo
                        .CR_aHGCodGratificacao = txCodGratif.Text   'codgratif
                        .CR_aHGDataVigencia = txDtVig.Text          'datavigencia
                        .CR_aHGDenominacao = txDenom.Text           'denominacao
                        .CR_aHGValorGratificacao = txValorGratif.Text 'valor
                        .CR_aHGVariacaoPercentual = 0
                        .CR_aCodEmpresa = HSIS.CodEmpresa
                        .CR_aNroFilial = iNroFilial
                        .CR_aNroRegistro = lNroRegistro
                        .CR_aNroMatricula = lMatricula
                        .CR_AtualizaGratificacao(CRHstSal80.crEnumHSModoAlteracao.CR_fModoExcluir)
                        ' A nonzero return from the history update stops here, so the grid, audit
                        ' log and event are not touched.
                        If .CR_oRetorno <> 0 Then Exit Select

                        sMontaGrid()
                        CRTBAR1.CR_ClicaBotao(7)

                        oAudit.CR_Registra("Salários/Manutenção Individual/Gratificações/Exclusão/Matrícula: " & lMatricula)

                        ' The link type is derived from the person's type. Type 1 queues one event
                        ' code and type 2 another, and any other type queues none.
                        If oModObj.CR_f77GetTipoVinculo(oModObj.CR_fGetTipoPessoa(lCodPessoa)) = 1 Then
                            oModObj.CR_f77CtrGerEventoAlt("S-2206") 'vinculo CLT
                        ElseIf oModObj.CR_f77GetTipoVinculo(oModObj.CR_fGetTipoPessoa(lCodPessoa)) = 2 Then
                            oModObj.CR_f77CtrGerEventoAlt("S-2306") 'vinculo EST
                        End If
                    End With

                ElseIf liOperacao = 3 Then
                    ' A programming entry is identified by person, competência and service code.
                    ' The list and audit log are refreshed only when Exclui returns 0.
                    With oProgSal
                        .CodPessoa = lCodPessoa
                        .Competencia = lCompetencia
                        .CodServico = iCodServico
                        .Exclui()

                        If .Retorno = 0 Then
                            sBuscaProgramacao()
                            CRTBAR1.CR_ClicaBotao(7)
                            oAudit.CR_Registra("Salários/Manutenção Individual/Programação/Exclusão/Matrícula: " & lMatricula)
                        End If
                    End With
                End If


            Case "SALVA"    'Salva
                ' Saving needs the inclusion privilege even when editing. Without it,
                ' CR_ClicaBotao(7) runs before leaving.
                If Not CR_f76ChecaUsrPriv(C_mtsUsrPriv, CRSegMgr80.crEnumPrivilegios.privInclusao, 0) Then
                    CRTBAR1.CR_ClicaBotao(7)
                    Exit Sub
                End If

                'OBS: Criticas para Historico de Gratificacoes para Conformacao:
                'Não precisa de criticas
                'dados do cargo/nivel/salario foram preenchido automaticamente

                If liOperacao = 0 Then 'Salarios
                    ' A cargo is required. Focus goes to the cargo picker button cmdPList(0).
                    If Trim(txCargo.Text) = "" Then
                        oErr.CR_Msg(144, 16, "Crítica")
                        cmdPList(0).SetFocus()
                        Exit Sub
                    End If
                    If Trim(txValor.Text) = "" Then
                        ' A blank salary becomes 0, so it passes IsNumeric6 and falls through to
                        ' the check against lLogSalario.
                        txValor.Text = 0
                    End If
                    If Not IsNumeric6(txValor.Text) Then
                        oErr.CR_Msg(168, 16, "Crítica")
                        Exit Sub
                    Else
                        vlVal = txValor.Text
                        ' A salary below lLogSalario needs an explicit Yes to continue. Any other
                        ' answer cancels the save.
                        If vlVal < lLogSalario Then
                            If oErr.CR_Msg(459, 292, "Confirmação") <> vbYes Then
                                Exit Sub
                            End If
                        End If
                    End If
                    ' Projeto CST0139 Num. Documento - Tipo Documento - Data Documento
                    If HSIS.CustomID = "CST0139" Then
                        ' For this CustomID, document number, a valid document date and document
                        ' type must all be filled before anything is saved.
                        If Trim(txNumeroDocumento.Text) = "" Then
                            MsgBox6("Falta informar campo Número Documento!", MsgBoxStyle.Critical, "Aviso")
                            Exit Sub
                        End If

                        If Not IsDate(txeDataDocumento.Text) Then
                            MsgBox("Falta informar campo Data do Documento!", MsgBoxStyle.Critical, "Aviso")
                            Exit Sub
                        End If
                        If Trim(txTipoDocumento.Text) = "" Then
                            MsgBox("Falta informar campo Tipo do Documento!", MsgBoxStyle.Critical, "Aviso")
                            Exit Sub
                        End If
                    End If

                    ' Critica salarial somente quando msk niveis estiver bloqueada
                    ' significa que é um salario proposto manualmente
                    If C_Opcoes.VerificaSalNovo = True AndAlso cbNiveis.Enabled = False Then
                        ' vFaixa is read from index 1 to iNroNiveisRef, so its upper bound must
                        ' equal the number of reference levels and that number must not be zero.
                        If (UBound6(vFaixa, 1) <> iNroNiveisRef) Or iNroNiveisRef = 0 Then
                            sCon = "O número de níveis especificado para a tabela de referência está incompatível com o número de faixas ou não há tabela de referência definida!"
                            MsgBox6(sCon, MsgBoxStyle.Critical, "Crítica")
                            Exit Sub
                        End If

                        ' Example: with 5 levels, vFaixa(1) = 1,000.00 and vFaixa(5) = 3,000.00, a
                        ' salary of 3,500 is rejected and the message shows those two limits.
                        If vlVal < vFaixa(1) Or vlVal > vFaixa(iNroNiveisRef) Then
                            sCon = "O valor do salário está fora das faixas de referência!"
                            sCon = sCon & " Mínimo: " & Format6(vFaixa(1), "#,##0.00", 0, 0)
                            sCon = sCon & " Máximo: " & Format6(vFaixa(iNroNiveisRef), "#,##0.00", 0, 0)
                            MsgBox6(sCon, MsgBoxStyle.Critical, "Crítica")
                            Exit Sub
                        End If
                    End If

                    'obtem dados do historico
                    Me.MousePointer = 11

                    'gera log pendente de aprovação salarial
                    If C_Opcoes.AprovReajuste = 1 Then
                        With oHistSal

                            '---------------------------------------------------------------
                            '   – por desenho, quando for qualquer alteração salarial e 
                            '   estiver parametrizado para ficar pendente de aprovação 
                            '   montamos o historico mas nao gravamos.
                            '---------------------------------------------------------------
                            'Update - ficha n. 37778
                            iGeraHist = .CR_PedeDadosHistorico
                            ' Cancelling the history dialog abandons the save and leaves no log.
                            If iGeraHist = CRHstSal80.crEnumHSTipoRetorno.CR_fRetornoCancelar Then Exit Select


                            'o lançamento com data futura(jaa sei) so serah aprovada quando a
                            'data de vigencia chegar, com isso o atu.cargo.salario em AtualizaCargoSalario 
                            'nao serah mais o cargo/salario para prox. reajuste e depois de aprovado
                            'a data de vigencia sera concatenada com a dt.alteracao. qdo a dt.alteração for
                            'maior que a data de vigência, aparecerá novamente no processo de aprovação
                            'porem, quando aprovar, o cargo salario ja estara atualizado.

                            'esses dados serao copiados para o log definitivo no momento da aprovacao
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
                            .NroNivel = Val(lblNivel.Caption)
                            ' The new salary is taken from the screen. The old value for the
                            ' percentage comes from oSalPes.ValorSalario.
                            .ValorSalario = txValor.Text

                            'calcula percentuais
                            If oSalPes.ValorSalario = 0 Then
                                .VariacaoPercentual = 0
                            Else
                                .VariacaoPercentual = Format6(((txValor.Text * 100) / oSalPes.ValorSalario) - 100, "#,##0.00", 0, 0)
                            End If

                            .CodEmpresa = HSIS.CodEmpresa
                            .NroFilial = iNroFilial
                            .NroRegistro = lNroRegistro
                            .NroMatricula = lMatricula

                            'SS-8210 - Log de Aprovação dos Salários
                            If HSIS.CustomID = "CST0021" Then
                                ' Each text box is cut into four 250-character slices starting at
                                ' positions 1, 251, 501 and 751. Text past the 1000th character is
                                ' not copied.
                                .LogPessoal0 = Mid(txLogPess.Text, 1, 250)
                                .LogPessoal1 = Mid(txLogPess.Text, 251, 250)
                                .LogPessoal2 = Mid(txLogPess.Text, 501, 250)
                                .LogPessoal3 = Mid(txLogPess.Text, 751, 250)

                                .AvalDesemp0 = Mid(txAvalDesemp.Text, 1, 250)
                                .AvalDesemp1 = Mid(txAvalDesemp.Text, 251, 250)
                                .AvalDesemp2 = Mid(txAvalDesemp.Text, 501, 250)
                                .AvalDesemp3 = Mid(txAvalDesemp.Text, 751, 250)
                            End If


                            ' Salva is called in inclusion or alteration mode depending on whether
                            ' BuscaChave finds an existing log for the key already set above.
                            If .BuscaChave() = False Then
                                .Salva(1)   'inclusao
                            Else
                                .Salva(0)   'alteracao
                            End If

                            ' A return above 2 is shown to the user. Returns of 1 or 2 end the
                            ' save silently, and only 0 goes on to the audit and e-mail steps.
                            If .Retorno > 2 Then
                                iRet = oErr.CR_ExibeErros(.Retorno, "", 16, "Salva", 1)
                                Exit Select
                            End If

                            If .Retorno <> 0 Then
                                Exit Select
                            End If

                            sCon = "Salários/Manutenção Individual/Salários/Log Alteração/Matrícula: " & lMatricula
                            ' The audit line pairs the previous cargo and salary (the Trilha
                            ' fields) with the new values on screen.
                            sCon = sCon & " Cargo/Salário Ant.: " & sCodCargoTrilha & " - " & sNomCargoTrilha & "/" & Format6(vVlrSalarTrilha, "#,##0.00", 0, 0)
                            sCon = sCon & " Cargo/Salário Atu.: " & txCargo.Text & " - " & lblCargo.Caption & "/" & Format6(txValor.Text, "#,##0.00", 0, 0)
                            oAudit.CR_Registra(sCon)

                            'controle de emails - Manutenção Individual /Seção de Salários /SÓ GRAVA PARA CONTROLE DE AVISO/ nao bloqueia
                            'ver f76ManutSalarialSalarios no object oEmlCtrAvs da um trabalho sem fim, nao consegui separar uma funçao comum.
                            If EmlLimSal <> 0 Then
                                ' An alert record is written only when a limit is configured and
                                ' the raise exceeds it. Example: old 1,000.00, new 1,600.00, limit
                                ' 500 gives a difference of 600, so an alert of type 1 is saved
                                ' with Situacao 0.
                                If CDbl(Format6(txValor.Text - oSalPes.ValorSalario, "#,##0.00", 0, 0)) > EmlLimSal Then

                                    With oEmlCtrAvs

                                        '1-salarios 2-programacao 3-estrategico
                                        .TipoAviso = 1
                                        .CodUsuario = HSIS.UsrNome
                                        .CodPessoa = lCodPessoa
                                        .TextoMens = "Reajuste salarial acima do limite de " & Format6(EmlLimSal, "#,##0.00", 0, 0)
                                        .TextoMens = .TextoMens & " (Sal.Anterior " & Format6(oSalPes.ValorSalario, "#,##0.00", 0, 0)
                                        .TextoMens = .TextoMens & " Sal.Novo " & Format6(txValor.Text, "#,##0.00", 0, 0) & ")"
                                        .Situacao = 0
                                        .Salva(1)

                                    End With
                                End If
                            End If

                        End With

                    Else    'somente grava histórico (reciclagem total com data futura)
                        'nao ha mais necessidade devido lancamento futuro pendente de aprovacao
                        With oHistSal
                            ' Same history setup as the deletion path: the vigência date is the
                            ' limit, and the entry can be skipped only when history is not
                            ' mandatory.
                            .CR_iModoDoHistorico = CRHstSal80.crEnumHSModoHistorico.CR_fModoHistExcluir
                            If dDataVigencia <> "" Then
                                .CR_iDataLimite = dDataVigencia
                            Else
                                .CR_iDataLimite = ""
                            End If
                            .CR_iPodeDispensar = Not C_Opcoes.HistSalObrigatorio
                            'Chamando o Historico para atualizar cargo/salario
                            iGeraHist = .CR_PedeDadosHistorico()
                            If iGeraHist = CRHstSal80.crEnumHSTipoRetorno.CR_fRetornoCancelar Then Exit Select
                            'Se a dispensa estiver desmarcada, entao terá historico

                            .CR_aCodPessoa = lCodPessoa
                            .CR_aHSCodTabela = lblTabSal.Caption
                            .CR_aHSCodCargo = txCargo.Text
                            .CR_aCodEmpresaCargo = P_EmpCargo
                            .CR_aHSCodClasse = lblClasse.Caption
                            .CR_aHSCodGrupo = sCodGrupo
                            .CR_aHSDataVigencia = dDataVigencia
                            .CR_aHSDenominacao = lblCargo.Caption
                            .CR_aHSNroNivel = Val(lblNivel.Caption)
                            ' Cargo, class, group, level and salary for the history all come from
                            ' the screen labels and text boxes, not from oSalPes.
                            .CR_aHSValorSalario = txValor.Text

                            'calcula percentuais
                            If oSalPes.ValorSalario = 0 Then
                                .CR_aHGVariacaoPercentual = 0
                            Else
                                .CR_aHGVariacaoPercentual = Format6(((txValor.Text * 100) / oSalPes.ValorSalario) - 100, "#,##0.00", 0, 0)
                            End If

                            .CR_aCodEmpresa = HSIS.CodEmpresa
                            .CR_aNroFilial = iNroFilial
                            .CR_aNroRegistro = lNroRegistro
                            .CR_aNroMatricula = lMatricula
                            ' CR_AtualizaCargoSalario writes the new cargo and salary. A nonzero
                            ' CR_oRetorno stops before events, documents, audit, lotação and
                            ' sindicato are touched.
                            .CR_AtualizaCargoSalario()
                            If .CR_oRetorno <> 0 Then
                                Exit Select
                            End If
                            If oModObj.CR_f77GetTipoVinculo(oModObj.CR_fGetTipoPessoa(lCodPessoa)) = 1 Then
                                oModObj.CR_f77CtrGerEventoAlt("S-2206") 'vinculo CLT
                            ElseIf oModObj.CR_f77GetTipoVinculo(oModObj.CR_fGetTipoPessoa(lCodPessoa)) = 2 Then
                                oModObj.CR_f77CtrGerEventoAlt("S-2306") 'vinculo EST
                            End If

                            ' Projeto CST0139 Num. Documento - Tipo Documento - Data Documento
                            If HSIS.CustomID = "CST0139" Then
                                ' Appending "" turns a Nothing value into an empty string. The
                                ' documents are keyed by the alteration date and motive just
                                ' returned by the history dialog.
                                sNroDoc = txNumeroDocumento.Text & "" '<-- Número Documento
                                sTipoDoc = txTipoDocumento.Text & ""  '<-- Tipo Documento
                                sDataDoc = txeDataDocumento.FormattedText & "" '<-- Data Documento
                                sObsDoc = txtObservacaoDoc.Text & "" '<-- Observação Documento
                                oModObj.CR_f77GravaHistSalarialDocumentos(lCodPessoa, .CR_aDataAlteracao, .CR_aCodMotivo, sNroDoc, sTipoDoc, sDataDoc, sObsDoc)
                            End If
                            If .CR_oRetorno <> 0 Then
                                Exit Select
                            End If

                            sCon = "Salários/Manutenção Individual/Salários/Alteração/Matrícula: " & lMatricula
                            sCon = sCon & " Cargo/Salário Ant.: " & sCodCargoTrilha & " - " & sNomCargoTrilha & "/" & Format6(vVlrSalarTrilha, "#,##0.00", 0, 0)
                            sCon = sCon & " Cargo/Salário Atu.: " & txCargo.Text & " - " & lblCargo.Caption & "/" & Format6(txValor.Text, "#,##0.00", 0, 0)
                            oAudit.CR_Registra(sCon)

                            'controle de emails - Manutenção Individual /Seção de Salários /SÓ GRAVA PARA CONTROLE DE AVISO/ nao bloqueia
                            'ver f76ManutSalarialSalarios no object oEmlCtrAvs da um trabalho sem fim, nao consegui separar uma funçao comum.
                            If EmlLimSal <> 0 Then
                                If CDbl(Format6(txValor.Text - oSalPes.ValorSalario, "#,##0.00", 0, 0)) > EmlLimSal Then

                                    With oEmlCtrAvs

                                        '1-salarios 2-programacao 3-estrategico
                                        .TipoAviso = 1
                                        .CodUsuario = HSIS.UsrNome
                                        .CodPessoa = lCodPessoa
                                        .TextoMens = "Reajuste salarial acima do limite de " & Format6(EmlLimSal, "#,##0.00", 0, 0)
                                        .TextoMens = .TextoMens & " (Sal.Anterior: " & Format6(oSalPes.ValorSalario, "#,##0.00", 0, 0)
                                        .TextoMens = .TextoMens & " Sal.Novo: " & Format6(txValor.Text, "#,##0.00", 0, 0)
                                        ' This message also includes the difference, which the
                                        ' message in the approval path does not.
                                        .TextoMens = .TextoMens & " Diferença: " & Format6(txValor.Text - oSalPes.ValorSalario, "#,##0.00", 0, 0) & ")"
                                        .Situacao = 0
                                        .Salva(1)

                                    End With
                                End If
                            End If

                            ' Mostra a tela novamente para apresentar os dados do Ultimo Reajuste
                            sMostraTela()
                        End With


                        'atualiza transferencias de lotacao e sindicato
                        With oPesPFU 'tabela de transferencia de lotacao
                            ' A lotação transfer is saved only when a lotação code is typed. A
                            ' nonzero return ends the save before the sindicato step.
                            If Trim(txCodLotacao.Text) <> "" Then
                                .CodPessoa = lCodPessoa
                                .CodLotacao = Trim(txCodLotacao.Text)
                                .Salva(2)
                                If .Retorno <> 0 Then
                                    Exit Select
                                End If

                                'criar historico para transferencia
                                If IsDate6(oHistSal.CR_aDataAlteracao) Then
                                    With oHstLot
                                        .CodPessoa = lCodPessoa
                                        .DataEntrada = oHistSal.CR_aDataAlteracao
                                        .CodLotacao = Trim(txCodLotacao.Text)
                                        .CodEmpresa = HSIS.CodEmpresa
                                        .NroFilial = iNroFilial
                                        .NroMatrExterno = lMatricula
                                        .NroRegistro = lNroRegistro

                                        ' Projeto CST0139 Num. Documento - Tipo Documento - Data Documento
                                        If HSIS.CustomID = "CST0139" Then
                                            .NroDocumento = txNumeroDocumento.Text & ""  '<-- Número Documento
                                            .TipoDocumento = txTipoDocumento.Text & "" '<-- Tipo Documento
                                            .DataDocumento = txeDataDocumento.FormattedText & "" '<-- Data Documento
                                            .ObservacaoDocumento = txtObservacaoDoc.Text & "" '<-- Observação Documento
                                        End If

                                        .Salva(1)
                                        'retorno 15: registro existe e nao vai atualizar
                                        If .Retorno <> 0 And Not (.Retorno = 15) Then
                                            Exit Select
                                        End If
                                    End With
                                End If
                            End If

                        End With

                        'atualiza transf sindicato
                        With oPesPFF 'tabela de transferencia de sindicato
                            ' The sindicato transfer runs only when a sindicato code is typed. A
                            ' failure skips the vacancy handling.
                            If Trim(txCodSind.Text) <> "" Then
                                .CodPessoa = lCodPessoa
                                .CodSind = Trim(txCodSind.Text)
                                .SalvaSindicato()
                                If .Retorno <> 0 Then
                                    Exit Select
                                End If
                            End If
                        End With

                        'avaliacao - caso nao vague vaga na substituição
                        sTratamentoVagas()

                    End If

                Else 'Gratificacoes
                    'critica
                    If Trim(txCodTab.Text) = "" Then
                        ' Table, gratification and rubric codes are all required. Each failure
                        ' moves focus to its own picker button (1, 2 or 3).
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

                    If txAtoDesignacao.Text = "" Then
                        MsgBox6("Informe o Ato de Designação", MsgBoxStyle.Information, "AVISO")
                        Exit Sub
                    End If
                    If Not IsDate6(mskDtInicioConf.FormattedText) Then
                        MsgBox6("Data Início Função de Confiança inválida", MsgBoxStyle.Information, "AVISO")
                        Exit Sub
                    End If
                    ' An incorporation date is required only when the second incorporation option,
                    ' index 1, is selected.
                    If opConfIncorporada(1).Value = True And Not IsDate6(mskDtIncConf.FormattedText) Then
                        MsgBox6("Data Incorporação Função de Confiança inválida", MsgBoxStyle.Information, "AVISO")
                        Exit Sub
                    End If

                    'obtem dados do historico
                    Me.MousePointer = 11

                    With oHistSal
                        .CR_iModoDoHistorico = CRHstSal80.crEnumHSModoHistorico.CR_fModoHistExcluir
                        If dDataVigencia <> "" Then
                            .CR_iDataLimite = dDataVigencia
                        Else
                            .CR_iDataLimite = ""
                        End If
                        .CR_iPodeDispensar = Not C_Opcoes.HistSalObrigatorio
                        'Chamando o Historico para gratificacao
                        iGeraHist = .CR_PedeDadosHistorico()
                        If iGeraHist = CRHstSal80.crEnumHSTipoRetorno.CR_fRetornoCancelar Then Exit Select
                        'Se a dispensa estiver desmarcada, entao terá historico
                        .CR_aCodPessoa = lCodPessoa
                        .CR_aCodEmpresaCargo = P_EmpCargo
                        .CR_aHGCodTabela = txCodTab.Text            'codtab
                        .CR_aHGCodGratificacao = txCodGratif.Text   'codgratif
                        .CR_aHGDataVigencia = txDtVig.Text          'datavigencia
                        .CR_aHGDenominacao = txDenom.Text           'denominacao
                        .CR_aHGValorGratificacao = txValorGratif.Text 'valor
                        .CR_aCodEmpresa = HSIS.CodEmpresa
                        .CR_aNroFilial = iNroFilial
                        .CR_aNroRegistro = lNroRegistro
                        .CR_aNroMatricula = lMatricula

                        '18/09/2007 incluido os dados conforme caso 7645
                        .CR_aHGCodRubrica = txCodRub.Text            'codrubrica
                        .CR_aHGAtoDesignacao = txAtoDesignacao.Text
                        .CR_aHGAtoDispensa = txAtoDispensa.Text
                        .CR_aHGAtoIncorporacao = txAtoIncorporacao.Text
                        ' Option index 0 maps to 0 and any other selection maps to 1, the same
                        ' value used to pick the option button in EDITA.
                        .CR_aHGIncorporaFuncao = If(opConfIncorporada(0).Value = True, 0, 1)
                        .CR_aHGDataIniFuncConf = mskDtInicioConf.FormattedText
                        ' The raw Text is tested so that an unfilled date is sent as an empty
                        ' string instead of the mask's formatted text.
                        If mskDtFimConf.Text <> "" Then
                            .CR_aHGDataFimFuncConf = mskDtFimConf.FormattedText
                        Else
                            .CR_aHGDataFimFuncConf = ""
                        End If
                        If mskDtIncConf.Text <> "" Then
                            .CR_aHGDataIncorporacao = mskDtIncConf.FormattedText
                        Else
                            .CR_aHGDataIncorporacao = ""
                        End If
                        ' Prefixing "0" makes an empty value read as "0". Example: "12,50" becomes
                        ' "012,50".
                        .CR_aHGValorIncorporacao = 0 & txValorIncFuncConf.Text

                        'Atualiza Tabela Gratificações
                        If liModoEdicao = 1 Then
                            .CR_AtualizaGratificacao(CRHstSal80.crEnumHSModoAlteracao.CR_fModoIncluir)
                        Else
                            .CR_AtualizaGratificacao(CRHstSal80.crEnumHSModoAlteracao.CR_fModoExcluir)
                            .CR_AtualizaGratificacao(CRHstSal80.crEnumHSModoAlteracao.CR_fModoIncluir)
                        End If
                        If .CR_oRetorno <> 0 Then Exit Select

                        If oModObj.CR_f77GetTipoVinculo(oModObj.CR_fGetTipoPessoa(lCodPessoa)) = 1 Then
                            oModObj.CR_f77CtrGerEventoAlt("S-2206") 'vinculo CLT
                        ElseIf oModObj.CR_f77GetTipoVinculo(oModObj.CR_fGetTipoPessoa(lCodPessoa)) = 2 Then
                            oModObj.CR_f77CtrGerEventoAlt("S-2306") 'vinculo EST
                        End If

                        If .CR_oRetorno <> 0 Then
                            Exit Select
                        End If


                    End With

                    ' The grid and audit line are refreshed only when the history update
                    ' succeeded, because every failure above leaves the Select.
                    sMontaGrid()

                    sCon = "Salários/Manutenção Individual/Gratificações/Manutenção/Matrícula: " & lMatricula
                    sCon = sCon & " Tab.Gratif./Gratif./Vigência/Valor: "
                    sCon = sCon & txCodTab.Text & "/" & txCodGratif.Text & "-" & txDenom.Text & "/" & txDtVig.Text & "/" & Format6(txValorGratif.Text, "#,##0.00", 0, 0)
                    oAudit.CR_Registra(sCon)
                End If

                ' Reached only when the salary or gratification path completed without an early
                ' exit.
                CRTBAR1.CR_ClicaBotao(7)

            Case "CANCELA"  'Cancela
                'oesconder botao de dados confirmacao
                If liOperacao = 0 Then 'salarios
                    CRTBAR1.CR_SetBarra("000220")
                ElseIf liOperacao = 3 Then    'programacao
                    CRTBAR1.CR_SetBarra("10202")
                Else    'gratificação
                    CRTBAR1.CR_SetBarra("102220")
                    With frEdicaoGrat
                        .Visible = False
                        SSTab1.Enabled = True
                        CRMATR1.CR_iBloqueado = False
                        grCot.Col = 0
                        grCot.ColSel = 4
                        grCot.HighLight = 0 'False
                    End With
                End If
                ' Always returns to edition mode, so a later save without a new INCLUI does not
                ' take the inclusion branch.
                liModoEdicao = 0

        End Select
' Shared exit point that restores the default mouse pointer, reached by normal completion, by Exit
' Select and by the error handler.
L6:
        Me.MousePointer = 0
        Exit Sub
L7:
        ' Shows the runtime error number and description, then resumes at L6 so the pointer is
        ' reset even after a failure.
        iRet = oErr.CR_ExibeErros(Err.Number, Err.Description, 16, "Atualização", 0)
        Me.MousePointer = 0
        Resume L6
    End Sub

End Class
