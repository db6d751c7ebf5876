Partial Friend Class f76ReajIndependente

    ''' <summary>
    ''' Normal raise: each selected person's current salary times the factor in txPercent (or its
    ''' band value), rounded, is written to CES_LOG_REAJUSTE under txCdIdent.
    ''' </summary>
    Private Sub sReajNormal()
        ' sReajusta with False keeps the base at the current salary and the avos at 12, so the
        ' prorating step applies the whole raise.
        Call sReajusta(False)
    End Sub

    ''' <summary>
    ''' Dissídio: the base is the salary of the previous dissídio (salary history, rubric 615 of the
    ''' raise competence, or the current salary), optionally proportional to the avos worked.
    ''' </summary>
    Private Sub sReajDissidio()
        ' With True, the dissídio frame's base and avos options are read for each person inside
        ' the shared loop.
        Call sReajusta(True)
    End Sub

    ''' <summary>
    ''' Both raise kinds share one pass over the people that oRI selects. The filters are copied
    ''' from the screen and the log header is saved. Then each row's new value is computed, rounded
    ''' and written with EscreveLog. A runtime error, an empty selection, a failed history start or
    ''' a negative avos count all end at Trata_Saida, which closes the progress window and restores
    ''' the cursor.
    ''' </summary>
    Private Sub sReajusta(ByVal pDissidio As Boolean)
        On Error GoTo Trata_Erro

        Dim oHst As New CRHstSal80.CRHistoricoSalarial
        Dim iTot, iCont As Integer
        Dim fPercent As Single
        Dim iAvos As Short
        Dim lValAtu, lBase, lValDest, lPercent As Double
        Dim iRet As Short
        Dim sTitulo As String
        Dim dRj As Object

        sTitulo = IIf(pDissidio, "Dissídio", "Reajuste Normal")
        C_CodIdentReaj = txCdIdent.Text
        C_Descricao = txDescr.Text
        Me.MousePointer = VBLibrary.VBRUN.MousePointerConstants.vbHourglass

        ' Each OpcaoReaj flag is paired with the filter value it switches on. The admission date
        ' is sent empty when the masked box holds no value.
        With oRI
            .CodEmpresa = HSIS.CodEmpresa
            .CodIdentReaj = C_CodIdentReaj
            .OpcaoReaj1 = chkOpcaoFil.Value
            .NroFilial = liFilial
            .OpcaoReaj2 = chkOpcaoSind.Value
            .CodSindicato = sRlSind
            .OpcaoReaj3 = chkOpcaoCargo.Value
            .CodCargo = sRlCargo
            .OpcaoReaj4 = chkOpcaoTpSal.Value
            .TipoSalario = txTpSal.Text
            .OpcaoReaj5 = chkOpcaoTpPessoa.Value
            .TipoPessoa = sRlTpPess
            .OpcaoReaj6 = chkOpcaoLotac.Value
            .CodLotac = sRlLotac
            If oModObj.GetTextBoxValue(txeDataAdmissao) <> "" Then
                .DataAdmissao = txeDataAdmissao.FormattedText
            Else
                .DataAdmissao = ""
            End If

            iTot = .NroRegistros()
            If iTot <= 0 Then
                oErr.CR_Msg(141, 16, "Cálculo do " & sTitulo)
                GoTo Trata_Saida
            End If
            ' Each person adds this much progress: with 40 selected records each one adds 2.5, so
            ' the 10th shows 25. The empty check above keeps this division away from zero.
            fPercent = 100 / iTot

            ' The header is keyed by company and identifier. When BuscaChave finds it, Salva(2) is
            ' used, otherwise Salva(1), so running again with the same identifier reuses the
            ' header row.
            With oLogHdr
                .CodEmpresa = HSIS.CodEmpresa
                .CodIdentReaj = C_CodIdentReaj
                .Descricao = C_Descricao
                .TipoReajuste = 1
                If .BuscaChave Then
                    .Salva(2)
                Else
                    .Salva(1)
                End If
            End With

            ' The salary history object is opened only for dissídio, since fSalarioHistorico is
            ' its only reader here.
            If pDissidio Then
                oHst.CR_iBDClasse = HSIS.BDClasse
                oHst.CR_iBDConexao = HSIS.BDConexao
                If Not oHst.CR_Inicializa() Then GoTo Trata_Saida
            End If

            With oProgresso
                .CR_iAtivaGlobal = False
                .CR_iPermiteInterromper = False
                .CR_iTituloJanela = "Reajuste Salários Independentes - " & sTitulo
                .CR_iTituloProcesso = "Reajustando..."
                iRet = .CR_SetProgresso("", 0)
            End With

            ' Inicializa clears this identifier's log and opens the selection.
            .Inicializa()
            ' iCont counts rows for the progress bar. The loop runs while oRI reports Retorno 0,
            ' and LeProximo advances it at the end of each pass.
            iCont = 1
            Do While .Retorno = 0
                lValAtu = .RValorSalario
                lBase = lValAtu
                ' Twelve avos means the whole raise; only the proportional dissídio option lowers
                ' it.
                iAvos = 12
                If pDissidio Then
                    ' With the current-salary box unchecked, the base comes from rubric 615 of the
                    ' raise month or from the salary history. The competence is year times 100
                    ' plus month, so month 7 gives the year followed by 07.
                    If chkSalAtual.Value = VBLibrary.VBRUN.CheckBoxConstants.vbUnchecked Then
                        If opHistR615(1).Value Then
                            dRj = CRHstSal80.CRHistoricoSalarial.fData(txeDataReajuste.FormattedText)
                            lBase = fGetVlrFicha(.RCodPessoa, Year(dRj) * 100 + Month(dRj), 615)
                        Else
                            lBase = fSalarioHistorico(oHst, .RCodPessoa, lValAtu)
                        End If
                    End If
                    If chkDissProp.Value = VBLibrary.VBRUN.CheckBoxConstants.vbChecked Then
                        ' The last argument picks the avos counting mode from opConcAvo. A
                        ' negative result stops the whole run at Trata_Saida.
                        iAvos = oModObj.CR_fGetAvosPessoa(.RCodPessoa, txeDataReajuste.FormattedText, IIf(opConcAvo(1).Value, 1, 0))
                        If iAvos < 0 Then GoTo Trata_Saida
                    End If
                End If

                ' Fixed factor: a base of 2000 with txPercent 1.08 gives 2160.
                If optFormaReaj(0).Value Then
                    lValDest = lBase * CDbl(txPercent.Text)
                Else
                    ' With variable percentages the band table gives the value for the avos, so
                    ' it is not prorated again.
                    If Not oFAD.CR_fEnquadraValor(lBase, lBase, IIf(chkPerVar.Value = 1, iAvos, 0), I_dDtVigTbFaixas, I_sCodTbFaixas, lValDest) Then
                        iRet = oErr.CR_ExibeErros(oFAD.CR_CodErro, oFAD.CR_MsgErro, 16, oFAD.CR_OndeOcorreu, oFAD.CR_TipoErro)
                        GoTo Trata_Saida
                    End If
                    ' Resetting to 12 makes the prorating step below return the band value
                    ' unchanged, since base + (v - base) / 12 * 12 = v.
                    If chkPerVar.Value = 1 Then iAvos = 12
                End If
                ' The raise over the base is prorated by the avos worked (12 = whole raise).
                lValDest = lBase + (lValDest - lBase) / 12 * iAvos
                ' After prorating, a base of 1000 and a target of 1120 with 6 avos give 1060.
                ' Adding only the difference keeps what the person already earns above the base:
                ' with a current salary of 1100 the result is 1160 instead of 1060.
                If pDissidio And chkAdicDif.Value = VBLibrary.VBRUN.CheckBoxConstants.vbChecked Then
                    lValDest = lValAtu + (lValDest - lBase)
                End If
                ' Rounding uses the mode and interval in I_ModoArredonda and I_IntervArredondam
                ' before the percentage is taken, so the logged variation matches the logged
                ' value.
                lValDest = C_fArredonda(lValDest, I_ModoArredonda, I_IntervArredondam)

                ' The variation is cut to two decimals through formatting, so 1100 to 1160 logs
                ' 5.45. A zero current salary logs 0 instead of dividing by zero.
                If lValAtu > 0 Then
                    lPercent = CDbl(VBLibrary.VB6Methods.Format6(((lValDest - lValAtu) * 100) / lValAtu, "#,##0.00", 0, 0))
                Else
                    lPercent = 0
                End If
                ' Independent salaries carry no class or level, so these are logged empty and zero
                ' beside the old and new values.
                .CodClasse = ""
                .NivelAnterior = 0
                .ValorAnterior = lValAtu
                .NivelAtual = 0
                .ValorAtual = lValDest
                .Variacao = lPercent
                .EscreveLog()

                iRet = oProgresso.CR_SetProgresso("Matrícula " & .RNroMatric, iCont * fPercent)
                iCont = iCont + 1
                .LeProximo()
                ' DoEvents lets the progress window repaint between rows.
                VBLibrary.VB6Methods.DoEvents6()
            Loop
        End With

' Both the normal end and every early exit reach this point. oHst is released even when it was
' never opened.
Trata_Saida:
        oProgresso.CR_Termina()
        oHst = Nothing
        Me.MousePointer = VBLibrary.VBRUN.MousePointerConstants.vbDefault
        Exit Sub

Trata_Erro:
        ' The error is shown under the run's title, and control resumes at Trata_Saida for
        ' cleanup.
        iRet = oErr.CR_ExibeErros(Err.Number, Err.Description, 16, sTitulo, 0)
        Resume Trata_Saida
    End Sub

    ''' <summary>
    ''' Salary of the previous dissídio in the salary history (motive txHistDissidio on
    ''' txeDtDissidio); for a person admitted after it, the salary of the admission motive
    ''' txHistAdmissao. Without either, the current salary.
    ''' </summary>
    Private Function fSalarioHistorico(ByVal pHst As CRHstSal80.CRHistoricoSalarial, ByVal pCodPessoa As Integer, ByVal pValAtu As Double) As Double
        ' The current salary is the result when neither history lookup finds a row.
        fSalarioHistorico = pValAtu
        With pHst
            .CR_aCodPessoa = pCodPessoa
            .CR_aDataAlteracao = txeDtDissidio.FormattedText
            .CR_aCodMotivo = txHistDissidio.Text
            ' The first lookup is keyed by person, dissídio date and dissídio motive; CR_oRetorno
            ' 0 means a row was found.
            .CR_MontaSet(CRHstSal80.CR_SAL, CRHstSal80.CR_PRI)
            If .CR_oRetorno = 0 Then
                fSalarioHistorico = .CR_aHSValorSalario
                Exit Function
            End If
            ' Without an admission motive there is nothing more to search, so the current salary
            ' stays.
            If Trim(txHistAdmissao.Text) = "" Then Exit Function
            .CR_aCodPessoa = pCodPessoa
            ' The set is reopened by person only and scanned in read order. The first row whose
            ' motive equals txHistAdmissao supplies the salary.
            .CR_MontaSet(CRHstSal80.CR_SAL)
            Do While .CR_oRetorno = 0
                If .CR_aCodMotivo = txHistAdmissao.Text Then
                    fSalarioHistorico = .CR_aHSValorSalario
                    Exit Function
                End If
                .CR_LeProximo(CRHstSal80.CR_SAL)
            Loop
        End With
    End Function

End Class
