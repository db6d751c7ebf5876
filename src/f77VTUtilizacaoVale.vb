' Computes transport-voucher quantities and values for each employee and line over a period of at
' most two consecutive months. It stores them through oVlTrIn and then previews a report of them.
' cmdImprime_Click drives the run: it validates the filters, clears the company's stored rows,
' opens the person/line query into dset, and for each row takes a day count from the selected
' criterion before saving. The worked-days criterion calls fPesqSituacao, which reads the current
' dset row and fills the shared day map iVetor and the counters dTrab, dFerias and dAfast; the
' schedule criterion calls fBuscaDiasVTHor, which leaves its result in vlTranspHor. For the
' payroll criterion, sCarregaFolhas lists the period's payrolls in grCot, grCot_Click marks rows
' with an X, and cmdImprime_Click copies the marked rows into the vt arrays, which
' fGetVlrGfipFicha turns into a SQL filter.
Option Strict Off
Option Explicit On
Imports VBLibrary
Friend Class f77VTUtilizacaoVale
	Inherits VB6Form
	
	''' <summary>
	''' Person/line rows opened in cmdImprime_Click. fPesqSituacao reads pfuDtInicioContrato from
	''' the current row, so dset must already be positioned on the person being processed.
	''' </summary>
	Dim dset As ADODB.Recordset
	''' <summary>
	''' Clears (Exclui) and saves (Salva) the per-person voucher rows for the company. Form_Load
	''' sets its connection and database type.
	''' </summary>
	Dim oVlTrIn As New oVTIndividual
    ''' <summary>
    ''' sTipoPessoa is the code before the dash in cbTpPess. sCodAgrupMatr is looked up from it and
    ''' filters MATRICULA_EXTERNA when chkTpPessoa is unchecked.
    ''' </summary>
    Dim sCodAgrupMatr As String = "", sTipoPessoa As String = ""
	Dim vrLotac As String = ""
	''' <summary>
	''' Code of the line picked for a complementary voucher (picklist index 4). txLinhaCompl only
	''' shows its description.
	''' </summary>
	Dim vrLinhaCompl As String = ""
	Dim vrDtPesq As Object
    ''' <summary>
    ''' Day map for the period. Row 0 is the first month and row 1 the second; columns 1 to 31 are
    ''' the days, and column 0 is never read. Values: -1 not counted, 0 working day, 1 calendar
    ''' occurrence, 2 situation 2, 3 any other counted situation.
    ''' </summary>
    Dim iVetor(1, 31) As Short
    ''' <summary>
    ''' Counts of iVetor cells equal to 0, 2 and 3, rebuilt by each fPesqSituacao call.
    ''' </summary>
    Dim dTrab, dFerias, dAfast As Short
	''' <summary>
	''' DiasValeTransporte of the schedule group, or 0 when missing or null. It is set by
	''' fBuscaDiasVTHor and read right after that call.
	''' </summary>
	Dim vlTranspHor As Single
    Dim Report1 As New CRRelMgr80.CRGerenciadorRelatorios

    ''' <summary>
    ''' Parallel arrays with one entry per payroll row marked in grCot. They are filled from index 1
    ''' to the number of marks, and index 0 is left empty.
    ''' </summary>
    Private vtCodFolha() As String
    Private vtCompetFolha() As Integer
    Private vtDtInicVigencia() As Object
    Private vtDtFimVigencia() As Object
    Private vtTpFol() As Short
    Private vtCaracFolha() As Short
    Private vtFolhaAprop() As String

    <System.Diagnostics.DebuggerNonUserCode()> _
    Public Sub New()
        MyBase.New()
        InitializeComponents()
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub InitializeComponents()
        Me.ObjectIsInitializing = True
        InitializeComponent()
        cmdPlst = New VB6ControlArray(Of VB6CommandButton)(New VB6CommandButton() {cmdPlst_001, cmdPlst_000, cmdPlst_003, cmdPlst_002, cmdPlst_004})
        optOpc = New VB6ControlArray(Of VB6OptionButton)(New VB6OptionButton() {optOpc_000, optOpc_001, optOpc_002})
        opTpVale = New VB6ControlArray(Of VB6OptionButton)(New VB6OptionButton() {opTpVale_001, opTpVale_000})
        opRes = New VB6ControlArray(Of VB6OptionButton)(New VB6OptionButton() {opRes_001, opRes_000})
        opCrtApur = New VB6ControlArray(Of VB6OptionButton)(New VB6OptionButton() {opCrtApur_003, opCrtApur_002, opCrtApur_001, opCrtApur_000})
        Me.ObjectIsInitializing = False
    End Sub
	
    ''' <summary>
    ''' Sums finValorReferencia of one rubric for a person over the marked payrolls. The sum goes
    ''' back through pValRetorno, with negative sums clamped to 0. Returns True on success and False
    ''' after a reported error.
    ''' </summary>
    Private Function fGetVlrGfipFicha(ByVal pCodPessoa As Integer, ByVal pRubVinc As Short, ByRef pValRetorno As Double) As Boolean
        Dim sSql As String = ""
        On Error GoTo Resume1
        Dim i As Short, iRet As Short
        Dim dRet As Double = 0

        sSql = "SELECT SUM(finValorReferencia) AS REF "
        sSql = sSql & " FROM FICHAFINANC_DETALHE"
        sSql = sSql & " WHERE finCodPessoa=" & CStr(pCodPessoa)

        ' Builds one parenthesised condition per marked payroll, joined by OR. The first opens
        ' "AND ((" and the rest add " OR (", so two marks give AND ((A) OR (B)). Payrolls of type
        ' 2 are matched without vigência dates.
        For i = 1 To VB6ArrayMethods.UBound6(vtCodFolha, 1)
            If i = 1 Then
                If vtTpFol(i) <> 2 Then
                    sSql = sSql & " AND ((finDataCompet=" & CStr(vtCompetFolha(i)) & " AND finTipoFolhaSecund = '" & Replace(vtCodFolha(i), "'", "''") & "' AND finDtInicVigencia = " & oLib.CR_FormatData(vtDtInicVigencia(i), HSIS.BDClasse) & " AND finDtFimVigencia = " & oLib.CR_FormatData(vtDtFimVigencia(i), HSIS.BDClasse) & " AND finCaracFolha = " & CStr(vtCaracFolha(i)) & ")"
                Else
                    sSql = sSql & " AND ((finDataCompet=" & CStr(vtCompetFolha(i)) & " AND finTipoFolhaSecund = '" & Replace(vtCodFolha(i), "'", "''") & "' AND finCaracFolha = " & CStr(vtCaracFolha(i)) & ")"
                End If
            Else
                If vtTpFol(i) <> 2 Then
                    sSql = sSql & " OR (finDataCompet=" & CStr(vtCompetFolha(i)) & " AND finTipoFolhaSecund = '" & Replace(vtCodFolha(i), "'", "''") & "' AND finDtInicVigencia = " & oLib.CR_FormatData(vtDtInicVigencia(i), HSIS.BDClasse) & " AND finDtFimVigencia = " & oLib.CR_FormatData(vtDtFimVigencia(i), HSIS.BDClasse) & " AND finCaracFolha = " & CStr(vtCaracFolha(i)) & ")"
                Else
                    sSql = sSql & " OR (finDataCompet=" & CStr(vtCompetFolha(i)) & " AND finTipoFolhaSecund = '" & Replace(vtCodFolha(i), "'", "''") & "' AND finCaracFolha = " & CStr(vtCaracFolha(i)) & ")"
                End If
            End If
        Next
        ' With no marked payrolls no group is opened, so the closing parenthesis is only added
        ' when at least one condition was written.
        If VB6ArrayMethods.UBound6(vtCodFolha, 1) > 0 Then
            sSql = sSql & ")"
        End If
        sSql = sSql & " AND finCodigoRubrica = " & CStr(pRubVinc)

        Dim Rst As ADODB.Recordset
        Rst = HSIS.BDConexao.Execute(sSql)
        ' An aggregate SUM returns a single row, so this branch reads the total directly.
        If Not Rst.EOF Then
            dRet = oLib.CR_fFormataValor(Rst.Fields("Ref").Value)
            If dRet < 0 Then dRet = 0
            pValRetorno = dRet
        End If

        fGetVlrGfipFicha = True
' Reached both on success and through Resume from the handler, so the recordset is closed on every
' path. Rst is still Nothing if the error came before Execute.
TrataErros:
        If Not (Rst Is Nothing) Then Rst.Close()
        Rst = Nothing
        Exit Function
Resume1:
        ' The handler's answer selects the recovery: 4 retries the failing statement, 5 continues
        ' after it, and anything else returns False through the cleanup block.
        iRet = oErr.CR_TrataErros(Err.Number, ErrorToString(), 0, "Busca Rubrica FichaFinanceira")
        Select Case iRet
            Case 4 'Resume
                Resume
            Case 5 'Resume Next
                Resume Next
        End Select
        fGetVlrGfipFicha = False
        Resume TrataErros
    End Function

    ''' <summary>
    ''' Writes the header texts of row 0. It must run after every grCot.Clear, because Clear also
    ''' wipes the header. Column 2 is the mark column toggled by grCot_Click.
    ''' </summary>
    Private Sub sMontaCabec()
        grCot.Row = 0
        grCot.Col = 0
        grCot.CellAlignment = 5
        grCot.Text = "Folha"
        grCot.Col = 1
        grCot.CellAlignment = 5
        grCot.Text = "Denominação"
        grCot.Col = 2
        grCot.CellAlignment = 5
        grCot.Text = "?"
        grCot.Col = 3
        grCot.CellAlignment = 5
        grCot.Text = "Inic. Vig."
        grCot.Col = 4
        grCot.CellAlignment = 5
        grCot.Text = "Fim Vig."
        grCot.Col = 5
        grCot.CellAlignment = 5
        grCot.Text = "Carac."
        grCot.Col = 6
        grCot.CellAlignment = 5
        grCot.Text = "Compet."
        grCot.Col = 7
        grCot.CellAlignment = 5
        grCot.Text = "Folha Apr."
    End Sub

    ''' <summary>
    ''' Lists in grCot the payrolls of the start month's competence and, when the period ends in the
    ''' next month, also those of that month. The vEstado stack acts as a return address so the
    ''' CarregaGrid block serves both passes: pushing 1 returns to Proximo, pushing 2 returns to
    ''' Fim. cont is the next grid row to fill.
    ''' </summary>
    Private Sub sCarregaFolhas()

        Dim vEstado As New Stack(Of Integer)
        Dim Folha As New oParamCalculo
        Dim dRet, cont As Short
        Dim sLastCompet As Object

        On Error GoTo TrataErros
        Dim nMes, CompIni, CompFim As Integer
        Dim nAno As Short

        'Consiste Datas Periodo Aquisitivo
        If Not VB6Methods.IsDate6(txeDataInicio.Text) Then
            With oErr
                dRet = .CR_Msg(22, 64, "Crítica")
            End With
            txeDataInicio.SetFocus()
            Exit Sub
        ElseIf Not VB6Methods.IsDate6(txeDataFinal.Text) Then
            With oErr
                dRet = .CR_Msg(22, 64, "Crítica")
            End With
            txeDataFinal.SetFocus()
            Exit Sub
        End If
        ' A negative day difference means the end date precedes the start date.
        If VB6VariantMethods.DateDiff6("d", txeDataInicio.Text, txeDataFinal.Text, FirstDayOfWeek.Sunday, FirstWeekOfYear.Jan1) < 0 Then
            With oErr
                dRet = .CR_Msg(238, 64, "Crítica")
            End With
            txeDataInicio.SetFocus()
            Exit Sub
        ElseIf Year(txeDataFinal.Text) = Year(txeDataInicio.Text) Then
            If Month(txeDataFinal.Text) <> Month(txeDataInicio.Text) Then
                sLastCompet = VB6VariantMethods.DateAdd6("m", 1, txeDataInicio.Text)
                If Year(txeDataFinal.Text) <> Year(sLastCompet) Or Month(txeDataFinal.Text) <> Month(sLastCompet) Then
                    VB6Methods.MsgBox6("Período de apuraçao não pode envolver mais de dois meses!", MsgBoxStyle.Information, "Crítica")
                    txeDataFinal.SetFocus()
                    Exit Sub
                End If
            End If
        Else
            sLastCompet = VB6VariantMethods.DateAdd6("m", 1, txeDataInicio.Text)
            If Year(txeDataFinal.Text) <> Year(sLastCompet) Or Month(txeDataFinal.Text) <> Month(sLastCompet) Then
                VB6Methods.MsgBox6("Período de apuraçao não pode envolver mais de dois meses!", MsgBoxStyle.Information, "Crítica")
                txeDataFinal.SetFocus()
                Exit Sub
            End If
        End If

        ' Competence as a yyyymm integer: the year followed by the zero-padded month, so March
        ' gives the year digits then 03.
        CompIni = CInt(CStr(Year(txeDataInicio.Text)) & VB6Methods.Format6(Month(txeDataInicio.Text), "0#", 0, 0))

        grCot.Clear()
        sMontaCabec()

        Folha.BD = HSIS.BDConexao
        Folha.CodEmpresa = HSIS.CodEmpresa
        Folha.DataCompetencia = CompIni
        Folha.ValidFolha = 0
        ' MontaSet opens the payroll list for DataCompetencia. Retorno stays 0 while a row is
        ' current, which is what the CarregaGrid loop tests.
        Folha.MontaSet()
        cont = 1
        vEstado.Push(1)
        GoTo Tratamento

Proximo:
        CompFim = CInt(CStr(Year(txeDataFinal.Text)) & VB6Methods.Format6(Month(txeDataFinal.Text), "0#", 0, 0))

        ' Equal competences mean a single month, so the list is complete. Otherwise the second
        ' month is the start month plus one, with 12 rolling to 1 and the year incremented.
        If CompIni <> CompFim Then
            nAno = Year(txeDataInicio.Text)
            nMes = Month(txeDataInicio.Text)
            nMes = nMes + 1
            If nMes > 12 Then
                nMes = 1
                nAno = nAno + 1
            End If
            CompFim = CInt(CStr(nAno) & VB6Methods.Format6(nMes, "0#", 0, 0))
            Folha.CodEmpresa = HSIS.CodEmpresa
            Folha.DataCompetencia = CompFim
            Folha.ValidFolha = 0
            Folha.MontaSet()
            vEstado.Push(2)
        Else
            GoTo Fim
        End If

Tratamento:
        GoTo CarregaGrid

Fim:
        ' cont is still 1 only when no payroll was written to the grid.
        If cont = 1 Then
            grCot.Row = 1
            grCot.Col = 1
            grCot.Text = "<tabela vazia>"
        End If
        frFolhaBenef.Enabled = True
Sai:
        Folha = Nothing
        Me.MousePointer = 0
        Exit Sub

TrataErros:
        ' Only answer 5 resumes inside the routine; every other answer exits through Sai so the
        ' mouse pointer is reset.
        dRet = oErr.CR_TrataErros(Err.Number, ErrorToString(), 0, "Exibição da Tela")
        Select Case dRet
            Case 5  ' Resume Next
                Resume Next
        End Select
        Resume Sai

CarregaGrid:
        With Folha
            While .Retorno = 0
                ' Only payrolls for which CR_f77GetFolhaBeneficio returns 1 are listed; the rest
                ' are skipped but still advanced by LeProximo.
                dRet = oModObj.CR_f77GetFolhaBeneficio(P_EmpTpFolha, .CodFolha)
                If dRet = 1 Then
                    grCot.Row = cont
                    grCot.Col = 0
                    grCot.CellAlignment = 5
                    ' The mask inserts a dot before the last two digits, so code 1203 shows as
                    ' 12.03. cmdImprime_Click rebuilds 1203 from the text around the dot.
                    grCot.Text = VB6Methods.Format6(.CodFolha, "0#\.0#", 0, 0)
                    grCot.Col = 1
                    grCot.CellAlignment = 2
                    grCot.Text = oModObj.CR_fGetNomeFolha(P_EmpTpFolha, .CodFolha)
                    ' The payroll type held in dRet is needed to translate CaracFolha into text.
                    ' cmdImprime_Click reverses that translation with C_fCaracFolhaNum and the
                    ' same type.
                    dRet = oModObj.CR_fGetTipoFolha(P_EmpTpFolha, .CodFolha)
                    grCot.Col = 2
                    grCot.CellAlignment = 5
                    grCot.Text = ""
                    grCot.Col = 3
                    grCot.CellAlignment = 5
                    grCot.Text = VB6Methods.Format6(.DtInicVigencia, "dd/mm/yyyy", 0, 0)
                    grCot.Col = 4
                    grCot.CellAlignment = 5
                    grCot.Text = VB6Methods.Format6(.DtFimVigencia, "dd/mm/yyyy", 0, 0)
                    grCot.Col = 5
                    grCot.CellAlignment = 5
                    grCot.Text = C_CES.C_fCaracFolhaLit(VB6SpecialMethods.ByVal6(.CaracFolha), dRet)
                    grCot.Col = 6
                    grCot.CellAlignment = 5
                    ' A yyyymm competence is shown as yyyy/mm. cmdImprime_Click takes the left
                    ' four and right two characters back into yyyymm.
                    grCot.Text = VB6Methods.Format6(.DataCompetencia, "000#\/0#", 0, 0)
                    grCot.Col = 7
                    grCot.CellAlignment = 5
                    ' Characters 2 to 5 of Reserva form the appropriation payroll code, shown with
                    ' the same dot mask.
                    grCot.Text = VB6Methods.Format6(Mid(.Reserva, 2, 4), "0#\.0#", 0, 0)
                    cont = cont + 1
                    ' Grows the grid so there is always a spare row after the last one filled.
                    If cont > (grCot.Rows - 1) Then
                        grCot.Rows = cont + 1
                    End If
                End If
                .LeProximo()
            End While
        End With

        ' An empty stack means the block was reached without a pending return. Raising an error
        ' sends control to TrataErros instead of falling off the routine.
        If vEstado.Count = 0 Then
            Err.Raise(3)
        End If

        Select Case vEstado.Pop()
            Case 1
                GoTo Proximo
            Case 2
                GoTo Fim
        End Select
    End Sub


    ''' <summary>
    ''' Loads DiasValeTransporte for a schedule code into vlTranspHor, using 0 when there is no row
    ''' or the field is null. Returns 0, or -1 after a reported error.
    ''' </summary>
    Function fBuscaDiasVTHor(ByVal pCodHor As Object) As Short
        Dim Rst As ADODB.Recordset
        Dim sSql As String = ""
        On Error GoTo Resume1
        Dim iRet As Short

        sSql = "SELECT * FROM RGL_HORARIO H, RGL_GRUPO_HORARIO GH"
        sSql = sSql & " WHERE "
        sSql = sSql & " H.CodEmpresa='" & Replace(P_EmpHorar, "'", "''") & "'"
        sSql = sSql & " AND H.CodHorario='" & Replace(pCodHor & "", "'", "''") & "'"
        sSql = sSql & " AND H.CodEmpresa=GH.CodEmpresa"
        sSql = sSql & " AND H.CodGrupo=GH.CodGrupo"

        Rst = HSIS.BDConexao.Execute(sSql)
        If Not Rst.EOF Then
            If Not IsDBNull(Rst.Fields("DiasValeTransporte").Value) Then
                vlTranspHor = oLib.CR_fFormataValor(Rst.Fields("DiasValeTransporte").Value)
            Else
                vlTranspHor = 0
            End If
        Else
            vlTranspHor = 0
        End If

        fBuscaDiasVTHor = 0
TrataErros:
        If Not (Rst Is Nothing) Then Rst.Close()
        Rst = Nothing
        Exit Function
Resume1:
        iRet = oErr.CR_TrataErros(Err.Number, ErrorToString(), 0, "VT: Busca Dias V.T.")
        Select Case iRet
            Case 5 'Resume Next
                Resume Next
        End Select
        fBuscaDiasVTHor = -1
        Resume TrataErros
    End Function
	
    ''' <summary>
    ''' Builds the day map and day counters for the person on the current dset row. Days from
    ''' contract or period start to the period end become 0. Calendar occurrences of types 1 to 3
    ''' turn those days into 1, and overlapping situations other than 1 and 3 turn still-0 days into
    ''' 2 or 3. Returns 0, or -1 on error, and cmdImprime_Click aborts on -1.
    ''' </summary>
    Function fPesqSituacao(ByVal pCodPessoa As Object, ByVal pCodHor As Object) As Short
        Dim vEstado As New Stack(Of Integer)
        Dim Rst As ADODB.Recordset
        Dim pDataI, pDataF, sDataI, sDataF, vDataInicio, vDataFim As Object
        Dim sMesI, sMesF, sDiaI, sDiaF, sAnoI As Short
        Dim sSitN, sMkMes As Short
        Dim iRet As Short
        Dim sSql As String = ""
        Dim sPer1 As Short
        Dim dMesesDif As Short
        On Error GoTo TrataErros

        ' Counters are rebuilt from scratch on each call; the caller reads them afterwards.
        dTrab = 0 : dFerias = 0 : dAfast = 0

        ' Every cell starts at -1, so days before the contract, outside the period, or past a
        ' short month's end (31 in a 30-day month) are never counted.
        For sMesI = 0 To 1
            For sDiaI = 1 To 31
                iVetor(sMesI, sDiaI) = -1
            Next
        Next

        pDataI = txeDataInicio.Text
        pDataF = txeDataFinal.Text

        sMesI = Month(pDataI)
        sMesF = Month(pDataF)

        ' Validation allows at most two consecutive months, so a month change always means the
        ' next month.
        If sMesI <> sMesF Then
            sMkMes = 1
        Else
            sMkMes = 0
        End If

        ' When the contract starts in the first month, counting starts at the later of the
        ' contract day and the period start day.
        If Year(dset.Fields("pfuDtInicioContrato").Value) = Year(pDataI) And Month(dset.Fields("pfuDtInicioContrato").Value) = Month(pDataI) Then
            If VB6Methods.Format6(dset.Fields("pfuDtInicioContrato").Value, "yyyy/mm/dd", 0, 0) >= VB6Methods.Format6(pDataI, "yyyy/mm/dd", 0, 0) Then
                sDiaI = DateAndTime.Day(dset.Fields("pfuDtInicioContrato").Value)
            Else
                sDiaI = DateAndTime.Day(pDataI)
            End If
        Else
            sDiaI = DateAndTime.Day(pDataI)
        End If

        ' By default the first month runs to its last day. For a single-month period it stops at
        ' the end day, so a period from the 10th to the 25th marks days 10 to 25, which is 16
        ' days.
        sDiaF = oLib.CR_fUltimoDiaMes(sMesI, Year(pDataI))

        If sMkMes = 0 Then
            sDiaF = DateAndTime.Day(pDataF)
        End If

        sDataF = VB6Methods.Format6(CStr(sDiaF) & "/" & CStr(sMesI) & "/" & CStr(Year(pDataI)), "dd/mm/yyyy", 0, 0)

        ' Dates formatted as yyyy/mm/dd compare correctly as strings. A contract starting after
        ' the last counted day leaves the whole month at -1.
        If VB6Methods.Format6(dset.Fields("pfuDtInicioContrato").Value, "yyyy/mm/dd", 0, 0) <= VB6Methods.Format6(sDataF, "yyyy/mm/dd", 0, 0) Then
            For sDiaI = sDiaI To sDiaF
                iVetor(0, sDiaI) = 0
            Next
        End If

        If sMkMes = 1 Then
            ' In the second month, counting starts on day 1 unless the contract begins in that
            ' month, in which case it starts on the contract day.
            If Year(dset.Fields("pfuDtInicioContrato").Value) = Year(pDataF) And Month(dset.Fields("pfuDtInicioContrato").Value) = Month(pDataF) Then
                If DateAndTime.Day(dset.Fields("pfuDtInicioContrato").Value) >= 1 Then
                    sDiaI = DateAndTime.Day(dset.Fields("pfuDtInicioContrato").Value)
                Else
                    sDiaI = 1
                End If
            Else
                sDiaI = 1
            End If
            sDiaF = DateAndTime.Day(pDataF)
            sDataF = pDataF

            If VB6Methods.Format6(dset.Fields("pfuDtInicioContrato").Value, "yyyy/mm/dd", 0, 0) <= VB6Methods.Format6(sDataF, "yyyy/mm/dd", 0, 0) Then
                For sDiaI = sDiaI To sDiaF
                    iVetor(1, sDiaI) = 0
                Next
            End If
        End If

        ' Calendar entries of the person's schedule group inside the period, in date order.
        sSql = "SELECT HC.TipoOcorrencia,HC.Dia FROM RGL_HORARIO_CALENDARIO HC, RGL_HORARIO H"
        sSql = sSql & " WHERE "
        sSql = sSql & " H.CodEmpresa='" & Replace(P_EmpHorar, "'", "''") & "'"
        sSql = sSql & " AND H.CodHorario='" & Replace(pCodHor & "", "'", "''") & "'"
        sSql = sSql & " AND H.CodEmpresa=HC.CodEmpresa"
        sSql = sSql & " AND H.CodGrupo= HC.CodGrupo"
        sSql = sSql & " AND HC.Dia BETWEEN " & oLib.CR_FormatData(pDataI, HSIS.BDClasse)
        sSql = sSql & " AND " & oLib.CR_FormatData(pDataF, HSIS.BDClasse)
        sSql = sSql & " ORDER BY HC.Dia ASC"

        Rst = HSIS.BDConexao.Execute(sSql)
        While Not Rst.EOF
            ' Only days already marked 0 change to 1, so days outside the contract or period stay
            ' -1. Entries not in the first month go to row 1.
            If (Rst.Fields("TipoOcorrencia").Value = 1) Or (Rst.Fields("TipoOcorrencia").Value = 2) Or (Rst.Fields("TipoOcorrencia").Value = 3) Then 'permite inclusão programada em horário NT
                If Month(Rst.Fields("Dia").Value) = sMesI Then
                    If iVetor(0, DateAndTime.Day(Rst.Fields("Dia").Value)) = 0 Then
                        iVetor(0, DateAndTime.Day(Rst.Fields("Dia").Value)) = 1
                    End If
                Else
                    If iVetor(1, DateAndTime.Day(Rst.Fields("Dia").Value)) = 0 Then
                        iVetor(1, DateAndTime.Day(Rst.Fields("Dia").Value)) = 1
                    End If
                End If
            End If
            Rst.MoveNext()
        End While

        ' Situations overlapping the period: they start on or before its end and end on or after
        ' its start, or are still open. Later rows only overwrite cells still at 0, so where
        ' situations overlap the earliest one wins.
        sSql = "SELECT * FROM SITUACAO_PESSOA WHERE"
        sSql = sSql & " sitCodPessoa=" & pCodPessoa
        sSql = sSql & " AND sitDataInicio <= " & oLib.CR_FormatData(pDataF, HSIS.BDClasse)
        sSql = sSql & " AND (sitDataFim >=" & oLib.CR_FormatData(pDataI, HSIS.BDClasse)
        sSql = sSql & " OR sitDataFim is Null)"
        sSql = sSql & " ORDER BY sitDataInicio ASC"

        ' The calendar recordset is closed before the variable is reused for the situation query.
        Rst.Close()
        Rst = Nothing
        Rst = HSIS.BDConexao.Execute(sSql)

        GoTo Recordset

Linha:
        ' Situation dates are formatted as yyyy/mm/dd to compare with sDataI and sDataF as
        ' strings.
        vDataInicio = VB6Methods.Format6(Rst.Fields("sitDatainicio").Value, "yyyy/mm/dd", 0, 0)
        If IsDBNull(Rst.Fields("sitDataFim").Value) Then
            vDataFim = VB6VariantMethods.Null6
        Else
            vDataFim = VB6Methods.Format6(Rst.Fields("sitDataFim").Value, "yyyy/mm/dd", 0, 0)
        End If

        sDataI = VB6Methods.Format6(txeDataInicio.Text, "yyyy/mm/dd", 0, 0)
        sDataF = VB6Methods.Format6(txeDataFinal.Text, "yyyy/mm/dd", 0, 0)

        'Defini Qual Tipo de Linha a Entrar
        If IsDBNull(Rst.Fields("sitDataFim").Value) Then
            'Data Fim Nula
            If vDataInicio < sDataI Then
                ' sPer1 encodes clipping. The tens digit is 1 when the situation starts before the
                ' period (start at the period start) and 2 otherwise. The units digit is 1 when it
                ' ends after the period or is open (stop at the period end) and 2 when it ends
                ' inside. A situation starting exactly on the period start counts as starting
                ' inside.
                sPer1 = 11
            Else
                sPer1 = 21
            End If
        Else
            'Data Fim Maior que Data Final
            If vDataFim > sDataF Then
                If vDataInicio < sDataI Then
                    sPer1 = 11
                Else
                    sPer1 = 21
                End If
            Else
                If vDataInicio < sDataI Then
                    sPer1 = 12
                Else
                    sPer1 = 22
                End If
            End If
        End If

        ' Pushes the return point, runs the Situacao block, and Sai pops 1 to come back to
        ' Proximo, which moves to the next situation.
        vEstado.Push(1)

        GoTo Situacao

Proximo:
        Rst.MoveNext()

Recordset:
        If Not Rst.EOF Then
            GoTo Linha
        End If

        ' Days marked 1 (calendar occurrences) and -1 fall into none of the three counters.
        For sMesI = 0 To 1
            For sDiaI = 1 To 31
                If iVetor(sMesI, sDiaI) = 0 Then
                    dTrab = dTrab + 1
                End If
                If iVetor(sMesI, sDiaI) = 2 Then
                    dFerias = dFerias + 1
                End If
                If iVetor(sMesI, sDiaI) = 3 Then
                    dAfast = dAfast + 1
                End If
            Next
        Next

        fPesqSituacao = 0

Fim:
        If Not (Rst Is Nothing) Then Rst.Close()
        Rst = Nothing
        Exit Function

TrataErros:
        iRet = oErr.CR_TrataErros(Err.Number, ErrorToString(), 0, "VT: Pesq. Situação")
        Select Case iRet
            Case 5 'Resume Next
                Resume Next
        End Select
        ' -1 tells cmdImprime_Click to stop the whole run.
        fPesqSituacao = -1
        Resume Fim
        Resume

Situacao:
        ' Situation code 3 is skipped as well as 1, so the value 3 below only comes from codes
        ' other than 1, 2 and 3.
        If Rst.Fields("sitCodSituacao").Value = 1 Or Rst.Fields("sitCodSituacao").Value = 3 Then
            'Em Ativo não contabiliza situação (O Hsis ao fechar situação de lotação coloca a situação Ativo)
            GoTo Sai
        End If

        Select Case sPer1
            Case 11
                sDiaI = DateAndTime.Day(pDataI)
                sDiaF = DateAndTime.Day(pDataF)
                sMesI = Month(pDataI)
                sMesF = Month(pDataF)
                sAnoI = Year(pDataI)
            Case 12
                sDiaI = DateAndTime.Day(pDataI)
                sDiaF = DateAndTime.Day(Rst.Fields("sitDataFim").Value)
                sMesI = Month(pDataI)
                sMesF = Month(Rst.Fields("sitDataFim").Value)
                sAnoI = Year(pDataI)
            Case 21
                sDiaI = DateAndTime.Day(Rst.Fields("sitDatainicio").Value)
                sDiaF = DateAndTime.Day(pDataF)
                sMesI = Month(Rst.Fields("sitDatainicio").Value)
                sMesF = Month(pDataF)
                sAnoI = Year(Rst.Fields("sitDatainicio").Value)
            Case 22
                sDiaI = DateAndTime.Day(Rst.Fields("sitDatainicio").Value)
                sDiaF = DateAndTime.Day(Rst.Fields("sitDataFim").Value)
                sMesI = Month(Rst.Fields("sitDatainicio").Value)
                sMesF = Month(Rst.Fields("sitDataFim").Value)
                sAnoI = Year(Rst.Fields("sitDatainicio").Value)
        End Select

        ' Code 2 marks days counted in dFerias; every other code still processed marks days
        ' counted in dAfast.
        If Rst.Fields("sitCodSituacao").Value = 2 Then
            sSitN = 2
        Else
            sSitN = 3
        End If

        ' Selects the iVetor row: 0 when the clipped range starts in the period's first month, 1
        ' when it starts in the next. Adding 12 handles a December-to-January period, where 1 - 12
        ' = -11 becomes 1.
        dMesesDif = sMesI - Month(pDataI)
        If dMesesDif < 0 Then
            dMesesDif = dMesesDif + 12
        End If

        ' A range crossing the month boundary fills row 0 up to the last day of its start month,
        ' then row 1 from day 1 to sDiaF.
        If sMesI <> sMesF Then
            For sDiaI = sDiaI To oLib.CR_fUltimoDiaMes(sMesI, sAnoI)
                If iVetor(0, sDiaI) = 0 Then
                    iVetor(0, sDiaI) = sSitN
                End If
            Next
            For sDiaI = 1 To sDiaF
                If iVetor(1, sDiaI) = 0 Then
                    iVetor(1, sDiaI) = sSitN
                End If
            Next
        Else
            For sDiaI = sDiaI To sDiaF
                If iVetor(dMesesDif, sDiaI) = 0 Then
                    iVetor(dMesesDif, sDiaI) = sSitN
                End If
            Next
        End If

Sai:
        ' Guards against reaching Sai without a pending return point, as in sCarregaFolhas.
        If vEstado.Count = 0 Then
            Err.Raise(3)
        End If
        Select Case vEstado.Pop()
            Case 1
                GoTo Proximo
        End Select
    End Function

    ''' <summary>
    ''' The combo text has the form code-description, and the code before the dash selects the
    ''' registration grouping. With no dash, Left raises an error that On Error Resume Next skips,
    ''' so sTipoPessoa keeps its previous value.
    ''' </summary>
    Private Sub cbTpPess_Click() Handles cbTpPess.Click
        Dim sStr As String = ""
        On Error Resume Next
        sStr = cbTpPess.Text
        Dim iPos1 As Short = InStr(sStr, "-")
        sTipoPessoa = Microsoft.VisualBasic.Left(sStr, iPos1 - 1)
        iPos1 = oFAD.CR_fGetAgrupMatricula(sTipoPessoa, sCodAgrupMatr)
    End Sub

    Private Sub cmdFolhas_Click() Handles cmdFolhas.Click
        sCarregaFolhas()
    End Sub

    ''' <summary>
    ''' Besides printing, this rebuilds all of the company's stored voucher rows before the report
    ''' is previewed.
    ''' </summary>
    Private Sub cmdImprime_Click() Handles cmdImprime.Click
        ' Nome: cmdImprime_Click
        ' Finalidade: Imprime Vale Transporte
        Dim iRet As Short, vRet As Double
        Dim vSQL As String = ""
        Dim cCont As Integer
        Dim sMes As Object
        Dim iLinhas, dRet, iTpFol, vrDiasVTrans As Short

        On Error GoTo Resume1

        ' The lotação range is only checked when the branch-plus-lotação filter, optOpc(2), is
        ' selected.
        If (Not optOpc(2).Value) Then
            GoTo VerPl
        End If
        ' An end without a start is rejected. A start alone is copied to the end, so the range
        ' covers a single lotação.
        If txNomeLotacao.Text = "" And txNomeLotacaoF.Text <> "" Then
            With oErr
                .CR_Msg(24, 64, "Crítica")
            End With
            cmdPlst(0).SetFocus()
            Exit Sub
        ElseIf txNomeLotacao.Text <> "" And txNomeLotacaoF.Text = "" Then
            txNomeLotacaoF.Text = txNomeLotacao.Text
        End If

