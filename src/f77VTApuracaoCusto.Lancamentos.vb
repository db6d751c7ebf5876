' Saves payroll movement entries and the lot header that groups them, and works out how many days
' of a one- or two-month period count as worked for a person. fPesqSituacao fills the form-level
' iVetor day grid from the contract start date, the schedule calendar and the person's situation
' records, then tallies the grid into dTrab, dFerias and dAfast. fBuscaDiasVTHor reads one figure
' of a schedule into vlTranspHor. fGravaLanc saves one entry through oMovim, taking person fields
' from the current dset row and period fields from arrays indexed by pOcorr, and adds to vtTotQtde
' and vtTotVlr; fGravaLote saves the header through oMovLot for the same kind of occurrence with a
' count and total passed in. The functions signal success with 0 and failure with -1.
Imports VBLibrary.ADODB
Imports VBLibrary
Imports VBLibrary.VB6Statements
Imports VBLibrary.VB6Functions
Imports VBLibrary.Support.VB6.CONSTANTS

Imports VBLibrary.Support.VB6.SystemColorConstants
Imports VBLibrary.Support.VB6.VbStrConv
Imports VBLibrary.Support.CommonDialog
Imports VBLibrary.Support.MSFlexGridLib

Imports CR_LibShell
Imports VBLibrary.Support.MDIForm.MDIFormConstants.ArrangeConstants

Imports VBLibrary.Support.ListView

Partial Friend Class f77VTApuracaoCusto
    Inherits VB6Form

    ' VARIAVEIS DO LOTE

    'TOTALIZADORES DE PROVENTOS


    Private Function fGravaLanc(ByVal pDiasVale As Double, ByVal pValorVale As Double, ByRef pOcorr As Short, ByRef pIdQbr As Short) As Object

        ' Any runtime error jumps to ErrorHandler, which reports it under "Gravação de Lote" and
        ' returns -1.
        On Error GoTo ErrorHandler

        ' When both the days and the value are zero, nothing is saved and the totals are
        ' untouched, yet the result is still success.
        If pDiasVale = 0 And pValorVale = 0 Then
            fGravaLanc = 0
            Exit Function
        End If

        With oMovim
            .CodEmpresa = HSIS.CodEmpresa
            ' Person fields come from the current dset row, so the caller must position dset on
            ' the person first; folha, competence and validity dates come from the arrays at index
            ' pOcorr.
            .CodPessoa = dset.Fields("mteCodPessoa").Value
            .TipoFolha = vtFolhaAprop(pOcorr)
            .TipoFolhaSecund = vtCodFolha(pOcorr)
            .DataCompetencia = vtCompetFolha(pOcorr)
            .DtInicVigencial = vtDtInicVigencia(pOcorr)
            .DtFimVigencia = vtDtFimVigencia(pOcorr)
            .CodRubrica = CShort(txCodRub.Text)
            .NroSequencial = 0
            ' The posting date is the start of validity of the occurrence.
            .DtLancamento = vtDtInicVigencia(pOcorr)
            .CodLotacao = "XXXXXXXXXXXXXXXXX"
            .CodCentroCusto = ""
            .NroMatrExterno = dset.Fields("mteNroMatrExterno").Value
            .NroFilial = dset.Fields("mteNroFilial").Value
            ' Referencia is stored as text with four decimals and Valor with the Fixed format (two
            ' decimals), e.g. 3 days and 12.5 give "3.0000" and "12.50", with separators following
            ' the locale.
            .Referencia = VB6Methods.Format6(pDiasVale, "#,##0.0000", 0, 0)
            .Valor = VB6Methods.Format6(pValorVale, "Fixed", 0, 0)
            .NroRegistro = 0
            .IdentProces = txCodLote.Text

            ' Net effect: pIdQbr 0 always ends with SomaMovim True and Referencia 0 whatever the
            ' checkbox says; for other pIdQbr values, SomaMovim follows the checkbox and
            ' Referencia keeps the days.
            If chkSomaMov.Value = 1 Then
                .SomaMovim = True
                If pIdQbr = 0 Then .Referencia = 0
            Else
                ' Se NÃO trabalhar acumulando lançamentos 
                ' bloqueia referência em todas as folhas,
                ' menos a principal                
                If pIdQbr = 0 Then
                    .SomaMovim = True
                    .Referencia = 0
                Else
                    .SomaMovim = False
                End If
            End If

            ' Any nonzero Retorno from Salva is failure and returns before the totals change, so
            ' the totals only include saved entries.
            .Salva()
            If .Retorno <> 0 Then
                fGravaLanc = -1
                Exit Function
            End If

            ' FOLHA PPR - NÃO SOMA NO TOTALIZADOR DE VLR/QTDE
            If pIdQbr = 1 Then
                ' pIdQbr 1 raises the entry count and adds the saved Valor; every other pIdQbr
                ' adds only the formatted value, so vtTotQtde counts pIdQbr 1 entries alone.
                vtTotQtde(pOcorr) += 1
                vtTotVlr(pOcorr) += .Valor
            Else
                vtTotVlr(pOcorr) += VB6Methods.Format6(pValorVale, "Fixed", 0, 0)
            End If

        End With

        fGravaLanc = 0
        Exit Function

