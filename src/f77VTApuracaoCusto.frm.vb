' Recalculates transport-voucher quantities and values for the current company over a period of
' one or two calendar months, and replaces the previously stored results. The Atualizar handler
' first validates the dates and options. Inside one database transaction it then deletes the old
' records and reads every eligible person and line in a single query ordered by person. For each
' row it picks a day count according to the calculation mode and saves the record. Depending on
' the checkboxes, it also posts entries into payroll lots, lowers line stock and records
' compensation. Any failure jumps to Saida, which rolls back only when the transaction has been
' opened.
Imports VB = Microsoft.VisualBasic
Imports VBLibrary
Imports VBLibrary.VB6Methods
Imports VBLibrary.VB6MSFlexGrid
Imports VBLibrary.VB6MSChart
Imports VBLibrary.VB6MSDataGrid
Imports VBLibrary.VB6ImageList
Imports VBLibrary.VBRUN
Imports ADODB
Imports CRLib
Imports CRModObj
Imports CRLibAtu

Partial Class f77VTApuracaoCusto
    Inherits VB6Form


    ''' <summary>
    ''' Runs the whole calculation. Validation exits happen before the transaction, so they leave
    ''' nothing to undo. The day counters dTrab, dFerias and dAfast, and the day grid iVetor, are
    ''' shared with helpers such as fPesqSituacao; rows of the same person depend on what earlier
    ''' rows left in them. Every helper signals failure by returning -1, and each such return jumps
    ''' to Saida.
    ''' </summary>
    Private Sub cmdAtualiz_Click() Handles cmdAtualiz.Click

        On Error GoTo TrataErro

        Dim indice As Short
        Dim strSql As String
        Dim retorno As Integer
        Dim vAnoMesPerFinal As Object
        Dim iNroFol As Short
        Dim vAnoMesPerInicio As Object
        Dim cAcumAtual As Double
        Dim vValor As Double
        Dim cont2 As Short
        Dim cont As Short
        Dim bFolFim As Boolean
        Dim bLancNovo As Boolean
        Dim i As Short
        Dim j As Short
        Dim vLc As Integer
        Dim sMsg As String
        Dim vlAprop As Short
        Dim p As Short
        Dim cont4 As Short
        Dim cont3 As Short
        Dim Encargos As Double
        Dim resp As Boolean
        Dim vTpFol As Short
        Dim vIsPrJurid As Short
        Dim vFechaTela As Short

        vFechaTela = 0

        If Not IsDate6(txeDataInicio.Text) Then
            i = oErr.CR_Msg(22, 64, "Crítica") ' Data inválida
            txeDataInicio.SetFocus()
            Exit Sub
        End If

        If Not IsDate6(txeDataFinal.Text) Then
            i = oErr.CR_Msg(22, 64, "Crítica") ' Data inválida
            txeDataFinal.SetFocus()
            Exit Sub
        End If

        ' A negative day difference means the final date lies before the start date.
        If VB6VariantMethods.DateDiff6("d", txeDataInicio.Text, txeDataFinal.Text, FirstDayOfWeek.Sunday, FirstWeekOfYear.Jan1) < 0 Then
            i = oErr.CR_Msg(238, 64, "Crítica") ' Data final não pode ser menor que data inicial
            txeDataInicio.SetFocus()
            Exit Sub
        End If

        ' A period inside one month passes directly. Otherwise the end must fall in the month
        ' after the start: start on day 15 of one month, end in the next month passes; an end two
        ' months later fails.
        If (Year(CDate(txeDataFinal.Text)) <> Year(CDate(txeDataInicio.Text))) Or (Month(CDate(txeDataFinal.Text)) <> Month(CDate(txeDataInicio.Text))) Then
            vAnoMesPerFinal = VB6VariantMethods.DateAdd6("m", 1, txeDataInicio.Text)
            If (Year(CDate(txeDataFinal.Text)) <> Year(CDate(vAnoMesPerFinal))) Or (Month(CDate(txeDataFinal.Text)) <> Month(CDate(vAnoMesPerFinal))) Then
                MsgBox6("Período de apuraçao não pode envolver mais de dois meses!", MsgBoxStyle.Information, "Crítica")
                txeDataFinal.SetFocus()
                Exit Sub
            End If
        End If

        ' The complementary-line option needs a line already chosen through the picker button,
        ' which gets focus here.
        If opTpVale(1).Value Then
            If Trim(Me.txLinhaCompl.Text) = "" Then
                i = oErr.CR_Msg(24, 64, "Crítica") ' Selecionar opção inválida
                Me.cmdPlst(1).SetFocus()
                Exit Sub
            End If
        End If


        ' A blank or non-numeric day count becomes 0, so the CDbl below cannot fail and the
        ' fixed-days mode rejects it as zero.
        If Not IsNumeric6(Trim(txNroDias.Text)) Then txNroDias.Text = 0

        If opCrtApur(1).Value Then
            If CDbl(txNroDias.Text) = 0 Then
                i = oErr.CR_Msg(24, 64, "Crítica") ' Selecionar opção inválida
                txNroDias.SetFocus()
                Exit Sub
            End If
        End If

        ' The selected-payrolls mode needs at least one payroll marked with "X" in grid column 2.
        ' Row 0 is the header, so data rows run from 1 to Rows - 1.
        If opCrtApur(3).Value Then
            iNroFol = grCotF.Rows - 1
            i = 0
            For cont = 1 To iNroFol
                grCotF.Row = cont
                grCotF.Col = 2
                If grCotF.Text = "X" Then i = i + 1
            Next
            If i = 0 Then
                i = oErr.CR_Msg(267, 16, "Crítica") ' É necessário selecionar uma folha para cálculo
                Exit Sub
            Else
                ' The first pass only counts the marks so the arrays can be sized. The second pass
                ' fills them from index 1, so index 0 is never filled.
                ReDim vtFCodFolha(i)
                ReDim vtFCompetFolha(i)
                ReDim vtFDtInicVigencia(i)
                ReDim vtFDtFimVigencia(i)
                ReDim vtFTpFol(i)
                ReDim vtFCaracFolha(i)
                ReDim vtFFolhaAprop(i)
                i = 0
                For cont = 1 To iNroFol
                    grCotF.Row = cont
                    grCotF.Col = 2
                    If grCotF.Text = "X" Then
                        i = i + 1
                        grCotF.Col = 0
                        indice = InStr(grCotF.Text, ".")
                        ' The payroll code is the text before the first dot plus the last two
                        ' characters: "ABC.12" becomes "ABC12". Column 7 is reduced the same way
                        ' below.
                        vtFCodFolha(i) = VB.Left(grCotF.Text, indice - 1) & VB.Right(grCotF.Text, 2)
                        grCotF.Col = 3
                        vtFDtInicVigencia(i) = grCotF.Text
                        grCotF.Col = 4
                        vtFDtFimVigencia(i) = grCotF.Text
                        grCotF.Col = 5

                        ' The payroll type is looked up first because the characteristic
                        ' conversion of column 5 needs it.
                        vTpFol = oModObj.CR_fGetTipoFolha(P_EmpTpFolha, Trim(vtFCodFolha(i)))
                        vtFTpFol(i) = vTpFol
                        vtFCaracFolha(i) = C_fCaracFolhaNum(grCotF.Text, vTpFol)

                        grCotF.Col = 6
                        ' Keeps the first four and the last two characters of the competence
                        ' column.
                        vtFCompetFolha(i) = VB.Left(grCotF.Text, 4) & VB.Right(grCotF.Text, 2)
                        grCotF.Col = 7
                        indice = InStr(grCotF.Text, ".")
                        vtFFolhaAprop(i) = VB.Left(grCotF.Text, indice - 1) & VB.Right(grCotF.Text, 2)
                        ' Dates are compared as "yyyy/mm/dd" strings, whose text order matches
                        ' date order. A payroll is rejected when its validity window does not
                        ' overlap the period at all.
                        If Format6(Me.txeDataInicio.Text, "yyyy/mm/dd", 0, 0) > Format6(vtFDtFimVigencia(i), "yyyy/mm/dd", 0, 0) Or Format6(Me.txeDataFinal.Text, "yyyy/mm/dd", 0, 0) < Format6(vtFDtInicVigencia(i), "yyyy/mm/dd", 0, 0) Then
                            MsgBox6("O período de apuração difere das datas de vigência da folha!!", MsgBoxStyle.Information, "Crítica  Folha: " & vtFCodFolha(i))
                            Exit Sub
                        End If
                    End If
                Next
            End If
            ' Loads vIsPrJurid, which this mode later passes to fGetVlrGfipFicha. A failure here
            ' reaches Saida before the transaction starts, so nothing is rolled back.
            If Not oModObj.CR_f77GetRubVinculo("DiasVTrans", vIsPrJurid) Then GoTo Saida
        End If

        ' Posting to payroll lots requires parameters already confirmed as correct (ApropOK);
        ' otherwise the run stops before any change.
        If ApropOK = False And Me.chkConfAprop.Value = 1 Then
            MsgBox6("A parametrização da apropriação não está correta. Execute a 'Confirmação  Parâmetros'!", MsgBoxStyle.Information, "Crítica")
            Exit Sub
        End If

        ' Only the answer 6 (the VB "Yes" result) lets the calculation continue.
        i = oErr.CR_Msg(12, 292, "Confirmação de Parâmetros")
        If i <> 6 Then Exit Sub

        Me.MousePointer = MousePointerConstants.vbHourglass

        ' DoEvents before and after showing the panel lets the form repaint before the long loop
        ' blocks it.
        Application.DoEvents()
        pnlAguarde.Visible = True
        Me.lblAguarde.Text = "Aguarde! Calculando..."
        Application.DoEvents()

        vT.dtInicio = Me.txeDataInicio.Text
        vT.dtFim = Me.txeDataFinal.Text
        vT.TpVale = Me.opTpVale(0).Value
        vT.LinCompl = vrLinhaCompl ' Linha Complementar
        ' vrDtPesq is read from vT only after CR_fTratPassAtu has run with the period, voucher
        ' type and line set above. A -1 return still leaves vFechaTela at 0, so nothing is rolled
        ' back.
        indice = CR_fTratPassAtu()
        If indice = -1 Then GoTo Saida
        vrDtPesq = vT.DtPesq

        ' Previous results for the company are deleted inside the transaction, so a failure anywhere
        ' later rolls the deletes back at Saida. When BDClasse is 2, no explicit transaction is
        ' opened. vFechaTela = -1 tells Saida that a rollback is needed.
        If HSIS.BDClasse <> 2 Then
            HSIS.BDConexao.BeginTrans()
        End If
        vFechaTela = -1

        ' Deletes the company's previous voucher records. The next delete does the same for the
        ' compensation records. A set Retorno flag means the delete failed.
        oVlTrIn.CodEmpresa = HSIS.CodEmpresa
        oVlTrIn.Exclui()
        If oVlTrIn.Retorno Then GoTo Saida

        oCpCedInd.CodEmpresa = HSIS.CodEmpresa
        oCpCedInd.Exclui()
        If oCpCedInd.Retorno Then GoTo Saida

        indice = fVtCompCed()
        If indice = -1 Then GoTo Saida

        ' Joins each external registration to its dated line assignments, the line, the line's
        ' current price and the person's data. Text values are embedded with quotes doubled.
        strSql = "SELECT * FROM MATRICULA_EXTERNA, LINHA_INDIV_DATA, LINHA,"
        strSql = strSql & " LINHA_PRECO_ATUAL, PESSOA_FIS_FUNC, PESSOA_FUNC,"
        strSql = strSql & " PESSOA_PESS, TIPO_PESSOA"
        strSql = strSql & " WHERE MATRICULA_EXTERNA.mteCodPessoa = LINHA_INDIV_DATA.lidCodPessoa"
        strSql = strSql & " AND LINHA_INDIV_DATA.lidCodLinha = LINHA.linCodLinha"
        strSql = strSql & " AND LINHA_INDIV_DATA.lidCodLinha = LINHA_PRECO_ATUAL.lpaCodLinha"
        strSql = strSql & " AND MATRICULA_EXTERNA.mteCodPessoa = PESSOA_FIS_FUNC.pffCodPessoa"
        strSql = strSql & " AND MATRICULA_EXTERNA.mteCodPessoa = PESSOA_FUNC.pfuCodPessoa"
        strSql = strSql & " AND PESSOA_FIS_FUNC.pffCodPessoa = PESSOA_PESS.pesCodPessoa"
        strSql = strSql & " AND PESSOA_PESS.pesTipoPessoa = TIPO_PESSOA.tppCodTipoPessoa"

        ' Option 0 takes the whole company, the other option only the branch chosen in the combo.
        ' Unless the person-type box is checked, the query is limited to the current registration
        ' group. Candidates are always excluded.
        If opOpcAtual(0).Value Then
            strSql = strSql & " AND MATRICULA_EXTERNA.mteCodEmpresa = '" & Replace(HSIS.CodEmpresa, "'", "''") & "' "
            If chkTpPessoa.Value = 0 Then
                strSql = strSql & " AND MATRICULA_EXTERNA.mteCodAgrupMatr = '" & Replace(sCodAgrupMatr, "'", "''") & "' "
            End If
            strSql = strSql & " AND MATRICULA_EXTERNA.mteCandidato = 0"
        Else
            strSql = strSql & " AND MATRICULA_EXTERNA.mteCodEmpresa = '" & Replace(HSIS.CodEmpresa, "'", "''") & "'"
            strSql = strSql & " AND MATRICULA_EXTERNA.mteNroFilial = " & cbFilial.ItemData(cbFilial.ListIndex)
            If chkTpPessoa.Value = 0 Then
                strSql = strSql & " AND MATRICULA_EXTERNA.mteCodAgrupMatr = '" & Replace(sCodAgrupMatr, "'", "''") & "' "
            End If
            strSql = strSql & " AND MATRICULA_EXTERNA.mteCandidato = 0"
        End If

        strSql = strSql & " AND LINHA_PRECO_ATUAL.lpaCodEmpresa='" & Replace(HSIS.CodEmpresa, "'", "''") & "'"

        If opTpVale(1).Value Then
            strSql = strSql & " AND LINHA.linCodLinha = '" & Replace(vrLinhaCompl, "'", "''") & "'"
        End If

        ' Registrations whose last situation is '3' are left out.
        strSql = strSql & " AND MATRICULA_EXTERNA.mteUltSituacao <> '3' "

        ' Sorting by person keeps all lines of one person together. The vLc checks below rely on
        ' this to treat only the first row of each person as new.
        strSql = strSql & " ORDER BY mteCodPessoa ASC"

        dset = HSIS.BDConexao.Execute(strSql, , 0)

        ' Opens one lot per selected payroll with zero totals and resets its quantity and value
        ' totals. The totals are written back when the lots are closed after the loop.
        If ApropOK And Me.chkConfAprop.Value = 1 Then
            For j = 1 To iTotFolhas
                indice = fGravaLote(0, 0, 1, j)
                If indice = -1 Then GoTo Saida
                vtTotQtde(j) = 0
                vtTotVlr(j) = 0
            Next
        End If

        vLc = 0
        Do While dset.EOF = False

            ' A person whose contract starts after the period end gets no voucher.
            If Format6(dset.Fields("pfuDtInicioContrato").Value, "yyyy/mm/dd", 0, 0) > Format6(Me.txeDataFinal.Text, "yyyy/mm/dd", 0, 0) Then
                GoTo cont
            End If

            ' For an "F" assignment, a competence date before the period start skips the row. For
            ' an "I" assignment, a date after the period end skips it. A null date never skips.
            If Not IsDBNull(dset.Fields("lidDataCompet").Value) Then
                If Trim(dset.Fields("lidReserva").Value) = "F" Then
                    If Format6(dset.Fields("lidDataCompet").Value, "yyyy/mm/dd", 0, 0) < Format6(Me.txeDataInicio.Text, "yyyy/mm/dd", 0, 0) Then
                        GoTo cont
                    End If
                ElseIf Trim(dset.Fields("lidReserva").Value) = "I" Then
                    If Format6(dset.Fields("lidDataCompet").Value, "yyyy/mm/dd", 0, 0) > Format6(Me.txeDataFinal.Text, "yyyy/mm/dd", 0, 0) Then
                        GoTo cont
                    End If
                End If
            End If

            ' For registered persons, fPesqSituacao builds the day situation once per person,
            ' using the person's schedule. vlAprop is 1 only on that first row and 0 on the
            ' person's later lines, and is passed to fGravaLanc.
            If dset.Fields("tppPesFisCadastro").Value = 1 Then
                If dset.Fields("mteCodPessoa").Value <> vLc Then
                    indice = fPesqSituacao(dset.Fields("mteCodPessoa").Value, dset.Fields("pffCodHorario").Value)
                    If indice = -1 Then GoTo Saida
                    vLc = dset.Fields("mteCodPessoa").Value
                    vlAprop = 1
                Else
                    vlAprop = 0
                End If
            Else
                If dset.Fields("mteCodPessoa").Value <> vLc Then
                    vLc = dset.Fields("mteCodPessoa").Value
                    vlAprop = 1
                Else
                    vlAprop = 0
                End If

                ' For other person types, fixed-days mode sets dTrab to 99 so its zero check never
                ' skips the row. Otherwise both counters become 0, so the day-grid and schedule
                ' modes skip these rows at their zero checks.
                If opCrtApur(1).Value Then
                    dTrab = 99
                Else
                    dTrab = 0
                    dFerias = 0
                End If
            End If

            oVlTrIn.CodEmpresa = HSIS.CodEmpresa
            oVlTrIn.CodPessoa = dset.Fields("mteCodPessoa").Value
            oVlTrIn.CodLinha = dset.Fields("linCodLinha").Value
            ' A per-person fixed day count overrides every mode. Quantity is passes per day ×
            ' days: 2 passes × 22 days = 44 vouchers; at a price of 4.50 the value is "198.00".
            If Not IsDBNull(dset.Fields("pffDiasVlTransp").Value) Then
                oVlTrIn.QtdeVales = dset.Fields("lidNroPassagDia").Value * dset.Fields("pffDiasVlTransp").Value
                oVlTrIn.ValorVales = Format6(dset.Fields("lidNroPassagDia").Value * dset.Fields("pffDiasVlTransp").Value * oLib.CR_fFormataValor(dset.Fields("lpaValorPassagem").Value), "fixed", 0, 0)
                If ApropOK And Me.chkConfAprop.Value = 1 Then
                    bLancNovo = False
                    ' The entry goes only to the first selected payroll whose rules accept the
                    ' person's type, salary type and receipt code. If none accepts, the run stops
                    ' and everything is rolled back.
                    For j = 1 To iTotFolhas
                        bFolFim = oModObj.CR_fVerifFolha(vtCodFolha(j), dset.Fields("pesTipoPessoa").Value, dset.Fields("pfuTipoSalario").Value, dset.Fields("pfuCodRecebimento").Value)
                        If bFolFim Then
                            indice = fGravaLanc(dset.Fields("pffDiasVlTransp").Value, oVlTrIn.ValorVales, j, vlAprop)
                            If indice = -1 Then GoTo Saida
                            bLancNovo = True
                            Exit For
                        End If
                    Next
                    If Not bLancNovo Then
                        sMsg = "Colaborador sem folha selecionada. Não há parâmetro de cálculo criado para o colaborador acima!"
                        MsgBox6(sMsg, MsgBoxStyle.Information, "Crítica (Matr.: " & dset.Fields("mteNroMatrExterno").Value & " Tipo Pessoa: " & dset.Fields("pesTipoPessoa").Value & " Tipo Salario: " & dset.Fields("pfuTipoSalario").Value & " Cod. Recebimento: " & dset.Fields("pfuCodRecebimento").Value & ")")
                        GoTo Saida
                    End If
                End If
            Else
                If opCrtApur(0).Value Then
                    ' With the vacation box unchecked, vacation days are paid as worked days, once
                    ' per person: dFerias is spent on the person's first line.
                    If Me.chkFerias.Value = 0 Then dTrab = dTrab + dFerias : dFerias = 0
                    ' A person left with no days is skipped, so nothing is saved and no stock
                    ' changes for that row.
                    If dTrab = 0 Then GoTo cont
                    oVlTrIn.QtdeVales = dset.Fields("lidNroPassagDia").Value * dTrab
                    oVlTrIn.ValorVales = Format6(dset.Fields("lidNroPassagDia").Value * dTrab * oLib.CR_fFormataValor(dset.Fields("lpaValorPassagem").Value), "fixed", 0, 0)

                    ' In day-grid mode with posting, each matching payroll gets its own entry. The
                    ' entry counts only the days from that payroll's validity start to its
                    ' validity end. cont, cont2 and cont3 add up the worked, vacation and leave
                    ' days that the payrolls together covered.
                    If ApropOK And Me.chkConfAprop.Value = 1 Then
                        cont = 0
                        cont2 = 0
                        cont3 = 0
                        For j = 1 To iTotFolhas
                            bFolFim = oModObj.CR_fVerifFolha(vtCodFolha(j), dset.Fields("pesTipoPessoa").Value, dset.Fields("pfuTipoSalario").Value, dset.Fields("pfuCodRecebimento").Value)
                            If bFolFim Then
                                ' Builds the start competence as the year followed by a two-digit
                                ' month, so a period starting in month 3 yields a number ending in
                                ' 03. It is compared with the payroll's competence.
                                vValor = Year(CDate(txeDataInicio.Text)) & Format6(Month(CDate(txeDataInicio.Text)), "0#", 0, 0)
                                If vtCompetFolha(j) = vValor Then
                                    ' A payroll of the start month scans grid rows 0 and 1, that
                                    ' is both months. Any other payroll scans only row 1. The date
                                    ' walk begins at the payroll's validity start.
                                    iNroFol = 0
                                Else
                                    iNroFol = 1
                                End If

                                vAnoMesPerInicio = vtDtInicVigencia(j)

                                ' Resets the counters per payroll, replacing the per-person totals
                                ' used for the voucher record above.
                                dTrab = 0 : dFerias = 0 : dAfast = 0
                                For p = iNroFol To 1
                                    For cont4 = 1 To 31
                                        If Format6(vAnoMesPerInicio, "yyyy/mm/dd", 0, 0) <= Format6(vtDtFimVigencia(j), "yyyy/mm/dd", 0, 0) Then
                                            If iVetor(p, cont4) = 0 Then
                                                dTrab = dTrab + 1          ' dia trabalhado
                                            End If
                                            If iVetor(p, cont4) = 2 Then
                                                dFerias = dFerias + 1      ' dia de ferias
                                            End If
                                            If iVetor(p, cont4) = 3 Then
                                                dAfast = dAfast + 1        ' dia de afastamento
                                            End If
                                        Else
                                            ' Leaves only the day loop. The walking date is then
                                            ' past the validity end, so the next row stops at its
                                            ' first day.
                                            Exit For
                                        End If
                                        vAnoMesPerInicio = VB6VariantMethods.DateAdd6("d", 1, vAnoMesPerInicio)
                                    Next
                                Next

                                cont = cont + dTrab
                                cont2 = cont2 + dFerias
                                cont3 = cont3 + dAfast

                                ' As in the per-person total, vacation days count as paid days
                                ' when the vacation box is unchecked.
                                If Me.chkFerias.Value = 0 Then dTrab = dTrab + dFerias

                                ' vValor, which held the competence number, is reused for this
                                ' payroll's own value.
                                vValor = Format6(dset.Fields("lidNroPassagDia").Value * dTrab * oLib.CR_fFormataValor(dset.Fields("lpaValorPassagem").Value), "Fixed", 0, 0)
                                indice = fGravaLanc(dTrab, vValor, j, vlAprop)
                                If indice = -1 Then GoTo Saida
                            End If
                        Next

                        ' Counts every cell of both grid rows with no validity limit. Any
                        ' difference from the sums over the payrolls means the selected payrolls
                        ' do not cover the whole period. For example, 20 worked days against 12
                        ' covered stops the run and rolls it back.
                        dTrab = 0 : dFerias = 0 : dAfast = 0

                        For p = 0 To 1
                            For cont4 = 1 To 31
                                If iVetor(p, cont4) = 0 Then
                                    dTrab = dTrab + 1          ' dia trabalhado
                                End If
                                If iVetor(p, cont4) = 2 Then
                                    dFerias = dFerias + 1      ' dia de ferias
                                End If
                                If iVetor(p, cont4) = 3 Then
                                    dAfast = dAfast + 1        ' dia de afastamento
                                End If
                            Next
                        Next

                        If (dTrab <> cont Or dFerias <> cont2 Or dAfast <> cont3) Then
                            sMsg = "Colaborador sem folha selecionada. Não há parâmetro de cálculo criado para o "
                            sMsg = sMsg + "colaborador acima ou não cobre todo período de vale transporte!"
                            MsgBox6(sMsg, MsgBoxStyle.Information, "Crítica (Matr.: " & dset.Fields("mteNroMatrExterno").Value & " Tipo Pessoa: " & dset.Fields("pesTipoPessoa").Value & " Tipo Salario: " & dset.Fields("pfuTipoSalario").Value & " Cod. Recebimento: " & dset.Fields("pfuCodRecebimento").Value & ")")
                            GoTo Saida
                        End If

                    End If
                ElseIf opCrtApur(1).Value Then
                    ' In fixed-days mode, dTrab only decides whether the row is skipped. Quantity
                    ' and value use the typed day count instead.
                    dTrab = dTrab + dFerias
                    If dTrab = 0 Then GoTo cont
                    oVlTrIn.QtdeVales = dset.Fields("lidNroPassagDia").Value * Val(txNroDias.Text)
                    oVlTrIn.ValorVales = Format6(dset.Fields("lidNroPassagDia").Value * Val(txNroDias.Text) * oLib.CR_fFormataValor(dset.Fields("lpaValorPassagem").Value), "Fixed", 0, 0)
                    If ApropOK And Me.chkConfAprop.Value = 1 Then
                        bLancNovo = False
                        For j = 1 To iTotFolhas
                            bFolFim = oModObj.CR_fVerifFolha(vtCodFolha(j), dset.Fields("pesTipoPessoa").Value, dset.Fields("pfuTipoSalario").Value, dset.Fields("pfuCodRecebimento").Value)
                            If bFolFim Then
                                indice = fGravaLanc(Val(txNroDias.Text), oVlTrIn.ValorVales, j, vlAprop)
                                If indice = -1 Then GoTo Saida
                                bLancNovo = True
                                Exit For
                            End If
                        Next
                        If Not bLancNovo Then
                            sMsg = "Colaborador sem folha selecionada. Não há parâmetro de cálculo criado para o colaborador acima!"
                            MsgBox6(sMsg, MsgBoxStyle.Information, "Crítica (Matr.: " & dset.Fields("mteNroMatrExterno").Value & " Tipo Pessoa: " & dset.Fields("pesTipoPessoa").Value & " Tipo Salario: " & dset.Fields("pfuTipoSalario").Value & " Cod. Recebimento: " & dset.Fields("pfuCodRecebimento").Value & ")")
                            GoTo Saida
                        End If
                    End If
                Else
                    If opCrtApur(2).Value Then
                        dTrab = dTrab + dFerias
                        If dTrab = 0 Then GoTo cont
                        ' The schedule mode takes its day multiplier from vlTranspHor, read after
                        ' fBuscaDiasVTHor has run for the person's schedule.
                        indice = fBuscaDiasVTHor(dset.Fields("pffCodHorario").Value)
                        If indice = -1 Then GoTo Saida
                        oVlTrIn.QtdeVales = dset.Fields("lidNroPassagDia").Value * vlTranspHor
                        oVlTrIn.ValorVales = Format6(dset.Fields("lidNroPassagDia").Value * vlTranspHor * oLib.CR_fFormataValor(dset.Fields("lpaValorPassagem").Value), "Fixed", 0, 0)
                    Else
                        ' When fGetVlrGfipFicha returns False, the row is skipped. Otherwise
                        ' Encargos, as left after the call, is used as the day multiplier.
                        resp = fGetVlrGfipFicha(dset.Fields("mteCodPessoa").Value, vIsPrJurid, Encargos)
                        If Not resp Then GoTo cont
                        oVlTrIn.QtdeVales = dset.Fields("lidNroPassagDia").Value * Encargos
                        oVlTrIn.ValorVales = dset.Fields("lidNroPassagDia").Value * Encargos * oLib.CR_fFormataValor(dset.Fields("lpaValorPassagem").Value)
                    End If
                    If ApropOK And Me.chkConfAprop.Value = 1 Then
                        bLancNovo = False
                        For j = 1 To iTotFolhas
                            bFolFim = oModObj.CR_fVerifFolha(vtCodFolha(j), dset.Fields("pesTipoPessoa").Value, dset.Fields("pfuTipoSalario").Value, dset.Fields("pfuCodRecebimento").Value)
                            If bFolFim Then
                                indice = fGravaLanc(oVlTrIn.QtdeVales, oVlTrIn.ValorVales, j, vlAprop)
                                If indice = -1 Then GoTo Saida
                                bLancNovo = True
                                Exit For
                            End If
                        Next
                        If Not bLancNovo Then
                            sMsg = "Colaborador sem folha selecionada. Não há parâmetro de cálculo criado para o colaborador acima!"
                            MsgBox6(sMsg, MsgBoxStyle.Information, "Crítica (Matr.: " & dset.Fields("mteNroMatrExterno").Value & " Tipo Pessoa: " & dset.Fields("pesTipoPessoa").Value & " Tipo Salario: " & dset.Fields("pfuTipoSalario").Value & " Cod. Recebimento: " & dset.Fields("pfuCodRecebimento").Value & ")")
                            GoTo Saida
                        End If
                    End If
                End If
            End If

            ' One voucher record is saved for each row that reaches this point, meaning one per
            ' person and line.
            oVlTrIn.Salva()
            If oVlTrIn.Retorno Then GoTo Saida

            ' Reads the current stock for the line and branch and lowers it by the vouchers
            ' issued. Type 3 lines lower it by the money value instead: a stock of 500 with 44
            ' vouchers becomes 456.
            If Me.ckAtualizEstq.Value = 1 Then
                cAcumAtual = 0
                cAcumAtual = oModObj.CR_fGetEstqVlTrans(HSIS.CodEmpresa, dset.Fields("linCodLinha").Value, VB6SpecialMethods.ByVal6(dset.Fields("mteNroFilial").Value))
                With oEstVlTr
                    .CodLinha = dset.Fields("linCodLinha").Value
                    .CodEmpresa = HSIS.CodEmpresa
                    .NroFilial = dset.Fields("mteNroFilial").Value
                    If dset.Fields("linTipoPassagem").Value <> 3 Then
                        .Estoque = cAcumAtual - oVlTrIn.QtdeVales
                    Else
                        .Estoque = cAcumAtual - oVlTrIn.ValorVales
                    End If
                    .Salva(-1)
                    If .Retorno <> 0 Then GoTo Saida
                End With
            End If

            ' Type 3 lines also record their value as compensation.
            If dset.Fields("linTipoPassagem").Value = 3 Then
                indice = fGrCompCed(oVlTrIn.ValorVales)
                If indice = -1 Then GoTo Saida
            End If

' Skipped rows jump here, so the loop always advances to the next record.
cont:
            dset.MoveNext()
        Loop

        ' Closes each payroll lot with the quantity and value totals gathered while the entries
        ' were posted.
        If ApropOK And Me.chkConfAprop.Value = 1 Then
            For j = 1 To iTotFolhas
                indice = fGravaLote(vtTotQtde(j), vtTotVlr(j), 0, j)
                If indice = -1 Then GoTo Saida
            Next
        End If

        ' The commit makes the deletes and all new records permanent together. Clearing vFechaTela
        ' afterwards keeps Saida from rolling back.
        If HSIS.BDClasse <> 2 Then
            HSIS.BDConexao.CommitTrans()
        End If
        vFechaTela = 0
        Me.MousePointer = MousePointerConstants.vbDefault
        Me.pnlAguarde.Visible = (0)
        Exit Sub

TrataErro:
        ' On Ignore, Resume Next continues with the statement after the failing one. Any other
        ' answer falls through into Saida.
        retorno = oErr.CR_TrataErros(Err.Number, ErrorToString(), False, "Atualização")
        If retorno = vbIgnore Then
            Resume Next
        End If

Saida:
        ' A rollback runs only after the transaction has begun (vFechaTela = -1). When BDClasse is
        ' 2, no explicit transaction is open, so nothing is rolled back.
        If vFechaTela = -1 Then
            If HSIS.BDClasse <> 2 Then
                HSIS.BDConexao.RollbackTrans()
            End If
        End If
        vFechaTela = 0
        Me.pnlAguarde.Visible = (0)
        Me.MousePointer = MousePointerConstants.vbDefault
        Exit Sub
        Resume

    End Sub


End Class