VerPl:
        ' The provider range follows the same rule: an end alone is rejected and a start alone is
        ' copied to the end.
        If txPrestI.Text = "" And txPrestF.Text <> "" Then
            With oErr
                .CR_Msg(24, 64, "Crítica")
            End With
            cmdPlst(0).SetFocus()
            Exit Sub
        ElseIf txPrestI.Text <> "" And txPrestF.Text = "" Then
            txPrestF.Text = txPrestI.Text
        End If

        'Consiste Datas Periodo Aquisitivo
        If Not VB6Methods.IsDate6(txeDataInicio.Text) Then
            With oErr
                .CR_Msg(22, 64, "Crítica")
            End With
            txeDataInicio.SetFocus()
            Exit Sub
        ElseIf Not VB6Methods.IsDate6(txeDataFinal.Text) Then
            With oErr
                .CR_Msg(22, 64, "Crítica")
            End With
            txeDataFinal.SetFocus()
            Exit Sub
        End If
        If VB6VariantMethods.DateDiff6("d", txeDataInicio.Text, txeDataFinal.Text, FirstDayOfWeek.Sunday, FirstWeekOfYear.Jan1) < 0 Then
            With oErr
                .CR_Msg(238, 64, "Crítica")
            End With
            txeDataInicio.SetFocus()
            Exit Sub
        ElseIf Year(txeDataFinal.Text) = Year(txeDataInicio.Text) Then
            If Month(txeDataFinal.Text) <> Month(txeDataInicio.Text) Then
                sMes = VB6VariantMethods.DateAdd6("m", 1, txeDataInicio.Text)
                If Year(txeDataFinal.Text) <> Year(sMes) Or Month(txeDataFinal.Text) <> Month(sMes) Then
                    VB6Methods.MsgBox6("Período de apuraçao não pode envolver mais de dois meses!", MsgBoxStyle.Information, "Crítica")
                    txeDataFinal.SetFocus()
                    Exit Sub
                End If
            End If
        Else
            sMes = VB6VariantMethods.DateAdd6("m", 1, txeDataInicio.Text)
            If Year(txeDataFinal.Text) <> Year(sMes) Or Month(txeDataFinal.Text) <> Month(sMes) Then
                VB6Methods.MsgBox6("Período de apuraçao não pode envolver mais de dois meses!", MsgBoxStyle.Information, "Crítica")
                txeDataFinal.SetFocus()
                Exit Sub
            End If
        End If

        ' A complementary voucher, opTpVale(1), requires a line to have been picked.
        If (opTpVale(1).Value) AndAlso Trim(txLinhaCompl.Text) = "" Then
            With oErr
                .CR_Msg(24, 64, "Crítica")
            End With
            cmdPlst(4).SetFocus()
            Exit Sub
        End If

        ' Non-numeric text becomes 0, so the fixed-days criterion opCrtApur(1) then fails the zero
        ' check below.
        If Not VB6Methods.IsNumeric6(Trim(txNroDias.Text)) Then
            txNroDias.Text = 0
        End If
        If opCrtApur(1).Value AndAlso (txNroDias.Text = 0) Then
            With oErr
                .CR_Msg(24, 64, "Crítica")
            End With
            txNroDias.SetFocus()
            Exit Sub
        End If
        ' For the payroll criterion, a first pass counts the X marks so the arrays can be sized. A
        ' second pass copies each marked row into index 1 to the number of marks.
        If opCrtApur(3).Value Then
            iLinhas = grCot.Rows - 1
            dRet = 0
            For iRet = 1 To iLinhas
                grCot.Row = iRet
                grCot.Col = 2
                If grCot.Text = "X" Then
                    dRet = dRet + 1
                End If
            Next
            If dRet = 0 Then
                With oErr
                    .CR_Msg(267, 16, "Crítica")
                End With
                Exit Sub
            End If
            ReDim vtCodFolha(dRet)
            ReDim vtCompetFolha(dRet)
            ReDim vtDtInicVigencia(dRet)
            ReDim vtDtFimVigencia(dRet)
            ReDim vtTpFol(dRet)
            ReDim vtCaracFolha(dRet)
            ReDim vtFolhaAprop(dRet)
            dRet = 0
            For iRet = 1 To iLinhas
                grCot.Row = iRet
                grCot.Col = 2
                If grCot.Text = "X" Then
                    dRet = dRet + 1
                    grCot.Col = 0
                    ' Rebuilds the payroll code from its grid text by dropping the dot, so "12.03"
                    ' becomes "1203".
                    vtCodFolha(dRet) = Microsoft.VisualBasic.Left(grCot.Text, InStr(grCot.Text, ".") - 1) & Microsoft.VisualBasic.Right(grCot.Text, 2)
                    grCot.Col = 3
                    vtDtInicVigencia(dRet) = grCot.Text
                    grCot.Col = 4
                    vtDtFimVigencia(dRet) = grCot.Text
                    grCot.Col = 5
                    iTpFol = oModObj.CR_fGetTipoFolha(P_EmpTpFolha, Trim(vtCodFolha(dRet)))
                    vtTpFol(dRet) = iTpFol
                    vtCaracFolha(dRet) = C_CES.C_fCaracFolhaNum(grCot.Text, iTpFol)
                    grCot.Col = 6
                    ' Turns the yyyy/mm text back into yyyymm by joining the left four and right
                    ' two characters.
                    vtCompetFolha(dRet) = CStr(Microsoft.VisualBasic.Left(grCot.Text, 4) & Microsoft.VisualBasic.Right(grCot.Text, 2))
                    grCot.Col = 7
                    vtFolhaAprop(dRet) = Microsoft.VisualBasic.Left(grCot.Text, InStr(grCot.Text, ".") - 1) & Microsoft.VisualBasic.Right(grCot.Text, 2)

                    ' The payroll's vigência must overlap the period. It is rejected when the
                    ' period starts after the vigência ends or ends before it starts, and the run
                    ' stops before anything is changed.
                    If VB6Methods.Format6(txeDataInicio.Text, "yyyy/mm/dd", 0, 0) > VB6Methods.Format6(vtDtFimVigencia(dRet), "yyyy/mm/dd", 0, 0) Or VB6Methods.Format6(txeDataFinal.Text, "yyyy/mm/dd", 0, 0) < VB6Methods.Format6(vtDtInicVigencia(dRet), "yyyy/mm/dd", 0, 0) Then
                        VB6Methods.MsgBox6("O período de apuração difere das datas de vigência da folha!!", MsgBoxStyle.Information, "Crítica  Folha: " & vtCodFolha(dRet))
                        Exit Sub
                    End If
                End If
            Next
            ' fGetVlrGfipFicha needs the rubric linked to "DiasVTrans"; without it the run ends.
            If Not oModObj.CR_f77GetRubVinculo("DiasVTrans", vrDiasVTrans) Then
                GoTo Proximo
            End If
        End If

        Me.MousePointer = 11

        vT.dtInicio = txeDataInicio.Text
        vT.dtFim = txeDataFinal.Text
        vT.TpVale = opTpVale(0).Value
        vT.LinCompl = vrLinhaCompl

        ' A -1 result aborts the run before the stored rows are cleared.
        If CR_fTratPassAtu() = -1 Then
            GoTo Proximo
        End If

        ' Deletes the company's stored voucher rows before they are regenerated. A true Retorno
        ' aborts the run.
        oVlTrIn.CodEmpresa = HSIS.CodEmpresa
        oVlTrIn.Exclui()

        If oVlTrIn.Retorno Then
            GoTo Proximo
        End If

        vSQL = "SELECT * FROM MATRICULA_EXTERNA, LINHA_INDIV_DATA, LINHA,"
        vSQL = vSQL & " LINHA_PRECO_ATUAL, PESSOA_FIS_FUNC, PESSOA_FUNC,"
        vSQL = vSQL & " PESSOA_PESS, TIPO_PESSOA"
        vSQL = vSQL & " WHERE MATRICULA_EXTERNA.mteCodPessoa = LINHA_INDIV_DATA.lidCodPessoa"
        vSQL = vSQL & " AND LINHA_INDIV_DATA.lidCodLinha = LINHA.linCodLinha"
        vSQL = vSQL & " AND LINHA_INDIV_DATA.lidCodLinha = LINHA_PRECO_ATUAL.lpaCodLinha"
        vSQL = vSQL & " AND MATRICULA_EXTERNA.mteCodPessoa = PESSOA_FIS_FUNC.pffCodPessoa"
        vSQL = vSQL & " AND MATRICULA_EXTERNA.mteCodPessoa = PESSOA_FUNC.pfuCodPessoa"
        vSQL = vSQL & " AND PESSOA_FIS_FUNC.pffCodPessoa = PESSOA_PESS.pesCodPessoa"
        vSQL = vSQL & " AND PESSOA_PESS.pesTipoPessoa = TIPO_PESSOA.tppCodTipoPessoa"
        vSQL = vSQL & " AND LINHA_PRECO_ATUAL.lpaCodEmpresa='" & Replace(HSIS.CodEmpresa, "'", "''") & "'"
        vSQL = vSQL & " AND MATRICULA_EXTERNA.mteCodEmpresa = '" & Replace(HSIS.CodEmpresa, "'", "''") & "' and MATRICULA_EXTERNA.mteCandidato = 0"

        ' With chkTpPessoa unchecked, only registrations of the grouping chosen through cbTpPess
        ' are included.
        If chkTpPessoa.Value = 0 Then
            vSQL = vSQL & " AND MATRICULA_EXTERNA.mteCodAgrupMatr = '" & Replace(sCodAgrupMatr, "'", "''") & "'"
        End If

        ' optOpc(1) filters by branch, optOpc(2) by branch and lotação range, and optOpc(0) adds
        ' no filter.
        If optOpc(1).Value Then
            vSQL = vSQL & " AND MATRICULA_EXTERNA.mteNroFilial = " & CStr(cbFilial.ItemData(cbFilial.ListIndex))
        ElseIf optOpc(2).Value Then
            vSQL = vSQL & " AND MATRICULA_EXTERNA.mteNroFilial = " & CStr(cbFilial.ItemData(cbFilial.ListIndex))
            vSQL = vSQL & " AND PESSOA_FUNC.pfuCodLotacao >= '" & Replace(txNomeLotacao.Text, "'", "''") & "'"
            vSQL = vSQL & " AND PESSOA_FUNC.pfuCodLotacao <= '" & Replace(txNomeLotacaoF.Text, "'", "''") & "'"
        End If
        If txPrestI.Text <> "" Then
            vSQL = vSQL & " AND LINHA.linCodPrestador >='" & Replace(txPrestI.Text, "'", "''") & "'"
            vSQL = vSQL & " AND LINHA.linCodPrestador <='" & Replace(txPrestF.Text, "'", "''") & "'"
        End If
        If (opTpVale(1).Value) Then
            vSQL = vSQL & " AND LINHA.linCodLinha = '" & Replace(vrLinhaCompl, "'", "''") & "'"
        End If

        vSQL = vSQL & " AND mteUltSituacao <> '3'"
        ' Ordering by person keeps a person's lines adjacent, which the cCont check below relies
        ' on to compute the day map once per person.
        vSQL = vSQL & " ORDER BY mteCodPessoa ASC"
        dset = HSIS.BDConexao.Execute(vSQL)

        'GRAVA PASSAGENS INDIVIDUAIS
        cCont = 0
        While Not dset.EOF
            ' People whose contract starts after the period end get no voucher at all.
            If VB6Methods.Format6(dset.Fields("pfuDtInicioContrato").Value, "yyyy/mm/dd", 0, 0) <= VB6Methods.Format6(txeDataFinal.Text, "yyyy/mm/dd", 0, 0) Then
                ' Only person types with tppPesFisCadastro = 1 get a day map. For the others, the
                ' fixed-days criterion sets dTrab to 99 so its nonzero test passes; otherwise both
                ' counters are zeroed, and the worked-days and schedule criteria then skip them.
                If dset.Fields("tppPesFisCadastro").Value = 1 Then
                    ' cCont is the last person processed. Further lines of the same person reuse
                    ' the counters left from that person's first line.
                    If dset.Fields("mteCodPessoa").Value <> cCont Then
                        If fPesqSituacao(dset.Fields("mteCodPessoa").Value, dset.Fields("pffCodHorario").Value) = -1 Then
                            GoTo Proximo
                        End If
                        cCont = dset.Fields("mteCodPessoa").Value
					End If
				Else
                    If opCrtApur(1).Value Then
                        'Seta Dias Trabalhados
                        dTrab = 99 'Para não Entrar o Teste Abaixo
                    Else
                        dTrab = 0
                        dFerias = 0
                    End If
                End If
                ' With a competence set, reserve "F" lines are kept only from the period start
                ' onward, and reserve "I" lines are dropped when their competence falls after the
                ' period end. Lines with no competence, or with other reserve values, go on to be
                ' saved.
                If Not IsDBNull(dset.Fields("lidDataCompet").Value) Then
                    If Trim(dset.Fields("lidReserva").Value) = "F" Then
                        If VB6Methods.Format6(dset.Fields("lidDataCompet").Value, "yyyy/mm/dd", 0, 0) >= VB6Methods.Format6(txeDataInicio.Text, "yyyy/mm/dd", 0, 0) Then
                            GoTo SetaExclusive
                        Else
                            GoTo Tratamento
                        End If
                    Else
                        If Trim(dset.Fields("lidReserva").Value) = "I" Then
                            If VB6Methods.Format6(dset.Fields("lidDataCompet").Value, "yyyy/mm/dd", 0, 0) > VB6Methods.Format6(txeDataFinal.Text, "yyyy/mm/dd", 0, 0) Then
                                GoTo Tratamento
                            End If
                        End If
                    End If
                End If