ErrorHandler:
        CR77Lib.oErr.CR_TrataErros(Err.Number, ErrorToString(), 0, "Gravação de Lote")
        fGravaLanc = -1

    End Function

    ''' <summary>
    ''' Saves the lot header for occurrence pOcorr with the caller's entry count and total; pModo
    ''' goes straight to Salva.
    ''' </summary>
    Private Function fGravaLote(ByVal pQtde As Integer, ByVal pValor As Double, ByVal pModo As Short, ByVal pOcorr As Short) As Object

        On Error GoTo ErrorHandler

        With oMovLot
            .CodEmpresa = HSIS.CodEmpresa
            .TipoFolha = vtFolhaAprop(pOcorr)
            .TipoFolhaSecund = vtCodFolha(pOcorr)
            .DataCompetencia = vtCompetFolha(pOcorr)
            .DtInicVigencia = vtDtInicVigencia(pOcorr)
            .DtFimVigencia = vtDtFimVigencia(pOcorr)
            .CodLote = txCodLote.Text
            .DenomLote = txDenomLote.Text
            .QtdeLancamento = pQtde
            .TotalLote = pValor
            .Salva(pModo)

            ' Retorno 45 and 15 each show a message through CR_Msg before failing; other values
            ' above 1 fail with no message, and values up to 1 count as success.
            If .Retorno = 45 Then
                CR77Lib.oErr.CR_Msg(45, 16, "Gravação de Lote")
                fGravaLote = -1
                Exit Function
            End If

            If .Retorno = 15 Then
                CR77Lib.oErr.CR_Msg(15, 16, "Gravação de Lote")
                fGravaLote = -1
                Exit Function
            End If

            If .Retorno > 1 Then
                fGravaLote = -1
                Exit Function
            End If

        End With


        fGravaLote = 0
        Exit Function

