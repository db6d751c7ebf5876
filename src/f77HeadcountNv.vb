''' <summary>
''' Fills the headcount tables behind a headcount and turnover report, then prints the report or
''' exports it to a CSV file. sImprime validates the competência inputs and the selected person
''' types, stores the period and grouping choices in shared form fields, deletes earlier rows and
''' runs the category passes in a fixed order. Each pass reads those shared fields, queries the
''' matching people and writes one row per person through o76HeadCount, and in single-competência
''' mode also through o77HeadCount. When a final competência is filled in, the passes repeat once
''' per month. The remaining handlers keep the option buttons, masks and lotação picklist consistent
''' with the chosen mode.
''' </summary>
Friend Class f77HeadcountNv
    ''' <summary>
    ''' Shared by all five passes. Each pass first points it at a count query, then at the detail
    ''' query, and sets it to Nothing at Fim. A pass must therefore finish before another one
    ''' starts, because they would overwrite each other's recordset.
    ''' </summary>
    Dim dsettrb As ADODB.Recordset 'Recordset Base para verificações
    ''' <summary>
    ''' Also used by fPsqTimeFF and sCarregaTpPess. fPsqTimeFF overwrites it while a pass is still
    ''' looping, which does no harm only because every pass has already executed its detail query
    ''' before the loop begins.
    ''' </summary>
    Dim Sql As String = "" 'String de Sql
    ''' <summary>
    ''' Holds the FROM/WHERE tail that a pass builds once. Both the count query and the detail query
    ''' reuse it, so they see exactly the same joined rows and the progress percentage ends at 100.
    ''' </summary>
    Dim Sqln As String = "" 'String de Sql
    ''' <summary>
    ''' Competência as a yyyymm integer, for example 2024/03 becomes 202403. sImprime sets it in
    ''' range mode, or in single mode when a final competência is given. Comparing these values as
    ''' plain integers gives the right order because the year fills the high digits.
    ''' </summary>
    Dim lCompetIni As Integer
    Dim lCompetFim As Integer
    ''' <summary>
    ''' Number of months from lCompetIni to lCompetFim, counting both ends, from 1 to 12. The
    ''' range-mode quantities in fAtivos, fAdmitidos and fDemitidos are measured against it, and it
    ''' is sent to the report as NrComp.
    ''' </summary>
    Dim NrCompet As Short
    ''' <summary>
    ''' The competência in yyyymm text form. sImprime takes the year from characters 1 to 4 and the
    ''' month from characters 5 and 6.
    ''' </summary>
    Dim lsDtCompet As String = ""
    ''' <summary>
    ''' The competência being processed. It is stamped on o77HeadCount rows, shown in the progress
    ''' text and used to filter fPsqTimeFF. During a multi-month run it holds each month in turn,
    ''' and sImprime then restores it from mskCompet.
    ''' </summary>
    Dim llCompetencia As Integer
    ''' <summary>
    ''' The two-character person type codes selected in LstTpPess. Every pass turns them into an IN
    ''' list, which needs at least one element.
    ''' </summary>
    Dim vtTipoPessoa() As String 'variavel matriz
    Dim AcmSalario As Double
    ''' <summary>
    ''' DtInicio and dtFim are dd/mm/yyyy strings built by sImprime: the first day of the first
    ''' month and the last day of the last month. Every pass formats them with CR_FormatData.
    ''' CodPessoaAnt holds the last person written by the running pass.
    ''' </summary>
    Dim DtInicio, dtFim, CodPessoaAnt
    Dim mm, aa, dd As Short ' variavel mês, ano, dia
    ''' <summary>
    ''' p is the percentage each row adds, set to 100 divided by the row count, and aux counts the
    ''' rows seen so far. Progress is shown as aux * p. For example, with 250 rows p is 0.4, and row
    ''' 125 shows 50.
    ''' </summary>
    Dim p, aux ' variavel Percentual e Auxiliar
    ''' <summary>
    ''' Number of leading lotação characters kept when subdivision is checked. It is 17 otherwise,
    ''' the same width as the all-zero lotação code used when the report has no lotação breakdown.
    ''' </summary>
    Dim nroPoslot As Short
    Dim IPrBar As Boolean
    ''' <summary>
    ''' One object reused for every row of every pass. Each pass assigns all key and quantity
    ''' properties before BuscaChave and Salva, so the values saved for a row come from that row.
    ''' </summary>
    Dim o76HeadCount As New o76HeadCount
    ''' <summary>
    ''' Written only in single-competência mode, by the Grava77 blocks. Its key fields are copied
    ''' from o76HeadCount, so Grava77 has to run right after o76HeadCount has been filled for the
    ''' same person.
    ''' </summary>
    Dim o77HeadCount As New o77HeadCount
    ''' <summary>
    ''' SubDivisao comes from the picklist's Retorno1 and is passed to CR_fNroPosLot. iQuebra (0, 1
    ''' or 2) follows opEstrLot, while iSubDivisao and iAgrupLotac are 0/1 flags from the two
    ''' checkboxes. All three are stored on o77HeadCount rows.
    ''' </summary>
    Dim SubDivisao, iQuebra, iSubDivisao, iAgrupLotac As Short

    ''' <summary>
    ''' Results of fBuscaHistLotac. sLotac and iFilial are read only when sRet is True, because on
    ''' False they still hold whatever an earlier call left in them.
    ''' </summary>
    Dim sRet As Boolean
    Dim sLotac As String = ""
    Dim iFilial As Short

    Dim Report1 As New CRRelMgr80.CRGerenciadorRelatorios

    ''' <summary>
    ''' Selects the people active in the period and saves one ativos row per person. Returns 0 when
    ''' it finishes or finds no rows, and -1 after an error has been shown, which makes sImprime
    ''' stop the run.
    ''' </summary>
    Private Function fAtivos() As Short
        ' Emulates GoSub and Return. Before jumping to Grava77 the loop pushes 1, and Grava77 pops
        ' it to jump back to RetGrava77. An empty stack raises error 3, the classic
        ' Return-without-GoSub number, which ends up in TrataErro.
        Dim pilhaGoSub As New Stack(Of Integer)
        On Error GoTo TrataErro
        fAtivos = 0

        ' The joins are written as equalities in the WHERE clause, linking matrícula, person,
        ' employment and contract rows by person code. A person with several rows in any joined
        ' table appears several times in the result.
        Sqln = " FROM"
        Sqln = Sqln & " MATRICULA_EXTERNA, PESSOA_PESS, PESSOA_FIS_FUNC, PESSOA_FUNC"
        Sqln = Sqln & " Where"
        Sqln = Sqln & " MATRICULA_EXTERNA.mteCodPessoa = PESSOA_PESS.pesCodPessoa"
        Sqln = Sqln & " AND MATRICULA_EXTERNA.mteCodPessoa = PESSOA_FUNC.pfuCodPessoa"
        Sqln = Sqln & " AND MATRICULA_EXTERNA.mteCodPessoa = PESSOA_FIS_FUNC.pffCodPessoa"

        ' When chkGeral is unchecked, only the logged-in company is selected. When it is checked,
        ' all companies are included; Form_Load enables the box only when CR_Restricao is 0.
        If chkGeral.Value = VBLibrary.VBRUN.CheckBoxConstants.vbUnchecked Then
            Sqln = Sqln & " AND MATRICULA_EXTERNA.mteCodEmpresa = '" & Replace(CR77LibLogin.HSIS.CodEmpresa, "'", "''") & "'"
        End If

        ' Builds "AND pesTipoPessoa In ('a','b')". The first element opens the list, each later
        ' element is prefixed with a comma, and the closing parenthesis is added after the loop.
        ' sImprime refuses to run with no type selected, so the list is never empty.
        For I As Short = 0 To VBLibrary.VB6ArrayMethods.UBound6(vtTipoPessoa, 1)
            If I = 0 Then
                Sqln = Sqln & " AND PESSOA_PESS.pesTipoPessoa In ('" & Replace(vtTipoPessoa(I), "'", "''") & "'"
            Else
                Sqln = Sqln & ",'" & Replace(vtTipoPessoa(I), "'", "''") & "'"
            End If
        Next
        Sqln = Sqln & ")"

        ' Every pass drops people without a lotação, so the lotação branches below always have a
        ' current code to fall back on.
        Sqln = Sqln & " AND Not PESSOA_FUNC.pfuCodLotacao Is Null"

        ' In single mode, a person counts when the contract began by dtFim and there is no
        ' rescission or it falls after dtFim. In range mode the rescission is compared with
        ' DtInicio instead, so anyone employed at any point of the range is included; a 01/01 to
        ' 31/03 range includes someone rescinded on 10/02.
        If opSelPeriodo(0).Value = True Then
            Sqln = Sqln & " AND PESSOA_FUNC.pfuDtInicioContrato <= " & CR77Lib.oLib.CR_FormatData(dtFim, CR77LibLogin.HSIS.BDClasse)
            Sqln = Sqln & " AND (PESSOA_FIS_FUNC.pffDtRescisao Is Null OR"
            Sqln = Sqln & " PESSOA_FIS_FUNC.pffDtRescisao > " & CR77Lib.oLib.CR_FormatData(dtFim, CR77LibLogin.HSIS.BDClasse) & ")"
        Else
            Sqln = Sqln & " AND PESSOA_FUNC.pfuDtInicioContrato <= " & CR77Lib.oLib.CR_FormatData(dtFim, CR77LibLogin.HSIS.BDClasse)
            Sqln = Sqln & " AND (PESSOA_FIS_FUNC.pffDtRescisao Is Null OR"
            Sqln = Sqln & " PESSOA_FIS_FUNC.pffDtRescisao >= " & CR77Lib.oLib.CR_FormatData(DtInicio, CR77LibLogin.HSIS.BDClasse) & ")"
        End If

        ' Counts joined rows, not distinct persons, which matches the rows the loop will visit.
        Sql = "Select Count(mteCodPessoa) As Total" & Sqln

        dsettrb = CR77LibLogin.HSIS.BDConexao.Execute(Sql)

        ' With zero rows the pass jumps to Fim before the division below, and still returns 0.
        If dsettrb.Fields("Total").Value = 0 Then GoTo Fim

        p = 100 / dsettrb.Fields("Total").Value

        ' Ordering by person code keeps the duplicate rows of one person next to each other, so
        ' the CodPessoaAnt check writes each person once.
        Sql = "Select MATRICULA_EXTERNA.*, pfuCodLotacao, pfuDtInicioContrato, pffDtRescisao, pfuCodTime" & Sqln
        Sql = Sql & " ORDER BY mteCodPessoa ASC"
        dsettrb = CR77LibLogin.HSIS.BDConexao.Execute(Sql)

        ' CodPessoaAnt starts at 0, so the first row is always treated as a new person unless its
        ' code is 0.
        aux = 0 : CodPessoaAnt = 0
        Do While Not dsettrb.EOF
            aux = aux + 1
            ' The competência appears in the progress text only during a multi-month run.
            If opSelPeriodo(0).Value = True And CR77Lib.oModObj.GetTextBoxValue(mskCompetFinal) <> "" Then
                IPrBar = CR77Lib.oProgresso.CR_SetProgresso("* Ativos * Competência: " & llCompetencia, aux * p)
            Else
                IPrBar = CR77Lib.oProgresso.CR_SetProgresso("* Ativos *", aux * p)
            End If

            ' Only the first row of each person produces a saved row. Later rows with the same
            ' code just advance the recordset.
            If CodPessoaAnt <> dsettrb.Fields("mteCodPessoa").Value Then

                With Me.o76HeadCount
                    .CodEmpresa = dsettrb.Fields("mteCodEmpresa").Value

                    ' Company totals: filial 0 and a lotação of 17 zeros give every person of a
                    ' company the same key.
                    If opEstrLot(0).Value = True Then
                        .NroFilial = 0
                        .CodLotacao = VBLibrary.VB6Methods.String6(17, "0")
                    ElseIf opEstrLot(1).Value = True Then
                        sRet = fBuscaHistLotac(dsettrb.Fields("mteCodEmpresa").Value, dsettrb.Fields("mteCodPessoa").Value, dtFim, sLotac, iFilial)

                        If Not sRet Then
                            .NroFilial = dsettrb.Fields("mteNroFilial").Value
                        Else
                            .NroFilial = iFilial
                        End If

                        .CodLotacao = VBLibrary.VB6Methods.String6(17, "0")
                    ElseIf opEstrLot(2).Value = True Then
                        If chkAgrupLotac.Value = VBLibrary.VBRUN.CheckBoxConstants.vbChecked Then
                            .NroFilial = 0
                            sRet = fBuscaHistLotac(dsettrb.Fields("mteCodEmpresa").Value, dsettrb.Fields("mteCodPessoa").Value, dtFim, sLotac, iFilial)
                        Else
                            sRet = fBuscaHistLotac(dsettrb.Fields("mteCodEmpresa").Value, dsettrb.Fields("mteCodPessoa").Value, dtFim, sLotac, iFilial)

                            If Not sRet Then
                                .NroFilial = dsettrb.Fields("mteNroFilial").Value
                            Else
                                .NroFilial = iFilial
                            End If
                        End If

                        ' Without a history entry, the current pfuCodLotacao is used, cut to
                        ' nroPoslot characters under subdivision; with nroPoslot 4, "0102..."
                        ' becomes "0102". Under the time breakdown, pfuCodTime is used, and "" &
                        ' turns a Null into an empty string.
                        If Not sRet Then
                            If chkSubDivisao.Value = VBLibrary.VBRUN.CheckBoxConstants.vbChecked Then
                                .CodLotacao = Trim(Mid(Trim(dsettrb.Fields("pfuCodLotacao").Value), 1, nroPoslot))
                            Else
                                If opQbrLT(0).Value = True Then
                                    .CodLotacao = dsettrb.Fields("pfuCodLotacao").Value
                                Else
                                    .CodLotacao = "" & dsettrb.Fields("pfuCodTime").Value
                                End If
                            End If
                        Else
                            ' With a history entry, the same rules apply to sLotac. For the time
                            ' breakdown, the financial record's time from fPsqTimeFF is tried
                            ' first.
                            If chkSubDivisao.Value = VBLibrary.VBRUN.CheckBoxConstants.vbChecked Then
                                .CodLotacao = Trim(Mid(Trim(sLotac), 1, nroPoslot))
                            Else
                                If opQbrLT(0).Value = True Then
                                    .CodLotacao = sLotac
                                Else
                                    ' fPsqTimeFF returns "" when nothing is found or its error
                                    ' handler gives up, so the employment record's time is used as
                                    ' the fallback.
                                    Dim sTime As String = fPsqTimeFF(dsettrb.Fields("mteCodPessoa").Value)
                                    If sTime = "" Then
                                        sTime = "" & dsettrb.Fields("pfuCodTime").Value
                                    End If
                                    .CodLotacao = sTime
                                End If
                            End If
                        End If
                    End If

                    ' TpAtl tags which pass wrote a row: 1 here, 2 for afastados, 3 for admitidos,
                    ' 4 for demitidos and 5 for espontânea.
                    .TpAtl = 1
                    .CodPessoa = dsettrb.Fields("mteCodPessoa").Value

                    ' In single mode each active person counts once.
                    If opSelPeriodo(0).Value = True Then
                        .QtdAtivos = 1
                    Else
                        ' DateDiff with "m" counts calendar month changes and ignores the day, so
                        ' one is added for the start month. A start on 28/02 against dtFim 31/03
                        ' gives 2, and a start in the final month gives 1. The result is kept
                        ' within 0..NrCompet, so a contract from years back still counts 3 in a
                        ' three-month range.
                        Dim lqtd As Short = VBLibrary.VB6VariantMethods.DateDiff6("m", dsettrb.Fields("pfuDtInicioContrato").Value, dtFim, FirstDayOfWeek.Sunday, FirstWeekOfYear.Jan1) + 1

                        If lqtd < 0 Then
                            lqtd = 0
                        ElseIf lqtd >= NrCompet Then
                            lqtd = NrCompet
                        Else
                            lqtd = lqtd
                        End If

                        .QtdAtivos = lqtd
                    End If

                    ' These are zeroed explicitly because the object is shared by all passes.
                    ' Otherwise a quantity set by an earlier pass would be saved again here.
                    .QtdAfastados = 0
                    .QtdAdmitidos = 0
                    .QtdDemitidos = 0
                    .QtdEspontanea = 0

                    ' BuscaChave is called before Salva on the same object, and only after every
                    ' key and quantity property has been assigned.
                    .BuscaChave()
                    .Salva()
                End With

                ' Grava77 writes the o77HeadCount row and jumps back to RetGrava77, which then
                ' records this person as handled.
                pilhaGoSub.Push(1)
                GoTo Grava77