SetaExclusive:
                oVlTrIn.CodEmpresa = HSIS.CodEmpresa
                oVlTrIn.CodPessoa = dset.Fields("mteCodPessoa").Value
                oVlTrIn.CodLinha = dset.Fields("linCodLinha").Value
                ' A person's own pffDiasVlTransp overrides the chosen criterion unless chkSetIndiv
                ' is checked. For example, 2 passages a day times 22 days gives 44 vouchers, whose
                ' value is 44 times the passage price.
                If Not IsDBNull(dset.Fields("pffDiasVlTransp").Value) AndAlso chkSetIndiv.Value = 0 Then
                    oVlTrIn.QtdeVales = dset.Fields("lidNroPassagDia").Value * dset.Fields("pffDiasVlTransp").Value
                    oVlTrIn.ValorVales = dset.Fields("lidNroPassagDia").Value * dset.Fields("pffDiasVlTransp").Value * oLib.CR_fFormataValor(dset.Fields("lpaValorPassagem").Value)
                Else
                    If opCrtApur(0).Value Then
                        ' With proportional vacation unchecked, vacation days count as worked
                        ' days, once per person: dFerias is spent on the person's first line.
                        If chkFerias.Value = 0 Then
                            dTrab = dTrab + dFerias
                            dFerias = 0
                        End If
                        ' Any nonzero day count counts as true; zero skips the line without saving
                        ' it.
                        If dTrab Then
                            oVlTrIn.QtdeVales = dset.Fields("lidNroPassagDia").Value * dTrab
                            oVlTrIn.ValorVales = dset.Fields("lidNroPassagDia").Value * dTrab * oLib.CR_fFormataValor(dset.Fields("lpaValorPassagem").Value)
                        Else
                            GoTo Tratamento
                        End If
                    ElseIf opCrtApur(1).Value Then
                        dTrab = dTrab + dFerias
                        If dTrab Then
                            ' Uses the typed day count instead of the person's own count, so 2
                            ' passages and 20 days give 40 vouchers.
                            oVlTrIn.QtdeVales = dset.Fields("lidNroPassagDia").Value * Val(txNroDias.Text)
                            oVlTrIn.ValorVales = dset.Fields("lidNroPassagDia").Value * Val(txNroDias.Text) * oLib.CR_fFormataValor(dset.Fields("lpaValorPassagem").Value)
                        Else
                            GoTo Tratamento
                        End If
                    ElseIf opCrtApur(2).Value Then
                        dTrab = dTrab + dFerias
                        If dTrab Then
                            ' The schedule is looked up again for every line, and vlTranspHor is
                            ' read immediately afterwards.
                            If fBuscaDiasVTHor(dset.Fields("pffCodHorario").Value) = -1 Then
                                GoTo Proximo
                            End If
                            oVlTrIn.QtdeVales = dset.Fields("lidNroPassagDia").Value * vlTranspHor
                            oVlTrIn.ValorVales = dset.Fields("lidNroPassagDia").Value * vlTranspHor * oLib.CR_fFormataValor(dset.Fields("lpaValorPassagem").Value)
                        Else
                            GoTo Tratamento
                        End If
                    Else
                        ' The remaining criterion uses the summed payroll reference of the
                        ' DiasVTrans rubric as the day count. A lookup failure skips the line.
                        If Not fGetVlrGfipFicha(dset.Fields("mteCodPessoa").Value, vrDiasVTrans, vRet) Then
                            GoTo Tratamento
                        End If
                        oVlTrIn.QtdeVales = dset.Fields("lidNroPassagDia").Value * vRet
                        oVlTrIn.ValorVales = dset.Fields("lidNroPassagDia").Value * vRet * oLib.CR_fFormataValor(dset.Fields("lpaValorPassagem").Value)

                    End If

                End If
                ' Only lines that reach this point are stored for the report.
                oVlTrIn.Salva()
            End If