ErrorHandler:
        CR77Lib.oErr.CR_TrataErros(Err.Number, ErrorToString(), 0, "Gravação de Lote")
        fGravaLote = -1

    End Function

    ''' <summary>
    ''' Writes the eight column captions into header row 0 of grCot. CellAlignment and Text act on
    ''' the current cell, so Row and Col are set before each pair.
    ''' </summary>
    Private Sub sMontaCabec()

        grCot.Row = 0

        grCot.Col = 0
        grCot.CellAlignment = VBLibrary.MSFlexGridLib.AlignmentSettings.flexAlignCenterBottom
        grCot.Text = "Folha"

        grCot.Col = 1
        grCot.CellAlignment = VBLibrary.MSFlexGridLib.AlignmentSettings.flexAlignCenterBottom
        grCot.Text = "Denominação"

        grCot.Col = 2
        grCot.CellAlignment = VBLibrary.MSFlexGridLib.AlignmentSettings.flexAlignCenterBottom
        grCot.Text = "?"

        grCot.Col = 3
        grCot.CellAlignment = VBLibrary.MSFlexGridLib.AlignmentSettings.flexAlignCenterBottom
        grCot.Text = "Inic. Vig."

        grCot.Col = 4
        grCot.CellAlignment = VBLibrary.MSFlexGridLib.AlignmentSettings.flexAlignCenterBottom
        grCot.Text = "Fim Vig."

        grCot.Col = 5
        grCot.CellAlignment = VBLibrary.MSFlexGridLib.AlignmentSettings.flexAlignCenterBottom
        grCot.Text = "Carac."

        grCot.Col = 6
        grCot.CellAlignment = VBLibrary.MSFlexGridLib.AlignmentSettings.flexAlignCenterBottom
        grCot.Text = "Compet."

        grCot.Col = 7
        grCot.CellAlignment = VBLibrary.MSFlexGridLib.AlignmentSettings.flexAlignCenterBottom
        grCot.Text = "Folha Apr."

    End Sub

    ''' <summary>
    ''' Doubles each single quote so the value can sit inside a quoted SQL literal, e.g. d'Agua
    ''' becomes d''Agua; concatenating with "" turns Nothing into an empty string.
    ''' </summary>
    Private Function fTextoSql(ByVal pValor As Object) As String
        Return Replace(pValor & "", "'", "''")
    End Function

    ''' <summary>
    ''' Sets the form field vlTranspHor from DiasValeTransporte of schedule pCodHor in company
    ''' P_EmpHorar, joining the schedule to its group by company and group code. A missing row or a
    ''' null column gives 0. The return value is only the status, 0 or -1.
    ''' </summary>
    Public Function fBuscaDiasVTHor(ByVal pCodHor As Object) As Short

        On Error GoTo ErrorHandler

        Dim sSql As String
        Dim rSet As ADODB.Recordset

        sSql = ""
        sSql = "SELECT * FROM RGL_HORARIO HOR, RGL_GRUPO_HORARIO HRG"
        sSql = sSql & " WHERE "
        sSql = sSql & " HOR.CodEmpresa='" & fTextoSql(P_EmpHorar) & "'"
        sSql = sSql & " AND Hor.CodHorario='" & fTextoSql(pCodHor) & "'"
        sSql = sSql & " AND HOR.CodEmpresa=HRG.CodEmpresa"
        sSql = sSql & " AND HOR.CodGrupo=HRG.CodGrupo"

        rSet = HSIS.BDConexao.Execute(sSql, , 0)
        ' Only the first row is read; the EOF test covers a schedule that does not exist.
        If Not rSet.EOF Then

            If Not IsDBNull(rSet.Fields("DiasValeTransporte").Value) Then
                vlTranspHor = CR77Lib.oLib.CR_fFormataValor(rSet.Fields("DiasValeTransporte").Value)
            Else
                vlTranspHor = 0
            End If

        Else
            vlTranspHor = 0
        End If

        fBuscaDiasVTHor = 0

' Both the success path and the error path pass through here, so the recordset is closed in either
' case.
lbExit:
        If Not rSet Is Nothing Then
            rSet.Close()
        End If

        rSet = Nothing
        Exit Function

ErrorHandler:
        Dim iRetorno As Short = CR77Lib.oErr.CR_TrataErros(Err.Number, ErrorToString(), 0, "VT: Busca Dias V.T.")

        ' When the error handler returns 5, execution resumes after the failing statement; any
        ' other answer returns -1 through lbExit.
        Select Case iRetorno
            Case 5
                Resume Next
            Case Else
        End Select

        fBuscaDiasVTHor = -1
        Resume lbExit


    End Function

    ''' <summary>
    ''' Marks each day of the period txeDataInicio to txeDataFinal in iVetor, row 0 for the start
    ''' month and row 1 for the next, then counts the marks: -1 outside the period or contract, 0
    ''' worked, 1 calendar occurrence, 2 situation code 2, 3 any other marked situation. With only
    ''' two rows, the grid covers a period within one month or across one month change.
    ''' </summary>
    Public Function fPesqSituacao(ByVal pCodPessoa As Object, ByVal pCodHor As Object) As Short

        On Error GoTo ErrorHandler

        Dim rSet As ADODB.Recordset
        Dim vDataInicio As Object
        Dim vDataFinal As Object
        Dim vMesI As Short
        Dim vDiaI As Short
        Dim vMesF As Short
        Dim vDiaF As Short
        Dim vQuebraMes As Short
        Dim vDia As Short 'dia percorrido
        Dim vMes As Short 'mes do dia
        Dim vMesVetor As Short
        Dim vAnoSitFinal As Short
        Dim vCodSit As Short
        Dim stack As New Generic.Stack(Of Integer)
        Dim Rtn As Short
        Dim StrSql As String
        Dim vDataInicTrabalho As Object
        Dim vDataFimTrabalho As Object
        Dim vValor As Short


        ' The counters are form-level and reset on each call; they are the real result, read after
        ' a 0 return.
        dTrab = 0
        dFerias = 0
        dAfast = 0


        ' VETOR TRABALHO X FERIAS X AFASTAMENTO
        For vMes = 0 To 1
            For vDia = 1 To 31
                ' Every cell starts at -1, so days never reached by the steps below fall in none
                ' of the three counts.
                iVetor(vMes, vDia) = -1
            Next

        Next

        vDataInicTrabalho = txeDataInicio.Text
        vDataFimTrabalho = txeDataFinal.Text

        ' Only months are compared, so 20/12 to 10/01 still counts as a month change.
        vMesI = DateAndTime.Month(vDataInicTrabalho)
        vMesF = DateAndTime.Month(vDataFimTrabalho)

        'SE VIRADA DE MES
        If vMesI <> vMesF Then
            vQuebraMes = 1
        Else
            vQuebraMes = 0
        End If

        'MES E DIA (INICIO MES 1 PARTE) --------------------------------------
        'VERIFICA DATA INICIAL DA PARA ESTE MES. SE ESTIVER APOS O DIA DE INICIO DO CONTRATO,
        'MANTEM COMO PODER O DIA INICIAL DO CONTRATO PARA MONTAR SITUACAO AFTER
        If DateAndTime.Year(dset.Fields("pfuDtInicioContrato").Value) = DateAndTime.Year(vDataInicTrabalho) And DateAndTime.Month(dset.Fields("pfuDtInicioContrato").Value) = DateAndTime.Month(vDataInicTrabalho) Then
            ' If the contract starts in the period's first month on or after the period start,
            ' marking begins at the contract day. Dates are compared as yyyy/mm/dd text, whose
            ' order matches date order.
            If VB6Methods.Format6(dset.Fields("pfuDtInicioContrato").Value, "yyyy/mm/dd", 0, 0) >= VB6Methods.Format6(vDataInicTrabalho, "yyyy/mm/dd", 0, 0) Then
                vDiaI = DateAndTime.Day(dset.Fields("pfuDtInicioContrato").Value)
            Else
                vDiaI = DateAndTime.Day(vDataInicTrabalho)
            End If
        Else
            vDiaI = DateAndTime.Day(vDataInicTrabalho)
        End If

        ' vDiaF is the last day of the first month, or the period's end day when the month does
        ' not change. Example 25/01 to 05/02: row 0 days 25 to 31 and row 1 days 1 to 5 become 0,
        ' giving dTrab 12 if nothing else marks them.
        vDiaF = CR77Lib.oLib.CR_fUltimoDiaMes(vMesI, DateAndTime.Year(vDataInicTrabalho))

        'CASO NÃO VIRADA DE MES DEFINE A DATA FINAL PARA DIA FINAL
        If vQuebraMes = 0 Then vDiaF = DateAndTime.Day(vDataFimTrabalho)

        ' End of the first part, as a date string, for the contract test below.
        vDataFinal = VB6Methods.Format6(vDiaF & "/" & vMesI & "/" & DateAndTime.Year(vDataInicTrabalho), "dd/mm/yyyy", 0, 0)

        'DEFINE SITUACAO AFTER
        'SE APOS A DATA FINAL DO PERIODO EM QUESTAO, SOBRE A DATA DE INICIAL
        'DO PERIODO EM QUESTAO, MARCA TODOS OS DIAS COMO TRABALHO
        If VB6Methods.Format6(dset.Fields("pfuDtInicioContrato").Value, "yyyy/mm/dd", 0, 0) <= VB6Methods.Format6(vDataFinal, "yyyy/mm/dd", 0, 0) Then
            ' Days become 0 only if the contract began by the end of this part; otherwise the row
            ' stays at -1.
            For vDia = vDiaI To vDiaF
                iVetor(0, vDia) = 0
            Next
        End If

        'MES E DIA (FIM 2 PARTE) ------------------------------------------------------
        If vQuebraMes = 1 Then
            'VERIFICA DATA INICIAL DA PARA ESTE MES. SE ESTIVER APOS O DIA DE INICIO DO CONTRATO,
            'MANTEM COMO PODER O DIA INICIAL DO CONTRATO PARA MONTAR SITUACAO AFTER
            If DateAndTime.Year(dset.Fields("pfuDtInicioContrato").Value) = DateAndTime.Year(vDataFimTrabalho) And DateAndTime.Month(dset.Fields("pfuDtInicioContrato").Value) = DateAndTime.Month(vDataFimTrabalho) Then
                ' The second part starts on day 1 unless the contract begins in the end month, in
                ' which case it starts on the contract day.
                If DateAndTime.Day(dset.Fields("pfuDtInicioContrato").Value) >= 1 Then
                    vDiaI = DateAndTime.Day(dset.Fields("pfuDtInicioContrato").Value)
                Else
                    vDiaI = 1
                End If
            Else
                vDiaI = 1
            End If

            vDiaF = DateAndTime.Day(vDataFimTrabalho)
            vDataFinal = vDataFimTrabalho

            'SE APOS A DATA FINAL DO PERIODO EM QUESTAO, SOBRE A DATA DE INICIAL
            'DO PERIODO EM QUESTAO, MARCA TODOS OS DIAS COMO TRABALHO
            If VB6Methods.Format6(dset.Fields("pfuDtInicioContrato").Value, "yyyy/mm/dd", 0, 0) <= VB6Methods.Format6(vDataFinal, "yyyy/mm/dd", 0, 0) Then
                ' The same contract test, now against the end of the whole period.
                For vDia = vDiaI To vDiaF
                    'DEFINE FIM DE MES SEGUINTE FIM DE FOLHA, POREM, NA 1 PARTE
                    'NÃO HÁ VIRADA DE MES, E NÃO EXISTE RECEBIMENTO DE VALE TRANSP
                    iVetor(1, vDia) = 0
                Next
            End If


        End If

        'OCORRENCIAS (FERIAS E AFASTAMENTO) (MES E DIA ) ---------------------
        StrSql = "SELECT TipoOcorrencia,Dia FROM RGL_HORARIO_CALENDARIO RHC, RGL_HORARIO RHR"
        ' Calendar days of the schedule's group inside the period whose type is 1, 2 or 3 are
        ' marked 1, but only where the cell is 0, so days outside the contract stay -1.
        StrSql = StrSql & " WHERE "
        StrSql = StrSql & " RHR.CodEmpresa='" & fTextoSql(P_EmpHorar) & "'"
        StrSql = StrSql & " AND RHR.CodHorario='" & fTextoSql(pCodHor) & "'"
        StrSql = StrSql & " AND RHR.CodEmpresa=RHC.CodEmpresa"
        StrSql = StrSql & " AND RHR.CodGrupo= RHC.CodGrupo"
        StrSql = StrSql & " AND RHC.Dia BETWEEN " & CR77Lib.oLib.CR_FormatData(vDataInicTrabalho, HSIS.BDClasse)
        StrSql = StrSql & " AND " & CR77Lib.oLib.CR_FormatData(vDataFimTrabalho, HSIS.BDClasse)
        StrSql = StrSql & " ORDER BY RHC.Dia ASC"

        rSet = HSIS.BDConexao.Execute(StrSql, , 0)
        While Not rSet.EOF

            If rSet.Fields("TipoOcorrencia").Value = 1 Or rSet.Fields("TipoOcorrencia").Value = 2 Or rSet.Fields("TipoOcorrencia").Value = 3 Then
                ' A day in the start month goes to row 0; a day in any other month goes to row 1.
                If DateAndTime.Month(rSet.Fields("Dia").Value) = vMesI Then
                    If iVetor(0, DateAndTime.Day(rSet.Fields("Dia").Value)) = 0 Then
                        iVetor(0, DateAndTime.Day(rSet.Fields("Dia").Value)) = 1
                    End If
                Else
                    If iVetor(1, DateAndTime.Day(rSet.Fields("Dia").Value)) = 0 Then
                        iVetor(1, DateAndTime.Day(rSet.Fields("Dia").Value)) = 1
                    End If
                End If
            End If

            rSet.MoveNext()
        End While

        ' -------------------------------------------------------
        ' SELECIONA AS SITUAÇÕES DE TRABALHO, AFASTAMENTO E FERIAS
        ' -------------------------------------------------------

        StrSql = "SELECT * FROM SITUACAO_PESSOA WHERE"
        ' Situations overlapping the period: starting on or before its end and ending on or after
        ' its start, or open-ended. Ordering by start lets earlier situations claim days first.
        StrSql = StrSql & " sitCodPessoa=" & CLng(pCodPessoa)
        StrSql = StrSql & " AND sitDataInicio <= " & CR77Lib.oLib.CR_FormatData(vDataFimTrabalho, HSIS.BDClasse)
        StrSql = StrSql & " AND (sitDataFim >=" & CR77Lib.oLib.CR_FormatData(vDataInicTrabalho, HSIS.BDClasse)
        StrSql = StrSql & " OR sitDataFim is Null)"
        StrSql = StrSql & " ORDER BY sitDataInicio ASC"

        ' The calendar recordset is closed before the variable is reused for the situation query.
        rSet.Close()
        rSet = Nothing
        rSet = HSIS.BDConexao.Execute(StrSql, , 0)
        While Not rSet.EOF

            vDataInicio = VB6Methods.Format6(rSet.Fields("sitDatainicio").Value, "yyyy/mm/dd", 0, 0)

            If IsDBNull(rSet.Fields("sitDataFim").Value) Then
                vDataFinal = VB6VariantMethods.Null6
            Else
                vDataFinal = VB6Methods.Format6(rSet.Fields("sitDataFim").Value, "yyyy/mm/dd", 0, 0)
            End If

            ' Period bounds are re-read as yyyy/mm/dd text so the < and > tests against the
            ' situation dates follow date order.
            vDataInicTrabalho = VB6Methods.Format6(txeDataInicio.Text, "yyyy/mm/dd", 0, 0)
            vDataFimTrabalho = VB6Methods.Format6(txeDataFinal.Text, "yyyy/mm/dd", 0, 0)


            'verifica ocorrencia
            If IsDBNull(rSet.Fields("sitDataFim").Value) Then
                ' vValor chooses the day range: 11 period start to period end, 21 situation start
                ' to period end, 12 period start to situation end, 22 situation start to situation
                ' end. The tens digit is 1 when the situation began before the period; the units
                ' digit is 1 when it is open or ends after the period.
                If vDataInicio < vDataInicTrabalho Then
                    'inic trab  <==============
                    '             inic sit 
                    vValor = 11
                Else
                    '             inic trab   <==============
                    'inic sit 
                    vValor = 21
                End If
            Else
                If vDataFinal > vDataFimTrabalho Then
                    If vDataInicio < vDataInicTrabalho Then
                        'inic trab  <==============
                        '             inic sit 
                        '                		  fim sit
                        vValor = 11
                    Else
                        '             inic trab   <==============
                        'inic sit 
                        '                		  fim sit
                        vValor = 21
                    End If
                Else
                    If vDataInicio < vDataInicTrabalho Then
                        'inic trab  <==============
                        '             inic sit 
                        '                		  fim sit
                        vValor = 12
                    Else
                        '             inic trab   <==============
                        'inic sit 
                        '                		  fim sit
                        vValor = 22
                    End If
                End If
            End If

            ' Pushing 1 records the return point; pSituacao ends by popping it and jumping back to
            ' lbProxSituacao, so that block runs once per situation row like a subroutine.
            stack.Push(1)
            GoTo pSituacao

lbProxSituacao:
            rSet.MoveNext()
        End While

        ' -----------------
        ' MONTA DIAS A PAGAR
        ' -----------------
        'DIAS DE TRABALHO A PAGAR (VALE TRANSPORTE)
        For vMes = 0 To 1
            ' Tally of the grid: 0 adds to dTrab, 2 to dFerias, 3 to dAfast; -1 and 1 add to none.
            For vDia = 1 To 31
                If iVetor(vMes, vDia) = 0 Then
                    dTrab += 1
                End If

                'FERIAS
                If iVetor(vMes, vDia) = 2 Then
                    dFerias += 1
                End If

                'AFASTADO
                If iVetor(vMes, vDia) = 3 Then
                    dAfast += 1
                End If

            Next
        Next

        fPesqSituacao = 0

lbExit:
        If Not rSet Is Nothing Then
            rSet.Close()
        End If

        rSet = Nothing
        Exit Function

ErrorHandler:
        Rtn = CR77Lib.oErr.CR_TrataErros(Err.Number, ErrorToString(), 0, "VT: Pesq. Situação")

        ' As in fBuscaDiasVTHor, a handler result of 5 resumes at the next statement; any other
        ' result returns -1 after cleanup.
        Select Case Rtn
            Case 5
                Resume Next
            Case Else
        End Select

        fPesqSituacao = -1

        Resume lbExit
        Resume

        'procedimentos das situações
pSituacao:
        ' Situation codes 1 and 3 leave the grid unchanged; every other code goes on to mark its
        ' day range.
        If Not (rSet.Fields("sitCodSituacao").Value = 1 Or rSet.Fields("sitCodSituacao").Value = 3) Then
            Select Case vValor
                Case 11
                    GoTo pSitInicFinal1
                Case 12
                    GoTo pSitInicFinal2
                Case 21
                    GoTo pSitInicFinal
                Case 22
                    GoTo pSitInicFinal3
            End Select
            GoTo Select_End

pSitInicFinal:
            vDiaI = DateAndTime.Day(rSet.Fields("sitDatainicio").Value)
            vDiaF = DateAndTime.Day(vDataFimTrabalho)

            vMesI = DateAndTime.Month(rSet.Fields("sitDatainicio").Value)
            vMesF = DateAndTime.Month(vDataFimTrabalho)

            vAnoSitFinal = DateAndTime.Year(rSet.Fields("sitDatainicio").Value)
            GoTo Select_End

pSitInicFinal1:
            vDiaI = DateAndTime.Day(vDataInicTrabalho)
            vDiaF = DateAndTime.Day(vDataFimTrabalho)
            vMesI = DateAndTime.Month(vDataInicTrabalho)
            vMesF = DateAndTime.Month(vDataFimTrabalho)
            vAnoSitFinal = DateAndTime.Year(vDataInicTrabalho)
            GoTo Select_End

pSitInicFinal2:
            vDiaI = DateAndTime.Day(vDataInicTrabalho)
            vDiaF = DateAndTime.Day(rSet.Fields("sitDataFim").Value)

            vMesI = DateAndTime.Month(vDataInicTrabalho)
            vMesF = DateAndTime.Month(rSet.Fields("sitDataFim").Value)

            vAnoSitFinal = DateAndTime.Year(vDataInicTrabalho)
            GoTo Select_End

pSitInicFinal3:
            vDiaI = DateAndTime.Day(rSet.Fields("sitDatainicio").Value)
            vDiaF = DateAndTime.Day(rSet.Fields("sitDataFim").Value)

            vMesI = DateAndTime.Month(rSet.Fields("sitDatainicio").Value)
            vMesF = DateAndTime.Month(rSet.Fields("sitDataFim").Value)

            vAnoSitFinal = DateAndTime.Year(rSet.Fields("sitDatainicio").Value)

Select_End:
            ' Code 2 writes 2 into the grid and any other processed code writes 3.
            If rSet.Fields("sitCodSituacao").Value = 2 Then
                vCodSit = 2
            Else
                vCodSit = 3
            End If

            'CALCULA MES SEQUENCIAL (POSICAO DO VETOR)
            vMesVetor = vMesI - DateAndTime.Month(vDataInicTrabalho)
            ' Offset of the situation's month from the period's start month, wrapped over the
            ' year: a January situation in a period starting in December gives 1 - 12 = -11, then
            ' 1.
            If vMesVetor < 0 Then vMesVetor += 12

            'IF MUDANCA DE MES
            If vMesI <> vMesF Then
                ' Across a month change, row 0 runs from vDiaI to the month's last day and row 1
                ' from 1 to vDiaF. Only cells still at 0 change, so calendar occurrences and
                ' earlier situations keep their marks.
                For vDia = vDiaI To CR77Lib.oLib.CR_fUltimoDiaMes(vMesI, vAnoSitFinal)
                    If iVetor(0, vDia) = 0 Then
                        iVetor(0, vDia) = vCodSit
                    End If
                Next

                For vDia = 1 To vDiaF
                    If iVetor(1, vDia) = 0 Then
                        iVetor(1, vDia) = vCodSit
                    End If
                Next

                'IF SE NAO ESTA MUDANDO DO HMESMO MES
            Else
                ' Within one month the row is chosen by vMesVetor.
                For vDia = vDiaI To vDiaF
                    If iVetor(vMesVetor, vDia) = 0 Then
                        iVetor(vMesVetor, vDia) = vCodSit
                    End If
                Next
            End If

        End If
        ' Reaching here with no return point raises error 3, which goes to ErrorHandler.
        If stack.Count = 0 Then
            Err.Raise(3) 'descarrega
        End If
        Select Case stack.Pop
            Case 1
                GoTo lbProxSituacao
        End Select

    End Function

End Class