RetGrava77:
                CodPessoaAnt = dsettrb.Fields("mteCodPessoa").Value
            End If

            dsettrb.MoveNext()
        Loop

        fAtivos = 0

' Reached after the loop, on zero rows and from TrataErro; it drops the recordset reference.
Fim:
        If Not (dsettrb Is Nothing) Then
            dsettrb = Nothing
        End If

        Exit Function

' Shows the error, closes the progress window and restores the mouse pointer here, because
' sImprime exits as soon as it sees -1 and does no cleanup of its own.
TrataErro:
        '*** Chama Tratamento de Erros
        Dim lNroAcao As Short

        lNroAcao = CR77Lib.oErr.CR_ExibeErros(Err.Number, Err.Description, 16, "Ativos", 0)

        CR77Lib.oProgresso.CR_Termina()
        VisualBasic6_Support.Screen6.MousePointer = VBLibrary.VBRUN.MousePointerConstants.vbDefault
        fAtivos = -1

        Resume Fim
        '*** Fim do Tratamento de Erros

Grava77:
        ' Only single-competência mode writes the competência-stamped o77HeadCount row; range mode
        ' keeps only the o76HeadCount rows.
        If opSelPeriodo(0).Value = True Then
            With Me.o77HeadCount
                .CodEmpresa = Me.o76HeadCount.CodEmpresa
                .Competencia = llCompetencia
                .NroFilial = Me.o76HeadCount.NroFilial
                .CodLotacao = Me.o76HeadCount.CodLotacao
                .CodPessoa = Me.o76HeadCount.CodPessoa
                .QtdAtivos = 1
                .QtdAfastados = 0
                .QtdAdmitidos = 0
                .QtdDemitidos = 0
                .QtdEspontanea = 0
                .Quebra = iQuebra
                .SubDivisao = iSubDivisao
                .AgrupLotac = iAgrupLotac
                .TpAtl = 1
                .BuscaChave()
                .Salva()
            End With
        End If

        ' Guards the Pop below.
        If pilhaGoSub.Count = 0 Then Err.Raise(3)
        Select Case pilhaGoSub.Pop()
            Case 1
                GoTo RetGrava77
        End Select

    End Function

    ''' <summary>
    ''' Runs only in single-competência mode, since sImprime calls it only when opSelPeriodo(0) is
    ''' set. Saves one afastados row per person on leave at dtFim, and returns 0 or -1 as fAtivos
    ''' does.
    ''' </summary>
    Private Function fAfastados() As Short
        Dim pilhaGoSub As New Stack(Of Integer)
        On Error GoTo TrataErro
        fAfastados = 0

        Sqln = " FROM"
        ' A person with several qualifying leave records gives several rows, which the
        ' CodPessoaAnt check reduces to one saved row.
        Sqln = Sqln & " MATRICULA_EXTERNA, PESSOA_PESS, PESSOA_FUNC, HIST_AFASTAMENTO"
        Sqln = Sqln & " Where"
        Sqln = Sqln & " MATRICULA_EXTERNA.mteCodPessoa = PESSOA_PESS.pesCodPessoa"
        Sqln = Sqln & " AND MATRICULA_EXTERNA.mteCodPessoa = PESSOA_FUNC.pfuCodPessoa"
        Sqln = Sqln & " AND MATRICULA_EXTERNA.mteCodPessoa = HIST_AFASTAMENTO.hafCodPessoa"

        If chkGeral.Value = VBLibrary.VBRUN.CheckBoxConstants.vbUnchecked Then
            Sqln = Sqln & " AND MATRICULA_EXTERNA.mteCodEmpresa = '" & Replace(CR77LibLogin.HSIS.CodEmpresa, "'", "''") & "'"
        End If

        For I As Short = 0 To VBLibrary.VB6ArrayMethods.UBound6(vtTipoPessoa, 1)
            If I = 0 Then
                Sqln = Sqln & " AND PESSOA_PESS.pesTipoPessoa In ('" & Replace(vtTipoPessoa(I), "'", "''") & "'"
            Else
                Sqln = Sqln & ",'" & Replace(vtTipoPessoa(I), "'", "''") & "'"
            End If
        Next
        Sqln = Sqln & ")"

        Sqln = Sqln & " AND Not PESSOA_FUNC.pfuCodLotacao Is Null"

        ' A person is on leave at dtFim when the leave started by dtFim and the return date is
        ' after dtFim or missing. With dtFim 31/03, a return on 31/03 is excluded and a return on
        ' 01/04 is included.
        Sqln = Sqln & " AND HIST_AFASTAMENTO.hafDataInicioAfast <= " & CR77Lib.oLib.CR_FormatData(dtFim, CR77LibLogin.HSIS.BDClasse)
        Sqln = Sqln & " AND (HIST_AFASTAMENTO.hafDataRetorno > " & CR77Lib.oLib.CR_FormatData(dtFim, CR77LibLogin.HSIS.BDClasse)
        Sqln = Sqln & " OR HIST_AFASTAMENTO.hafDataRetorno Is Null)"

        ' One leave type code is always left out of this count.
        Sqln = Sqln & " AND Not HIST_AFASTAMENTO.hafTipoAfastamento In ('10')"

        Sql = "Select Count(mteCodPessoa) As Total" & Sqln

        dsettrb = CR77LibLogin.HSIS.BDConexao.Execute(Sql)

        If dsettrb.Fields("Total").Value = 0 Then GoTo Fim

        p = 100 / dsettrb.Fields("Total").Value

        ' No date columns are selected here because the quantities saved by this pass are fixed at
        ' 1.
        Sql = "Select MATRICULA_EXTERNA.*, pfuCodLotacao, pfuCodTime" & Sqln
        Sql = Sql & " ORDER BY mteCodPessoa ASC"
        dsettrb = CR77LibLogin.HSIS.BDConexao.Execute(Sql)

        aux = 0 : CodPessoaAnt = 0
        Do While Not dsettrb.EOF
            aux = aux + 1
            If opSelPeriodo(0).Value = True And CR77Lib.oModObj.GetTextBoxValue(mskCompetFinal) <> "" Then
                IPrBar = CR77Lib.oProgresso.CR_SetProgresso("* Afastados * Competência: " & llCompetencia, aux * p)
            Else
                IPrBar = CR77Lib.oProgresso.CR_SetProgresso("* Afastados *", aux * p)
            End If

            ' Same one-row-per-person rule as in fAtivos.
            If CodPessoaAnt <> dsettrb.Fields("mteCodPessoa").Value Then

                With Me.o76HeadCount
                    .CodEmpresa = dsettrb.Fields("mteCodEmpresa").Value

                    ' The filial and lotação key follows the same branches as in fAtivos, so a
                    ' person gets the same key in every pass for the same dtFim.
                    If opEstrLot(0).Value = True Then
                        .NroFilial = 0
                        .CodLotacao = VBLibrary.VB6Methods.String6(17, "0")
                    ElseIf opEstrLot(1).Value = True Then
                        sRet = fBuscaHistLotac(dsettrb.Fields("mteCodEmpresa").Value, dsettrb.Fields("mteCodPessoa").Value, dtFim, sLotac, iFilial)

                        If Not sRet Then
                            .NroFilial = dsettrb.Fields("mteNroFilial").Value
                        Else
                            .NroFilial = iFilial
                        End If
                        .CodLotacao = VBLibrary.VB6Methods.String6(17, "0")
                    ElseIf opEstrLot(2).Value = True Then
                        If chkAgrupLotac.Value = VBLibrary.VBRUN.CheckBoxConstants.vbChecked Then
                            .NroFilial = 0
                            sRet = fBuscaHistLotac(dsettrb.Fields("mteCodEmpresa").Value, dsettrb.Fields("mteCodPessoa").Value, dtFim, sLotac, iFilial)
                        Else
                            sRet = fBuscaHistLotac(dsettrb.Fields("mteCodEmpresa").Value, dsettrb.Fields("mteCodPessoa").Value, dtFim, sLotac, iFilial)

                            If Not sRet Then
                                .NroFilial = dsettrb.Fields("mteNroFilial").Value
                            Else
                                .NroFilial = iFilial
                            End If
                        End If

                        If Not sRet Then
                            If chkSubDivisao.Value = VBLibrary.VBRUN.CheckBoxConstants.vbChecked Then
                                .CodLotacao = Trim(Mid(Trim(dsettrb.Fields("pfuCodLotacao").Value), 1, nroPoslot))
                            Else
                                If opQbrLT(0).Value = True Then
                                    .CodLotacao = dsettrb.Fields("pfuCodLotacao").Value
                                Else
                                    .CodLotacao = "" & dsettrb.Fields("pfuCodTime").Value
                                End If
                            End If
                        Else
                            If chkSubDivisao.Value = VBLibrary.VBRUN.CheckBoxConstants.vbChecked Then
                                .CodLotacao = Trim(Mid(Trim(sLotac), 1, nroPoslot))
                            Else
                                If opQbrLT(0).Value = True Then
                                    .CodLotacao = sLotac
                                Else
                                    Dim sTime As String = fPsqTimeFF(dsettrb.Fields("mteCodPessoa").Value)
                                    If sTime = "" Then
                                        sTime = "" & dsettrb.Fields("pfuCodTime").Value
                                    End If
                                    .CodLotacao = sTime
                                End If
                            End If
                        End If

                    End If

                    ' QtdAfastados is always 1 because this pass runs only in single-competência
                    ' mode.
                    .TpAtl = 2
                    .CodPessoa = dsettrb.Fields("mteCodPessoa").Value
                    .QtdAtivos = 0
                    .QtdAfastados = 1
                    .QtdAdmitidos = 0
                    .QtdDemitidos = 0
                    .QtdEspontanea = 0

                    .BuscaChave()
                    .Salva()
                End With

                ' Same Grava77 round trip as in fAtivos.
                pilhaGoSub.Push(1)
                GoTo Grava77
RetGrava77:
                CodPessoaAnt = dsettrb.Fields("mteCodPessoa").Value
            End If

            dsettrb.MoveNext()
        Loop

        fAfastados = 0

Fim:
        If Not (dsettrb Is Nothing) Then
            dsettrb = Nothing
        End If

        Exit Function

TrataErro:
        '*** Chama Tratamento de Erros
        Dim lNroAcao As Short

        ' The error is shown under the "Afastados" caption so the user can tell which pass failed.
        lNroAcao = CR77Lib.oErr.CR_ExibeErros(Err.Number, Err.Description, 16, "Afastados", 0)

        CR77Lib.oProgresso.CR_Termina()
        VisualBasic6_Support.Screen6.MousePointer = VBLibrary.VBRUN.MousePointerConstants.vbDefault
        fAfastados = -1

        Resume Fim
        '*** Fim do Tratamento de Erros

Grava77:
        ' This mode check always passes here, given the only caller; it keeps Grava77 identical
        ' across the passes.
        If opSelPeriodo(0).Value = True Then
            With Me.o77HeadCount
                .CodEmpresa = Me.o76HeadCount.CodEmpresa
                .Competencia = llCompetencia
                .NroFilial = Me.o76HeadCount.NroFilial
                .CodLotacao = Me.o76HeadCount.CodLotacao
                .CodPessoa = Me.o76HeadCount.CodPessoa
                .QtdAtivos = 0
                .QtdAfastados = 1
                .QtdAdmitidos = 0
                .QtdDemitidos = 0
                .QtdEspontanea = 0
                .Quebra = iQuebra
                .SubDivisao = iSubDivisao
                .AgrupLotac = iAgrupLotac
                .TpAtl = 2
                .BuscaChave()
                .Salva()
            End With
        End If

        ' Guards the Pop below, as in fAtivos.
        If pilhaGoSub.Count = 0 Then Err.Raise(3)
        Select Case pilhaGoSub.Pop()
            Case 1
                GoTo RetGrava77
        End Select

    End Function

    ''' <summary>
    ''' Selects the people whose rescission falls within the period and saves one demitidos row per
    ''' person. It runs in both modes and returns 0 or -1.
    ''' </summary>
    Private Function fDemitidos() As Short
        Dim pilhaGoSub As New Stack(Of Integer)
        On Error GoTo TrataErro
        fDemitidos = 0

        Sqln = " FROM"
        Sqln = Sqln & " MATRICULA_EXTERNA, PESSOA_PESS, PESSOA_FUNC, PESSOA_FIS_FUNC"
        Sqln = Sqln & " Where"
        Sqln = Sqln & " MATRICULA_EXTERNA.mteCodPessoa = PESSOA_PESS.pesCodPessoa"
        Sqln = Sqln & " AND MATRICULA_EXTERNA.mteCodPessoa = PESSOA_FUNC.pfuCodPessoa"
        Sqln = Sqln & " AND MATRICULA_EXTERNA.mteCodPessoa = PESSOA_FIS_FUNC.pffCodPessoa"

        ' For one CustomID, three exit reason codes are excluded from the demitidos count.
        If CR77LibLogin.HSIS.CustomID = "CST0125" Then
            Sqln = Sqln & " AND (PESSOA_FIS_FUNC.pffCodMotivoSaida <> 'R02' AND PESSOA_FIS_FUNC.pffCodMotivoSaida <> 'R13' AND PESSOA_FIS_FUNC.pffCodMotivoSaida <> 'R14')"
        End If

        If chkGeral.Value = VBLibrary.VBRUN.CheckBoxConstants.vbUnchecked Then
            Sqln = Sqln & " AND MATRICULA_EXTERNA.mteCodEmpresa = '" & Replace(CR77LibLogin.HSIS.CodEmpresa, "'", "''") & "'"
        End If

        For I As Short = 0 To VBLibrary.VB6ArrayMethods.UBound6(vtTipoPessoa, 1)
            If I = 0 Then
                Sqln = Sqln & " AND PESSOA_PESS.pesTipoPessoa In ('" & Replace(vtTipoPessoa(I), "'", "''") & "'"
            Else
                Sqln = Sqln & ",'" & Replace(vtTipoPessoa(I), "'", "''") & "'"
            End If
        Next
        Sqln = Sqln & ")"

        Sqln = Sqln & " AND Not PESSOA_FUNC.pfuCodLotacao Is Null"

        ' BETWEEN includes both ends, so rescissions on DtInicio and on dtFim are both counted.
        Sqln = Sqln & " AND PESSOA_FIS_FUNC.pffDtRescisao BETWEEN " & CR77Lib.oLib.CR_FormatData(DtInicio, CR77LibLogin.HSIS.BDClasse)
        Sqln = Sqln & " AND " & CR77Lib.oLib.CR_FormatData(dtFim, CR77LibLogin.HSIS.BDClasse)

        ' For another CustomID in single mode, causes '03', '04' and '14' are excluded. These are
        ' the same codes fEspontanea selects, so for that installation those rescissions are
        ' counted only as espontânea.
        If CR77LibLogin.HSIS.CustomID = "CST0059" Then
            If opSelPeriodo(0).Value = True Then
                Sqln = Sqln & " AND (PESSOA_FIS_FUNC.pffCausaResc <> '03' AND PESSOA_FIS_FUNC.pffCausaResc <> '04' AND PESSOA_FIS_FUNC.pffCausaResc <> '14')"
            End If
        End If

        Sql = "Select Count(mteCodPessoa) As Total" & Sqln

        dsettrb = CR77LibLogin.HSIS.BDConexao.Execute(Sql)

        If dsettrb.Fields("Total").Value = 0 Then GoTo Fim

        p = 100 / dsettrb.Fields("Total").Value

        ' pffDtRescisao is selected because the range-mode quantity below is computed from it.
        Sql = "Select MATRICULA_EXTERNA.*, pfuCodLotacao, pfuDtInicioContrato, pffDtRescisao, pfuCodTime" & Sqln
        Sql = Sql & " ORDER BY mteCodPessoa ASC"
        dsettrb = CR77LibLogin.HSIS.BDConexao.Execute(Sql)

        aux = 0 : CodPessoaAnt = 0
        Do While Not dsettrb.EOF
            aux = aux + 1
            If opSelPeriodo(0).Value = True And CR77Lib.oModObj.GetTextBoxValue(mskCompetFinal) <> "" Then
                IPrBar = CR77Lib.oProgresso.CR_SetProgresso("* Demitidos * Competência: " & llCompetencia, aux * p)
            Else
                IPrBar = CR77Lib.oProgresso.CR_SetProgresso("* Demitidos *", aux * p)
            End If

            ' Same one-row-per-person rule as in fAtivos.
            If CodPessoaAnt <> dsettrb.Fields("mteCodPessoa").Value Then

                With Me.o76HeadCount
                    .CodEmpresa = dsettrb.Fields("mteCodEmpresa").Value

                    If opEstrLot(0).Value = True Then
                        .NroFilial = 0
                        .CodLotacao = VBLibrary.VB6Methods.String6(17, "0")
                    ElseIf opEstrLot(1).Value = True Then
                        sRet = fBuscaHistLotac(dsettrb.Fields("mteCodEmpresa").Value, dsettrb.Fields("mteCodPessoa").Value, dtFim, sLotac, iFilial)

                        If Not sRet Then
                            .NroFilial = dsettrb.Fields("mteNroFilial").Value
                        Else
                            .NroFilial = iFilial
                        End If
                        .CodLotacao = VBLibrary.VB6Methods.String6(17, "0")
                    ElseIf opEstrLot(2).Value = True Then
                        If chkAgrupLotac.Value = VBLibrary.VBRUN.CheckBoxConstants.vbChecked Then
                            .NroFilial = 0
                            sRet = fBuscaHistLotac(dsettrb.Fields("mteCodEmpresa").Value, dsettrb.Fields("mteCodPessoa").Value, dtFim, sLotac, iFilial)
                        Else
                            sRet = fBuscaHistLotac(dsettrb.Fields("mteCodEmpresa").Value, dsettrb.Fields("mteCodPessoa").Value, dtFim, sLotac, iFilial)

                            If Not sRet Then
                                .NroFilial = dsettrb.Fields("mteNroFilial").Value
                            Else
                                .NroFilial = iFilial
                            End If
                        End If

                        If Not sRet Then
                            If chkSubDivisao.Value = VBLibrary.VBRUN.CheckBoxConstants.vbChecked Then
                                .CodLotacao = Trim(Mid(Trim(dsettrb.Fields("pfuCodLotacao").Value), 1, nroPoslot))
                            Else
                                If opQbrLT(0).Value = True Then
                                    .CodLotacao = dsettrb.Fields("pfuCodLotacao").Value
                                Else
                                    .CodLotacao = "" & dsettrb.Fields("pfuCodTime").Value
                                End If
                            End If
                        Else
                            If chkSubDivisao.Value = VBLibrary.VBRUN.CheckBoxConstants.vbChecked Then
                                .CodLotacao = Trim(Mid(Trim(sLotac), 1, nroPoslot))
                            Else
                                If opQbrLT(0).Value = True Then
                                    .CodLotacao = sLotac
                                Else
                                    Dim sTime As String = fPsqTimeFF(dsettrb.Fields("mteCodPessoa").Value)
                                    If sTime = "" Then
                                        sTime = "" & dsettrb.Fields("pfuCodTime").Value
                                    End If
                                    .CodLotacao = sTime
                                End If
                            End If
                        End If
                    End If

                    ' Tag 4 marks rows from this pass.
                    .TpAtl = 4
                    .CodPessoa = dsettrb.Fields("mteCodPessoa").Value
                    .QtdAtivos = 0
                    .QtdAfastados = 0
                    .QtdAdmitidos = 0
                    If opSelPeriodo(0).Value = True Then
                        .QtdDemitidos = 1
                    Else
                        ' In range mode this gives the 1-based position of the rescission month
                        ' within the range. With NrCompet 3 (January to March) and dtFim 31/03: a
                        ' rescission on 15/02 gives DateDiff 1, so 3 - 2 + 1 = 2; March gives 3;
                        ' January gives 1.
                        .QtdDemitidos = NrCompet - (VBLibrary.VB6VariantMethods.DateDiff6("m", dsettrb.Fields("pffDtRescisao").Value, dtFim, FirstDayOfWeek.Sunday, FirstWeekOfYear.Jan1) + 1) + 1
                    End If

                    .QtdEspontanea = 0

                    .BuscaChave()
                    .Salva()
                End With

                ' Same Grava77 round trip as in fAtivos.
                pilhaGoSub.Push(1)
                GoTo Grava77
RetGrava77:
                CodPessoaAnt = dsettrb.Fields("mteCodPessoa").Value
            End If

            dsettrb.MoveNext()
        Loop

        fDemitidos = 0

Fim:
        If Not (dsettrb Is Nothing) Then
            dsettrb = Nothing
        End If

        Exit Function

TrataErro:
        '*** Chama Tratamento de Erros
        Dim lNroAcao As Short

        ' The error is shown under the "Demitidos" caption.
        lNroAcao = CR77Lib.oErr.CR_ExibeErros(Err.Number, Err.Description, 16, "Demitidos", 0)

        CR77Lib.oProgresso.CR_Termina()
        VisualBasic6_Support.Screen6.MousePointer = VBLibrary.VBRUN.MousePointerConstants.vbDefault
        fDemitidos = -1

        Resume Fim
        '*** Fim do Tratamento de Erros

Grava77:
        ' In single mode the o77HeadCount row always carries QtdDemitidos 1.
        If opSelPeriodo(0).Value = True Then
            With Me.o77HeadCount
                .CodEmpresa = Me.o76HeadCount.CodEmpresa
                .Competencia = llCompetencia
                .NroFilial = Me.o76HeadCount.NroFilial
                .CodLotacao = Me.o76HeadCount.CodLotacao
                .CodPessoa = Me.o76HeadCount.CodPessoa
                .QtdAtivos = 0
                .QtdAfastados = 0
                .QtdAdmitidos = 0
                .QtdDemitidos = 1
                .QtdEspontanea = 0
                .Quebra = iQuebra
                .SubDivisao = iSubDivisao
                .AgrupLotac = iAgrupLotac
                .TpAtl = 4
                .BuscaChave()
                .Salva()
            End With
        End If

        ' Guards the Pop below.
        If pilhaGoSub.Count = 0 Then Err.Raise(3)
        Select Case pilhaGoSub.Pop()
            Case 1
                GoTo RetGrava77
        End Select

    End Function

    ''' <summary>
    ''' Runs only in single-competência mode. Saves one espontânea row per person whose rescission
    ''' falls within the period with one of three cause codes, and returns 0 or -1.
    ''' </summary>
    Private Function fEspontanea() As Short
        Dim pilhaGoSub As New Stack(Of Integer)
        On Error GoTo TrataErro
        fEspontanea = 0

        Sqln = " FROM"
        Sqln = Sqln & " MATRICULA_EXTERNA, PESSOA_PESS, PESSOA_FUNC, PESSOA_FIS_FUNC"
        Sqln = Sqln & " Where"
        Sqln = Sqln & " MATRICULA_EXTERNA.mteCodPessoa = PESSOA_PESS.pesCodPessoa"
        Sqln = Sqln & " AND MATRICULA_EXTERNA.mteCodPessoa = PESSOA_FUNC.pfuCodPessoa"
        Sqln = Sqln & " AND MATRICULA_EXTERNA.mteCodPessoa = PESSOA_FIS_FUNC.pffCodPessoa"

        If chkGeral.Value = VBLibrary.VBRUN.CheckBoxConstants.vbUnchecked Then
            Sqln = Sqln & " AND MATRICULA_EXTERNA.mteCodEmpresa = '" & Replace(CR77LibLogin.HSIS.CodEmpresa, "'", "''") & "'"
        End If

        For I As Short = 0 To VBLibrary.VB6ArrayMethods.UBound6(vtTipoPessoa, 1)
            If I = 0 Then
                Sqln = Sqln & " AND PESSOA_PESS.pesTipoPessoa In ('" & Replace(vtTipoPessoa(I), "'", "''") & "'"
            Else
                Sqln = Sqln & ",'" & Replace(vtTipoPessoa(I), "'", "''") & "'"
            End If
        Next
        Sqln = Sqln & ")"

        Sqln = Sqln & " AND Not PESSOA_FUNC.pfuCodLotacao Is Null"

        ' Uses the same inclusive rescission window as fDemitidos.
        Sqln = Sqln & " AND PESSOA_FIS_FUNC.pffDtRescisao BETWEEN " & CR77Lib.oLib.CR_FormatData(DtInicio, CR77LibLogin.HSIS.BDClasse)
        Sqln = Sqln & " AND " & CR77Lib.oLib.CR_FormatData(dtFim, CR77LibLogin.HSIS.BDClasse)

        ' These three cause codes are the ones fDemitidos drops for one CustomID.
        Sqln = Sqln & " AND PESSOA_FIS_FUNC.pffCausaResc In ('03','04','14')"

        Sql = "Select Count(mteCodPessoa) As Total" & Sqln

        dsettrb = CR77LibLogin.HSIS.BDConexao.Execute(Sql)

        If dsettrb.Fields("Total").Value = 0 Then GoTo Fim

        p = 100 / dsettrb.Fields("Total").Value

        ' No date columns are selected here because the quantities saved by this pass are fixed.
        Sql = "Select MATRICULA_EXTERNA.*, pfuCodLotacao, pfuCodTime" & Sqln
        Sql = Sql & " ORDER BY mteCodPessoa ASC"
        dsettrb = CR77LibLogin.HSIS.BDConexao.Execute(Sql)

        aux = 0 : CodPessoaAnt = 0
        Do While Not dsettrb.EOF
            aux = aux + 1
            If opSelPeriodo(0).Value = True And CR77Lib.oModObj.GetTextBoxValue(mskCompetFinal) <> "" Then
                IPrBar = CR77Lib.oProgresso.CR_SetProgresso("* Espontânea * Competência: " & llCompetencia, aux * p)
            Else
                IPrBar = CR77Lib.oProgresso.CR_SetProgresso("* Espontânea *", aux * p)
            End If

            ' Same one-row-per-person rule as in fAtivos.
            If CodPessoaAnt <> dsettrb.Fields("mteCodPessoa").Value Then

                With Me.o76HeadCount
                    .CodEmpresa = dsettrb.Fields("mteCodEmpresa").Value

                    If opEstrLot(0).Value = True Then
                        .NroFilial = 0
                        .CodLotacao = VBLibrary.VB6Methods.String6(17, "0")
                    ElseIf opEstrLot(1).Value = True Then
                        sRet = fBuscaHistLotac(dsettrb.Fields("mteCodEmpresa").Value, dsettrb.Fields("mteCodPessoa").Value, dtFim, sLotac, iFilial)

                        If Not sRet Then
                            .NroFilial = dsettrb.Fields("mteNroFilial").Value
                        Else
                            .NroFilial = iFilial
                        End If
                        .CodLotacao = VBLibrary.VB6Methods.String6(17, "0")
                    ElseIf opEstrLot(2).Value = True Then
                        If chkAgrupLotac.Value = VBLibrary.VBRUN.CheckBoxConstants.vbChecked Then
                            .NroFilial = 0
                            sRet = fBuscaHistLotac(dsettrb.Fields("mteCodEmpresa").Value, dsettrb.Fields("mteCodPessoa").Value, dtFim, sLotac, iFilial)
                        Else
                            sRet = fBuscaHistLotac(dsettrb.Fields("mteCodEmpresa").Value, dsettrb.Fields("mteCodPessoa").Value, dtFim, sLotac, iFilial)

                            If Not sRet Then
                                .NroFilial = dsettrb.Fields("mteNroFilial").Value
                            Else
                                .NroFilial = iFilial
                            End If
                        End If

                        If Not sRet Then
                            If chkSubDivisao.Value = VBLibrary.VBRUN.CheckBoxConstants.vbChecked Then
                                .CodLotacao = Trim(Mid(Trim(dsettrb.Fields("pfuCodLotacao").Value), 1, nroPoslot))
                            Else
                                If opQbrLT(0).Value = True Then
                                    .CodLotacao = dsettrb.Fields("pfuCodLotacao").Value
                                Else
                                    .CodLotacao = "" & dsettrb.Fields("pfuCodTime").Value
                                End If
                            End If
                        Else
                            If chkSubDivisao.Value = VBLibrary.VBRUN.CheckBoxConstants.vbChecked Then
                                .CodLotacao = Trim(Mid(Trim(sLotac), 1, nroPoslot))
                            Else
                                If opQbrLT(0).Value = True Then
                                    .CodLotacao = sLotac
                                Else
                                    Dim sTime As String = fPsqTimeFF(dsettrb.Fields("mteCodPessoa").Value)
                                    If sTime = "" Then
                                        sTime = "" & dsettrb.Fields("pfuCodTime").Value
                                    End If
                                    .CodLotacao = sTime
                                End If
                            End If
                        End If
                    End If

                    ' Tag 5 marks rows from this pass, with QtdEspontanea fixed at 1.
                    .TpAtl = 5
                    .CodPessoa = dsettrb.Fields("mteCodPessoa").Value
                    .QtdAtivos = 0
                    .QtdAfastados = 0
                    .QtdAdmitidos = 0
                    .QtdDemitidos = 0
                    .QtdEspontanea = 1

                    .BuscaChave()
                    .Salva()
                End With

                ' Same Grava77 round trip as in fAtivos.
                pilhaGoSub.Push(1)
                GoTo Grava77
RetGrava77:
                CodPessoaAnt = dsettrb.Fields("mteCodPessoa").Value
            End If

            dsettrb.MoveNext()
        Loop

        fEspontanea = 0

Fim:
        If Not (dsettrb Is Nothing) Then
            dsettrb = Nothing
        End If

        Exit Function

TrataErro:
        '*** Chama Tratamento de Erros
        Dim lNroAcao As Short

        ' The error is shown under the "Espontânea" caption.
        lNroAcao = CR77Lib.oErr.CR_ExibeErros(Err.Number, Err.Description, 16, "Espontânea", 0)

        CR77Lib.oProgresso.CR_Termina()
        VisualBasic6_Support.Screen6.MousePointer = VBLibrary.VBRUN.MousePointerConstants.vbDefault
        fEspontanea = -1

        Resume Fim
        '*** Fim do Tratamento de Erros

Grava77:
        ' Copies the key already stored on o76HeadCount, so both tables hold the same filial and
        ' lotação for this person.
        If opSelPeriodo(0).Value = True Then
            With Me.o77HeadCount
                .CodEmpresa = Me.o76HeadCount.CodEmpresa
                .Competencia = llCompetencia
                .NroFilial = Me.o76HeadCount.NroFilial
                .CodLotacao = Me.o76HeadCount.CodLotacao
                .CodPessoa = Me.o76HeadCount.CodPessoa
                .QtdAtivos = 0
                .QtdAfastados = 0
                .QtdAdmitidos = 0
                .QtdDemitidos = 0
                .QtdEspontanea = 1
                .Quebra = iQuebra
                .SubDivisao = iSubDivisao
                .AgrupLotac = iAgrupLotac
                .TpAtl = 5
                .BuscaChave()
                .Salva()
            End With
        End If

        ' Guards the Pop below.
        If pilhaGoSub.Count = 0 Then Err.Raise(3)
        Select Case pilhaGoSub.Pop()
            Case 1
                GoTo RetGrava77
        End Select

    End Function

    ''' <summary>
    ''' Selects the people whose contract started within the period and saves one admitidos row per
    ''' person. It runs in both modes and returns 0 or -1.
    ''' </summary>
    Private Function fAdmitidos() As Short
        Dim pilhaGoSub As New Stack(Of Integer)
        On Error GoTo TrataErro
        fAdmitidos = 0

        Sqln = " FROM"
        Sqln = Sqln & " MATRICULA_EXTERNA, PESSOA_PESS, PESSOA_FUNC"
        Sqln = Sqln & " Where"
        Sqln = Sqln & " MATRICULA_EXTERNA.mteCodPessoa = PESSOA_PESS.pesCodPessoa"
        Sqln = Sqln & " AND MATRICULA_EXTERNA.mteCodPessoa = PESSOA_FUNC.pfuCodPessoa"

        ' For one CustomID, only contracts with motivo '01' are counted.
        If CR77LibLogin.HSIS.CustomID = "CST0125" Then
            Sqln = Sqln & " AND PESSOA_FUNC.pfuMotivoContrato = '01'"
        End If

        If chkGeral.Value = VBLibrary.VBRUN.CheckBoxConstants.vbUnchecked Then
            Sqln = Sqln & " AND MATRICULA_EXTERNA.mteCodEmpresa = '" & Replace(CR77LibLogin.HSIS.CodEmpresa, "'", "''") & "'"
        End If

        For I As Short = 0 To VBLibrary.VB6ArrayMethods.UBound6(vtTipoPessoa, 1)
            If I = 0 Then
                Sqln = Sqln & " AND PESSOA_PESS.pesTipoPessoa In ('" & Replace(vtTipoPessoa(I), "'", "''") & "'"
            Else
                Sqln = Sqln & ",'" & Replace(vtTipoPessoa(I), "'", "''") & "'"
            End If
        Next
        Sqln = Sqln & ")"

        Sqln = Sqln & " AND Not PESSOA_FUNC.pfuCodLotacao Is Null"

        ' Contract start dates on DtInicio and on dtFim are both included.
        Sqln = Sqln & " AND PESSOA_FUNC.pfuDtInicioContrato BETWEEN " & CR77Lib.oLib.CR_FormatData(DtInicio, CR77LibLogin.HSIS.BDClasse)
        Sqln = Sqln & " AND " & CR77Lib.oLib.CR_FormatData(dtFim, CR77LibLogin.HSIS.BDClasse)

        Sql = "Select Count(mteCodPessoa) As Total" & Sqln

        dsettrb = CR77LibLogin.HSIS.BDConexao.Execute(Sql)

        If dsettrb.Fields("Total").Value = 0 Then GoTo Fim

        p = 100 / dsettrb.Fields("Total").Value

        ' pfuDtInicioContrato is selected because the range-mode quantity below is computed from
        ' it.
        Sql = "Select MATRICULA_EXTERNA.*, pfuCodLotacao, pfuDtInicioContrato, pfuCodTime" & Sqln
        Sql = Sql & " ORDER BY mteCodPessoa ASC"
        dsettrb = CR77LibLogin.HSIS.BDConexao.Execute(Sql)

        aux = 0 : CodPessoaAnt = 0
        Do While Not dsettrb.EOF
            aux = aux + 1

            If opSelPeriodo(0).Value = True And CR77Lib.oModObj.GetTextBoxValue(mskCompetFinal) <> "" Then
                IPrBar = CR77Lib.oProgresso.CR_SetProgresso("* Admitidos * Competência: " & llCompetencia, aux * p)
            Else
                IPrBar = CR77Lib.oProgresso.CR_SetProgresso("* Admitidos *", aux * p)
            End If

            If CodPessoaAnt <> dsettrb.Fields("mteCodPessoa").Value Then

                With Me.o76HeadCount
                    .CodEmpresa = dsettrb.Fields("mteCodEmpresa").Value

                    If opEstrLot(0).Value = True Then
                        .NroFilial = 0
                        .CodLotacao = VBLibrary.VB6Methods.String6(17, "0")
                    ElseIf opEstrLot(1).Value = True Then
                        sRet = fBuscaHistLotac(dsettrb.Fields("mteCodEmpresa").Value, dsettrb.Fields("mteCodPessoa").Value, dtFim, sLotac, iFilial)

                        If Not sRet Then
                            .NroFilial = dsettrb.Fields("mteNroFilial").Value
                        Else
                            .NroFilial = iFilial
                        End If
                        .CodLotacao = VBLibrary.VB6Methods.String6(17, "0")
                    ElseIf opEstrLot(2).Value = True Then
                        If chkAgrupLotac.Value = VBLibrary.VBRUN.CheckBoxConstants.vbChecked Then
                            .NroFilial = 0
                            sRet = fBuscaHistLotac(dsettrb.Fields("mteCodEmpresa").Value, dsettrb.Fields("mteCodPessoa").Value, dtFim, sLotac, iFilial)
                        Else
                            sRet = fBuscaHistLotac(dsettrb.Fields("mteCodEmpresa").Value, dsettrb.Fields("mteCodPessoa").Value, dtFim, sLotac, iFilial)

                            If Not sRet Then
                                .NroFilial = dsettrb.Fields("mteNroFilial").Value
                            Else
                                .NroFilial = iFilial
                            End If
                        End If

                        If Not sRet Then
                            If chkSubDivisao.Value = VBLibrary.VBRUN.CheckBoxConstants.vbChecked Then
                                .CodLotacao = Trim(Mid(Trim(dsettrb.Fields("pfuCodLotacao").Value), 1, nroPoslot))
                            Else
                                If opQbrLT(0).Value = True Then
                                    .CodLotacao = dsettrb.Fields("pfuCodLotacao").Value
                                Else
                                    .CodLotacao = "" & dsettrb.Fields("pfuCodTime").Value
                                End If
                            End If
                        Else
                            If chkSubDivisao.Value = VBLibrary.VBRUN.CheckBoxConstants.vbChecked Then
                                .CodLotacao = Trim(Mid(Trim(sLotac), 1, nroPoslot))
                            Else
                                If opQbrLT(0).Value = True Then
                                    .CodLotacao = sLotac
                                Else
                                    Dim sTime As String = fPsqTimeFF(dsettrb.Fields("mteCodPessoa").Value)
                                    If sTime = "" Then
                                        sTime = "" & dsettrb.Fields("pfuCodTime").Value
                                    End If
                                    .CodLotacao = sTime
                                End If
                            End If
                        End If
                    End If

                    ' Tag 3 marks rows from this pass.
                    .TpAtl = 3
                    .CodPessoa = dsettrb.Fields("mteCodPessoa").Value
                    .QtdAtivos = 0
                    .QtdAfastados = 0
                    If opSelPeriodo(0).Value = True Then
                        .QtdAdmitidos = 1
                    Else
                        ' In range mode this gives the 1-based position of the start month within
                        ' the range. With NrCompet 12 (January to December): a start in December
                        ' gives DateDiff 0, so 12 - 1 + 1 = 12; a start in January gives 1.
                        .QtdAdmitidos = NrCompet - (VBLibrary.VB6VariantMethods.DateDiff6("m", dsettrb.Fields("pfuDtInicioContrato").Value, dtFim, FirstDayOfWeek.Sunday, FirstWeekOfYear.Jan1) + 1) + 1
                    End If

                    .QtdDemitidos = 0
                    .QtdEspontanea = 0

                    .BuscaChave()
                    .Salva()
                End With

                ' Here CodPessoaAnt is updated inside the person check, before Grava77 runs.
                CodPessoaAnt = dsettrb.Fields("mteCodPessoa").Value
            End If

            pilhaGoSub.Push(1)
            GoTo Grava77
RetGrava77:
            dsettrb.MoveNext()
        Loop

        fAdmitidos = 0

Fim:
        If Not (dsettrb Is Nothing) Then
            dsettrb = Nothing
        End If

        Exit Function

TrataErro:
        '*** Chama Tratamento de Erros
        Dim lNroAcao As Short

        ' The error is shown under the "Admitidos" caption.
        lNroAcao = CR77Lib.oErr.CR_ExibeErros(Err.Number, Err.Description, 16, "Admitidos", 0)

        CR77Lib.oProgresso.CR_Termina()
        VisualBasic6_Support.Screen6.MousePointer = VBLibrary.VBRUN.MousePointerConstants.vbDefault
        fAdmitidos = -1

        Resume Fim
        '*** Fim do Tratamento de Erros

Grava77:
        ' As in the other passes, o77HeadCount rows are written only in single-competência mode.
        If opSelPeriodo(0).Value = True Then
            With Me.o77HeadCount
                .CodEmpresa = Me.o76HeadCount.CodEmpresa
                .Competencia = llCompetencia
                .NroFilial = Me.o76HeadCount.NroFilial
                .CodLotacao = Me.o76HeadCount.CodLotacao
                .CodPessoa = Me.o76HeadCount.CodPessoa
                .QtdAtivos = 0
                .QtdAfastados = 0
                .QtdAdmitidos = 1
                .QtdDemitidos = 0
                .QtdEspontanea = 0
                .Quebra = iQuebra
                .SubDivisao = iSubDivisao
                .AgrupLotac = iAgrupLotac
                .TpAtl = 3
                .BuscaChave()
                .Salva()
            End With
        End If

        ' Guards the Pop below.
        If pilhaGoSub.Count = 0 Then Err.Raise(3)
        Select Case pilhaGoSub.Pop()
            Case 1
                GoTo RetGrava77
        End Select

    End Function

    ''' <summary>
    ''' Finds the most recent lotação history entry for the person and company with an entry date on
    ''' or before pDataFim. It returns True and fills pLotac and pFilial through ByRef, or returns
    ''' False and leaves them untouched.
    ''' </summary>
    Public Function fBuscaHistLotac(ByVal pCodEmpresa As String, ByVal pCodPessoa As Integer, ByVal pDataFim As Object, ByRef pLotac As Object, ByRef pFilial As Object) As Boolean
        Dim SqlBuscaHist As String = ""
        Dim rrsBuscaHist As ADODB.Recordset

        On Error GoTo TrataErro

        '*** Normal ***
        SqlBuscaHist = "SELECT hltCodPessoa,hltCodLotacao,hltNroFilial FROM HIST_LOTACAO "
        SqlBuscaHist = SqlBuscaHist & " WHERE "
        ' The person code is inserted as a number; the company code is quoted, with any single
        ' quotes doubled.
        SqlBuscaHist = SqlBuscaHist & " hltCodPessoa = " & pCodPessoa
        SqlBuscaHist = SqlBuscaHist & " AND hltCodEmpresa ='" & Replace(pCodEmpresa, "'", "''") & "'"
        SqlBuscaHist = SqlBuscaHist & " AND hltDataEntrada <= " & CR77Lib.oLib.CR_FormatData(pDataFim, CR77LibLogin.HSIS.BDClasse)
        ' Sorting by descending date makes the first row the most recent entry. With entries in
        ' 01/2023 and 06/2024 and pDataFim 31/03/2024, only the 2023 entry qualifies and is
        ' returned.
        SqlBuscaHist = SqlBuscaHist & " ORDER BY hltDataEntrada DESC"

        rrsBuscaHist = CR77LibLogin.HSIS.BDConexao.Execute(SqlBuscaHist)

        If Not rrsBuscaHist.EOF Then
            pLotac = rrsBuscaHist.Fields("hltCodlotacao").Value
            pFilial = rrsBuscaHist.Fields("hltNroFilial").Value
            fBuscaHistLotac = True
        Else
            'n existe mov de transferência entrada ou saída
            fBuscaHistLotac = False
        End If

