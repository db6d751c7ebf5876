' Fills a salary history grid from a record-set object and reacts to clicks on a remuneration
' grid, picklist results, tab changes and header edits. sMostraGridSL walks the set with
' CR_MontaSet and then CR_LeProximo until the return code is no longer OK, writing one grid row
' per kept record. The click handlers pass the selected date and motive to the edit form through
' the shared P_hslData and p_hslMotivo fields. After that modal form closes, P_CodRetorno decides
' whether the grid is reloaded. The change handlers check lfLoading so that values filled in code
' do not enable Save and Remove.
Option Strict Off
Option Explicit On

Imports VB = Microsoft.VisualBasic
Imports VBLibrary

Partial Friend Class f77HistoricoSalarial
    Inherits VB6Form

    'Loading flag

    Private Sub sMostraGridSL()
        ' Any error jumps to Trata_Erro, which reports it and resumes at Finaliza, so redraw and
        ' the mouse pointer are restored on both paths.
        On Error GoTo Trata_Erro
        '
        Dim lCont, lAlternativa As Short
        ' Decides per record whether it is written to the grid in the current pass.
        Dim lDataAltOriginalEncontrada As Boolean
        Dim lsDataAltOriginal As String = ""
        '
        MousePointer = VBRUN.MousePointerConstants.vbHourglass
        '
        With grCot
            ' Redraw is off while cells are filled so the grid is not repainted for each cell;
            ' Finaliza turns it back on.
            .Redraw = False
            '
            .Rows = 1
            ' Setting Rows to 1 first drops the old data rows and keeps the header, then the grid
            ' gets as many rows as fit its height at 230 per row; a height of 2300 gives 10 rows.
            .Rows = CInt(CType(grCot, VB6Control).Height / 230)
        End With
        '
        lCont = 1
        '
        For lAlternativa = 1 To 2
            'Obter Cargos Ocupados (principal e compartilhado)
            With oHistSal
                ' The person code must be set before CR_MontaSet builds the set for that person.
                .CR_aCodPessoa = lCodPessoa

                ' Both branches select the salary set; only the ordering mode differs with the
                ' custom ID.
                If CR77LibLogin.HSIS.CustomID <> "CST0004DESATIVADO" Then
                    'Caso seja implantado para todos os clientes
                    .CR_MontaSet(CRHstSal80.crEnumHSSelectSet.crSetSalario, CRHstSal80.crEnumHSModoSet.crSetSetOrdRegistro)
                Else
                    .CR_MontaSet(CRHstSal80.crEnumHSSelectSet.crSetSalario, CRHstSal80.crEnumHSModoSet.crSetSetOrdAltMotivo)
                End If
                '
                Do While .CR_oRetorno = CRHstSal80.crEnumHsRet.crHstOk

                    ' With this custom ID the records are split by the 01/07/1994 cutoff: pass 1
                    ' keeps alteration dates on or after it and pass 2 keeps earlier ones, so each
                    ' record appears exactly once, newer block first.
                    If CR77LibLogin.HSIS.CustomID = "CST0004DESATIVADO" Then
                        'Casca implantado apenas para as empresas com ID CST0004DESATIVADO
                        'Traz apenas remunerações até 01/07/1994
                        If lAlternativa = 2 Then
                            ' DateDiff6 returns cutoff minus alteration date in days; for an
                            ' alteration on 15/03/1990 it is positive, so pass 2 shows the record.
                            If VB6VariantMethods.DateDiff6("d", .CR_aDataAlteracao, VB6Methods.CDate6(VB6Methods.Format6("01/07/1994", "dd/mm/yyyy", 0, 0)), FirstDayOfWeek.Sunday, FirstWeekOfYear.Jan1) <= 0 Then
                                lDataAltOriginalEncontrada = False
                            Else
                                lDataAltOriginalEncontrada = True
                            End If
                            '
                        Else
                            ' For 15/03/1990 the difference is positive, so pass 1 skips the
                            ' record; for 01/07/1994 it is 0, so pass 1 shows it.
                            If VB6VariantMethods.DateDiff6("d", .CR_aDataAlteracao, VB6Methods.CDate6(VB6Methods.Format6("01/07/1994", "dd/mm/yyyy", 0, 0)), FirstDayOfWeek.Sunday, FirstWeekOfYear.Jan1) > 0 Then
                                lDataAltOriginalEncontrada = False
                            Else
                                lDataAltOriginalEncontrada = True
                            End If
                            '
                        End If

                    Else
                        'Caso seja implantado para todos os clientes
                        lDataAltOriginalEncontrada = True
                    End If
                    '
                    If lDataAltOriginalEncontrada = True Then
                        ' Each cell is written by selecting Row and Col first and then assigning
                        ' Text.
                        grCot.Row = lCont
                        '
                        grCot.Col = 0
                        ' Alignment is set per column but repeated on every row; the result is the
                        ' same for each row.
                        grCot.set_ColAlignment(0, MSFlexGridLib.AlignmentSettings.flexAlignCenterCenter)
                        grCot.Text = VB6Methods.Format6(.CR_aDataAlteracao, "dd/mm/yyyy", 0, 0)
                        '
                        grCot.Col = 1
                        grCot.set_ColAlignment(1, MSFlexGridLib.AlignmentSettings.flexAlignCenterCenter)
                        grCot.Text = (.CR_aCodMotivo)
                        '
                        grCot.Col = 2
                        grCot.set_ColAlignment(2, MSFlexGridLib.AlignmentSettings.flexAlignLeftBottom)
                        ' The motive code is trimmed before its description is looked up under
                        ' "HSTSALAR".
                        grCot.Text = CR77Lib.oModObj.CR_fGetDescrCarac("HSTSALAR", Trim(.CR_aCodMotivo))
                        '
                        grCot.Col = 3
                        grCot.set_ColAlignment(3, MSFlexGridLib.AlignmentSettings.flexAlignCenterCenter)
                        grCot.Text = (.CR_aHSCodCargo)
                        '
                        grCot.Col = 4
                        grCot.set_ColAlignment(4, MSFlexGridLib.AlignmentSettings.flexAlignLeftBottom)
                        grCot.Text = (.CR_aHSDenominacao)
                        '
                        grCot.Col = 5
                        grCot.set_ColAlignment(5, MSFlexGridLib.AlignmentSettings.flexAlignCenterCenter)
                        grCot.Text = (.CR_aHSCodGrupo)
                        '
                        grCot.Col = 6
                        grCot.set_ColAlignment(6, MSFlexGridLib.AlignmentSettings.flexAlignCenterCenter)
                        grCot.Text = (.CR_aHSCodClasse)
                        '
                        grCot.Col = 7
                        grCot.set_ColAlignment(7, MSFlexGridLib.AlignmentSettings.flexAlignCenterCenter)
                        ' A level of 0 is shown as an empty cell rather than "0".
                        If .CR_aHSNroNivel = 0 Then
                            grCot.Text = ""
                        Else
                            grCot.Text = CStr(.CR_aHSNroNivel)
                        End If
                        '
                        grCot.Col = 8
                        grCot.set_ColAlignment(8, MSFlexGridLib.AlignmentSettings.flexAlignCenterCenter)
                        grCot.Text = (.CR_aHSCodTabela)
                        '
                        grCot.Col = 9
                        grCot.set_ColAlignment(9, MSFlexGridLib.AlignmentSettings.flexAlignCenterCenter)
                        grCot.Text = VB6Methods.Format6(.CR_aHSDataVigencia, "dd/mm/yyyy", 0, 0)
                        '
                        grCot.Col = 10
                        grCot.set_ColAlignment(10, MSFlexGridLib.AlignmentSettings.flexAlignRightCenter)
                        grCot.Text = VB6Methods.Format6(.CR_aHSValorSalario, "#,##0.00", 0, 0)
                        '
                        If IdDataAltOriginal = True Then
                            ' The original alteration date is looked up for this person, date and
                            ' motive, and the result is then read from lsDataAltOriginal.
                            CR77Lib.oModObj.CR_f77HistSalBuscaDataAltOriginal(lCodPessoa, CStr(.CR_aDataAlteracao), .CR_aCodMotivo, lsDataAltOriginal)
                            grCot.Col = 11
                            grCot.set_ColAlignment(11, MSFlexGridLib.AlignmentSettings.flexAlignCenterCenter)
                            grCot.Text = VB6Methods.Format6(lsDataAltOriginal, "dd/mm/yyyy", 0, 0)
                        Else
                            ' Without the lookup, column 11 repeats the alteration date from
                            ' column 0.
                            grCot.Col = 11
                            grCot.set_ColAlignment(11, MSFlexGridLib.AlignmentSettings.flexAlignCenterCenter)
                            grCot.Text = VB6Methods.Format6(.CR_aDataAlteracao, "dd/mm/yyyy", 0, 0)
                        End If
                        grCot.Col = 12
                        grCot.set_ColAlignment(12, MSFlexGridLib.AlignmentSettings.flexAlignRightCenter)
                        grCot.Text = VB6Methods.Format6(.CR_aVariacaoPercentual, "#,##0.00", 0, 0)
                        lCont = lCont + 1

                        ' This grows the grid one row at a time once the fitted rows run out: with
                        ' Rows = 10 (indexes 0 to 9), after row 9 is written lCont becomes 10,
                        ' which is greater than 9, so Rows becomes 11.
                        If lCont > grCot.Rows - 1 Then
                            grCot.Rows = lCont + 1
                        End If
                    End If

                    ' Advancing the cursor updates CR_oRetorno; without it the loop would never
                    ' end.
                    .CR_LeProximo(CRHstSal80.crEnumHSSelectSet.crSetSalario)
                    ' Lets the form handle pending events during a long read.
                    VB6Methods.DoEvents6()
                Loop
            End With
            '
            If CR77LibLogin.HSIS.CustomID <> "CST0004DESATIVADO" Then
                ' For any other custom ID, setting the counter to 2 makes Next move it to 3, so
                ' only one pass is made.
                lAlternativa = 2
            End If
        Next lAlternativa