Tratamento:
            dset.MoveNext()
        End While

        'IMPRESSAO.
        VB6Methods.DoEvents6()

        CR_s77SetRPreviewDim(Report1, Me.Caption)
        'Fixar CRConexao
        With Report1
            .LogOnServer(CR_oRegConexao.FonteDados, CR_oRegConexao.UserID, CR_oRegConexao.UserPWD)
            ' Limits the report to this company's voucher rows, with lotação belonging to the
            ' lotação company or blank.
            .SelectionFormula = "{VALE_TRANSP_INDIV.VTICODEMPRESA} = '" & HSIS.CodEmpresa & "'" & " AND {LOTACAO.lotCodEmpresa} in ['" & P_EmpLotac & "', '']"
            .SetFormula("NomEmpr= '" & Replace(HSIS.NomeEmpresa, "'", "''") & "'", 0)
            .SetFormula("Periodo1= '" & txeDataInicio.Text & "'", 1)
            .SetFormula("Periodo2= '" & txeDataFinal.Text & "'", 2)
            .SetFormula("ComplNormal= '" & If(opTpVale(0).Value, "Normal", "Complementar") & "'", 3)
            If txPrestI.Text <> "" Then
                .SetFormula("Selecao= 'Prestador Inicial: " & txPrestI.Text & "   Final: " & txPrestF.Text & "'", 4)
            Else
                .SetFormula("", 4)
            End If
            ' opRes picks one of two report files, whose names are built by
            ' CR_f76MontaNomeExterno.
            If opRes(0).Value Then
                .ReportFileName = CR_f76MontaNomeExterno("rbutvf", False, 0)
            Else
                .ReportFileName = CR_f76MontaNomeExterno("rbutvl", False, 0)
            End If
            VB6Methods.DoEvents6()
            ' Action(1) previews the report. A false result reports the report manager's own error
            ' code and message.
            If Not .Action(1) Then ' Previsualiza
                iRet = oErr.CR_ExibeErros(.CodErro, .MsgErro, 16, "Impressão", 0)
            End If
        End With