Fim:
        ' Reached on both the normal and the error path; it closes the recordset only if one was
        ' assigned.
        If Not (rrsBuscaHist Is Nothing) Then
            rrsBuscaHist.Close()
        End If
        rrsBuscaHist = Nothing

        SqlBuscaHist = ""
        Exit Function

TrataErro:

        Dim lNroAcao As Short

        '*** Chama Tratamento de Erros
        lNroAcao = CR77Lib.oErr.CR_TrataErros(Err.Number, ErrorToString(), 0, "BuscaTransferênciaEntradaLotação")

        ' Action 4 retries the failing statement with Resume, and action 5 skips it with Resume
        ' Next. Any other action returns False through Fim.
        Select Case lNroAcao
            Case 4
                Resume
            Case 5
                Resume Next
        End Select
        '*** Fim do Tratamento de Erros

        fBuscaHistLotac = False
        Resume Fim
    End Function

    ''' <summary>
    ''' Runs the whole report from the toolbar's IMPRIME button: validation, building the data, then
    ''' printing or exporting. It exits early, showing a message, on any invalid input, and stops
    ''' without printing if a pass returns -1.
    ''' </summary>
    Private Sub sImprime()
        ' Holds a yyyymm competência while the loops step month by month.
        Dim e As Integer
        On Error GoTo TrataErro

        Dim ff, gg As Short

        Dim I As Short
        Dim Nro As Short
        Dim lRetorno As Short

        'verifica o intervalo de competencia
        '***************************************
        Dim CompanyFilter As String = ""
        Dim FileNameOut As String = ""

        ' Single-competência mode: validates mskCompet and, if given, the final competência and
        ' the output file.
        If opSelPeriodo(0).Value = True Then
            If CR77Lib.oLib.CR_fValidaCompetencia(mskCompet.Text) <> CRLib80.crEnumValCompetencia.crValCompetenciaOk Then
                lRetorno = CR77Lib.oErr.CR_Msg(535, 16, "Crítica")
                mskCompet.SetFocus()
                Exit Sub
            End If

            ' The competência is read again here as well as in mskCompet_LostFocus, so a value
            ' typed without leaving the box is still used.
            If CR77Lib.oModObj.GetTextBoxValue(mskCompet) <> "" Then
                llCompetencia = CR77Lib.oModObj.GetTextBoxValue(mskCompet)
                lsDtCompet = CR77Lib.oModObj.GetTextBoxValue(mskCompet)
            Else
                llCompetencia = 0
                lsDtCompet = ""
            End If

            ' A final competência turns the run into a multi-month run. It is validated,
            ' converted, checked to come after the start and counted.
            If CR77Lib.oModObj.GetTextBoxValue(mskCompetFinal) <> "" Then
                If CR77Lib.oLib.CR_fValidaCompetencia(mskCompetFinal.Text) <> CRLib80.crEnumValCompetencia.crValCompetenciaOk Then
                    lRetorno = CR77Lib.oErr.CR_Msg(535, 16, "Crítica")
                    mskCompetFinal.SetFocus()
                    Exit Sub
                End If

                ' For "2024/03", Mid 1-4 gives "2024" and Mid 6-2 gives "03", which skips the
                ' slash the mask puts at position 5; the result is 202403.
                lCompetIni = Val(Mid(mskCompet.Text, 1, 4) & Mid(mskCompet.Text, 6, 2))
                lCompetFim = Val(Mid(mskCompetFinal.Text, 1, 4) & Mid(mskCompetFinal.Text, 6, 2))

                ' The final competência must not come before the initial one.
                If lCompetIni > lCompetFim Then
                    lRetorno = CR77Lib.oErr.CR_Msg(283, 16, "Crítica")
                    mskCompetFinal.SetFocus()
                    Exit Sub
                End If

                ' Counts the months from lCompetIni to lCompetFim, both included. From 202311 to
                ' 202402, e goes through 202312, 202401, 202402 and 202403, which stops the loop
                ' with NrCompet 4.
                NrCompet = 0

                e = lCompetIni

                Do
                    NrCompet = NrCompet + 1

                    ff = Val(Strings.Left(e, 4)) 'ano
                    gg = Val(Strings.Right(e, 2)) 'mês
                    gg = gg + 1
                    ' December rolls over to January of the next year: 202412 becomes ff 2025 and
                    ' gg 1, giving "202501".
                    If gg = 13 Then
                        ff = ff + 1
                        gg = 1
                    End If

                    ' Format6 pads the year to four digits and the month to two, and the joined
                    ' text is converted back into the integer e for the comparison.
                    e = VBLibrary.VB6Methods.Format6(ff, "000#", 0, 0) & VBLibrary.VB6Methods.Format6(gg, "0#", 0, 0)

                Loop While e <= lCompetFim

                ' Runs longer than 12 months are refused: 202401 to 202412 (12 months) passes,
                ' while 202401 to 202501 (13 months) is rejected.
                If NrCompet > 12 Then
                    VBLibrary.VB6Methods.MsgBox6("O intervalo de seleção de competências abrange um período superior a 12 competências!", MsgBoxStyle.Information, "Crítica")
                    Exit Sub
                End If

                ' The CSV file name is chosen before any data is processed, offered in the temp
                ' directory with the company code in the default name.
                If chkGerArquivo.Value = VBLibrary.VBRUN.CheckBoxConstants.vbChecked Then
                    With CR77LibConfig.oCmdDialog
                        .DialogTitle = "Salva como"
                        .InitDir = CR77LibLogin.HSIS.DiretorioTemp
                        .Filter = ".csv|*.csv|.txt|*.txt"
                        .FileName = CR77LibLogin.HSIS.CodEmpresa & "_TurnOver.csv"
                        .CancelError = True
                        .Action = 2
                        FileNameOut = .FileName
                    End With
                End If
            End If
        Else
            ' Range mode: both txeCompet boxes must hold valid competências.
            If CR77Lib.oLib.CR_fValidaCompetencia(txeCompet(0).Text) <> CRLib80.crEnumValCompetencia.crValCompetenciaOk Then
                lRetorno = CR77Lib.oErr.CR_Msg(535, 16, "Crítica")
                txeCompet(0).SetFocus()
                Exit Sub
            End If

            If CR77Lib.oLib.CR_fValidaCompetencia(txeCompet(1).Text) <> CRLib80.crEnumValCompetencia.crValCompetenciaOk Then
                lRetorno = CR77Lib.oErr.CR_Msg(535, 16, "Crítica")
                txeCompet(1).SetFocus()
                Exit Sub
            End If

            ' Converted the same way as mskCompet, from yyyy/mm text to a yyyymm integer.
            lCompetIni = Val(Mid(txeCompet(0).Text, 1, 4) & Mid(txeCompet(0).Text, 6, 2))
            lCompetFim = Val(Mid(txeCompet(1).Text, 1, 4) & Mid(txeCompet(1).Text, 6, 2))

            If lCompetIni > lCompetFim Then
                lRetorno = CR77Lib.oErr.CR_Msg(283, 16, "Crítica")
                txeCompet(1).SetFocus()
                Exit Sub
            End If

            ' Same month count as above. In range mode NrCompet also bounds the per-person
            ' quantities in the passes.
            NrCompet = 0

            e = lCompetIni

            Do
                NrCompet = NrCompet + 1

                ff = Val(Strings.Left(e, 4)) 'ano
                gg = Val(Strings.Right(e, 2)) 'mês
                gg = gg + 1
                If gg = 13 Then
                    ff = ff + 1
                    gg = 1
                End If

                e = VBLibrary.VB6Methods.Format6(ff, "000#", 0, 0) & VBLibrary.VB6Methods.Format6(gg, "0#", 0, 0)

            Loop While e <= lCompetFim

            If NrCompet > 12 Then
                VBLibrary.VB6Methods.MsgBox6("O intervalo de seleção de competências abrange um período superior a 12 competências!", MsgBoxStyle.Information, "Crítica")
                Exit Sub
            End If
        End If

        '*** Seleciona Tipos de Pessoas ***
        '**********************************
        Nro = 0
        ' Collects the selected types in list order.
        For I = 0 To LstTpPess.ListCount - 1
            If LstTpPess.Selected(I) = True Then
                ' Each ReDim sets the upper bound to Nro, so after the loop the array holds
                ' exactly the selected codes, with nothing left over from an earlier run.
                ReDim Preserve vtTipoPessoa(Nro)
                ' sCarregaTpPess writes items as "code - name", so the first two characters are
                ' the type code.
                vtTipoPessoa(Nro) = Mid(LstTpPess.List(I), 1, 2)
                Nro = Nro + 1
            End If
        Next I

        ' Stopping here keeps the passes from building an empty IN list.
        If Nro = 0 Then
            VBLibrary.VB6Methods.MsgBox6("Selecione um Tipo de Pessoa!", MsgBoxStyle.Critical, "Crítica")
            Exit Sub
        End If

        ' Subdivision needs a lotação level picked in the picklist, which fills txSubDvLot.
        If chkSubDivisao.Value = VBLibrary.VBRUN.CheckBoxConstants.vbChecked Then
            If txSubDvLot.Text = "" Then
                lRetorno = CR77Lib.oErr.CR_Msg(24, 16, "Crítica")
                cmdPLst.SetFocus()
                Exit Sub
            End If
        End If

        VisualBasic6_Support.Screen6.MousePointer = VBLibrary.VBRUN.MousePointerConstants.vbHourglass

        ' o76HeadCount rows are deleted once per run, for the company or for all companies, before
        ' any pass. A multi-month run then adds rows for every month.
        If chkGeral.Value = VBLibrary.VBRUN.CheckBoxConstants.vbUnchecked Then
            Me.o76HeadCount.CodEmpresa = CR77LibLogin.HSIS.CodEmpresa
            Me.o76HeadCount.Exclui()
        Else
            Me.o76HeadCount.ExcluiGeral()
        End If

        ' Only the lotação breakdown with subdivision cuts codes short; the picked level decides
        ' how many characters are kept.
        If opEstrLot(2).Value = True And chkSubDivisao.Value = VBLibrary.VBRUN.CheckBoxConstants.vbChecked Then
            nroPoslot = CR77Lib.oModObj.CR_fNroPosLot(SubDivisao)
        Else
            nroPoslot = 17
        End If

        ' These flags mirror the breakdown choice and are stored on every o77HeadCount row.
        If opEstrLot(0).Value = True Then
            iQuebra = 0 : iSubDivisao = 0 : iAgrupLotac = 0
        ElseIf opEstrLot(1).Value = True Then
            iQuebra = 1 : iSubDivisao = 0 : iAgrupLotac = 0
        ElseIf opEstrLot(2).Value = True Then
            iQuebra = 2

            If chkAgrupLotac.Value = VBLibrary.VBRUN.CheckBoxConstants.vbChecked Then
                iAgrupLotac = 1
            Else
                iAgrupLotac = 0
            End If

            If chkSubDivisao.Value = VBLibrary.VBRUN.CheckBoxConstants.vbChecked Then
                iSubDivisao = 1
            Else
                iSubDivisao = 0
            End If
        End If

        ' For lsDtCompet "202402", aa is 2024 and mm is 2, so DtInicio is "01/02/2024" and dtFim
        ' is the day from CR_fUltimoDiaMes followed by "/02/2024".
        If opSelPeriodo(0).Value = True Then
            aa = Val(Mid(lsDtCompet, 1, 4))
            mm = Val(Mid(lsDtCompet, 5, 2))

            DtInicio = "01" & "/" & VBLibrary.VB6Methods.Format6(mm, "0#", 0, 0) & "/" & aa
            dd = CR77Lib.oLib.CR_fUltimoDiaMes(mm, aa)
            dtFim = dd & "/" & VBLibrary.VB6Methods.Format6(mm, "0#", 0, 0) & "/" & aa
        Else
            ' Range mode: DtInicio comes from lCompetIni, and dtFim from the last day of
            ' lCompetFim. Mid converts the integer to text first.
            aa = Val(Mid(lCompetIni, 1, 4))
            mm = Val(Mid(lCompetIni, 5, 2))

            DtInicio = "01" & "/" & VBLibrary.VB6Methods.Format6(mm, "0#", 0, 0) & "/" & aa

            aa = Val(Mid(lCompetFim, 1, 4))
            mm = Val(Mid(lCompetFim, 5, 2))
            dd = CR77Lib.oLib.CR_fUltimoDiaMes(mm, aa)
            dtFim = dd & "/" & VBLibrary.VB6Methods.Format6(mm, "0#", 0, 0) & "/" & aa
        End If

        ' A multi-month run starts stepping from the initial competência.
        If opSelPeriodo(0).Value = True And CR77Lib.oModObj.GetTextBoxValue(mskCompetFinal) <> "" Then
            e = lCompetIni
        End If
        ' Runs once, unless a final competência was given in single mode.
        Do

            ' The progress window is reset on every iteration, so each month starts again from 0.
            With CR77Lib.oProgresso
                .CR_iAtivaGlobal = False
                .CR_iPermiteInterromper = False
                .CR_iTituloJanela = "HeadCount x TurnOver"
                .CR_iTituloProcesso = "Processando..."
                lRetorno = .CR_SetProgresso("", 0)
            End With

            ' In a multi-month run, the dates and llCompetencia are recomputed for the month held
            ' in e.
            If opSelPeriodo(0).Value = True And CR77Lib.oModObj.GetTextBoxValue(mskCompetFinal) <> "" Then
                aa = Val(Strings.Left(e, 4)) 'ano
                mm = Val(Strings.Right(e, 2)) 'mês

                DtInicio = "01" & "/" & VBLibrary.VB6Methods.Format6(mm, "0#", 0, 0) & "/" & aa
                dd = CR77Lib.oLib.CR_fUltimoDiaMes(mm, aa)
                dtFim = dd & "/" & VBLibrary.VB6Methods.Format6(mm, "0#", 0, 0) & "/" & aa

                llCompetencia = e
            End If

            ' o77HeadCount rows for this competência are deleted before its passes write new ones.
            If opSelPeriodo(0).Value = True Then
                If chkGeral.Value = VBLibrary.VBRUN.CheckBoxConstants.vbUnchecked Then
                    Me.o77HeadCount.CodEmpresa = CR77LibLogin.HSIS.CodEmpresa
                    Me.o77HeadCount.Competencia = llCompetencia
                    Me.o77HeadCount.Exclui()
                Else
                    Me.o77HeadCount.ExcluiGeral()
                End If
            End If

            ' Pass order: ativos, afastados, admitidos, demitidos, espontânea. Range mode runs
            ' only ativos, admitidos and demitidos. A pass returning -1 has already shown the
            ' error and reset the pointer.
            If fAtivos() = -1 Then
                Exit Sub
            End If

            If opSelPeriodo(0).Value = True Then
                If fAfastados() = -1 Then
                    Exit Sub
                End If
            End If

            If fAdmitidos() = -1 Then
                Exit Sub
            End If

            If fDemitidos() = -1 Then
                Exit Sub
            End If

            If opSelPeriodo(0).Value = True Then
                If fEspontanea() = -1 Then
                    Exit Sub
                End If
            End If

            ' Advances e by one month with the same rollover as the counting loop. Any other mode
            ' leaves the loop after a single pass.
            If opSelPeriodo(0).Value = True And CR77Lib.oModObj.GetTextBoxValue(mskCompetFinal) <> "" Then
                ff = Val(Strings.Left(e, 4))
                gg = Val(Strings.Right(e, 2))
                gg = gg + 1
                If gg = 13 Then
                    ff = ff + 1
                    gg = 1
                End If

                e = VBLibrary.VB6Methods.Format6(ff, "000#", 0, 0) & VBLibrary.VB6Methods.Format6(gg, "0#", 0, 0)
            Else
                Exit Do
            End If

        Loop While e <= lCompetFim

        ' Closes the progress window after the last month.
        CR77Lib.oProgresso.CR_Termina()

        ' The multi-month loop overwrote llCompetencia and lsDtCompet with the last month, so they
        ' are restored from mskCompet.
        If opSelPeriodo(0).Value = True Then
            llCompetencia = CR77Lib.oModObj.GetTextBoxValue(mskCompet)
            lsDtCompet = CR77Lib.oModObj.GetTextBoxValue(mskCompet)
        End If

        'REND 018190 - As casas decimais dos percentuais estão zeradas
        'Isto é devido a um problema no valor do Report e do ReportFileName. Para resolver
        'temporariamente esse problema (pq há outro relatório em que o aplicativo está funcionando)
        'coloquei essa instrução para redimensionar, pois notei que quando redimensiono essas variaveis
        'ele funciona de forma correta.
        CR77LibRelats.CR_s77SetRPreviewDim(Report1, "HeadCount")
        'fim da modificação 018190

        Report1.LogOnServer(CR77Lib.CR_oRegConexao.FonteDados, CR77Lib.CR_oRegConexao.UserID, CR77Lib.CR_oRegConexao.UserPWD)

        ' The company filter applies only when chkGeral is unchecked, mirroring the company filter
        ' used in the passes.
        If chkGeral.Value = VBLibrary.VBRUN.CheckBoxConstants.vbUnchecked Then
            CompanyFilter = "{HEADCOUNT.cghCodEmpresa} = '" & Replace(CR77LibLogin.HSIS.CodEmpresa, "'", "''") & "'"
        Else
            CompanyFilter = ""
        End If

        ' A multi-month run also limits the report to competências from lCompetIni to lCompetFim.
        If opSelPeriodo(0).Value = True And CR77Lib.oModObj.GetTextBoxValue(mskCompetFinal) <> "" Then
            If CompanyFilter <> "" Then
                CompanyFilter = CompanyFilter & " AND "
            End If

            CompanyFilter = CompanyFilter & "{HEADCOUNTCOMP.Competencia} >= " & lCompetIni
            CompanyFilter = CompanyFilter & " AND {HEADCOUNTCOMP.Competencia} <= " & lCompetFim
        End If

        ' An empty formula, which happens when chkGeral is checked in a single-month or range run,
        ' leaves the selection unfiltered.
        Report1.SelectionFormula = CompanyFilter

        ' Formulas are set by position, 0 to 7. Each index here matches a fixed formula slot, so
        ' the indexes must not be reordered.
        Report1.SetFormula("NomEmpr= '" & Replace(CR77LibLogin.HSIS.NomeEmpresa, "'", "''") & "'", 0)

        '*** Competência ***
        If opSelPeriodo(0).Value = True And CR77Lib.oModObj.GetTextBoxValue(mskCompetFinal) = "" Then
            ' The caption shows one competência, a multi-month span or the range, depending on the
            ' mode.
            Report1.SetFormula("Competencia='" & mskCompet.Text & "'", 1)
        ElseIf opSelPeriodo(0).Value = True And CR77Lib.oModObj.GetTextBoxValue(mskCompetFinal) <> "" Then
            Report1.SetFormula("Competencia='" & mskCompet.Text & " a " & mskCompetFinal.Text & "'", 1)
        Else
            Report1.SetFormula("Competencia='" & txeCompet(0).Text & " a " & txeCompet(1).Text & "'", 1)
        End If

        '*** Estrutura de Lotação ***
        If opEstrLot(0).Value = True Then
            ' These formulas repeat the values of iQuebra and iAgrupLotac so the report groups the
            ' rows the same way they were written.
            Report1.SetFormula("Quebra = 0", 2)
            Report1.SetFormula("AgrupLotac = 0", 3)
        ElseIf opEstrLot(1).Value = True Then
            Report1.SetFormula("Quebra = 1", 2)
            Report1.SetFormula("AgrupLotac = 0", 3)
        ElseIf opEstrLot(2).Value = True Then
            Report1.SetFormula("Quebra = 2", 2)
            If chkAgrupLotac.Value = VBLibrary.VBRUN.CheckBoxConstants.vbChecked Then
                Report1.SetFormula("AgrupLotac = 1", 3)
            Else
                Report1.SetFormula("AgrupLotac = 0", 3)
            End If
        End If

        '*** Sintético / Analítico ***
        If opSintetico(0).Value = True Then
            ' Chooses the summary layout (Sintetico 1) or the detailed layout (Sintetico 0).
            Report1.SetFormula("Sintetico = 1", 4)
        Else
            Report1.SetFormula("Sintetico = 0", 4)
        End If

        '*** Lotação / Time ***
        If opQbrLT(0).Value = True Then
            ' Tells the report whether the third breakdown is by lotação (0) or by time (1).
            Report1.SetFormula("I_PacRelTime= 0", 5)
        Else
            Report1.SetFormula("I_PacRelTime= 1", 5)
        End If

        ' Each mode uses its own report file: "rchdct" for a single month, "rchdcy" or "rchdcz"
        ' for a multi-month print or CSV export, and "rchdca" for a range.
        If opSelPeriodo(0).Value = True And CR77Lib.oModObj.GetTextBoxValue(mskCompetFinal) = "" Then
            Report1.ReportFileName = CR77Lib.CR_f76MontaNomeExterno("rchdct", False, 0)
            If Not Report1.Action(1) Then
                lRetorno = CR77Lib.oErr.CR_ExibeErros(Report1.CodErro, Report1.MsgErro, 16, "Impressão", 0)
            End If
        ElseIf opSelPeriodo(0).Value = True And CR77Lib.oModObj.GetTextBoxValue(mskCompetFinal) <> "" Then

            'verifica se é gerar o arquivo texto (CSV) ou imprimir o relatório
            If chkGerArquivo.Value = VBLibrary.VBRUN.CheckBoxConstants.vbUnchecked Then
                Report1.ReportFileName = CR77Lib.CR_f76MontaNomeExterno("rchdcy", False, 0)
                If Not Report1.Action(1) Then
                    lRetorno = CR77Lib.oErr.CR_ExibeErros(Report1.CodErro, Report1.MsgErro, 16, "Impressão", 0)
                End If
            Else
                ' CSV export writes to the file picked earlier, without a preview.
                Report1.Destination = CRRelMgr80.crExpDestinationType.crETDestDisk
                Report1.PrintFileName = FileNameOut
                Report1.PrintFormatType = CRRelMgr80.crExpFormatType.crETFTSeparatedValues
                Report1.ReportFileName = CR77Lib.CR_f76MontaNomeExterno("rchdcz", False, 0)
                Report1.Exporta(False)
            End If
        Else
            ' Only the range report receives the month count and the final month number.
            Report1.SetFormula("NrComp=" & NrCompet, 6)
            Report1.SetFormula("MesFinal=" & Month(dtFim), 7)
            Report1.ReportFileName = CR77Lib.CR_f76MontaNomeExterno("rchdca", False, 0)
            If Not Report1.Action(1) Then
                lRetorno = CR77Lib.oErr.CR_ExibeErros(Report1.CodErro, Report1.MsgErro, 16, "Impressão", 0)
            End If
        End If

' Restores the mouse pointer on both the normal and the error exit.
Fim:
        VisualBasic6_Support.Screen6.MousePointer = VBLibrary.VBRUN.MousePointerConstants.vbDefault
        Exit Sub

' Shows the error and closes the progress window before leaving through Fim.
TrataErro:
        lRetorno = CR77Lib.oErr.CR_ExibeErros(Err.Number, Err.Description, 16, "Impressão", 0)
        CR77Lib.oProgresso.CR_Termina()
        Resume Fim

    End Sub

    ''' <summary>
    ''' Returns the time code from the financial record header for the person at llCompetencia,
    ''' preferring the latest vigência start, then the latest payment date. Returns "" when nothing
    ''' is found.
    ''' </summary>
    Private Function fPsqTimeFF(ByVal pCodPessoa As Integer) As String
        On Error GoTo TrataErro
        fPsqTimeFF = ""
        Dim rsTime As ADODB.Recordset

        ' Reuses the shared Sql field; the calling pass has already executed its own query by the
        ' time this runs.
        Sql = "SELECT fihCodTime"
        Sql = Sql & " FROM FICHAFINANC_HEADER"
        Sql = Sql & " WHERE fihCodPessoa = " & pCodPessoa
        Sql = Sql & " AND fihDataCompet = " & llCompetencia
        Sql = Sql & " ORDER BY fihDtInicVigencia DESC, fihDataPagto DESC"
        rsTime = CR77LibLogin.HSIS.BDConexao.Execute(Sql)

        If Not rsTime.EOF Then
            fPsqTimeFF = "" & rsTime.Fields("fihCodTime").Value
        End If