' Reached both after a normal fill and through Resume after an error.
Finaliza:
        grCot.Redraw = True
        '
        MousePointer = VBRUN.MousePointerConstants.vbDefault
        Exit Sub
Trata_Erro:
        ' Reports the error under the screen-display context; the Resume then runs the cleanup.
        CR77Lib.oErr.CR_ExibeErros(Err.Number, Err.Description, 16, "Exibição da Tela", 0)
        Resume Finaliza
    End Sub

    '--------------------------------------------------------------------------
    Private Sub grRem_Click() Handles grRem.Click
        '--------------------------------------------------------------------------

        With grRem
            ' Column 0 holds the alteration date, so an empty value means a blank row was clicked.
            .Col = 0
            If Trim(.Text) = "" Then
                'torna STATUS dos botoes FALSE
                CRTBAR1.CR_ClicaBotao(CRToolBar80.crEnumTBBotoes.TBRem)
                Exit Sub
            Else
                ' The date and motive of the clicked row are stored in shared fields for later
                ' operations on this record.
                P_hslData = .Text
                .Col = 1
                p_hslMotivo = .Text
            End If
            '
            'liberar para outros eventos
            CRTBAR1.CR_SetBarra("2112101") 'operação normal, habilita navegação
            '
            'liberar o bloqueio da matricula
            CRMATR1.CR_iBloqueado = True
            '
            .Col = 0
            ' With Col at 0 and ColSel at 3, columns 0 to 3 of the row are highlighted.
            .ColSel = 3
        End With
    End Sub

    ''' <summary>
    ''' Editing is allowed only when the user holds the edit privilege; otherwise the double-click
    ''' does nothing beyond the pointer changes.
    ''' </summary>
    Private Sub grRem_DblClick() Handles grRem.DblClick
        On Error GoTo Trata_Erro

        MousePointer = VBRUN.MousePointerConstants.vbHourglass
        '
        If CR77Lib.CR_f76ChecaUsrPriv(lsUsrPrivInd, CRSegMgr80.crEnumPrivilegios.crPrivEditar, 0) = True Then
            '
            With grRem
                .Col = 0
                If Trim(.Text) = "" Then
                    'torna STATUS dos botoes FALSE
                    CRTBAR1.CR_ClicaBotao(CRToolBar80.crEnumTBBotoes.TBRem)
                Else
                    ' These shared fields tell the edit form which record to open.
                    P_hslData = .Text
                    .Col = 1
                    p_hslMotivo = .Text
                    '
                    P_ModoOperacao = 0  'Alteracao
                    ' The edit form is shown modally, so the lines after it run only once it
                    ' closes; a nonzero P_CodRetorno means the remuneration grid must be reloaded.
                    f76HistSalRemCompEdita.Show(1, Nothing)
                    VB6Methods.DoEvents6()
                    If P_CodRetorno <> 0 Then
                        sMostraGridRC()
                    End If
                    ' The Remove toolbar action is clicked after a non-empty row is edited,
                    ' whether or not the grid was reloaded.
                    CRTBAR1.CR_ClicaBotao(CRToolBar80.crEnumTBBotoes.TBRem)
                End If
            End With
        End If