' Common exit for normal end, aborts and errors: it restores the mouse pointer.
Proximo:
        Me.MousePointer = 0
        Exit Sub

Resume1:
        iRet = oErr.CR_ExibeErros(Err.Number, Err.Description, 16, "Impressão", 0)
        Resume Proximo

    End Sub
	
	''' <summary>
	''' Configures the shared picklist for the clicked button. Buttons 0 and 1 pick the provider
	''' range, 2 and 3 the lotação range, and 4 the complementary line. Indice is echoed back in
	''' PL1_Change to route the result, and the pointer set here is reset there or in PL1_TrapError.
	''' </summary>
	Private Sub cmdPlst_Click(ByRef Index As Short)
		Me.MousePointer = 11
		
		PL1.DBClasse = HSIS.BDClasse
		PL1.DBConexao = HSIS.BDConexao
		PL1.Tipo = 0
		PL1.Indice = Index
		
		Select Case Index
			Case 0, 1
				PL1.Tipo = 0
				PL1.Titulo = "Prestadores de Benefícios"
				PL1.Campo1 = "prsCodPrestador"
				PL1.Campo2 = "prsRazaoSocial"
                PL1.Sql = "PRESTADOR_BENEFICIO WHERE prsCodEmpresa='" & Replace(P_EmpPrest, "'", "''") & "' AND (prsHabilitado Is Null OR prsHabilitado = 0)"
				PL1.SqlOrdCod = "ORDER BY prsCodPrestador ASC"
				PL1.SqlOrdAlfa = "ORDER BY prsRazaoSocial ASC"
			Case 2, 3
				PL1.Tipo = 0
				PL1.Titulo = "Lotação"
				PL1.Campo1 = "lotCodLotacao"
				PL1.Campo2 = "lotDenominacao"
                PL1.Sql = "LOTACAO WHERE lotCodEmpresa='" & Replace(P_EmpLotac, "'", "''") & "' AND lotHabilitado=0"
				PL1.SqlOrdCod = "ORDER BY lotCodLotacao ASC"
				PL1.SqlOrdAlfa = "ORDER BY lotDenominacao ASC"
			Case 4
				PL1.Tipo = 0
				PL1.Titulo = "Linhas de Vale Transporte"
				PL1.Campo1 = "linCodLinha"
				PL1.Campo2 = "linDenominacao"
                PL1.Sql = "LINHA WHERE linTipoPassagem='3'"
				PL1.SqlOrdCod = "ORDER BY linCodLinha ASC"
		End Select
		PL1.Ativa()
	End Sub

    ''' <summary>
    ''' Only the SAI and IMPRIME keys do anything; the other keys fall through to the pointer reset.
    ''' </summary>
    Private Sub CRTBAR1_Clicado(ByVal Button As Object) Handles CRTBAR1.Clicado
        Dim vButton As Object
        On Error GoTo Resume1

        vButton = Button.Key
        If vButton = "SAI" Then
            VB6Methods.Unload6(Me)
            Exit Sub

        ElseIf vButton = "INCLUI" Then

        ElseIf vButton = "EDITA" Then

        ElseIf vButton = "EXCLUI" Then

        ElseIf vButton = "SALVA" Then

        ElseIf vButton = "CANCELA" Then

        ElseIf vButton = "IMPRIME" Then
            cmdImprime_Click()
        End If