Fim:
        If Not (rsTime Is Nothing) Then
            rsTime.Close()
        End If
        rsTime = Nothing

        Exit Function

TrataErro:
        '*** Chama Tratamento de Erros
        Dim lNroAcao As Short

        lNroAcao = CR77Lib.oErr.CR_TrataErros(Err.Number, ErrorToString(), 0, "Busca Time Ficha Financeira")

        ' Action 5 skips the failing statement with Resume Next. Any other action returns ""
        ' through Fim, so the caller falls back to pfuCodTime.
        Select Case lNroAcao
            Case 5
                Resume Next
        End Select
        '*** Fim do Tratamento de Erros

        fPsqTimeFF = ""
        Resume Fim

    End Function

    ''' <summary>
    ''' Clears every selection in the person type list.
    ''' </summary>
    Private Sub cmdDesTodos_Click() Handles cmdDesTodos.Click
        Dim i As Short
        For i = 0 To LstTpPess.ListCount - 1
            LstTpPess.Selected(i) = False
        Next i
    End Sub

    ''' <summary>
    ''' Opens the history form without waiting for it. DoEvents and Refresh repaint the screen
    ''' before the pointer is restored.
    ''' </summary>
    Private Sub cmdGrafico_Click() Handles cmdGrafico.Click
        MousePointer = VBLibrary.VBRUN.MousePointerConstants.vbHourglass
        My.Forms.f77HeadCountNvHist.Show(0, Nothing)
        VBLibrary.VB6Methods.DoEvents6()
        Me.Refresh()
        MousePointer = VBLibrary.VBRUN.MousePointerConstants.vbDefault
    End Sub

    ''' <summary>
    ''' Sets up the lotação structure picklist, with code and name columns and both sort orders. The
    ''' hourglass set here is reset in PL1_Change or PL1_TrapError.
    ''' </summary>
    Private Sub cmdPlst_Click() Handles cmdPLst.Click
        MousePointer = VBLibrary.VBRUN.MousePointerConstants.vbHourglass

        PL1.DBClasse = CR77LibLogin.HSIS.BDClasse
        CR77LibLogin.SetaConexao(PL1.DBConexao)
        PL1.Tipo = 0
        PL1.Titulo = "Estrutura Lotação"
        PL1.Campo1 = "eslLotacaoNroSeql"
        PL1.Campo2 = "eslLotacaoDenominacao"
        PL1.Sql = "ESTRUTURA_LOTACAO"
        PL1.SqlOrdCod = "ORDER BY eslLotacaoNroSeql ASC"
        PL1.SqlOrdAlfa = "ORDER BY eslLotacaoDenominacao ASC"
        PL1.Ativa()

    End Sub

    ''' <summary>
    ''' Selects every person type in the list.
    ''' </summary>
    Private Sub cmdSelTodos_Click() Handles cmdSelTodos.Click
        Dim i As Short
        For i = 0 To LstTpPess.ListCount - 1
            LstTpPess.Selected(i) = True
        Next i
    End Sub

    ''' <summary>
    ''' "SAI" unloads the form and "IMPRIME" runs sImprime. Errors that escape sImprime are shown
    ''' here.
    ''' </summary>
    Private Sub CRTBAR1_Clicado(ByVal Button As VBLibrary.VB6Button) Handles CRTBAR1.Clicado
        On Error GoTo TrataErro

        Select Case Button.Key
            Case "SAI"
                VBLibrary.VB6Methods.Unload6(Me)
            Case "IMPRIME"
                sImprime()
        End Select

        Exit Sub