Finaliza:
        MousePointer = VBRUN.MousePointerConstants.vbDefault
        Exit Sub
Trata_Erro:
        CR77Lib.oErr.CR_ExibeErros(Err.Number, Err.Description, 16, "Operação", 0)
        Resume Finaliza
    End Sub

    ''' <summary>
    ''' Errors are skipped line by line, so a failed assignment leaves that field unchanged and the
    ''' handler goes on.
    ''' </summary>
    Private Sub PL1_Change(ByVal Indice As Short, ByVal Status As Boolean) Handles PL1.Change
        On Error Resume Next

        ' On a false Status only the company and branch fields are cleared; the other fields keep
        ' their values, and the jump skips the assignments.
        If Status = False Then
            Select Case Indice
                Case 4, 10
                    If Indice = 4 Then
                        txCodEmpresa.Text = ""
                    Else
                        txHGCodEmpresa.Text = ""
                    End If
                Case 5, 11
                    If Indice = 5 Then
                        txNroFilial.Text = ""
                    Else
                        txHGNroFilial.Text = ""
                    End If
            End Select

            GoTo Finaliza
        End If

        ' Paired indexes (0/9, 4/10, 5/11) do the same work for two groups of fields; the lower
        ' index fills the salary fields and the higher one the HG fields.
        Select Case Indice
            Case 0, 9
                If Indice = 0 Then
                    txMotivoAlter.Text = CStr(PL1.Retorno1)
                    lblHSMotivo.Caption = CStr(PL1.Retorno2)
                    '
                Else
                    txHGCodMotivo.Text = CStr(PL1.Retorno1)
                    lblHGMotivo.Caption = CStr(PL1.Retorno2)
                End If
                '
            Case 1
                txCodCargo.Text = CStr(PL1.Retorno1)
                txDenomCargo.Text = CStr(PL1.Retorno2)
                ' Level and class are only enabled once a position has been chosen.
                txNroNivel.Enabled = True
                txClasse.Enabled = True

            Case 2
                txCodGrupo.Text = CStr(PL1.Retorno1)
                ' Choosing a group enables picklist buttons 3 and 6.
                cmdPlst(3).Enabled = True
                cmdPlst(6).Enabled = True

            Case 3
                txCodTabela.Text = CStr(PL1.Retorno1)
                ' Retorno3 holds the validity date, shown as dd/mm/yyyy.
                txeDataVigencia.Text = VB6Methods.Format6(PL1.Retorno3, "dd/mm/yyyy", 0, 0)

            Case 4, 10
                If Indice = 4 Then
                    txCodEmpresa.Text = CStr(PL1.Retorno1)
                Else
                    txHGCodEmpresa.Text = CStr(PL1.Retorno1)
                End If
                '
            Case 5, 11
                If Indice = 5 Then
                    txNroFilial.Text = CStr(PL1.Retorno1)
                Else
                    txHGNroFilial.Text = CStr(PL1.Retorno1)
                End If

            Case 6
                ' Unlike the other cases, the class takes Retorno2, not Retorno1.
                txClasse.Text = CStr(PL1.Retorno2)

            Case 7
                txHGCodTab.Text = CStr(PL1.Retorno1)
                txHGDataVigencia.Text = VB6Methods.Format6(PL1.Retorno3, "dd/mm/yyyy", 0, 0)

            Case 8
                txHGCodGratif.Text = CStr(PL1.Retorno1)
                txHGDenomGratif.Text = CStr(PL1.Retorno2)
                txHGValor.Text = VB6Methods.Format6(PL1.Retorno3, "#,#00.00", 0, 0)

        End Select