Proximo:
        Me.MousePointer = 0
        Exit Sub
Resume1:
        Dim iRet As Short = oErr.CR_ExibeErros(Err.Number, Err.Description, 16, "Operação", 0)
        Resume Proximo

    End Sub
	
	
	''' <summary>
	''' Sets up the form: connections for oVlTrIn, branch and person-type combos, grid layout, the
	''' normal voucher and branch filter as defaults, and the report previewer. It increments
	''' I_ProcGeracaoAtivo, which Form_Unload decrements.
	''' </summary>
	Private Sub Form_Load() Handles MyBase.Load
		
		Call CR77Lib.setaHelpContextID(Me)
		
        Me.Icon = CR77LibView.FMDI.Icon

        CRTBAR1.CR_MostraTitulo(HSIS.MostraTituloTBar)
        CRTBAR1.CR_SetBarra("0000001")

        oVlTrIn.BD = HSIS.BDConexao
        oVlTrIn.TipoBanco = HSIS.BDClasse

        Me.Left = 100
        Me.Top = 100

        Call oModObj.CR_sCarregaFiliais(cbFilial, 2)
        Call oModObj.CR_sCarregaTpPess(cbTpPess, 2)

        grCot.Cols = 8
        ' The row count fills the grid's visible height at one row per 230 units.
        grCot.Rows = grCot.Height / 230
        grCot.FixedAlignment(0) = 2
        grCot.FixedAlignment(1) = 2
        grCot.FixedAlignment(2) = 2
        grCot.FixedAlignment(3) = 2
        grCot.FixedAlignment(4) = 2
        grCot.FixedAlignment(5) = 2
        grCot.FixedAlignment(6) = 2
        grCot.FixedAlignment(7) = 2
        grCot.ColWidth(0) = 650
        grCot.ColWidth(1) = 2900
        grCot.ColWidth(2) = 375
        grCot.ColWidth(3) = 1120
        grCot.ColWidth(4) = 1120
        grCot.ColWidth(5) = 750
        grCot.ColWidth(6) = 850
        grCot.ColWidth(7) = 850

        sMontaCabec()

        opTpVale(0).Value = True
        optOpc(1).Value = True
        ' Replaces the instance created at declaration before the preview size is applied.
        Report1 = New CRRelMgr80.CRGerenciadorRelatorios
        CR_s77SetRPreviewDim(Report1, Me.Caption)
        I_ProcGeracaoAtivo = I_ProcGeracaoAtivo + 1

    End Sub

    Private Sub Form_Unload(ByRef Cancel As Short) Handles MyBase.Unload
        On Error Resume Next
        Me.MousePointer = 11

        Call VB6ArrayMethods.ClearArray6(iVetor)

        Me.MousePointer = 0
        I_ProcGeracaoAtivo = I_ProcGeracaoAtivo - 1
    End Sub

    ''' <summary>
    ''' Dropping onto the frame reloads the payroll list, the same as cmdFolhas.
    ''' </summary>
    Private Sub Frame1_DragDrop(ByRef Source As System.Windows.Forms.Control, ByRef X As Single, ByRef Y As Single) Handles Frame1.DragDrop
        sCarregaFolhas()
    End Sub

    ''' <summary>
    ''' Toggles the X in column 2 of the clicked row. Rows with no payroll code in column 0 cannot
    ''' be marked, so empty rows never reach cmdImprime_Click.
    ''' </summary>
    Private Sub grCot_Click() Handles grCot.Click
        Dim LastCol As Short, LastRow As Short
        LastRow = grCot.Row
        LastCol = grCot.Col

        grCot.Col = 0
        If Trim(grCot.Text) <> "" Then
            grCot.Col = 2
            If Trim(grCot.Text) <> "" Then
                grCot.Text = ""
            Else
                grCot.CellFontBold = True
                grCot.CellForeColor = VB6Support.FromOleColor6(QBColor(12))
                grCot.Text = "X"
            End If
        End If
    End Sub

    ''' <summary>
    ''' Index 0 (worked days) disables the day count and shows vacation proration checked. Every
    ''' other index enables the day box and hides the checkbox with value 0. Only index 3 loads and
    ''' enables the payroll list; the rest clear it.
    ''' </summary>
    Private Sub opCrtApur_Click(ByRef Index As Short)
        If Index = 0 Then
            txNroDias.Text = ""
            txNroDias.Enabled = False
            chkFerias.Visible = True
            chkFerias.Value = 1
        Else
            txNroDias.Enabled = True
            chkFerias.Value = 0
            chkFerias.Visible = False
        End If
        If Index = 3 Then
            sCarregaFolhas()
            cmdFolhas.Enabled = True
        Else
            grCot.Clear()
            sMontaCabec()
            cmdFolhas.Enabled = False
            frFolhaBenef.Enabled = False
        End If
    End Sub

    ''' <summary>
    ''' Only the complementary type, index 1, enables the line picker. Choosing normal clears the
    ''' displayed line name.
    ''' </summary>
    Private Sub opTpVale_Click(ByRef Index As Short)
        If Index = 1 Then
            cmdPlst(4).Enabled = True
        Else
            cmdPlst(4).Enabled = False
            txLinhaCompl.Text = ""
        End If
    End Sub

	
    ''' <summary>
    ''' A false Status means the picklist was cancelled, which clears the matching range field;
    ''' index 4 has no field to clear. On success Retorno1 is the code, and for index 4 Retorno2
    ''' fills the displayed description.
    ''' </summary>
    Private Sub PL1_Change(ByVal Indice As Short, ByVal Status As Boolean) Handles PL1.Change

        If Not Status Then
            Select Case Indice
                Case 0
                    txPrestI.Text = ""
                Case 1
                    txPrestF.Text = ""
                Case 2
                    txNomeLotacao.Text = ""
                Case 3
                    txNomeLotacaoF.Text = ""
            End Select
            Me.MousePointer = 0
            Exit Sub
        End If

        Select Case Indice
            Case 0
                txPrestI.Text = PL1.Retorno1
            Case 1
                txPrestF.Text = PL1.Retorno1
            Case 2
                txNomeLotacao.Text = PL1.Retorno1
            Case 3
                txNomeLotacaoF.Text = PL1.Retorno1
            Case 4
                vrLinhaCompl = PL1.Retorno1
                txLinhaCompl.Text = PL1.Retorno2
        End Select
        Me.MousePointer = 0

    End Sub

    ''' <summary>
    ''' Picklist errors are reported and the pointer set in cmdPlst_Click is reset.
    ''' </summary>
    Private Sub PL1_TrapError(ByVal Tipo As Short, ByVal CodErro As Integer, ByVal Descricao As String, ByVal OndeOcorreu As String) Handles PL1.TrapError
        Dim iRetorno As Short
        iRetorno = oErr.CR_TrataErros(CodErro, Descricao, 16, "Picklist")
        Me.MousePointer = 0
    End Sub

    ''' <summary>
    ''' The dd/mm/yyyy entry mask is only applied once the field gets focus.
    ''' </summary>
    Private Sub txeDataFinal_GotFocus() Handles txeDataFinal.GotFocus
        txeDataFinal.Mask = "##/##/####"
    End Sub

	
    Private Sub txeDataInicio_GotFocus() Handles txeDataInicio.GotFocus
        txeDataInicio.Mask = "##/##/####"
    End Sub
End Class