TrataErro:

        Dim lRet As Short
        lRet = CR77Lib.oErr.CR_ExibeErros(Err.Number, Err.Description, 16, "Operação", 0)

    End Sub

    ''' <summary>
    ''' Prepares the form: position, toolbar, the controls allowed for this installation, the
    ''' database connections of both HeadCount objects, default options and the person type list. It
    ''' also raises I_ProcGeracaoAtivo, which Form_Unload lowers again.
    ''' </summary>
    Private Sub Form_Load() Handles MyBase.Load
        'SETA O ARQUIVO DE HELP DO APLICATIVO
        CR77Lib.setaHelpContextID(Me)

        'SETA O ARQUIVO DE HELP DO APLICATIVO
        CR77Lib.setaHelpContextID(Me)

        Icon = CR77LibView.FMDI.Icon

        ' The form's starting position depends on NroModulo.
        If CR77LibLogin.HSIS.NroModulo = 22 Then
            Me.Top = 200
            Me.Left = 100
        Else
            Me.Top = 100
            Me.Left = 3600
        End If

        CRTBAR1.CR_MostraTitulo(CR77LibLogin.HSIS.MostraTituloTBar)

        CRTBAR1.CR_SetBarra("0000001")


        'CALCULA A RESTRIÇÃO
        If CR77Lib.oSegMgr.CR_Restricao = 0 Then
            ' Choosing all companies is allowed only when the security manager reports no
            ' restriction.
            chkGeral.Enabled = True
        Else
            chkGeral.Enabled = False
        End If

        ' The final competência, and with it multi-month runs and CSV export, is offered only for
        ' one CustomID. Everywhere else the first box is simply labelled Competência.
        If CR77LibLogin.HSIS.CustomID <> "CST0059" Then
            lblPMInicial.Text = "Competência"
            lblPmFinal.Visible = False
            mskCompetFinal.Visible = False
            chkGerArquivo.Visible = False
            frGeraArquivo.Visible = False
        Else
            lblPMInicial.Text = "             Inicial"
            lblPmFinal.Visible = True
            mskCompetFinal.Visible = True
        End If

        ' Both HeadCount objects get the login connection and database class before any Exclui or
        ' Salva call.
        With Me.o76HeadCount
            CR77LibLogin.SetaConexao(.BDConexao)
            .BDClasse = CR77LibLogin.HSIS.BDClasse
        End With

        With Me.o77HeadCount
            CR77LibLogin.SetaConexao(.BDConexao)
            .BDClasse = CR77LibLogin.HSIS.BDClasse
        End With

        'DEFINE AS PROPRIEDADES PADRÕES
        opSelPeriodo(0).Value = True
        ' The defaults are single-competência mode and company totals, so the picklist starts
        ' disabled.
        sCarregaTpPess(LstTpPess)

        opEstrLot(0).Value = True
        cmdPLst.Enabled = False

        Dim sOpcao As String
        Dim nOpcao As Short

        ' Reads a module option into sOpcao. Only the values "1" and "2" count as set.
        CR77Lib.oFAD.CR_fGetOpcaoModulo(6, 13, sOpcao)

        If Trim(sOpcao) = "1" Then
            nOpcao = 1
        ElseIf Trim(sOpcao) = "2" Then
            nOpcao = 2
        Else
            nOpcao = 0
        End If

        ' The lotação/time choice is shown only when I_PacRelTime is nonzero and the option is
        ' set. Otherwise opQbrLT keeps its default.
        If CR77Lib.I_PacRelTime = 0 Or nOpcao = 0 Then
            frQbrLT.Visible = False
        Else
            frQbrLT.Visible = True
        End If

        'REND 018190
        'Isto é devido a um problema no valor do Report e do ReportFileName. Para resolver
        'temporariamente esse problema (pq há outro relatório em que o aplicativo está funcionando)
        'coloquei essa instrução para redimensionar, pois notei que quando redimensiono essas variaveis
        'ele funciona de forma correta.
        Report1 = New CRRelMgr80.CRGerenciadorRelatorios
        CR77LibRelats.CR_s77SetRPreviewDim(Report1, "HeadCount")
        'fim da modificação 018190
        CR77Lib.I_ProcGeracaoAtivo = CR77Lib.I_ProcGeracaoAtivo + 1
    End Sub

    ''' <summary>
    ''' Fills the list with the person types that have tppTipoFisJur 1, as "code - name" items in
    ''' code order, and selects the first item. sImprime depends on the code coming first.
    ''' </summary>
    Private Sub sCarregaTpPess(ByRef pLst As VBLibrary.VB6CheckedListBox)
        On Error GoTo TrataErro
        Dim rsTpPess As ADODB.Recordset

        pLst.Clear()

        Sql = "SELECT * FROM TIPO_PESSOA"
        Sql = Sql & " Where tppTipoFisJur = 1"
        Sql = Sql & " ORDER BY tppCodTipoPessoa ASC"
        rsTpPess = CR77LibLogin.HSIS.BDConexao.Execute(Sql)

        If Not rsTpPess.EOF Then
            Do While Not rsTpPess.EOF
                pLst.AddItem(rsTpPess.Fields("tppCodTipoPessoa").Value & " - " & rsTpPess.Fields("tppDenominacao").Value, -1)
                rsTpPess.MoveNext()
            Loop
            ' Sets the current item only when at least one type was loaded.
            pLst.ListIndex = 0
        End If

Fim:
        If Not (rsTpPess Is Nothing) Then
            rsTpPess.Close()
        End If
        rsTpPess = Nothing

        Exit Sub

TrataErro:
        '*** Chama Tratamento de Erros
        Dim lNroAcao As Short

        lNroAcao = CR77Lib.oErr.CR_TrataErros(Err.Number, ErrorToString(), 0, "Exibição da Tela")

        ' Action 5 skips the failing statement. Any other action leaves through Fim, which closes
        ' the recordset.
        Select Case lNroAcao
            Case 5
                Resume Next
        End Select
        '*** Fim do Tratamento de Erros
        Resume Fim

    End Sub

    ''' <summary>
    ''' Balances the increment made in Form_Load.
    ''' </summary>
    Private Sub Form_Unload(ByRef Cancel As Short) Handles MyBase.Unload
        CR77Lib.I_ProcGeracaoAtivo = CR77Lib.I_ProcGeracaoAtivo - 1
    End Sub

    ''' <summary>
    ''' The mask is applied only on focus, because opSelPeriodo_Click removes it while the box is
    ''' disabled.
    ''' </summary>
    Private Sub mskCompet_GotFocus() Handles mskCompet.GotFocus
        mskCompet.Mask = "####\/##"
    End Sub

    ''' <summary>
    ''' Keeps llCompetencia and lsDtCompet in step with the box, with 0 and "" when it is empty.
    ''' </summary>
    Private Sub mskCompet_LostFocus() Handles mskCompet.LostFocus
        If CR77Lib.oModObj.GetTextBoxValue(mskCompet) <> "" Then
            llCompetencia = CR77Lib.oModObj.GetTextBoxValue(mskCompet)
            lsDtCompet = CR77Lib.oModObj.GetTextBoxValue(mskCompet)
        Else
            llCompetencia = 0
            lsDtCompet = ""
        End If
    End Sub

    ''' <summary>
    ''' The picklist, subdivision and grouping controls are available only for the lotação breakdown
    ''' (index 2) and only when time is not chosen. Any other choice clears and disables them.
    ''' </summary>
    Private Sub opEstrLot_Click(ByRef Index As Short)
        If Index <> 2 Or opQbrLT(1).Value = True Then
            cmdPLst.Enabled = False
            txSubDvLot.Text = ""
            chkSubDivisao.Value = VBLibrary.VBRUN.CheckBoxConstants.vbUnchecked
            chkAgrupLotac.Value = VBLibrary.VBRUN.CheckBoxConstants.vbUnchecked
            chkSubDivisao.Enabled = False
            chkAgrupLotac.Enabled = False
        Else
            cmdPLst.Enabled = True
            cmdPLst.SetFocus()
            chkSubDivisao.Enabled = True
            chkAgrupLotac.Enabled = True
        End If
    End Sub

    ''' <summary>
    ''' When file generation is visible, it is allowed only for the detailed layout; choosing the
    ''' summary layout unchecks it.
    ''' </summary>
    Private Sub opSintetico_Click(ByRef Index As Short)
        If frGeraArquivo.Visible = True Then
            If Index = 0 Then
                chkGerArquivo.Value = VBLibrary.VBRUN.CheckBoxConstants.vbUnchecked
                chkGerArquivo.Enabled = False
            Else
                chkGerArquivo.Enabled = True
            End If
        End If
    End Sub

    ''' <summary>
    ''' Index 0 enables the single-competência boxes and clears the range boxes; any other index
    ''' does the reverse. Masks are removed from disabled boxes and reapplied on GotFocus.
    ''' </summary>
    Private Sub opSelPeriodo_Click(ByRef Index As Short)
        If Index = 0 Then
            txeCompet(0).Mask = ""
            txeCompet(0).Text = ""
            txeCompet(0).Enabled = False
            txeCompet(1).Mask = ""
            txeCompet(1).Text = ""
            txeCompet(1).Enabled = False
            mskCompet.Enabled = True
            mskCompetFinal.Enabled = True
        Else
            txeCompet(0).Enabled = True
            txeCompet(1).Enabled = True

            mskCompet.Mask = ""
            mskCompet.Text = ""
            mskCompet.Enabled = False
            mskCompetFinal.Mask = ""
            mskCompetFinal.Text = ""
            mskCompetFinal.Enabled = False
        End If
    End Sub

    ''' <summary>
    ''' On a pick, the picklist's Retorno1 is stored in SubDivisao, Retorno2 is shown in txSubDvLot,
    ''' and the lotação breakdown is selected. A cancelled pick only clears the text.
    ''' </summary>
    Private Sub PL1_Change(ByVal Indice As Short, ByVal Status As Boolean) Handles PL1.Change
        If Status = False Then
            txSubDvLot.Text = ""
        Else
            SubDivisao = PL1.Retorno1
            txSubDvLot.Text = PL1.Retorno2
            opEstrLot(2).Value = True
        End If

        MousePointer = VBLibrary.VBRUN.MousePointerConstants.vbDefault
    End Sub

    ''' <summary>
    ''' Reports picklist errors and resets the hourglass set in cmdPlst_Click.
    ''' </summary>
    Private Sub PL1_TrapError(ByVal Tipo As Short, ByVal CodErro As Integer, ByVal Descricao As String, ByVal OndeOcorreu As String) Handles PL1.TrapError
        CR77Lib.oErr.CR_TrataErros(CodErro, Descricao, 16, "Picklist")
        MousePointer = VBLibrary.VBRUN.MousePointerConstants.vbDefault
    End Sub

    ''' <summary>
    ''' Reapplies the yyyy/mm mask that opSelPeriodo_Click removed.
    ''' </summary>
    Private Sub txeCompet_GotFocus(ByRef Index As Short)
        txeCompet(Index).Mask = "####\/##"
    End Sub

    ''' <summary>
    ''' Choosing lotação relabels the third breakdown and re-enables its controls if that breakdown
    ''' is selected.
    ''' </summary>
    Private Sub opQbrLT_000_Click() Handles opQbrLT_000.Click
        opEstrLot_002.Text = "Lotação"
        If opEstrLot(2).Value = True Then
            cmdPLst.Enabled = True
            cmdPLst.SetFocus()
            chkSubDivisao.Enabled = True
            chkAgrupLotac.Enabled = True
        End If
    End Sub

    ''' <summary>
    ''' Choosing time relabels the third breakdown and, if it is selected, clears and disables the
    ''' lotação-only controls, as opEstrLot_Click does.
    ''' </summary>
    Private Sub opQbrLT_001_Click() Handles opQbrLT_001.Click
        opEstrLot_002.Text = "Time"
        If opEstrLot(2).Value = True Then
            cmdPLst.Enabled = False
            txSubDvLot.Text = ""
            chkSubDivisao.Value = VBLibrary.VBRUN.CheckBoxConstants.vbUnchecked
            chkAgrupLotac.Value = VBLibrary.VBRUN.CheckBoxConstants.vbUnchecked
            chkSubDivisao.Enabled = False
            chkAgrupLotac.Enabled = False
        End If
    End Sub

    ''' <summary>
    ''' Reapplies the yyyy/mm mask that opSelPeriodo_Click removed.
    ''' </summary>
    Private Sub mskCompetFinal_GotFocus() Handles mskCompetFinal.GotFocus
        mskCompetFinal.Mask = "####\/##"
    End Sub
End Class
