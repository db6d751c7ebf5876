' Collects print filters on a form and turns them into record selection formulas for either a
' salary-history or a gratification-history report, then runs the report through Report1. The
' picklist buttons go through cmdPlst_Click, and the results come back in PL1_Change, which stores
' the chosen group codes and lotação code in form fields. The toolbar's print key calls sImprime,
' which validates the date range, reads the edition masks and builds the main formula. For the
' detailed salary layout it also registers the subreports before printing. Form_Load reads
' C_CES.P_hslTabAtiva, the current filial and person, and the restriction setting, then disables
' options that cannot apply, so sImprime relies on those controls already being consistent.
Option Strict Off
Option Explicit On

Imports VB = Microsoft.VisualBasic
Imports VBRUN = VBLibrary.VBRUN
Imports System.Math
Imports VBLibrary
Imports CRCalUnv80.clsCalcUniversal
Partial Friend Class f77HistoricoSalImprime
    Inherits VBLibrary.VB6Form
    ''' <summary>
    ''' Edition formats filled by CR_fGetMascEdicao inside sImprime, one pair each for CGC, CEI, PIS
    ''' and CPF; sImprime turns each format into a printable pattern for the report.
    ''' </summary>
    Dim CgcFormat As String = ""
    Dim CgcMask As String = ""
    Dim CEIFormat As String = ""
    Dim CeiMask As String = ""
    Dim NroPismask As String = ""
    Dim NroPisFormat As String = ""
    Dim CPFFormat As String = ""
    Dim CpfMask As String = ""

    ''' <summary>
    ''' Reused for every print; sImprime clears its subreports at the start of each run, so earlier
    ''' registrations do not pile up.
    ''' </summary>
    Dim Report1 As New CRRelMgr80.CRGerenciadorRelatorios
    ''' <summary>
    ''' Group codes picked through the picklist: index 0 fills the main group and indexes 1 to 3
    ''' fill the additional groups. A value of 0 means none was picked, which sImprime turns into an
    ''' IdRelAdc flag of 0 and a GRRCODGRUPO = 0 subreport filter.
    ''' </summary>
    Dim wgCodGrupo As Short
    Dim wgCodGrupoAdc1 As Short
    Dim wgCodGrupoAdc2 As Short
    Dim wgCodGrupoAdc3 As Short
    ''' <summary>
    ''' Lotação code from picklist index 4, used in the formula only when optOpc(4) is selected;
    ''' PL1_Change clears it when access to that lotação is denied.
    ''' </summary>
    Dim sLotac As String = ""

    ''' <summary>
    ''' Motive codes of the selected salary-change list items, stored from index 1; slot 0 is never
    ''' filled, so UBound6 &gt; 0 means at least one item was selected.
    ''' </summary>
    Private vtCodAltSalar() As Object
    ''' <summary>
    ''' True when CR_fGetOpcaoModulo(3, 9) answers anything other than empty or "0"; it chooses the
    ''' rafaacDtOrig layout over rafaac.
    ''' </summary>
    Private IdDataAltOriginal As Boolean

    Public optOpc As VBLibrary.VB6ControlArray(Of VBLibrary.VB6OptionButton)
    Public cmdPLst As VBLibrary.VB6ControlArray(Of VBLibrary.VB6CommandButton)
    Public opRel As VBLibrary.VB6ControlArray(Of VBLibrary.VB6OptionButton)

    <System.Diagnostics.DebuggerNonUserCode()> _
    Public Sub New()
        InitializeComponents()
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub InitializeComponents()
        Me.ObjectIsInitializing = True
        InitializeComponent()
        optOpc = New VBLibrary.VB6ControlArray(Of VBLibrary.VB6OptionButton)(New VBLibrary.VB6OptionButton() {optOpc_000, optOpc_001, optOpc_002, optOpc_003, optOpc_004})
        cmdPLst = New VBLibrary.VB6ControlArray(Of VBLibrary.VB6CommandButton)(New VBLibrary.VB6CommandButton() {cmdPLst_004, cmdPLst_003, cmdPLst_002, cmdPLst_001, cmdPLst_000})
        opRel = New VBLibrary.VB6ControlArray(Of VBLibrary.VB6OptionButton)(New VBLibrary.VB6OptionButton() {opRel_001, opRel_000})
        Me.ObjectIsInitializing = False
    End Sub

    ''' <summary>
    ''' There are three print paths. Gratification mode (P_hslTabAtiva not 0) prints rahsgr with the
    ''' main formula only. Salary mode with opRel(0) prints rahssl with break flags. Salary mode
    ''' with opRel(1) prints rafaac or rafaacDtOrig with the masks, the IdRelAdc flags and four to
    ''' seven subreports, depending on whether a start date was given.
    ''' </summary>
    Private Sub sImprime()
        ' Any runtime error goes to TrataErro, which shows it and resumes at EndImpresstudo so the
        ' pointer is restored.
        On Error GoTo TrataErro

        Dim Formula As String
        Dim Formula1 As String
        Dim Indice As Short
        Dim FilialString As String = ""
        Dim CEIString As String = ""
        Dim PISString As String = ""
        Dim CPFString As String = ""
        Dim Percent As String
        Dim nPosTmp As Short
        Dim SubRel As CRRelMgr80.CRSubRelatorio
        Dim Formulas As Collection
        Dim Formula77 As CRRelMgr80.CRObjeto
        Dim ValorDeData As Object
        Dim ValorAteData As Object
        Dim nContr As Short
        Dim sMask As String

        ' The motive list is only read in salary mode, and vtCodAltSalar is only used under the
        ' same condition further down.
        If C_CES.P_hslTabAtiva = 0 Then
            'tratar 1 valor ou mais que um
            ReDim vtCodAltSalar(0)
            nContr = 0
            For Indice = 0 To lstAltSalarial.ListCount - 1
                If lstAltSalarial.Selected(Indice) Then
                    nContr = nContr + 1
                    ' ReDim Preserve grows the array by one slot per selected item and keeps the
                    ' codes already stored.
                    ReDim Preserve vtCodAltSalar(nContr)
                    nPosTmp = InStr(lstAltSalarial.List(Indice), "-", CompareMethod.Binary)
                    ' The code is the text before the dash, minus one more character for the space
                    ' before it: for an item "12 - Abc", InStr returns 4 and Mid(…, 1, 2) gives
                    ' "12".
                    vtCodAltSalar(nContr) = Mid(lstAltSalarial.List(Indice), 1, nPosTmp - 2)
                End If
            Next Indice
        End If

        ValorDeData = ""
        ValorAteData = ""

        ' Checks run in order: a filled start date must be valid, an end date needs a start date,
        ' a filled end date must be valid, and the end may not come before the start. Each failure
        ' shows a message, focuses the field and exits before the hourglass is set, so nothing
        ' needs restoring.
        If CR77Lib.oModObj.GetTextBoxValue(txeDtDoc) <> "" Then
            If Not IsDate6(txeDtDoc.FormattedText) Then
                nContr = CR77Lib.oErr.CR_Msg(22, 64, "Crítica")
                txeDtDoc.SetFocus()
                Exit Sub
            End If
        End If

        If CR77Lib.oModObj.GetTextBoxValue(txeDtDoc) = "" Then
            If CR77Lib.oModObj.GetTextBoxValue(txeDtDocF) <> "" Then
                nContr = CR77Lib.oErr.CR_Msg(22, 64, "Crítica")
                txeDtDoc.SetFocus()
                Exit Sub
            End If
        End If

        If CR77Lib.oModObj.GetTextBoxValue(txeDtDocF) <> "" Then
            If Not IsDate6(txeDtDocF.FormattedText) Then
                nContr = CR77Lib.oErr.CR_Msg(22, 64, "Crítica")
                txeDtDocF.SetFocus()
                Exit Sub
            End If
        End If

        If IsDate6(txeDtDoc.FormattedText) And IsDate6(txeDtDocF.FormattedText) Then
            ' Only compared when both texts parse as dates; a negative day difference means the
            ' end date comes first.
            If DateDiff6("d", txeDtDoc.FormattedText, txeDtDocF.FormattedText) < 0 Then
                nContr = CR77Lib.oErr.CR_Msg(238, 16, "Crítica")
                txeDtDoc.SetFocus()
                Exit Sub
            End If
        End If

        ' From here on, ValorDeData and ValorAteData hold the formatted text or "", and every
        ' later date filter tests them for "" instead of reading the boxes again.
        If CR77Lib.oModObj.GetTextBoxValue(txeDtDoc) <> "" Then
            ValorDeData = txeDtDoc.FormattedText
        End If

        If CR77Lib.oModObj.GetTextBoxValue(txeDtDocF) <> "" Then
            ValorAteData = txeDtDocF.FormattedText
        End If

        If opRel(1).Value = True Then
            ' The detailed layout needs a main group; without its name the message is shown and
            ' focus goes to cmdPLst(0), the main group picker.
            If Trim(txDenomGrupo.Text) = "" Then
                nContr = CR77Lib.oErr.CR_Msg(24, 16, "Crítica")
                cmdPLst(0).SetFocus()
                Exit Sub
            End If
        End If

        MousePointer = VBRUN.MousePointerConstants.vbHourglass

        '-->Busca Mascaras para esta empresa--CGCs, CEI, PIS e CPF
        If CR77Lib.oModObj.CR_fGetMascEdicao(4, "global", CgcMask, CgcFormat) > 0 Then
            ' A positive return is treated as failure: the matching message is shown and control
            ' skips to EndImpresstudo to restore the pointer.
            nContr = CR77Lib.oErr.CR_Msg(30, 16, "Crítica")
            GoTo EndImpresstudo
        End If

        If CR77Lib.oModObj.CR_fGetMascEdicao(5, "global", CeiMask, CEIFormat) > 0 Then
            nContr = CR77Lib.oErr.CR_Msg(31, 16, "Crítica")
            GoTo EndImpresstudo
        End If

        If CR77Lib.oModObj.CR_fGetMascEdicao(14, "global", NroPismask, NroPisFormat) > 0 Then
            nContr = CR77Lib.oErr.CR_Msg(34, 16, "Crítica")
            GoTo EndImpresstudo
        End If

        If CR77Lib.oModObj.CR_fGetMascEdicao(6, "global", CpfMask, CPFFormat) > 0 Then
            nContr = CR77Lib.oErr.CR_Msg(32, 16, "Crítica")
            GoTo EndImpresstudo
        End If


        ' Turns the edition format into the pattern the report prints: each "@" becomes "X", a "\"
        ' is dropped so the character after it is copied literally, other characters are copied,
        ' and a space ends the scan, which reads at most 30 characters. For "@@.@@@/@@@@" the
        ' result is "XX.XXX/XXXX"; past the end of the format, Mid returns "" and nothing is
        ' added.
        For Indice = 1 To 30
            Percent = Mid(CgcFormat, Indice, 1)
            If Percent = " " Then
                Exit For
            ElseIf Percent = "@" Then
                FilialString = FilialString & "X"
            ElseIf Percent = "\" Then
                FilialString = FilialString
            Else
                FilialString = FilialString & Mid(CgcFormat, Indice, 1)
            End If
        Next Indice

        ' Same conversion, applied to the CEI format.
        For Indice = 1 To 30

            sMask = Mid(CEIFormat, Indice, 1)
            If sMask = " " Then
                Exit For
            ElseIf sMask = "@" Then
                CEIString = CEIString & "X"
            ElseIf sMask = "\" Then
                CEIString = CEIString
            Else

                CEIString = CEIString & Mid(CEIFormat, Indice, 1)

            End If
        Next Indice

        ' Same conversion, applied to the PIS format.
        For Indice = 1 To 30
            sMask = Mid(NroPisFormat, Indice, 1)
            If sMask = " " Then
                Exit For
            ElseIf sMask = "@" Then
                PISString = PISString & "X"
            ElseIf sMask = "\" Then
                PISString = PISString
            Else

                PISString = PISString & Mid(NroPisFormat, Indice, 1)

            End If
        Next Indice

        ' Same conversion, applied to the CPF format.
        For Indice = 1 To 30
            sMask = Mid(CPFFormat, Indice, 1)
            If sMask = " " Then
                Exit For
            ElseIf sMask = "@" Then
                CPFString = CPFString & "X"
            ElseIf sMask = "\" Then
                CPFString = CPFString
            Else
                CPFString = CPFString & Mid(CPFFormat, Indice, 1)
            End If
        Next Indice

        CR77LibRelats.CR_s77SetRPreviewDim(Report1, "Histórico Salarial")
        Report1.SubreportToChange = ""

        '----------Rels Principais-----------------------------------------------------------
        Report1.ClearSubRelatorios()
        Report1.LogOnServer(CR77Lib.CR_oRegConexao.FonteDados, CR77Lib.CR_oRegConexao.UserID, CR77Lib.CR_oRegConexao.UserPWD)
        Formula = ""
        ' optOpc(3) drops the company condition so that every company is read; Form_Load disables
        ' that option when CR_Restricao is not 0.
        If optOpc(3).Value = False Then
            Formula = "{MATRICULA_EXTERNA.mteCodEmpresa} = '" & CR77LibLogin.HSIS.CodEmpresa & "' AND "
        End If

        ' Always limited to the current matrícula grouping and to rows with mteCandidato = 0.
        Formula = Formula & "{MATRICULA_EXTERNA.mteCodAgrupMatr} = '" & C_CES.P_hslCodAgrupMatr & "' and {MATRICULA_EXTERNA.mteCandidato} = 0"
        ' Scope options: 1 adds the filial, 2 adds the filial and one matrícula, and 4 adds the
        ' filial and the lotação picked in the picklist; 0 and 3 add nothing here.
        If optOpc(1).Value = True Then
            Formula = Formula & " AND {MATRICULA_EXTERNA.mteNroFilial} = " & C_CES.P_hslNroFilial
        ElseIf optOpc(2).Value = True Then
            Formula = Formula & " AND {MATRICULA_EXTERNA.mteNroFilial} = " & C_CES.P_hslNroFilial & " AND {MATRICULA_EXTERNA.mteNroMatrExterno} = " & C_CES.P_hslMatricula
        ElseIf optOpc(4).Value = True Then
            Formula = Formula & " and {MATRICULA_EXTERNA.mteNroFilial} = " & C_CES.P_hslNroFilial
            Formula = Formula & " and {PESSOA_FUNC.pfuCodLotacao} = '" & sLotac & "'"
        End If
        ' Unless a single matrícula is chosen, rows whose mteUltSituacao is '3' are left out while
        ' Check1 is unchecked.
        If optOpc(2).Value = False Then
            If Check1.Value = 0 Then
                Formula = Formula & " AND {MATRICULA_EXTERNA.mteUltSituacao} <> '3'"
            End If
        End If

        ' In salary mode the main date filter applies only to the opRel(0) layout; the opRel(1)
        ' layout filters dates inside its subreports. With only a start date the filter is
        ' open-ended (>=); with both dates, In … To gives an inclusive range built from the Year,
        ' Month and Day of the formatted text.
        If ValorDeData <> "" Then
            If C_CES.P_hslTabAtiva = 0 Then
                If opRel(0).Value Then
                    If ValorAteData = "" Then
                        Formula = Formula & " AND {RGL_HISTORICO_SALARIAL.DATAALTERACAO} >= Date(" & VB.DateAndTime.Year(ValorDeData) & "," & VB.DateAndTime.Month(ValorDeData) & "," & VB.DateAndTime.Day(ValorDeData) & ")"
                    Else
                        Formula = Formula & " AND {RGL_HISTORICO_SALARIAL.DATAALTERACAO} In Date(" & VB.DateAndTime.Year(ValorDeData) & "," & VB.DateAndTime.Month(ValorDeData) & "," & VB.DateAndTime.Day(ValorDeData) & ")"
                        Formula = Formula & " To Date(" & VB.DateAndTime.Year(ValorAteData) & "," & VB.DateAndTime.Month(ValorAteData) & "," & VB.DateAndTime.Day(ValorAteData) & ")"
                    End If
                End If
            Else
                ' Gratification mode filters its own history table by the same rules, whatever
                ' opRel holds.
                If ValorAteData = "" Then
                    Formula = Formula & " AND {RGL_HISTORICO_GRATIFICACAO.DATAALTERACAO} >= Date(" & VB.DateAndTime.Year(ValorDeData) & "," & VB.DateAndTime.Month(ValorDeData) & "," & VB.DateAndTime.Day(ValorDeData) & ")"
                Else
                    Formula = Formula & " AND {RGL_HISTORICO_GRATIFICACAO.DATAALTERACAO} In Date(" & VB.DateAndTime.Year(ValorDeData) & "," & VB.DateAndTime.Month(ValorDeData) & "," & VB.DateAndTime.Day(ValorDeData) & ")"
                    Formula = Formula & " To Date(" & VB.DateAndTime.Year(ValorAteData) & "," & VB.DateAndTime.Month(ValorAteData) & "," & VB.DateAndTime.Day(ValorAteData) & ")"
                End If
            End If
        End If

        If C_CES.P_hslTabAtiva = 0 Then

            ' Builds an In list from the selected motives: codes "12" and "15" append AND
            ' {RGL_HISTORICO_SALARIAL.CodMotivo} In ['12','15']. With nothing selected, no motive
            ' condition is added.
            If UBound6(vtCodAltSalar, 1) > 0 Then
                For Indice = 1 To UBound6(vtCodAltSalar, 1)
                    If Indice = 1 Then
                        Formula = Formula & " AND {RGL_HISTORICO_SALARIAL.CodMotivo} In ['" & vtCodAltSalar(Indice) & "'"
                    Else
                        Formula = Formula & ",'" & vtCodAltSalar(Indice) & "'"
                    End If
                Next
                Formula = Formula & "]"
            End If

        End If
        '-----Para Restrição com o CT_USUARIOEMPSEL----------------------------
        Formula1 = CR77Lib.CR_GetSqlRelRestricao(CR77LibLogin.HSIS.CodEmpresa, "{MATRICULA_EXTERNA.mteNroFilial}", "{PESSOA_FUNC.pfuCodLotacao}", CR77Lib.oModObj.CR_TipoRestricao)
        ' The company/filial/lotação restriction text is appended after every other condition.
        Formula = Formula & Formula1
        Report1.SelectionFormula = Formula

        If C_CES.P_hslTabAtiva = 0 Then
            If opRel(0).Value Then
                ' Break flags are passed as the checkbox values 0 or 1; the click handlers keep
                ' the lotação break from being on without the filial break.
                Report1.SetFormula("QbrLot= " & chkQbrLot.Value, 1)
                Report1.SetFormula("QbrFil= " & chkQbrFil.Value, 2)
                Report1.SetFormula("P_CodCustom= '" & CR77LibLogin.HSIS.CustomID & "'", 3)
                Report1.ReportFileName = CR77Lib.CR_f76MontaNomeExterno("rahssl", False, 0)

                ' When Action(1) returns False, the error is read from CodErro and MsgErro and
                ' shown; either way control jumps past the subreport setup.
                If Not Report1.Action(1) Then
                    nContr = CR77Lib.oErr.CR_ExibeErros(Report1.CodErro, Report1.MsgErro, 16, "Impressão", 0)
                End If
                GoTo EndImpresstudo
            Else
                ' Both layout variants receive the same masks and flags below.
                If Not IdDataAltOriginal Then
                    Report1.ReportFileName = CR77Lib.CR_f76MontaNomeExterno("rafaac", False, 0)
                Else
                    Report1.ReportFileName = CR77Lib.CR_f76MontaNomeExterno("rafaacDtOrig", False, 0)
                End If
                Report1.SetFormula("maskImpFilial= '" & FilialString & "'", 1)
                Report1.SetFormula("maskImpCEI= '" & CEIString & "'", 2)
                Report1.SetFormula("maskImpPIS= '" & PISString & "'", 3)
                Report1.SetFormula("maskImpCPF= '" & CPFString & "'", 4)

                ' Each IdRelAdc formula is 0 when its additional group was not picked and 1
                ' otherwise; the matching subreport is still registered below, with a GRRCODGRUPO
                ' filter of that 0 code.
                If wgCodGrupoAdc1 = 0 Then
                    Report1.SetFormula("IdRelAdc1= 0", 5)
                Else
                    Report1.SetFormula("IdRelAdc1= 1", 5)
                End If
                If wgCodGrupoAdc2 = 0 Then
                    Report1.SetFormula("IdRelAdc2= 0", 6)
                Else
                    Report1.SetFormula("IdRelAdc2= 1", 6)
                End If
                If wgCodGrupoAdc3 = 0 Then
                    Report1.SetFormula("IdRelAdc3= 0", 7)
                Else
                    Report1.SetFormula("IdRelAdc3= 1", 7)
                End If
            End If
        Else
            'GRATIFICACAO
            Report1.ReportFileName = CR77Lib.CR_f76MontaNomeExterno("rahsgr", False, 0)
            ' Gratification mode uses only the main formula, with no masks, break flags or
            ' subreports.
            If Not Report1.Action(1) Then
                nContr = CR77Lib.oErr.CR_ExibeErros(Report1.CodErro, Report1.MsgErro, 16, "Impressão", 0)
            End If
            GoTo EndImpresstudo
        End If

        'Gravação dos Sub-Relatório

        SubRel = New CRRelMgr80.CRSubRelatorio
        ' Each subreport gets a new CRSubRelatorio with its own formula and a Nome that must match
        ' the subreport in the layout. The salary-change, enjoyment-period and transfer subreports
        ' are registered only when a start date exists.
        Formula = ""

        If ValorDeData <> "" Then
            If ValorAteData = "" Then
                Formula = Formula & " {RGL_HISTORICO_SALARIAL.DATAALTERACAO} >= Date(" & VB.DateAndTime.Year(ValorDeData) & "," & VB.DateAndTime.Month(ValorDeData) & "," & VB.DateAndTime.Day(ValorDeData) & ")"
            Else
                Formula = Formula & " {RGL_HISTORICO_SALARIAL.DATAALTERACAO} In Date(" & VB.DateAndTime.Year(ValorDeData) & "," & VB.DateAndTime.Month(ValorDeData) & "," & VB.DateAndTime.Day(ValorDeData) & ")"
                Formula = Formula & " To Date(" & VB.DateAndTime.Year(ValorAteData) & "," & VB.DateAndTime.Month(ValorAteData) & "," & VB.DateAndTime.Day(ValorAteData) & ")"
            End If
            SubRel.SeletionFormula = Formula
            SubRel.Nome = "Alteracao_Salarial"

            Report1.AddSubRelatorio(SubRel)
        End If
        '------------Periodo de Gozo
        SubRel = New CRRelMgr80.CRSubRelatorio
        ' Filtered on HFGINICUSOFRUICAO, using the same open or closed date rules.
        Formula = ""

        If ValorDeData <> "" Then
            If ValorAteData = "" Then
                Formula = Formula & " {HIST_FERIAS_GOZO.HFGINICUSOFRUICAO} >= Date(" & VB.DateAndTime.Year(ValorDeData) & "," & VB.DateAndTime.Month(ValorDeData) & "," & VB.DateAndTime.Day(ValorDeData) & ")"
            Else
                Formula = Formula & " {HIST_FERIAS_GOZO.HFGINICUSOFRUICAO} In Date(" & VB.DateAndTime.Year(ValorDeData) & "," & VB.DateAndTime.Month(ValorDeData) & "," & VB.DateAndTime.Day(ValorDeData) & ")"
                Formula = Formula & " To Date(" & VB.DateAndTime.Year(ValorAteData) & "," & VB.DateAndTime.Month(ValorAteData) & "," & VB.DateAndTime.Day(ValorAteData) & ")"
            End If
            SubRel.SeletionFormula = Formula
            SubRel.Nome = "PeriodoGozo"
            Report1.AddSubRelatorio(SubRel)
        End If

        'Grupo de Rubrica Cadastrado fora do apresdsp (Contribuição Sindical)
        SubRel = New CRRelMgr80.CRSubRelatorio
        ' Always registered, filtered by the main group that the opRel(1) validation required,
        ' plus the FINDTINICVIGENCIA window when a start date is given.
        Formula = "{GRUPAMENTO_RUBRICA.GRRCODGRUPO} = " & wgCodGrupo
        If ValorDeData <> "" Then
            If ValorAteData = "" Then
                Formula = Formula & " AND {FICHAFINANC_DETALHE.FINDTINICVIGENCIA} >= Date(" & VB.DateAndTime.Year(ValorDeData) & "," & VB.DateAndTime.Month(ValorDeData) & "," & VB.DateAndTime.Day(ValorDeData) & ")"
            Else
                Formula = Formula & " AND {FICHAFINANC_DETALHE.FINDTINICVIGENCIA} In Date(" & VB.DateAndTime.Year(ValorDeData) & "," & VB.DateAndTime.Month(ValorDeData) & "," & VB.DateAndTime.Day(ValorDeData) & ")"
                Formula = Formula & " To Date(" & VB.DateAndTime.Year(ValorAteData) & "," & VB.DateAndTime.Month(ValorAteData) & "," & VB.DateAndTime.Day(ValorAteData) & ")"
            End If
        End If

        SubRel.SeletionFormula = Formula
        SubRel.Nome = "ContribuicaoSindical"
        Report1.AddSubRelatorio(SubRel)
        '-----------FIM Grupo de Rubrica Cadastrado fora do apresdsp (Contribuição Sindical)

        SubRel = New CRRelMgr80.CRSubRelatorio
        ' Transfer subreport, dated on HMVDATAMOVIMENTACAO and again registered only with a start
        ' date.
        Formula = ""

        If ValorDeData <> "" Then
            If ValorAteData = "" Then
                Formula = Formula & " {HIST_MOVIMENTACAO.HMVDATAMOVIMENTACAO} >= Date(" & VB.DateAndTime.Year(ValorDeData) & "," & VB.DateAndTime.Month(ValorDeData) & "," & VB.DateAndTime.Day(ValorDeData) & ")"
            Else
                Formula = Formula & " {HIST_MOVIMENTACAO.HMVDATAMOVIMENTACAO} In Date(" & VB.DateAndTime.Year(ValorDeData) & "," & VB.DateAndTime.Month(ValorDeData) & "," & VB.DateAndTime.Day(ValorDeData) & ")"
                Formula = Formula & " To Date(" & VB.DateAndTime.Year(ValorAteData) & "," & VB.DateAndTime.Month(ValorAteData) & "," & VB.DateAndTime.Day(ValorAteData) & ")"
            End If
            SubRel.SeletionFormula = Formula
            SubRel.Nome = "Transferencia"
            Report1.AddSubRelatorio(SubRel)
        End If

        'Grupo de Rubrica Adicional 1
        SubRel = New CRRelMgr80.CRSubRelatorio
        ' Additional groups 1 to 3 follow the same pattern and are always registered; each also
        ' receives a TitSubRep formula holding the group's name in single quotes.
        Formula = "{GRUPAMENTO_RUBRICA.GRRCODGRUPO} = " & wgCodGrupoAdc1
        If ValorDeData <> "" Then
            If ValorAteData = "" Then
                Formula = Formula & " AND {FICHAFINANC_DETALHE.FINDTINICVIGENCIA} >= Date(" & VB.DateAndTime.Year(ValorDeData) & "," & VB.DateAndTime.Month(ValorDeData) & "," & VB.DateAndTime.Day(ValorDeData) & ")"
            Else
                Formula = Formula & " AND {FICHAFINANC_DETALHE.FINDTINICVIGENCIA} In Date(" & VB.DateAndTime.Year(ValorDeData) & "," & VB.DateAndTime.Month(ValorDeData) & "," & VB.DateAndTime.Day(ValorDeData) & ")"
                Formula = Formula & " To Date(" & VB.DateAndTime.Year(ValorAteData) & "," & VB.DateAndTime.Month(ValorAteData) & "," & VB.DateAndTime.Day(ValorAteData) & ")"
            End If
        End If
        ' A fresh Collection per subreport keeps each title formula attached to its own subreport
        ' only.
        Formulas = New Collection
        Formula77 = New CRRelMgr80.CRObjeto
        Formula77.Nome = "TitSubRep1"
        Formula77.Valor = "'" & txDenomGrupoAdc1.Text & "'"
        Formulas.Add(Formula77)
        SubRel.Formulas = Formulas
        SubRel.SeletionFormula = Formula
        SubRel.Nome = "SubRepAdc1"
        Report1.AddSubRelatorio(SubRel)

        'Grupo de Rubrica Adicional 2
        SubRel = New CRRelMgr80.CRSubRelatorio
        Formula = "{GRUPAMENTO_RUBRICA.GRRCODGRUPO} = " & wgCodGrupoAdc2
        If ValorDeData <> "" Then
            If ValorAteData = "" Then
                Formula = Formula & " AND {FICHAFINANC_DETALHE.FINDTINICVIGENCIA} >= Date(" & VB.DateAndTime.Year(ValorDeData) & "," & VB.DateAndTime.Month(ValorDeData) & "," & VB.DateAndTime.Day(ValorDeData) & ")"
            Else
                Formula = Formula & " AND {FICHAFINANC_DETALHE.FINDTINICVIGENCIA} In Date(" & VB.DateAndTime.Year(ValorDeData) & "," & VB.DateAndTime.Month(ValorDeData) & "," & VB.DateAndTime.Day(ValorDeData) & ")"
                Formula = Formula & " To Date(" & VB.DateAndTime.Year(ValorAteData) & "," & VB.DateAndTime.Month(ValorAteData) & "," & VB.DateAndTime.Day(ValorAteData) & ")"
            End If
        End If
        Formulas = New Collection
        Formula77 = New CRRelMgr80.CRObjeto
        Formula77.Nome = "TitSubRep2"
        Formula77.Valor = "'" & txDenomGrupoAdc2.Text & "'"
        Formulas.Add(Formula77)
        SubRel.Formulas = Formulas
        SubRel.SeletionFormula = Formula
        SubRel.Nome = "SubRepAdc2"
        Report1.AddSubRelatorio(SubRel)

        'Grupo de Rubrica Adicional 3
        SubRel = New CRRelMgr80.CRSubRelatorio
        Formula = "{GRUPAMENTO_RUBRICA.GRRCODGRUPO} = " & wgCodGrupoAdc3
        If ValorDeData <> "" Then
            If ValorAteData = "" Then
                Formula = Formula & " AND {FICHAFINANC_DETALHE.FINDTINICVIGENCIA} >= Date(" & VB.DateAndTime.Year(ValorDeData) & "," & VB.DateAndTime.Month(ValorDeData) & "," & VB.DateAndTime.Day(ValorDeData) & ")"
            Else
                Formula = Formula & " AND {FICHAFINANC_DETALHE.FINDTINICVIGENCIA} In Date(" & VB.DateAndTime.Year(ValorDeData) & "," & VB.DateAndTime.Month(ValorDeData) & "," & VB.DateAndTime.Day(ValorDeData) & ")"
                Formula = Formula & " To Date(" & VB.DateAndTime.Year(ValorAteData) & "," & VB.DateAndTime.Month(ValorAteData) & "," & VB.DateAndTime.Day(ValorAteData) & ")"
            End If
        End If
        Formulas = New Collection
        Formula77 = New CRRelMgr80.CRObjeto
        Formula77.Nome = "TitSubRep3"
        Formula77.Valor = "'" & txDenomGrupoAdc3.Text & "'"
        Formulas.Add(Formula77)
        SubRel.Formulas = Formulas
        SubRel.SeletionFormula = Formula
        SubRel.Nome = "SubRepAdc3"
        Report1.AddSubRelatorio(SubRel)

        ' The logon is repeated with the same connection values just before printing with the
        ' subreports attached.
        Report1.LogOnServer(CR77Lib.CR_oRegConexao.FonteDados, CR77Lib.CR_oRegConexao.UserID, CR77Lib.CR_oRegConexao.UserPWD)

        If Not Report1.Action(1) Then
            nContr = CR77Lib.oErr.CR_ExibeErros(Report1.CodErro, Report1.MsgErro, 16, "Impressão", 0)
        End If

' Shared exit: every path after the hourglass was set ends here, so the default pointer comes
' back.
EndImpresstudo:

        MousePointer = VBRUN.MousePointerConstants.vbDefault
        Exit Sub

TrataErro:

        ' Resume clears the error state and continues at the shared exit.
        nContr = CR77Lib.oErr.CR_ExibeErros(Err.Number, Err.Description, 16, "Impressão", 0)
        Resume EndImpresstudo
    End Sub

    ''' <summary>
    ''' Keeps the rule that a lotação break needs a filial break: clearing the filial break also
    ''' clears the lotação break.
    ''' </summary>
    Private Sub chkQbrFil_Click() Handles chkQbrFil.Click
        If chkQbrFil.Value = 0 Then
            chkQbrLot.Value = 0
        End If
    End Sub

    ''' <summary>
    ''' Checking the lotação break forces the filial break on.
    ''' </summary>
    Private Sub chkQbrLot_Click() Handles chkQbrLot.Click
        If chkQbrLot.Value = 1 Then
            chkQbrFil.Value = 1
        End If
    End Sub

    ''' <summary>
    ''' Index is the cmdPLst array position; it is stored in PL1.Indice so that PL1_Change knows
    ''' which field to fill. The hourglass set here is reset by PL1_Change or PL1_TrapError.
    ''' </summary>
    Private Sub cmdPlst_Click(ByRef Index As Short)
        MousePointer = VBRUN.MousePointerConstants.vbHourglass

        PL1.DBClasse = CR77LibLogin.HSIS.BDClasse
        PL1.DBConexao = CR77LibLogin.HSIS.BDConexao

        PL1.Tipo = CRPLst80.crEnumTipoPickList.crPLTipoSimples
        PL1.Indice = Index
        Select Case Index
            ' Indexes 0 to 3 share one group list; only the returned Indice tells main and
            ' additional groups apart.
            Case 0, 1, 2, 3                               'Grupo Rubricas
                PL1.Titulo = "Grupos de Rubricas"
                PL1.Campo1 = "grpCodGrupo" '-> Variaveis de Retorno (Cod/Denominacao)
                PL1.Campo2 = "grpDenominacao"
                ' Quotes in the company code are doubled so the value stays a single SQL string
                ' literal.
                PL1.Sql = "GRUPO WHERE grpCodEmpresa='" & Replace(CR77Lib.P_EmpRubrica, "'", "''") & "'" 'Variaveis de Filtro ou Condição (Somente as necessarias)
                PL1.SqlOrdCod = "ORDER BY grpCodGrupo ASC"
                PL1.SqlOrdAlfa = "ORDER BY grpDenominacao ASC"
            Case 4                                        'Lotacao
                PL1.Titulo = "Lotação"
                ' Only lotações with lotHabilitado = 0 are offered.
                PL1.Sql = "LOTACAO WHERE lotCodEmpresa='" & Replace(CR77Lib.P_EmpLotac, "'", "''") & "' AND lotHabilitado=0"
                PL1.Campo1 = "lotCodLotacao"
                PL1.Campo2 = "lotDenominacao"
                PL1.SqlOrdCod = "ORDER BY lotCodLotacao ASC"
                PL1.SqlOrdAlfa = "ORDER BY lotDenominacao ASC"
        End Select
        PL1.Ativa()
    End Sub

    ''' <summary>
    ''' Dispatches on the toolbar button key; errors raised here are shown through CR_ExibeErros
    ''' before leaving.
    ''' </summary>
    Private Sub CRTBAR1_Clicado(ByVal Button As VBLibrary.VB6Button) Handles CRTBAR1.Clicado
        On Error GoTo TrataErro
        Select Case Button.Key
            Case "SAI"
                Unload6(Me)
            Case "IMPRIME"
                sImprime()
        End Select