Finaliza:
        ' The false-Status path jumps here too, so the pointer is always reset.
        MousePointer = VBRUN.MousePointerConstants.vbDefault
    End Sub

    Private Sub PL1_TrapError(ByVal Tipo As Short, ByVal CodErro As Integer, ByVal Descricao As String, ByVal OndeOcorreu As String) Handles PL1.TrapError

        ' The picklist's own error code, text and type are passed straight to the common error
        ' display.
        CR77Lib.oErr.CR_ExibeErros(CodErro, Descricao, 16, "Picklist", Tipo)

        MousePointer = VBRUN.MousePointerConstants.vbDefault
    End Sub
    '
    Private Sub SSTab1_Click(ByRef PreviousTab As Short) Handles SSTab1.Click
        '
        If CRTBAR1.CR_BotaoAtivo(CRToolBar80.crEnumTBBotoes.TBImprimir) = True Then
            ' The bar layout depends on whether Print is currently active.
            CRTBAR1.CR_SetBarra("1222201")
        Else
            CRTBAR1.CR_SetBarra("1222202")
        End If
        '
        If SSTab1.Tab = 0 Then
            ' P_hslTabAtiva follows the tab index; any index above 2 is stored as 3.
            P_hslTabAtiva = 0
        ElseIf SSTab1.Tab = 1 Then
            P_hslTabAtiva = 1
        ElseIf SSTab1.Tab = 2 Then
            P_hslTabAtiva = 2
        Else
            P_hslTabAtiva = 3
        End If
        '
        VB6Methods.DoEvents6()
    End Sub
    Private Sub txeDataAltOriginal_Change() Handles txeDataAltOriginal.Change
    End Sub
    Private Sub txhgcodmotivo_Change() Handles txHGCodMotivo.Change

        ' lfLoading is true while the form fills fields in code; only changes made outside loading
        ' enable Save and Remove.
        If lfLoading = False Then
            CRTBAR1.CR_SetBotao(CRToolBar80.crEnumTBBotoes.TBSalvar, CRToolBar80.crEnumTBBotaoStatus.TB_VISIBLEHABILITADO)
            CRTBAR1.CR_SetBotao(CRToolBar80.crEnumTBBotoes.TBRem, CRToolBar80.crEnumTBBotaoStatus.TB_VISIBLEHABILITADO)
        End If

    End Sub
    '
    Private Sub txHGNroMatricula_Change() Handles txHGNroMatricula.Change

        If lfLoading = False Then
            CRTBAR1.CR_SetBotao(CRToolBar80.crEnumTBBotoes.TBSalvar, CRToolBar80.crEnumTBBotaoStatus.TB_VISIBLEHABILITADO)
            CRTBAR1.CR_SetBotao(CRToolBar80.crEnumTBBotoes.TBRem, CRToolBar80.crEnumTBBotaoStatus.TB_VISIBLEHABILITADO)
        End If

    End Sub
    '
    Private Sub txHGNroRegistro_Change() Handles txHGNroRegistro.Change

        If lfLoading = False Then
            CRTBAR1.CR_SetBotao(CRToolBar80.crEnumTBBotoes.TBSalvar, CRToolBar80.crEnumTBBotaoStatus.TB_VISIBLEHABILITADO)
            CRTBAR1.CR_SetBotao(CRToolBar80.crEnumTBBotoes.TBRem, CRToolBar80.crEnumTBBotaoStatus.TB_VISIBLEHABILITADO)
        End If

    End Sub
    '
    Private Sub txHGDenomGratif_Change() Handles txHGDenomGratif.Change

        If lfLoading = False Then
            CRTBAR1.CR_SetBotao(CRToolBar80.crEnumTBBotoes.TBSalvar, CRToolBar80.crEnumTBBotaoStatus.TB_VISIBLEHABILITADO)
            CRTBAR1.CR_SetBotao(CRToolBar80.crEnumTBBotoes.TBRem, CRToolBar80.crEnumTBBotaoStatus.TB_VISIBLEHABILITADO)
        End If

    End Sub
    '
    Private Sub txHGValor_Change() Handles txHGValor.Change

        ' This value is also filled by picklist index 8, so choosing a gratification outside
        ' loading enables Save and Remove.
        If lfLoading = False Then
            CRTBAR1.CR_SetBotao(CRToolBar80.crEnumTBBotoes.TBSalvar, CRToolBar80.crEnumTBBotaoStatus.TB_VISIBLEHABILITADO)
            CRTBAR1.CR_SetBotao(CRToolBar80.crEnumTBBotoes.TBRem, CRToolBar80.crEnumTBBotaoStatus.TB_VISIBLEHABILITADO)
        End If

    End Sub
    '
    Private Sub txHGDataVigencia_Change() Handles txHGDataVigencia.Change

        ' Picklist index 7 fills this date, so choosing a table outside loading enables Save and
        ' Remove.
        If lfLoading = False Then
            CRTBAR1.CR_SetBotao(CRToolBar80.crEnumTBBotoes.TBSalvar, CRToolBar80.crEnumTBBotaoStatus.TB_VISIBLEHABILITADO)
            CRTBAR1.CR_SetBotao(CRToolBar80.crEnumTBBotoes.TBRem, CRToolBar80.crEnumTBBotaoStatus.TB_VISIBLEHABILITADO)
        End If

    End Sub

End Class
