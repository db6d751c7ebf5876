Partial Friend Class f76ColabFaxSalImpNv

    ''' <summary>
    ''' Fills CES_FAIXAS_RTG for the company with one row per person chosen on the tabs, each
    ''' person fitted to a band of the reference table of his class (levels, or the RTG parameters
    ''' for the RTG reports), and prints the report picked in opTpRel from that table.
    ''' </summary>
    Private Sub sImprime()
        Dim iResp As Short
        Dim iTpRel As Short
        Dim bRTG As Boolean
        Dim sDtAdmI As String = ""
        Dim sDtAdmF As String = ""
        Dim lCompetAdc As Integer
        Dim lCodPessoa As Integer
        Dim sCodGrupo As String
        Dim sCodClasse As String
        Dim sCodTabela As String
        Dim sTipoSal As String
        Dim dSalario, dChMensal, dRef, dMin, dMax As Double
        Dim dV1, dV2, dR1, dR2 As Double
        Dim vFaixa() As Double
        Dim vLim() As Double
        Dim iNiveis, iNroRTG, iFaixa, i As Short
        Dim sChaveRTG As String = ""
        Dim bFim As Boolean
        Dim sFiltro As String
        Dim sRelat As String

        ' Any runtime error goes to TrataErro, which shows it and resumes at Sair to restore the
        ' pointer.
        On Error GoTo TrataErro

        '----- competência -----
        If CRLib80.CRBiblioteca.GetTextBoxValue(mskCompet) <> "" Then
            ' The competence comes from the mask as YYYYMM text, and llCompetencia is its numeric
            ' value.
            llCompetencia = Val(CRLib80.CRBiblioteca.GetTextBoxValue(mskCompet))
            lsDtCompet = CRLib80.CRBiblioteca.GetTextBoxValue(mskCompet)
        Else
            llCompetencia = 0
            lsDtCompet = ""
        End If
        ' The text must have six characters and a year of 1900 or later. For example, "202413"
        ' passes this check and fails the month check below.
        If Len(lsDtCompet) <> 6 Or Val(Strings.Left(lsDtCompet, 4)) < 1900 Then
            iResp = CR77Lib.oErr.CR_Msg(130, 16, "Crítica")
            mskCompet.SetFocus()
            Exit Sub
        End If
        ' The month is compared as two-digit text, so "13" sorts above "12" and "00" below "01".
        If Strings.Right(lsDtCompet, 2) < "01" Or Strings.Right(lsDtCompet, 2) > "12" Then
            iResp = CR77Lib.oErr.CR_Msg(21, 16, "Crítica")
            mskCompet.SetFocus()
            Exit Sub
        End If

        '----- datas de admissão: ambas ou nenhuma -----
        If Trim(mskDtAdmI.ClipText) <> "" Or Trim(mskDtAdmF.ClipText) <> "" Then
            sDtAdmI = mskDtAdmI.FormattedText
            sDtAdmF = mskDtAdmF.FormattedText
            If Not VBLibrary.VB6Methods.IsDate6(sDtAdmI) Then
                iResp = CR77Lib.oErr.CR_Msg(22, 16, "Crítica")
                mskDtAdmI.SetFocus()
                Exit Sub
            End If
            If Not VBLibrary.VB6Methods.IsDate6(sDtAdmF) Then
                iResp = CR77Lib.oErr.CR_Msg(22, 16, "Crítica")
                mskDtAdmF.SetFocus()
                Exit Sub
            End If
            If CDate(sDtAdmI) > CDate(sDtAdmF) Then
                iResp = CR77Lib.oErr.CR_Msg(283, 16, "Crítica")
                mskDtAdmF.SetFocus()
                Exit Sub
            End If
        End If

        ' When adjustment is ticked, its monthly hours must be positive, because they scale every
        ' salary below.
        If chkAjuste.Value = 1 And Val(txQHAjuste.Text) <= 0 Then
            VBLibrary.VB6Methods.MsgBox6("Informe a Carga Horária de Ajuste.", MsgBoxStyle.Critical, "Crítica")
            txQHAjuste.SetFocus()
            Exit Sub
        End If

        ' Only indexes 0, 1, 2, 4 and 5 are scanned, and the last ticked one wins. If none is
        ' ticked, iTpRel stays 0.
        For Each i In New Short() {0, 1, 2, 4, 5}
            If opTpRel(i).Value Then iTpRel = i
        Next
        ' 2 and 4 fit the salary to the RTG parameters of the table, the others to its levels.
        bRTG = (iTpRel = 2 Or iTpRel = 4)

        ' The additionals come from the competence or from the month before it.
        lCompetAdc = llCompetencia
        If opCompBusca(1).Value Then
            ' The month before January is December of the previous year: 202401 - 89 = 202312. For
            ' other months 1 is subtracted, so 202405 becomes 202404.
            lCompetAdc = IIf(llCompetencia Mod 100 = 1, llCompetencia - 89, llCompetencia - 1)
        End If

        Me.MousePointer = VBLibrary.VBRUN.MousePointerConstants.vbHourglass

        With oFxRTG
            .CodEmpresa = CR77LibLogin.HSIS.CodEmpresa
            .CodEmpCargo = CR77Lib.P_EmpCargo
            .CodEmpHorar = CR77Lib.P_EmpHorar
            .VincMultplGrupoCargo = C_CES.C_Opcoes.VincMultplGrupoCargo
            .DtAdmI = sDtAdmI
            .DtAdmF = sDtAdmF
            .dtInicio = "01/" & Strings.Right(lsDtCompet, 2) & "/" & Strings.Left(lsDtCompet, 4)
            ' Day 0 of the following month is the last day of the competence month. For example,
            ' 202402 gives DateSerial(2024, 3, 0) = 29 Feb, so dtFim is "29/02/2024".
            .dtFim = Format(DateSerial(Val(Strings.Left(lsDtCompet, 4)), Val(Strings.Right(lsDtCompet, 2)) + 1, 0).Day, "00") & "/" & Strings.Right(lsDtCompet, 2) & "/" & Strings.Left(lsDtCompet, 4)
            .InclDesl = chkInclDesl.Value
            ' Each tab becomes an optional IN filter. With the last argument True, ticking every
            ' item gives no filter at all.
            .SqlSituacao = fSqlLista(LstSituacao, "MTE.mteUltSituacao", 0, False, True)
            .SqlFilial = fSqlLista(LstFilial, "MTE.mteNroFilial", 0, True, True)
            .SqlLotacao = fSqlLista(LstLotacao, "PFU.pfuCodLotacao", 2, False, True)
            .SqlGrupo = fSqlLista(LstGrupos, "CCC.CodGrupo", 1, False, True)
            .SqlCargo = fSqlLista(LstCargo, "PFF.pffCodCargo", 1, False, True)
            .SqlTpPess = fSqlLista(LstTpPes, "PES.pesTipoPessoa", 0, False, True)
            ' Picked people filter even when all of them are ticked.
            .SqlCodPessoa = fSqlLista(LstColab, "MTE.mteCodPessoa", 3, True, False)

            ' The company's previous generation is replaced.
            .Exclui()
            ' A Retorno of 2 from Exclui or MontaSet abandons the run before any report.
            ' MontaSet's other non-zero values just mean there are no rows.
            If .Retorno = 2 Then GoTo Sair

            .MontaSet()
            If .Retorno = 2 Then GoTo Sair
            bFim = (.Retorno <> 0)

            ' The set has one row per person and level, in level order.
            Do While Not bFim
                ' The person's group, class, table, salary and hours are taken from the first of
                ' his rows.
                lCodPessoa = .CodPessoaMTE
                sCodGrupo = .CodGrupo
                sCodClasse = .CodClasseCCC
                sCodTabela = .CodTabelaCCC
                sTipoSal = .TipoSalario
                dSalario = .ValorSalarioPFF
                dChMensal = .ChMensal
                iNiveis = 0
                ' Gathers the person's level values into vFaixa(1..iNiveis), with index 0 unused.
                ' The loop stops on the next person's first row, which the outer loop then reads,
                ' or at the end of the set.
                Do While .Retorno = 0 And .CodPessoaMTE = lCodPessoa
                    iNiveis = iNiveis + 1
                    ReDim Preserve vFaixa(iNiveis)
                    vFaixa(iNiveis) = .ValorNivelCTN
                    .LeProximo()
                Loop
                bFim = (.Retorno <> 0)

                ' Type "1" is an hourly salary; the month is its hours times the rate.
                If sTipoSal = "1" Then dSalario = dSalario * dChMensal
                ' The salary is scaled by adjustment hours over monthly hours. For example, 3000
                ' at 220 hours with adjustment 180 gives 2454.545…, rounded to 2454.55. When
                ' monthly hours are 0 no division happens.
                If chkAjuste.Value = 1 And dChMensal > 0 Then
                    dSalario = dSalario * Val(txQHAjuste.Text) / dChMensal
                End If
                dSalario = Math.Round(dSalario, 2)

                ' The reference is the middle level of the class, as on the salary screen.
                dRef = vFaixa((1 + iNiveis) / 2)

                If bRTG Then
                    ' RTG parameters are reloaded only when group and table differ from the
                    ' previous person's, so consecutive people in the same table reuse vIdxRTG and
                    ' iNroRTG.
                    If sChaveRTG <> sCodGrupo & "|" & sCodTabela Then
                        sChaveRTG = sCodGrupo & "|" & sCodTabela
                        oTabRef.CodEmpresa = CR77Lib.P_EmpCargo
                        oTabRef.CodGrupo = sCodGrupo
                        oTabRef.CodTabela = sCodTabela
                        iNroRTG = oTabRef.CarregaParametros(vIdxRTG)
                        ' A negative count from CarregaParametros abandons the whole run.
                        If iNroRTG < 0 Then GoTo Sair
                    End If
                    If iNroRTG > 0 Then ReDim vLim(iNroRTG)
                    For i = 1 To iNroRTG
                        ' Each limit is the reference times its index percent, rounded to cents:
                        ' reference 5000 at index 80 gives 4000.00.
                        vLim(i) = Math.Round(dRef * vIdxRTG(i) / 100, 2)
                    Next i
                Else
                    ' Outside the RTG reports the limits are the person's own level values.
                    iNroRTG = iNiveis
                    vLim = vFaixa
                End If

                If iNroRTG > 0 Then
                    iFaixa = fEnquadra(vLim, iNroRTG, dSalario, dMin, dMax)
                    ' The labels written here are the ones the report filter below tests for
                    ' "Dentro".
                    .EnqFaixa = IIf(iFaixa = 0, "Abaixo", IIf(iFaixa > iNroRTG, "Acima", "Dentro"))
                Else
                    ' No RTG parameters for the table: the person has no band.
                    iFaixa = 0 : dMin = 0 : dMax = 0
                    .EnqFaixa = ""
                End If

                ' If the additionals for the person cannot be fetched, the run is abandoned.
                If Not .BuscaFichaFinanceira(lCodPessoa, lCompetAdc, vrCodGrupo, vrCodSubgrupo1, vrCodSubgrupo2, dV1, dV2, dR1, dR2) Then GoTo Sair

                .CodPessoa = lCodPessoa
                .CodGrupo = sCodGrupo
                .CodClasse = sCodClasse
                .CodTabela = sCodTabela
                .NroNivel = iFaixa
                .ValorSalario = dSalario
                .ValorMinimo = dMin
                .ValorMaximo = dMax
                .ValorMedio = dRef
                If dRef > 0 Then
                    ' The bounds are expressed as percentages of the reference: a minimum of 4000
                    ' against 5000 gives 80.00.
                    .PercMinimo = Math.Round(dMin * 100 / dRef, 2)
                    .PercMaximo = Math.Round(dMax * 100 / dRef, 2)
                    ' With decimals the RTG is kept to cents; otherwise halves round up. A salary
                    ' of 4525 against 5000 gives 90.50 or 91.
                    If C_CES.C_Opcoes.RtgDecimal Then
                        .RTG = Math.Round(dSalario * 100 / dRef, 2)
                    Else
                        .RTG = Fix(dSalario * 100 / dRef + 0.5)
                    End If
                Else
                    .PercMinimo = 0 : .PercMaximo = 0 : .RTG = 0
                End If
                .Adc1Valor = dV1
                .Adc1Ref = dR1
                .Adc2Valor = dV2
                .Adc2Ref = dR2

                .BuscaChave()
                ' Every person is saved with mode 1 as a new row, after Exclui has emptied the
                ' company's previous rows.
                .Salva(1)
                If .Retorno = 2 Then GoTo Sair
                ' Lets the form repaint and handle input during long runs.
                VBLibrary.VB6Methods.DoEvents6()
            Loop
        End With

        '----- relatório -----
        sFiltro = "{CES_FAIXAS_RTG.CodEmpresa} = '" & Replace(CR77LibLogin.HSIS.CodEmpresa, "'", "''") & "'"
        ' Reports 0 and 2 print in-band people and reports 1 and 4 print those outside. Report 5
        ' (the Case Else) prints every row with rccmpm.
        Select Case iTpRel
            Case 0, 2
                sFiltro = sFiltro & " AND {CES_FAIXAS_RTG.EnqFaixa} = 'Dentro'"
                sRelat = IIf(iTpRel = 0, "rcfxrf", "rcfxrt")
            Case 1, 4
                sFiltro = sFiltro & " AND {CES_FAIXAS_RTG.EnqFaixa} <> 'Dentro'"
                sRelat = IIf(iTpRel = 1, "rcsfrf", "rcsfrt")
            Case Else
                sRelat = "rccmpm"
        End Select

        Report1.LogOnServer(CR77Lib.CR_oRegConexao.FonteDados, CR77Lib.CR_oRegConexao.UserID, CR77Lib.CR_oRegConexao.UserPWD)
        Report1.SelectionFormula = sFiltro
        Report1.SetFormula("NomEmpr= '" & Replace(CR77LibLogin.HSIS.NomeEmpresa, "'", "''") & "'", 0)
        Report1.SetFormula("Competencia= '" & Strings.Right(lsDtCompet, 2) & "/" & Strings.Left(lsDtCompet, 4) & "'", 1)
        ' The second Resumo option takes precedence over the first, and 0 is sent when neither is
        ' ticked.
        Report1.SetFormula("Resumo= " & IIf(opRes(2).Value, 2, IIf(opRes(1).Value, 1, 0)), 2)
        ' The lotação structure parameter nroPrm is sent only when the second option is picked.
        Report1.SetFormula("EstrLot= " & IIf(opEstrLot(1).Value, nroPrm, 0), 3)
        Report1.SetFormula("Ordem= " & IIf(opOrdem(1).Value, 1, 0), 4)
        Report1.SetFormula("QbrTabSal= " & chkQbrTabSal.Value, 5)
        Report1.SetFormula("Adicional1= '" & Replace(Trim(txDenomSubgrupo1.Text), "'", "''") & "'", 6)
        Report1.SetFormula("Adicional2= '" & Replace(Trim(txDenomSubgrupo2.Text), "'", "''") & "'", 7)
        Report1.SetFormula("CargaHoraria= " & IIf(chkAjuste.Value = 1, Val(txQHAjuste.Text), 0), 8)
        Report1.ReportFileName = CR77Lib.CR_f76MontaNomeExterno(sRelat, False, 0)

        If Report1.Action(1) = False Then
            iResp = CR77Lib.oErr.CR_ExibeErros(Report1.CodErro, Report1.MsgErro, 16, "Impressão", 0)
        End If

Sair:
        Me.MousePointer = VBLibrary.VBRUN.MousePointerConstants.vbDefault
        Exit Sub

TrataErro:
        iResp = CR77Lib.oErr.CR_ExibeErros(Err.Number, Err.Description, 16, "Impressão", 0)
        ' Resuming at Sair restores the pointer after an error.
        Resume Sair
    End Sub

    ''' <summary>
    ''' SQL condition " AND pCampo IN (...)" over the ticked items of a tab, "" when none (or, with
    ''' pTodosSemFiltro, all) are ticked. The code of an item is the text before its first "-"
    ''' (pTipo 0), its first 8 (1) or 10 (2) characters, or its last 10 (3), as the loaders lay
    ''' them out.
    ''' </summary>
    Private Function fSqlLista(ByVal pLst As VBLibrary.VB6CheckedListBox, ByVal pCampo As String, ByVal pTipo As Short, ByVal pNumerico As Boolean, ByVal pTodosSemFiltro As Boolean) As String
        Dim i, iQt As Short
        Dim sCod As String
        Dim sLista As String = ""

        For i = 0 To pLst.ListCount - 1
            If pLst.Selected(i) Then
                sCod = pLst.List(i)
                Select Case pTipo
                    ' Appending "-" guarantees InStr finds one, so an item with no dash yields its
                    ' whole text.
                    Case 0 : sCod = Strings.Left(sCod, InStr(sCod & "-", "-") - 1)
                    Case 1 : sCod = Strings.Left(sCod, 8)
                    Case 2 : sCod = Strings.Left(sCod, 10)
                    Case Else : sCod = Strings.Right(sCod, 10)
                End Select
                If pNumerico Then
                    ' Numeric codes are normalized through Val, so "0003" becomes 3. Text codes
                    ' are trimmed and quoted, with any quotes doubled.
                    sCod = CStr(CInt(Val(sCod)))
                Else
                    sCod = "'" & Replace(Trim(sCod), "'", "''") & "'"
                End If
                sLista = sLista & IIf(iQt = 0, "", ",") & sCod
                iQt = iQt + 1
            End If
        Next i

        ' There is no filter when nothing is ticked, or when everything is ticked and
        ' pTodosSemFiltro is set.
        If iQt = 0 Or (pTodosSemFiltro And iQt = pLst.ListCount) Then Return ""
        Return " AND " & pCampo & " IN (" & sLista & ")"
    End Function

    ''' <summary>
    ''' Band of pValor among the ascending limits pLim(1..pQt): 0 below pLim(1), pQt + 1 above
    ''' pLim(pQt), otherwise the last limit not above it. pMin/pMax get the band's bounds (a band
    ''' ends one cent below the next limit; 0 where the band is open).
    ''' </summary>
    Private Function fEnquadra(ByRef pLim() As Double, ByVal pQt As Short, ByVal pValor As Double, ByRef pMin As Double, ByRef pMax As Double) As Short
        Dim i As Short

        ' This needs pQt of at least 1 and ascending limits. With limits 2000, 3000 and 4000, a
        ' value of 1500 gives band 0 with max 1999.99, and 4500 gives band 4 with min 4000.01.
        If pValor < pLim(1) Then
            pMin = 0
            pMax = pLim(1) - 0.01
            Return 0
        End If
        If pValor > pLim(pQt) Then
            pMin = pLim(pQt) + 0.01
            pMax = 0
            Return pQt + 1
        End If
        i = pQt
        ' The search stops because pValor is at least pLim(1). For 2500 it steps from 3 down to
        ' band 1, which has min 2000 and max 2999.99.
        Do While pLim(i) > pValor
            i = i - 1
        Loop
        pMin = pLim(i)
        ' The last band is closed at its own limit, so 4000 gives band 3 with min and max both
        ' 4000.
        pMax = IIf(i < pQt, pLim(i + 1) - 0.01, pLim(i))
        Return i
    End Function

End Class