Fim:
        Exit Sub
TrataErro:
        Dim i As Short
        i = CR77Lib.oErr.CR_ExibeErros(Err.Number, Err.Description, 16, "Operação", 0)
        GoTo Fim
    End Sub

    ''' <summary>
    ''' Prepares the form and makes the controls fit the current context, so sImprime only sees
    ''' valid combinations.
    ''' </summary>
    Private Sub Form_Load() Handles MyBase.Load
        Dim ValFlag As Short
        Dim ValResp As String
        CR77Lib.setaHelpContextID(Me)

        ValResp = ""

        CR77LibView.CR_s76CenterForm(Me)
        Me.Top = 300

        Report1 = New CRRelMgr80.CRGerenciadorRelatorios
        CR77LibRelats.CR_s77SetRPreviewDim(Report1, "Histórico Salarial")
        CRTBAR1.CR_MostraTitulo(CR77LibLogin.HSIS.MostraTituloTBar)
        CRTBAR1.CR_SetBarra("0000001")

        ' The detailed layout is the default choice.
        opRel(1).Value = True
        CR77Lib.oModObj.CR_sCarregaTpAltSal(lstAltSalarial)

        ValFlag = CR77Lib.oFAD.CR_fGetOpcaoModulo(3, 9, ValResp)
        If ValResp = "" Or ValResp = "0" Then
            IdDataAltOriginal = False
        Else
            IdDataAltOriginal = True
        End If

        ' Gratification mode forces opRel(0), clears the main group and disables the group
        ' pickers, break boxes and motive list, because sImprime's gratification path reads none
        ' of them.
        If C_CES.P_hslTabAtiva = 0 Then
            opRel(1).Enabled = True

            cmdPLst(0).Enabled = True
            cmdPLst(1).Enabled = True
            cmdPLst(2).Enabled = True
            cmdPLst(3).Enabled = True

            lstAltSalarial.Enabled = True
        Else
            opRel(0).Value = True
            opRel(1).Enabled = False
            txDenomGrupo.Text = ""
            wgCodGrupo = 0

            cmdPLst(0).Enabled = False
            cmdPLst(1).Enabled = False
            cmdPLst(2).Enabled = False
            cmdPLst(3).Enabled = False

            chkQbrLot.Value = 0
            chkQbrLot.Enabled = False

            lstAltSalarial.Enabled = False
            chkQbrFil.Enabled = False

        End If

        ' Without a current person (-1 or 0), the single-matrícula scope is unavailable.
        If C_CES.P_hslCodPessoa = -1 Or C_CES.P_hslCodPessoa = 0 Then
            optOpc(2).Enabled = False
        End If

        ' Without a current filial, the filial scope is disabled and the option buttons at indexes
        ' 0 and 3 are both set.
        If C_CES.P_hslNroFilial = 0 Then
            optOpc(0).Value = True
            optOpc(1).Enabled = False
            optOpc(3).Value = True
        End If

        ' Printing across companies (optOpc(3)) is only offered when CR_Restricao is 0.
        If CR77Lib.oSegMgr.CR_Restricao = 0 Then
            optOpc(3).Enabled = True
        Else
            optOpc(3).Enabled = False
        End If

    End Sub

    Private Sub Form_Unload(ByRef Cancel As Short) Handles MyBase.Unload
    End Sub


    Private Sub opRel_Click(ByRef Index As Short)
        ' Index 0 enables the break boxes in salary mode, with the filial break on by default; in
        ' gratification mode, or for index 1, both boxes are cleared and disabled.
        If Index = 0 Then
            If C_CES.P_hslTabAtiva = 0 Then
                chkQbrLot.Enabled = True
                chkQbrFil.Enabled = True
                chkQbrFil.Value = 1
            Else
                chkQbrLot.Value = 0
                chkQbrLot.Enabled = False
                chkQbrFil.Value = 0
                chkQbrFil.Enabled = False

            End If
        Else
            chkQbrLot.Value = 0
            chkQbrLot.Enabled = False
            chkQbrFil.Value = 0
            chkQbrFil.Enabled = False
            ' Choosing the detailed layout also switches the scope to a single matrícula, when
            ' that option is enabled.
            If optOpc(2).Enabled = True Then
                optOpc(2).Value = True
            End If
        End If
    End Sub

    ''' <summary>
    ''' Status True means a value was picked: Val converts the code (a non-numeric code gives 0),
    ''' and the code and name go to the field chosen by Indice. Status False clears that field.
    ''' </summary>
    Private Sub PL1_Change(ByVal Indice As Short, ByVal Status As Boolean) Handles PL1.Change
        Dim Resp As Short
        Dim Retorno As Boolean

        If Status Then
            If Indice = 0 Then
                wgCodGrupo = Val(PL1.Retorno1)
                txDenomGrupo.Text = PL1.Retorno2
            ElseIf Indice = 1 Then
                wgCodGrupoAdc1 = Val(PL1.Retorno1)
                txDenomGrupoAdc1.Text = PL1.Retorno2
            ElseIf Indice = 2 Then
                wgCodGrupoAdc2 = Val(PL1.Retorno1)
                txDenomGrupoAdc2.Text = PL1.Retorno2
            ElseIf Indice = 3 Then
                wgCodGrupoAdc3 = Val(PL1.Retorno1)
                txDenomGrupoAdc3.Text = PL1.Retorno2
            ElseIf Indice = 4 Then
                sLotac = PL1.Retorno1
                txNomeLotacao.Text = PL1.Retorno2

                ' A picked lotação is checked against the user's access for the current filial;
                ' when access is denied, the message is shown and the choice is cleared. optOpc(4)
                ' is selected either way.
                Retorno = CR77Lib.CR_GetAcessoLotacao(CR77LibLogin.HSIS.CodEmpresa, C_CES.P_hslNroFilial, sLotac, CR77Lib.oModObj.CR_TipoRestricao)
                If Not Retorno Then
                    Resp = CR77Lib.oErr.CR_Msg(559, 16, "Crítica")
                    sLotac = ""
                    txNomeLotacao.Text = ""
                End If
                optOpc(4).Value = True
            End If
        Else
            If Indice = 0 Then
                wgCodGrupo = 0
                txDenomGrupo.Text = ""
            ElseIf Indice = 1 Then
                wgCodGrupoAdc1 = 0
                txDenomGrupoAdc1.Text = ""
            ElseIf Indice = 2 Then
                wgCodGrupoAdc2 = 0
                txDenomGrupoAdc2.Text = ""
            ElseIf Indice = 3 Then
                wgCodGrupoAdc3 = 0
                txDenomGrupoAdc3.Text = ""
            ElseIf Indice = 4 Then
                txNomeLotacao.Text = ""
                sLotac = ""
            End If
        End If
        ' Ends the hourglass started in cmdPlst_Click.
        MousePointer = VBRUN.MousePointerConstants.vbDefault

    End Sub

    ''' <summary>
    ''' Reports picklist errors and also resets the pointer set in cmdPlst_Click.
    ''' </summary>
    Private Sub PL1_TrapError(ByVal Tipo As Short, ByVal CodErro As Integer, ByVal Descricao As String, ByVal OndeOcorreu As String) Handles PL1.TrapError
        CR77Lib.oErr.CR_TrataErros(CodErro, Descricao, 16, "Picklist")
        MousePointer = VBRUN.MousePointerConstants.vbDefault
    End Sub
End Class
