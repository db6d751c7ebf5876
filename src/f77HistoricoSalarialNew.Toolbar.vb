' Handles every toolbar button of the salary history form by dispatching on the button key to
' exit, include, edit, delete, save, cancel or print. The integer P_hslTabAtiva picks the record
' kind. Salary and gratification records are edited in inline frames through the shared oHistSal
' object: the code sets its key properties, calls CR_MontaSet, CR_Exclui or CR_Salva, then reads
' CR_oRetorno. Supplementary-pay and grade records open modal editors, which hand results back
' through P_ModoOperacao and P_CodRetorno. INCLUI and EDITA set liModoEdicao, lock the
' registration control and disable SSTab1. SALVA reads that mode and CANCELA undoes it.
Imports VBLibrary

Partial Friend Class f77HistoricoSalarialNew
    Inherits VBLibrary.VB6Form


    'BOTOES DA APLICACAO
    Private Sub CRTBAR1_Clicado(ByVal Button As VBLibrary.VB6Button) Handles CRTBAR1.Clicado
        ' Any runtime error in any branch jumps to TrataErro, shows the error and ends the
        ' handler; work already done before the error is not rolled back.
        On Error GoTo TrataErro

        ' Receive the document number, type, date and note filled in by
        ' CR_f77BuscaHistSalarialDocumentos in EDITA; they stay empty in the other branches.
        Dim lsNumeroDoc As String = ""
        Dim lsTipoDoc As String = ""
        Dim isDataDoc As String = ""
        Dim lsObsDoc As String = ""
        ' Receives the original change date from CR_f77HistSalBuscaDataAltOriginal; EDITA formats
        ' it as dd/mm/yyyy before showing it.
        Dim lsDataAltOriginalBanco As String = ""

        ' The toolbar key selects the action; a key not listed here falls through the Select and
        ' does nothing.
        Select Case Button.Key

            Case "SAI"
                VB6Methods.Unload6(Me)
            Case "INCLUI"
                ' Needs the include privilege; without it the handler exits before any frame is
                ' shown or any mode is set.
                If Not CR_f76ChecaUsrPriv(lsUsrPrivInd, CRSegMgr80.crEnumPrivilegios.crPrivIncluir, 0) Then Exit Sub
                ' The active tab is tested against the literals 0 and 1 to choose the inline
                ' frame; the same value is tested again below against CR_REM_COMPL and CR_GRADE.
                If P_hslTabAtiva = 0 Then
                    frEdicaoHS.Visible = True
                    frEdicaoHS.Caption = "Inclusão"
                    frEdicaoHS.ZOrder(0)
                    Me.cmdPLst.Item(0).Enabled = True
                    ' Focus goes to the change date, then the frame is cleared with sLimpaTela.
                    txeData.SetFocus()
                    sLimpaTela(CR_SAL)

                    ' The company, branch, registration number and record number are assigned
                    ' after sLimpaTela runs, so the new record starts with the current employee's
                    ' identifiers whatever the clear resets.
                    txCodEmpresa.Text = CR77LibLogin.HSIS.CodEmpresa
                    txNroFilial.Text = iNroFilial
                    txNroMatric.Text = lMatricula
                    txNroRegistro.Text = oModObj.CR_fGetNroRegistro(lCodPessoa)
                ElseIf P_hslTabAtiva = 1 Then
                    frEdicaoHG.Visible = True
                    frEdicaoHG.Caption = "Inclusão"
                    frEdicaoHG.ZOrder(0)
                    ' Lookup buttons 9, 8 and 7 are the motive, gratification and table pickers,
                    ' as their focus use in SALVA shows. They are enabled for inclusion because
                    ' those fields form the record key.
                    Me.cmdPLst.Item(9).Enabled = True
                    Me.cmdPLst.Item(8).Enabled = True
                    Me.cmdPLst.Item(7).Enabled = True
                    txeHGData.SetFocus()
                    sLimpaTela(CR_GRAT)

                    txHGCodEmpresa.Text = CR77LibLogin.HSIS.CodEmpresa
                    txHGNroFilial.Text = iNroFilial
                    txHGNroMatricula.Text = lMatricula
                    txHGNroRegistro.Text = oModObj.CR_fGetNroRegistro(lCodPessoa)

                    ' Switches the inner tab control to the gratification page so the entry frame
                    ' and its page are shown together.
                    SSTab2.Tab = CR_HTab_Gratificacao
                End If

                ' Supplementary-pay and grade records are edited in a modal dialog with
                ' P_ModoOperacao = 1 (include). P_CodRetorno = 0 means the dialog saved nothing,
                ' so the grid is left as it is.
                If P_hslTabAtiva = CR_REM_COMPL Then
                    P_ModoOperacao = 1
                    Call f76HistSalRemCompEdita.Show(1, Nothing)
                    If P_CodRetorno = 0 Then
                        Exit Sub
                    End If
                    Call sMostraGridRC()
                ElseIf P_hslTabAtiva = CR_GRADE Then
                    P_ModoOperacao = 1 'Inclusao
                    Call f76HistSalGradeEdita.Show(1, Nothing)
                    If P_CodRetorno = 0 Then
                        Exit Sub
                    End If
                    Call sMostraGridGR()
                Else
                    liModoEdicao = CR_INCLUI
                    CRMATR1.CR_iBloqueado = True
                    Me.SSTab1.Enabled = False
                    CRTBAR1.CR_SetBarra(lsIncluiCancela)
                End If

            Case "EDITA"
                ' lfLoading is raised while EDITA fills controls and lowered at the end of the
                ' branch; other code may read it to ignore change events during the load.
                lfLoading = True
                liModoEdicao = CR_EDITA
                With oHistSal
                    ' The person code is part of the lookup key for both the salary and the
                    ' gratification load.
                    .CR_aCodPessoa = lCodPessoa

                    If P_hslTabAtiva = CR_SAL Then
                        frEdicaoHS.Visible = True
                        frEdicaoHS.Caption = "Edita Histórico Salarial"
                        frEdicaoHS.ZOrder(0)
                        ' The change date and lookup button 0 are disabled in edit mode because
                        ' the date and motive identify the record being loaded and later saved.
                        Me.txeData.Enabled = False
                        Me.cmdPLst.Item(0).Enabled = False
                        .CR_aDataAlteracao = txeData.FormattedText
                        .CR_aCodMotivo = txMotivoAlter.Text
                        ' Loads the salary record keyed by person, change date and motive.
                        ' Controls are filled only when CR_oRetorno is 0; otherwise the frame
                        ' stays visible and the toolbar and locks are left unchanged.
                        .CR_MontaSet(CR_SAL, CR_PRI)
                        If oHistSal.CR_oRetorno = 0 Then
                            txCodCargo.Text = .CR_aHSCodCargo
                            txDenomCargo.Text = .CR_aHSDenominacao
                            txCodGrupo.Text = .CR_aHSCodGrupo
                            txClasse.Text = .CR_aHSCodClasse
                            txNroNivel.Text = .CR_aHSNroNivel
                            txCodTabela.Text = .CR_aHSCodTabela
                            txeDataVigencia.Text = .CR_aHSDataVigencia
                            ' Amounts are shown with thousands grouping and two decimals; SALVA
                            ' later checks them only with IsNumeric6.
                            txValor.Text = VB6Methods.Format6(.CR_aHSValorSalario, "#,##0.00")
                            txVarPercentual.Text = VB6Methods.Format6(.CR_aVariacaoPercentual, "#,##0.00")
                            ' Looks up the motive description by its trimmed code, so stray spaces
                            ' in the code field do not break the lookup.
                            lblHSMotivo.Caption = oModObj.CR_fGetDescrCarac(CR_CARAC_MTV_ALT_SALARIAL, Trim(txMotivoAlter.Text))

                            txCodEmpresa.Text = .CR_aCodEmpresa
                            txNroFilial.Text = .CR_aNroFilial
                            txNroMatric.Text = .CR_aNroMatricula
                            txNroRegistro.Text = .CR_aNroRegistro


                            ' The original change date is loaded only when the IdDataAltOriginal
                            ' option is on; SALVA then requires it to be a valid date.
                            If IdDataAltOriginal Then
                                oModObj.CR_f77HistSalBuscaDataAltOriginal(lCodPessoa, .CR_aDataAlteracao, .CR_aCodMotivo, _
                                                                      lsDataAltOriginalBanco)
                                txeDataAltOriginal.Text = VB6Methods.Format6(lsDataAltOriginalBanco, "dd/mm/yyyy")
                            End If

                            ' The toolbar switches to its edit/cancel layout and the selectors are
                            ' locked only after a successful load, matching the include path.
                            CRTBAR1.CR_SetBarra(lsEditaCancela)

                            CRMATR1.CR_iBloqueado = True
                            Me.SSTab1.Enabled = False

                            ' Document fields are loaded only when the login's CustomID equals
                            ' "CST0139"; SALVA writes them back under the same test.
                            If CR77LibLogin.HSIS.CustomID = "CST0139" Then
                                oModObj.CR_f77BuscaHistSalarialDocumentos(lCodPessoa, .CR_aDataAlteracao, .CR_aCodMotivo, lsNumeroDoc, lsTipoDoc, isDataDoc, lsObsDoc)

                                txNumeroDocumento.Text = lsNumeroDoc
                                txeDataDocumento.Text = VB6Methods.Format6(isDataDoc, "dd/mm/yyyy")
                                txTipoDocumento.Text = lsTipoDoc
                                ' Val turns the type code into a number before the description
                                ' lookup; a blank code gives 0.
                                lblTipoDocumento.Caption = oModObj.CR_fGetDescrCarac(CR_CARAC_TP_DOC, Val(txTipoDocumento.Text))
                                txtObservacaoDoc.Text = lsObsDoc
                            End If


                        End If
                    ElseIf P_hslTabAtiva = 1 Then
                        frEdicaoHG.Visible = True
                        frEdicaoHG.Caption = "Edita Histórico Gratificação"
                        frEdicaoHG.ZOrder(0)
                        ' The gratification key is date, motive, cargo company, table and
                        ' gratification code, so the date field and the three lookup buttons are
                        ' disabled while editing.
                        Me.txeHGData.Enabled = False
                        Me.cmdPLst.Item(9).Enabled = False
                        Me.cmdPLst.Item(8).Enabled = False
                        Me.cmdPLst.Item(7).Enabled = False
                        .CR_aDataAlteracao = txeHGData.FormattedText
                        .CR_aCodMotivo = txHGCodMotivo.Text
                        ' P_EmpCargo is set on oHistSal here, in EXCLUI and in SALVA, so all three
                        ' operations use the same cargo company.
                        .CR_aCodEmpresaCargo = P_EmpCargo
                        .CR_aHGCodTabela = txHGCodTab.Text
                        .CR_aHGCodGratificacao = txHGCodGratif.Text
                        .CR_MontaSet(CR_GRAT, CR_PRI)
                        If oHistSal.CR_oRetorno = 0 Then
                            lblHGMotivo.Caption = oModObj.CR_fGetDescrCarac(CR_CARAC_MTV_ALT_SALARIAL, Trim(txHGCodMotivo.Text))
                            txHGCodTab.Text = .CR_aHGCodTabela
                            txHGDataVigencia.Text = VB6Methods.Format6(.CR_aHGDataVigencia, "dd/mm/yyyy")
                            txHGValor.Text = VB6Methods.Format6(.CR_aHGValorGratificacao, "#,##0.00")
                            txHGCodGratif.Text = .CR_aHGCodGratificacao
                            txHGDenomGratif.Text = .CR_aHGDenominacao
                            txHGVarPercentual.Text = VB6Methods.Format6(.CR_aVariacaoPercentual, "#,##0.00")
                            txHGCodEmpresa.Text = .CR_aCodEmpresa
                            txHGNroFilial.Text = .CR_aNroFilial
                            txHGNroMatricula.Text = .CR_aNroMatricula
                            txHGNroRegistro.Text = .CR_aNroRegistro
                            txAtoDesignacao.Text = .CR_aHGAtoDesignacao
                            txAtoDispensa.Text = .CR_aHGAtoDispensa
                            txAtoIncorporacao.Text = .CR_aHGAtoIncorporacao
                            mskDtInicioConf.Text = .CR_aHGDataIniFuncConf
                            mskDtFimConf.Text = .CR_aHGDataFimFuncConf
                            mskDtIncConf.Text = .CR_aHGDataIncorporacao
                            ' CR_aHGIncorporaFuncao is used as the option-button index. SALVA
                            ' stores 0 when option 0 is chosen and 1 otherwise, so a value of 1
                            ' selects option 1.
                            Me.opConfIncorporada(.CR_aHGIncorporaFuncao).Value = True
                            txValorIncFuncConf.Text = VB6Methods.Format6(.CR_aHGValorIncorporacao, "#,##0.00")

                            Me.SSTab2.Tab = CR_HTab_Gratificacao

                            CRTBAR1.CR_SetBarra(lsEditaCancela)
                            CRMATR1.CR_iBloqueado = True
                            Me.SSTab1.Enabled = False
                        End If
                    End If
                End With

                ' The modal editors are opened with P_ModoOperacao = 0 (edit). The grid is redrawn
                ' only if the dialog reports a change through P_CodRetorno, but the search button
                ' is clicked in either case.
                If P_hslTabAtiva = CR_REM_COMPL Then
                    P_ModoOperacao = 0
                    Call f76HistSalRemCompEdita.Show(1, Nothing)
                    If P_CodRetorno <> 0 Then
                        Call sMostraGridRC()
                    End If
                    CRTBAR1.CR_ClicaBotao(CR_DB_BUSCA)

                End If

                If P_hslTabAtiva = CR_GRADE Then
                    P_ModoOperacao = 0
                    Call f76HistSalGradeEdita.Show(1, Nothing)

                    If P_CodRetorno <> 0 Then
                        Call sMostraGridGR()
                    End If
                    CRTBAR1.CR_ClicaBotao(CR_DB_BUSCA)

                End If

                ' Lowered only when the branch completes; the error path leaves the handler before
                ' this line.
                lfLoading = False

            Case "EXCLUI"
                ' Deletion needs the delete privilege and then an explicit confirmation; answering
                ' No leaves everything untouched.
                If Not CR_f76ChecaUsrPriv(lsUsrPrivInd, CRSegMgr80.crEnumPrivilegios.crPrivExcluir, 0) Then Exit Sub
                If oErr.CR_ExibeErros(CR_MSG_ExcluiRegCorrente, "", 292, "Confirmação", 1) = vbNo Then Exit Sub

                With oHistSal
                    ' This block sets the person code for every tab, but it only deletes something
                    ' when the active tab is CR_SAL or CR_GRAT.
                    .CR_aCodPessoa = lCodPessoa

                    If P_hslTabAtiva = CR_SAL Then
                        .CR_aDataAlteracao = txeData.FormattedText
                        .CR_aCodMotivo = txMotivoAlter.Text
                        ' The salary record is deleted by person, change date and motive, taken
                        ' from the frame's current fields. Example: date and motive as shown in
                        ' txeData and txMotivoAlter.
                        .CR_Exclui(CR_SAL)
                        If .CR_oRetorno = 0 Then
                            ' After a successful delete the search button is clicked, an audit
                            ' line records registration, motive and date, and the salary grid is
                            ' redrawn.
                            CRTBAR1.CR_ClicaBotao(CR_DB_BUSCA)

                            oAudit.CR_Registra("Historico Salarial/Exclui/Salário/Matricula: " & lMatricula & " Motivo/Data: " & txMotivoAlter.Text & "/" & txeData.FormattedText)

                            Call sMostraGridSL()
                        End If
                    ElseIf P_hslTabAtiva = CR_GRAT Then
                        .CR_aDataAlteracao = txeHGData.FormattedText
                        .CR_aCodMotivo = txHGCodMotivo.Text
                        .CR_aCodEmpresaCargo = P_EmpCargo
                        .CR_aHGCodTabela = txHGCodTab.Text
                        .CR_aHGCodGratificacao = txHGCodGratif.Text
                        ' Gratification deletion uses the same five-part key as the edit load, so
                        ' the frame must still hold the record last loaded.
                        .CR_Exclui(CR_GRAT)
                        If .CR_oRetorno = 0 Then
                            CRTBAR1.CR_ClicaBotao(CR_DB_BUSCA)
                            oAudit.CR_Registra("Historico Salarial/Exclui/Gratificação/Matricula: " & lMatricula & " Motivo/Data: " & txHGCodMotivo.Text & "/" & txeHGData.FormattedText)
                            Call sMostraGridGF()
                        End If
                    End If
                End With

                ' For the modal tabs the key comes from the grid's selected row. Setting Col to 0
                ' and then 1 makes Text return that row's date and then its motive, which are kept
                ' in P_hslData and p_hslMotivo.
                If P_hslTabAtiva = CR_REM_COMPL Then
                    grRem.Col = 0
                    P_hslData = grRem.Text
                    grRem.Col = 1
                    p_hslMotivo = grRem.Text
                    With oHistComp
                        .CodPessoa = lCodPessoa
                        .DataAlteracao = P_hslData
                        .TipoAlteracao = p_hslMotivo

                        ' oHistComp and oHistGrad report results through Retorno rather than
                        ' CR_oRetorno; 0 triggers the search, the audit line and the grid redraw.
                        .Exclui()

                        If .Retorno = 0 Then
                            CRTBAR1.CR_ClicaBotao(CR_DB_BUSCA)
                            oAudit.CR_Registra("Historico Salarial/Exclui/Rem. Complementar/Matricula: " & _
                                                lMatricula & " Motivo/Data: " & p_hslMotivo & "/" & _
                                                P_hslData)
                            Call sMostraGridRC()
                        End If
                    End With
                ElseIf P_hslTabAtiva = CR_GRADE Then
                    grGrade.Col = 0
                    P_hslData = grGrade.Text
                    grGrade.Col = 1
                    p_hslMotivo = grGrade.Text
                    With oHistGrad
                        .CodPessoa = lCodPessoa
                        .DataAlteracao = P_hslData
                        .TipoAlteracao = p_hslMotivo

                        .Exclui()

                        If .Retorno = 0 Then
                            CRTBAR1.CR_ClicaBotao(CR_DB_BUSCA)
                            oAudit.CR_Registra("Historico Salarial/Exclui/Grade/Matricula: " & _
                                                lMatricula & " Motivo/Data: " & p_hslMotivo & "/" & _
                                                P_hslData)
                            Call sMostraGridGR()
                        End If
                    End With
                End If

            Case "SALVA"
                ' Saving both new and edited records is gated by the include privilege.
                If Not CR_f76ChecaUsrPriv(lsUsrPrivInd, CRSegMgr80.crEnumPrivilegios.crPrivIncluir, 0) Then Exit Sub

                ' Each check below shows a message, moves focus to the offending control and
                ' exits, so only the first failure is reported and nothing is written until all
                ' checks pass.
                If P_hslTabAtiva = CR_SAL Then
                    If Not VB6Methods.IsDate6(txeData.FormattedText) Then
                        oErr.CR_Msg(CR_Show_General_Crit, vbCritical, "Crítica")
                        txeData.SetFocus()
                        Exit Sub
                    End If

                    If Trim(txMotivoAlter.Text) = "" Then
                        oErr.CR_Msg(CR_SHOW_Motivo_Historico, vbCritical, "Crítica")
                        Me.cmdPLst.Item(2).SetFocus()
                        Exit Sub
                    End If

                    ' With IdDataAltOriginal on, the original change date becomes mandatory and
                    ' must parse as a date.
                    If IdDataAltOriginal AndAlso Not VB6Methods.IsDate6(txeDataAltOriginal.FormattedText) Then
                        oErr.CR_Msg(CR_Show_General_Data_Alteracao_Original, vbCritical, "Crítica")
                        Me.txeDataAltOriginal.SetFocus()
                        Exit Sub
                    End If

                    If Trim(txCodCargo.Text) = "" Then
                        oErr.CR_Msg(CR_SHOW_Codigo_Do_Cargo, vbCritical, "Crítica")
                        txCodCargo.SetFocus()
                        Exit Sub
                    End If

                    If Trim(txDenomCargo.Text) = "" Then
                        oErr.CR_Msg(CR_SHOW_Denominacao_Codigo_Cargo, vbCritical, "Crítica")
                        Me.txDenomCargo.SetFocus()
                        Exit Sub
                    End If

                    ' A salary table requires a valid effective date. Without a table, the
                    ' effective date and level are cleared so the save carries neither.
                    If Trim(txCodTabela.Text) <> "" Then
                        If oModObj.GetTextBoxValue(txeDataVigencia) = "" Then
                            oErr.CR_Msg(CR_Show_General_Data_Vigencia, vbCritical, "Crítica")
                            Me.txeDataVigencia.SetFocus()
                            Exit Sub
                        ElseIf Not VB6Methods.IsDate6(txeDataVigencia.FormattedText) Then
                            oErr.CR_Msg(CR_Show_General_Data_Vigencia, vbCritical, "Crítica")
                            Me.txeDataVigencia.SetFocus()
                            Exit Sub
                        End If
                    Else
                        txeDataVigencia.Text = ""
                        txNroNivel.Text = ""
                    End If

                    ' Level is optional, but if typed it must be numeric; it is later stored with
                    ' Val, so a blank level is saved as 0.
                    If Trim(txNroNivel.Text) <> "" Then
                        If Not VB6Methods.IsNumeric6(txNroNivel.Text) Then
                            oErr.CR_Msg(CR_Show_Inv_Nro_Nivel_Error, vbCritical, "Crítica")
                            txNroNivel.SetFocus()
                            Exit Sub
                        End If
                    End If

                    ' Salary value and percentage variation are checked only for being numeric; no
                    ' range is enforced here.
                    If Not VB6Methods.IsNumeric6(txValor.Text) Then
                        oErr.CR_Msg(CR_SHOW_Valor_Invalido, vbCritical, "Crítica")
                        txValor.SetFocus()
                        Exit Sub
                    End If

                    If Not VB6Methods.IsNumeric6(txVarPercentual.Text) Then
                        oErr.CR_Msg(CR_Show_Inv_Var_Percent_Error, vbCritical, "Crítica")
                        txVarPercentual.SetFocus()
                        Exit Sub
                    End If

                    If Trim(txCodEmpresa.Text) = "" Then
                        oErr.CR_Msg(CR_SHOW_OBRIGATORIO, vbCritical, "Crítica")
                        Me.cmdPLst.Item(3).SetFocus()
                        Exit Sub
                    End If

                    If Trim(txNroFilial.Text) = "" Then
                        oErr.CR_Msg(CR_SHOW_Nro_Filial_Inexistente, vbCritical, "Crítica")
                        Me.cmdPLst.Item(4).SetFocus()
                        Exit Sub
                    End If

                    If Trim(txNroMatric.Text) = "" Then
                        oErr.CR_Msg(CR_SHOW_Matricula_Error, vbCritical, "Crítica")
                        txNroMatric.SetFocus()
                        Exit Sub
                    End If

                    If Trim(txNroRegistro.Text) = "" Then
                        oErr.CR_Msg(CR_Show_Inv_Nro_Registro_Error, vbCritical, "Crítica")
                        txNroRegistro.SetFocus()
                        Exit Sub
                    End If

                    ' The document date is optional; when the masked box holds a value, that value
                    ' must be a valid date.
                    If oModObj.GetTextBoxValue(txeDataDocumento) <> "" AndAlso Not VB6Methods.IsDate6(txeDataDocumento.FormattedText) Then
                        oErr.CR_Msg(CR_SHOW_DATA_INV, vbCritical, "Crítica")
                        Me.txeDataDocumento.SetFocus()
                        Exit Sub
                    End If


                    With oHistSal
                        .CR_aCodPessoa = lCodPessoa
                        .CR_aDataAlteracao = txeData.FormattedText
                        .CR_aCodMotivo = txMotivoAlter.Text
                        .CR_aCodEmpresaCargo = P_EmpCargo
                        .CR_aHSCodCargo = txCodCargo.Text
                        .CR_aHSDenominacao = txDenomCargo.Text
                        .CR_aHSCodGrupo = txCodGrupo.Text
                        .CR_aHSCodClasse = txClasse.Text
                        .CR_aHSNroNivel = Val(txNroNivel.Text)
                        .CR_aHSCodTabela = txCodTabela.Text
                        ' GetTextBoxValue decides emptiness, so an empty mask is stored as an
                        ' empty string rather than as the box's formatted text.
                        If oModObj.GetTextBoxValue(txeDataVigencia) <> "" Then '02/01/2008 - PMS 13493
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

                        ' liModoEdicao, set by INCLUI or EDITA, is handed to CR_Salva together
                        ' with the record kind.
                        .CR_Salva(CR_SAL, liModoEdicao)
                        'Funcao para gravar 
                        If CR77LibLogin.HSIS.CustomID = "CST0139" Then
                            ' The document fields are keyed by person, change date and motive, the
                            ' same key as the salary row.
                            oModObj.CR_f77GravaHistSalarialDocumentos(lCodPessoa, txeData.FormattedText, txMotivoAlter.Text, txNumeroDocumento.Text, txTipoDocumento.Text, txeDataDocumento.FormattedText, txtObservacaoDoc.Text)
                        End If

                        ' The document write runs whatever CR_oRetorno holds after CR_Salva. The
                        ' original date, the audit entry and the grid refresh depend on a zero
                        ' return.
                        If IdDataAltOriginal AndAlso .CR_oRetorno = 0 Then
                            oModObj.CR_f77HistSalGravaDataAltOriginal(.CR_aCodPessoa, .CR_aDataAlteracao, .CR_aCodMotivo, txeDataAltOriginal.FormattedText)
                        End If

                        ' Only a successful save is audited. The message says Inclui or Edita from
                        ' the mode, then gives registration, date, cargo code and name, and the
                        ' value with two decimals.
                        If .CR_oRetorno = 0 Then

                            oAudit.CR_Registra("Histórico Salarial/" & _
                                              If(liModoEdicao = CR_INCLUI, "Inclui", "Edita") & "/Salário/Matrícula: " & lMatricula & " Data: " & _
                                              txeData.FormattedText & " Cargo/Salário: " & _
                                              txCodCargo.Text & "-" & txDenomCargo.Text & "/" & VB6Methods.Format6(txValor.Text, "#,##0.00"))
                            Call sMostraGridSL()

                        End If
                    End With

                ElseIf P_hslTabAtiva = CR_GRAT Then
                    'Tab Gratificacao/Vencimento
                    If Not VB6Methods.IsDate6(txeHGData.FormattedText) Then
                        ' The gratification path repeats the pattern of message, focus and exit,
                        ' in key order: date, motive, table, gratification code, then description.
                        oErr.CR_Msg(CR_Show_General_Crit, vbCritical, "Crítica")
                        txeHGData.SetFocus()
                        Exit Sub
                    End If

                    If Trim(txHGCodMotivo.Text) = "" Then
                        oErr.CR_Msg(CR_SHOW_Motivo_Historico, vbCritical, "Crítica")
                        Me.cmdPLst.Item(9).SetFocus()
                        Exit Sub
                    End If

                    If Trim(txHGCodTab.Text) = "" Then
                        oErr.CR_Msg(CR_SHOW_Tabela_Gratificacoes, vbCritical, "Crítica")
                        Me.cmdPLst.Item(7).SetFocus()
                        Exit Sub
                    End If

                    If Trim(txHGCodGratif.Text) = "" Then
                        oErr.CR_Msg(CR_Show_Cod_Gratificacao, vbCritical, "Crítica")
                        Me.cmdPLst.Item(8).SetFocus()
                        Exit Sub
                    End If

                    If Trim(txHGDenomGratif.Text) = "" Then
                        oErr.CR_Msg(CR_SHOW_Denominacao_Codigo_Cargo, vbCritical, "Crítica")
                        txHGDenomGratif.SetFocus()
                        Exit Sub
                    End If

                    If Not VB6Methods.IsNumeric6(txHGValor.Text) Then
                        oErr.CR_Msg(CR_Show_Inv_Value_Error, vbCritical, "Crítica")
                        txHGValor.SetFocus()
                        Exit Sub
                    End If

                    If Not VB6Methods.IsNumeric6(txHGVarPercentual.Text) Then
                        oErr.CR_Msg(CR_Show_Inv_Var_Percent_Error, vbCritical, "Crítica")
                        txHGVarPercentual.SetFocus()
                        Exit Sub
                    End If

                    If Trim(txHGCodEmpresa.Text) = "" Then
                        oErr.CR_Msg(CR_SHOW_OBRIGATORIO, vbCritical, "Crítica")
                        Me.cmdPLst.Item(10).SetFocus()
                        Exit Sub
                    End If

                    If Trim(txHGNroFilial.Text) = "" Then
                        oErr.CR_Msg(CR_SHOW_Nro_Filial_Inexistente, vbCritical, "Crítica")
                        Me.cmdPLst.Item(11).SetFocus()
                        Exit Sub
                    End If

                    If Trim(txHGNroMatricula.Text) = "" Then
                        oErr.CR_Msg(CR_SHOW_Matricula_Error, vbCritical, "Crítica")
                        txHGNroMatricula.SetFocus()
                        Exit Sub
                    End If

                    If Trim(txHGNroRegistro.Text) = "" Then
                        oErr.CR_Msg(CR_SHOW_Nro_Registro_Inexistente, vbCritical, "Crítica")
                        txHGNroRegistro.SetFocus()
                        Exit Sub
                    End If

                    ' The designation act is required. This check and the confidence-function date
                    ' checks use a plain message box and leave focus where it is.
                    If txAtoDesignacao.Text = "" Then
                        VB6Methods.MsgBox6("Informe o Ato de Designação", MsgBoxStyle.Information, "AVISO")
                        Exit Sub
                    End If

                    ' The confidence-function start date must always be valid. The incorporation
                    ' date is required only when option 1 (incorporated) is selected.
                    If Not VB6Methods.IsDate6(mskDtInicioConf.FormattedText) Then
                        VB6Methods.MsgBox6("Data Início Função de Confiança inválida", MsgBoxStyle.Information, "AVISO")
                        Exit Sub
                    ElseIf opConfIncorporada(1).Value = True And Not VB6Methods.IsDate6(mskDtIncConf.FormattedText) Then
                        VB6Methods.MsgBox6("Data Incorporação Função de Confiança inválida", MsgBoxStyle.Information, "AVISO")
                        Exit Sub
                    End If

                    With oHistSal
                        .CR_aCodPessoa = lCodPessoa
                        .CR_aDataAlteracao = txeHGData.FormattedText
                        .CR_aCodMotivo = txHGCodMotivo.Text
                        .CR_aCodEmpresaCargo = P_EmpCargo
                        .CR_aHGCodTabela = txHGCodTab.Text
                        .CR_aHGDataVigencia = txHGDataVigencia.Text
                        .CR_aHGCodGratificacao = txHGCodGratif.Text
                        .CR_aHGDenominacao = txHGDenomGratif.Text
                        .CR_aHGValorGratificacao = txHGValor.Text
                        .CR_aVariacaoPercentual = txHGVarPercentual.Text

                        .CR_aCodEmpresa = txHGCodEmpresa.Text
                        .CR_aNroFilial = txHGNroFilial.Text
                        .CR_aNroMatricula = txHGNroMatricula.Text
                        .CR_aNroRegistro = txHGNroRegistro.Text

                        .CR_aHGAtoDesignacao = txAtoDesignacao.Text
                        .CR_aHGAtoDispensa = txAtoDispensa.Text
                        .CR_aHGAtoIncorporacao = txAtoIncorporacao.Text
                        ' Option 0 stores 0 and any other choice stores 1, the same value EDITA
                        ' uses to pick the option button back.
                        .CR_aHGIncorporaFuncao = If(opConfIncorporada(0).Value = True, 0, 1)
                        .CR_aHGDataIniFuncConf = mskDtInicioConf.FormattedText
                        ' The end and incorporation dates are sent as empty strings when their
                        ' boxes are blank, and as formatted dates otherwise.
                        If mskDtFimConf.Text <> "" Then .CR_aHGDataFimFuncConf = mskDtFimConf.FormattedText Else _
                            .CR_aHGDataFimFuncConf = ""
                        If mskDtIncConf.Text <> "" Then .CR_aHGDataIncorporacao = mskDtIncConf.FormattedText Else _
                            .CR_aHGDataIncorporacao = ""
                        ' A leading "0" is prepended before conversion, so a blank field converts
                        ' as "0" and gives 0, and "250" becomes "0250", which gives 250.
                        .CR_aHGValorIncorporacao = CDbl(CStr(0) & txValorIncFuncConf.Text)

                        .CR_Salva(CR_GRAT, liModoEdicao)

                        ' The gratification audit line adds table, code, description, table date
                        ' and value to the mode, registration and date.
                        If .CR_oRetorno = 0 Then
                            oAudit.CR_Registra("Histórico de Gratificações/" & _
                                               If(liModoEdicao = CR_INCLUI, "Inclui", "Edita") & "/Gratificação/Matrícula: " & lMatricula & " Data: " & _
                                               txeHGData.FormattedText & " Tabela/Gratificação: " & _
                                               Me.txHGCodTab.Text & "-" & txHGCodGratif.Text & "-" & txHGDenomGratif.Text & _
                                               " Data Tabela/Valor:" & txHGDataVigencia.Text & "/" & VB6Methods.Format6(txHGValor.Text, "#,##0.00"))
                            Call sMostraGridGF()
                        End If

                    End With

                End If

                ' Every save attempt that passes validation ends by clicking the search button,
                ' whether or not CR_Salva returned 0.
                CRTBAR1.CR_ClicaBotao(CR_DB_BUSCA)

            Case "CANCELA"

                ' Any tab other than CR_SAL is treated as gratification here, so the gratification
                ' frame is hidden and cleared.
                If P_hslTabAtiva = CR_SAL Then
                    frEdicaoHS.Visible = False
                    frEdicaoHS.Caption = "<>"
                    Call sLimpaTela(CR_SAL)
                Else
                    frEdicaoHG.Visible = False
                    frEdicaoHG.Caption = "<>"
                    Call sLimpaTela(CR_GRAT)
                End If
                ' Restores what INCLUI and EDITA changed: no edit mode, the original toolbar, the
                ' employee selector unlocked and the outer tab enabled.
                liModoEdicao = CR_SEM_MODO
                CRTBAR1.CR_SetBarra(lsOriginal)
                CRMATR1.CR_iBloqueado = False
                Me.SSTab1.Enabled = True

            Case "IMPRIME"
                ' Printing needs the print privilege. The print form reads person, branch,
                ' grouping and registration from the shared P_hsl fields, which is why they are
                ' set before it opens.
                If Not CR_f76ChecaUsrPriv(lsUsrPrivInd, CRSegMgr80.crEnumPrivilegios.crPrivImprimir, 0) Then Exit Sub
                P_hslCodPessoa = lCodPessoa
                P_hslNroFilial = iNroFilial
                P_hslCodAgrupMatr = sCodAgrupMatr
                P_hslMatricula = lMatricula
                ' The print form opens modeless; DoEvents lets pending window messages be
                ' processed before this form repaints.
                Call f77HistoricoSalImprime.Show(0, Nothing)
                Call VB6Methods.DoEvents6()
                Me.Refresh()

        End Select

        ' Leaves before the label so a normal run does not fall into the error display.
        Exit Sub
TrataErro:

        ' Shows the runtime error's number and description with CR_TRAPERRO.
        oErr.CR_ExibeErros(Err().Number, Err().Description, CR_TRAPERRO, "Operação", 0)


    End Sub

End Class
