''' <summary>
''' Builds and runs a salary-evolution report for a chosen competence month, set of person types and
''' scope. Form_Load fills the person-type list, which also sizes vtTpPess, and the branch combo,
''' and it prepares the report manager. The picklist events store the chosen lotação or time code in
''' sLotac. The toolbar's IMPRIME button calls sImprime, which validates the competence, turns the
''' selections into a selection formula and numbered formulas, picks the report file and runs it.
''' </summary>
Friend Class f76EvolucaoSalarial
    Inherits VBLibrary.VB6Form
    ''' <summary>
    ''' Codes of the selected person types, filled from index 1 upward by sImprime; sCarregaTpPess
    ''' sizes it to the number of listed types so every selected entry fits.
    ''' </summary>
    Dim vtTpPess() As Object
    ''' <summary>
    ''' Competence text as returned by the box, expected as yyyy/mm per the mask set in
    ''' txeCompet_GotFocus; its first four characters are checked as the year and its last two as
    ''' the month.
    ''' </summary>
    Dim lsDtCompet As String = ""
    Dim llCompetencia As Integer
    ''' <summary>
    ''' Code picked in PL1, either a lotação code or a time code depending on opQbrLT, and empty
    ''' when the pick is cleared; only the specific-scope filter uses it.
    ''' </summary>
    Dim sLotac As String = ""
    ''' <summary>
    ''' Replaced by a fresh instance in Form_Load before its preview settings are applied.
    ''' </summary>
    Private Report1 As New CRRelMgr80.CRGerenciadorRelatorios

    <System.Diagnostics.DebuggerNonUserCode()> _
    Public Sub New()
        MyBase.New()
        InitializeComponents()
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub InitializeComponents()
        Me.ObjectIsInitializing = True
        InitializeComponent()
        optGeracao = New VBLibrary.VB6ControlArray(Of VBLibrary.VB6OptionButton)(New VBLibrary.VB6OptionButton() {optGeracao_001, optGeracao_000})
        optOpc = New VBLibrary.VB6ControlArray(Of VBLibrary.VB6OptionButton)(New VBLibrary.VB6OptionButton() {optOpc_003, optOpc_002, optOpc_001, optOpc_000})
        opQbrLT = New VBLibrary.VB6ControlArray(Of VBLibrary.VB6OptionButton)(New VBLibrary.VB6OptionButton() {opQbrLT_000, opQbrLT_001})
        Me.ObjectIsInitializing = False
    End Sub

    '-------------------------------------------------------
    Private Sub sImprime()
        '-------------------------------------------------------
        Dim iMes As Short
        ' Validates the competence, builds the record selection and the report formulas numbered 0
        ' to 27, chooses the report file and runs it.
        Dim lsTpPess As String = ""
        Dim iJ As Short
        Dim iI As Short
        Dim iQt As Short
        Dim lsFiltro As String = ""
        Dim lsPeriodo As String = ""

        ' Read again here so printing works even when the competence box never lost focus.
        If CRLib80.CRBiblioteca.GetTextBoxValue(txeCompet) <> "" Then
            llCompetencia = CRLib80.CRBiblioteca.GetTextBoxValue(txeCompet)
            lsDtCompet = CRLib80.CRBiblioteca.GetTextBoxValue(txeCompet)
        Else
            llCompetencia = 0
            lsDtCompet = ""
        End If

        ' First day of the competence month; it anchors all the month arithmetic below and is
        ' rebuilt from the box before each new pass.
        lsPeriodo = "01/" & VBLibrary.VB6Methods.Format6(txeCompet.Text, "mm/yyyy", 0, 0)

        ' The handler is armed only from here, so errors in the lines above reach the handler in
        ' CRTBAR1_Clicado instead.
        On Error GoTo TrataErro

        '... Competência
        If Trim(txeCompet.Text) = "" Then
            Call CR77Lib.oErr.CR_Msg(130, 16, "Crítica")
            txeCompet.SetFocus()
            Exit Sub
        End If

        '... Verificar se é uma data válida (dd/mm/aaaa)
        If Not VBLibrary.VB6Methods.IsDate6(lsPeriodo) Then
            Call CR77Lib.oErr.CR_Msg(22, 64, "Crítica")
            txeCompet.SetFocus()
            Exit Sub
        End If

        '... Verificar se é um Ano válido(aaaa)
        If Val(Strings.Left(lsDtCompet, 4)) < 1900 Or Val(Strings.Left(lsDtCompet, 4)) > 9999 Then
            Call CR77Lib.oErr.CR_Msg(130, 16, "Crítica")
            txeCompet.SetFocus()
            Exit Sub
        End If

        '... Verificar se é um mês válido(01-12)=(mm)
        If Strings.Right(lsDtCompet, 2) < "01" Or Strings.Right(lsDtCompet, 2) > "12" Then
            Call CR77Lib.oErr.CR_Msg(21, 16, "Crítica")
            txeCompet.SetFocus()
            Exit Sub
        End If

        ' Keeps the code part of each selected item, the text before the first hyphen, e.g.
        ' "12-Name" gives "12", and stores the codes from vtTpPess(1) upward.
        iQt = 0
        For iI = 0 To Me.lstTpPes.ListCount - 1
            If lstTpPes.Selected(iI) Then
                lsTpPess = lstTpPes.List(iI)
                iJ = InStr(lsTpPess, "-")
                lsTpPess = Strings.Left(lsTpPess, iJ - 1)
                iQt = iQt + 1
                vtTpPess(iQt) = lsTpPess
            End If
        Next iI

        ' At least one person type is required, which also guarantees the in-list clause below is
        ' both opened and closed.
        If iQt = 0 Then
            Call CR77Lib.oErr.CR_Msg(264, 16, "Crítica")
            Exit Sub
        End If

        Me.MousePointer = VBLibrary.VBRUN.MousePointerConstants.vbHourglass

        Report1.LogOnServer(CR77Lib.CR_oRegConexao.FonteDados, CR77Lib.CR_oRegConexao.UserID, CR77Lib.CR_oRegConexao.UserPWD)
        ' Unless the unrestricted option optOpc(3) is chosen, only the current company is
        ' included; candidates are excluded in every case.
        If Not optOpc(3).Value Then
            lsFiltro = "{MATRICULA_EXTERNA.mteCodEmpresa} = '" & HSIS.CodEmpresa & "' and {MATRICULA_EXTERNA.mteCandidato} = 0"
        Else
            lsFiltro = "{MATRICULA_EXTERNA.mteCandidato} = 0"
        End If
        ' Option 1 limits the report to the branch in cbFilial, with Val taking its leading
        ' number; option 2 adds, on that branch, the lotação or time code in sLotac, depending on
        ' the break option.
        If optOpc(1).Value Then
            lsFiltro = lsFiltro & " and {MATRICULA_EXTERNA.mteNroFilial} = " & Val(cbFilial.Text)
        ElseIf optOpc(2).Value Then
            If opQbrLT(0).Value Then
                lsFiltro = lsFiltro & " and {MATRICULA_EXTERNA.mteNroFilial} = " & Val(cbFilial.Text)
                lsFiltro = lsFiltro & " and {PESSOA_FUNC.pfuCodLotacao} = '" & sLotac & "'"
            Else
                lsFiltro = lsFiltro & " and {MATRICULA_EXTERNA.mteNroFilial} = " & Val(cbFilial.Text)
                lsFiltro = lsFiltro & " and {PESSOA_FUNC.pfuCodTime} = '" & sLotac & "'"
            End If
        End If

        ' For two selected codes this produces AND {PESSOA_PESS.pesTipoPessoa} in ['1', '3'].
        For iI = 1 To iQt
            If iI = 1 Then
                lsFiltro = lsFiltro & " AND {PESSOA_PESS.pesTipoPessoa} in ['" & vtTpPess(iI) & "'"
            Else
                lsFiltro = lsFiltro & ", '" & vtTpPess(iI) & "'"
            End If
        Next iI
        If iQt > 0 Then
            lsFiltro = lsFiltro & "]"
        End If

        ' When unchecked, records whose last situation is '3' are left out.
        If ckDeslg.Value = 0 Then
            lsFiltro = lsFiltro & " AND {MATRICULA_EXTERNA.mteUltSituacao}<>'3'"
        End If

        ' Formulas 00Antes to 11Antes (indexes 0 to 11) get month labels counting back from the
        ' competence: index 0 is the competence month M and index 11 is M-11.
        For iMes = 0 To 11
            Report1.SetFormula(VBLibrary.VB6Methods.Format6(Trim(VBLibrary.VB6Methods.Str6(iMes)), "00", 0, 0) & "Antes= '" & VBLibrary.VB6Methods.Format6(lsPeriodo, "mmm", 0, 0) & "/" & VBLibrary.VB6Methods.Format6(lsPeriodo, "yyyy", 0, 0) & "'", iMes)
            lsPeriodo = VBLibrary.VB6VariantMethods.DateAdd6("m", -1, lsPeriodo)
        Next iMes

        ' Restarts at the competence month; formulas DtAntes00 to DtAntes11 (indexes 12 to 23)
        ' receive the same twelve months as yyyymm values.
        lsPeriodo = "01/" & VBLibrary.VB6Methods.Format6(txeCompet.Text, "mm/yyyy", 0, 0)
        For iMes = 0 To 11
            Report1.SetFormula("DtAntes" & VBLibrary.VB6Methods.Format6(Trim(VBLibrary.VB6Methods.Str6(iMes)), "00", 0, 0) & "= " & VBLibrary.VB6Methods.Format6(lsPeriodo, "yyyymm", 0, 0), 12 + iMes)
            lsPeriodo = VBLibrary.VB6VariantMethods.DateAdd6("m", -1, lsPeriodo)
        Next iMes

        ' After the loop lsPeriodo sits twelve months before the competence M. Adding 7 gives M-5,
        ' the start of a six-month window, and adding 1 gives M-11 for twelve months. The start
        ' month becomes both the PerIni label and the lower bound on fihDataCompet.
        If Opt6Meses.Value Then
            lsPeriodo = VBLibrary.VB6VariantMethods.DateAdd6("m", 7, lsPeriodo)
            Report1.SetFormula("PerIni= '" & VBLibrary.VB6Methods.Format6(lsPeriodo, "mmmm", 0, 0) & "/" & VBLibrary.VB6Methods.Format6(lsPeriodo, "yyyy", 0, 0) & "'", 24)
            Report1.SetFormula("Meses = 6", 25)
            lsFiltro = lsFiltro & " AND {FICHAFINANC_HEADER.fihDataCompet}>= " & Val(VBLibrary.VB6Methods.Format6(lsPeriodo, "yyyymm", 0, 0))
        Else
            lsPeriodo = VBLibrary.VB6VariantMethods.DateAdd6("m", 1, lsPeriodo)
            Report1.SetFormula("PerIni= '" & VBLibrary.VB6Methods.Format6(lsPeriodo, "mmmm", 0, 0) & "/" & VBLibrary.VB6Methods.Format6(lsPeriodo, "yyyy", 0, 0) & "'", 24)
            Report1.SetFormula("Meses = 12", 25)
            lsFiltro = lsFiltro & " AND {FICHAFINANC_HEADER.fihDataCompet}>= " & Val(VBLibrary.VB6Methods.Format6(lsPeriodo, "yyyymm", 0, 0))
        End If

        Report1.SelectionFormula = lsFiltro
        ' PerFim always shows the competence month itself, so the period ends at the competence.
        lsPeriodo = "01/" & VBLibrary.VB6Methods.Format6(txeCompet.Text, "mm/yyyy", 0, 0)
        Report1.SetFormula("PerFim= '" & VBLibrary.VB6Methods.Format6(lsPeriodo, "mmmm", 0, 0) & "/" & VBLibrary.VB6Methods.Format6(lsPeriodo, "yyyy", 0, 0) & "'", 26)

        ' Tells the report whether the break is by lotação (0) or by time (1).
        If opQbrLT(0).Value = True Then
            Report1.SetFormula("I_PacRelTime= 0", 27)
        Else
            Report1.SetFormula("I_PacRelTime= 1", 27)
        End If

        ' Without the per-company break, customer CST0002 chooses between two layouts through
        ' optGeracao and all others get rcevsl; with the break, rcevse is used.
        If chkQuebraEmp.Value = 0 Then
            If HSIS.CustomID = "CST0002" Then
                Select Case True
                    Case optGeracao(0).Value
                        Report1.ReportFileName = CR77Lib.CR_f76MontaNomeExterno("rcevsl", False, 0)
                    Case optGeracao(1).Value
                        Report1.ReportFileName = CR77Lib.CR_f76MontaNomeExterno("rcexev", False, 0)
                End Select
            Else
                Report1.ReportFileName = CR77Lib.CR_f76MontaNomeExterno("rcevsl", False, 0)
            End If
        Else
            Report1.ReportFileName = CR77Lib.CR_f76MontaNomeExterno("rcevse", False, 0)
        End If
        ' The Boolean result of Action(1) is tested; on False, the manager's own error code and
        ' message are shown.
        If Not Report1.Action(1) Then
            Call CR77Lib.oErr.CR_ExibeErros(Report1.CodErro, Report1.MsgErro, 16, "Impressão", 0)
        End If

' Once the hourglass is set, both the normal path and the error handler end here, so the pointer
' is restored.
ExitProcedure:
        Me.MousePointer = VBLibrary.VBRUN.MousePointerConstants.vbDefault
        Exit Sub
TrataErro:
        Call CR77Lib.oErr.CR_ExibeErros(Err.Number, Err.Description, 16, "Impressão", 0)
        Resume ExitProcedure

    End Sub

    '-------------------------------------------------------
    Private Sub cmdDesmTodos_Click() Handles cmdDesmTodos.Click
        '-------------------------------------------------------
        Dim ii As Short
        ' Clears every selection in the person-type list; cmdSelTodos does the reverse.
        For ii = 0 To Me.lstTpPes.ListCount - 1
            lstTpPes.Selected(ii) = False
        Next ii

    End Sub

    '-------------------------------------------------------
    Private Sub cmdPlst_Click() Handles cmdPLst.Click
        '-------------------------------------------------------
        PL1.DBClasse = HSIS.BDClasse
        ' Configures PL1 to list either the lotações of the company in P_EmpLotac or the times,
        ' matching the break option, then opens it; the result arrives in PL1_Change.
        PL1.DBConexao = HSIS.BDConexao
        PL1.Tipo = CRPLst80.crEnumTipoPickList.crPLstPadrao     '0

        If opQbrLT(0).Value = True Then
            PL1.Titulo = "Lotação"
            PL1.Campo1 = "lotCodLotacao"
            PL1.Campo2 = "lotDenominacao"
            ' Only lotações with lotHabilitado=0 are offered.
            PL1.Sql = "LOTACAO WHERE lotCodEmpresa='" & CR77Lib.P_EmpLotac & "' AND lotHabilitado=0"
            PL1.SqlOrdCod = "ORDER BY lotCodLotacao ASC"
            PL1.SqlOrdAlfa = "ORDER BY lotDenominacao ASC"
        Else
            PL1.Titulo = "Times"
            PL1.Campo1 = "CodTime"
            PL1.Campo2 = "Denominacao"
            ' Times are offered when Habilitado is 0 or null.
            PL1.Sql = " PROJETO_TIME WHERE (Habilitado = 0 OR Habilitado Is Null)"
            PL1.SqlOrdCod = "ORDER BY CodTime ASC"
            PL1.SqlOrdAlfa = "ORDER BY Denominacao ASC"
        End If

        PL1.Ativa()

    End Sub

    '-------------------------------------------------------
    Private Sub cmdSelTodos_Click() Handles cmdSelTodos.Click
        '-------------------------------------------------------
        Dim ii As Short
        For ii = 0 To Me.lstTpPes.ListCount - 1
            lstTpPes.Selected(ii) = True
        Next ii

    End Sub

    '-------------------------------------------------------
    Private Sub CRTBAR1_Clicado(ByVal Button As Object) Handles CRTBAR1.Clicado
        '-------------------------------------------------------
        On Error GoTo TrataErro

        ' SAI closes the form and IMPRIME runs sImprime; any other key is ignored. Errors raised
        ' before sImprime arms its own handler also land here.
        Select Case Button.Key
            Case "SAI"
                VBLibrary.VB6Methods.Unload6(Me)
            Case "IMPRIME"
                sImprime()
        End Select

        Exit Sub

TrataErro:
        Call CR77Lib.oErr.CR_ExibeErros(Err.Number, Err.Description, 16, "Operação", 0)
    End Sub
    '-------------------------------------------------------
    Private Sub Form_Load() Handles MyBase.Load
        '-------------------------------------------------------

        Call CR77Lib.setaHelpContextID(Me)
        Me.Icon = CType(CR77LibView.FMDI, VBLibrary.VB6Form).Icon

        Me.Top = 150
        Me.Left = 300

        CRTBAR1.CR_MostraTitulo(CR77LibLogin.HSIS.MostraTituloTBar)
        CRTBAR1.CR_SetBarra("0000001")

        ' optOpc(3), the option that drops the company filter in sImprime, is enabled only when
        ' CR_Restricao is 0.
        If CR77Lib.oSegMgr.CR_Restricao = 0 Then
            Me.optOpc(3).Enabled = True
        Else
            Me.optOpc(3).Enabled = False
        End If

        ' This also sizes vtTpPess, which sImprime relies on.
        sCarregaTpPess(Me.lstTpPes)
        Call CR77Lib.oModObj.CR_sCarregaFiliais(Me.cbFilial, 0)

        Report1 = New CRRelMgr80.CRGerenciadorRelatorios

        Call CR77LibRelats.CR_s77SetRPreviewDim(Report1, "Evolução Salarial Individual")

        ' For CST0002 the generation-type frame is shown, Frame1 is narrowed and Opt12Meses is
        ' moved to fit; otherwise the frame is hidden and Frame1 is widened.
        If HSIS.CustomID = "CST0002" Then
            Me.fraTipo.Visible = True
            Frame1.Width = 2235
            Opt12Meses.Top = 600
            Opt12Meses.Left = 240
        Else
            Me.fraTipo.Visible = False
            Frame1.Width = 4575
            Opt12Meses.Top = 330
            Opt12Meses.Left = 2280
        End If

        Dim vsValor As String
        Dim iOpc As Short
        ' Module option read into vsValor; only "1" and "2" are kept, and anything else maps to 0.
        Call CR77Lib.oFAD.CR_fGetOpcaoModulo(6, 13, vsValor)

        If Trim(vsValor) = "1" Then
            iOpc = 1
        ElseIf Trim(vsValor) = "2" Then
            iOpc = 2
        Else
            iOpc = 0
        End If

        ' The lotação/time break frame appears only when I_PacRelTime is non-zero, the module
        ' option is 1 or 2 and the customer is not CST0002.
        If CR77Lib.I_PacRelTime = 0 Or iOpc = 0 Or HSIS.CustomID = "CST0002" Then
            Me.frQbrLT.Visible = False
        Else
            Me.frQbrLT.Visible = True
        End If

    End Sub

    '-------------------------------------------------------
    Private Sub Form_Unload(ByRef Cancel As Short) Handles MyBase.Unload
        '-------------------------------------------------------
    End Sub

    '-------------------------------------------------------
    Private Sub sCarregaTpPess(ByRef pLstTpPess As VBLibrary.VB6ListBox)
        '-------------------------------------------------------
        Dim oTpPess As New oTipoPessoa
        ' Lists person types whose TipoFisJur and PesFisCadastro are both 1, as
        ' "code-denomination" text that sImprime later splits at the hyphen; iI counts them.
        Dim sTpPessoa As String
        Dim iI As Short

        oTpPess.BD = HSIS.BDConexao

        On Error GoTo TrataErro

        oTpPess.SetTotal = True
        oTpPess.MontaSet()
        iI = 0
        ' Retorno 0 means a current record is available, and LeProximo advances until it no longer
        ' is.
        Do While oTpPess.Retorno = 0
            If oTpPess.TipoFisJur = 1 And oTpPess.PesFisCadastro = 1 Then
                sTpPessoa = oTpPess.CodTipoPessoa & "-" & oTpPess.Denominacao
                pLstTpPess.AddItem(sTpPessoa, -1)
                iI = iI + 1
            End If
            oTpPess.LeProximo()
        Loop
        ' Gives vtTpPess indexes 0 to count, so sImprime can fill 1 to count.
        ReDim vtTpPess(iI)
ExitProcedure:
        Exit Sub
TrataErro:
        Call CR77Lib.oErr.CR_TrataErros(Err.Number, ErrorToString(), 0, "CAGED")
        Resume ExitProcedure
    End Sub
    '-------------------------------------------------------
    Private Sub optOpc_Click(ByRef Index As Short)
        '-------------------------------------------------------
        If Index = 1 Or Index = 2 Then
            ' Branch scope or specific lotação/time scope forces the per-company break off and
            ' locks it, so the rcevse layout is never combined with those filters; the other
            ' options unlock it.
            chkQuebraEmp.Value = 0
            chkQuebraEmp.Enabled = False
        Else
            chkQuebraEmp.Enabled = True
        End If

    End Sub
    '-------------------------------------------------------
    Private Sub PL1_Change(ByVal Indice As Short, ByVal Status As Boolean) Handles PL1.Change
        '-------------------------------------------------------
        If Status = False Then
            ' A cleared pick empties both the stored code and the displayed name.
            txNomeLotacao.Text = ""
            sLotac = ""
        Else
            ' A pick stores the code, shows its name and switches the scope to the specific
            ' lotação/time option.
            sLotac = PL1.Retorno1
            txNomeLotacao.Text = PL1.Retorno2
            optOpc_002.Value = True
        End If

    End Sub

    '-------------------------------------------------------
    Private Sub PL1_TrapError(ByVal Tipo As Short, ByVal CodErro As Integer, ByVal Descricao As String, ByVal OndeOcorreu As String) Handles PL1.TrapError
        '-------------------------------------------------------
        ' PLst com Erro
        Call CR77Lib.oErr.CR_TrataErros(CodErro, Descricao, 16, "Picklist")

    End Sub

    '-------------------------------------------------------
    Private Sub txeCompet_GotFocus() Handles txeCompet.GotFocus
        '-------------------------------------------------------
        txeCompet.Mask = "####\/##"

    End Sub
    ''' <summary>
    ''' Keeps lsDtCompet and llCompetencia in step with the box whenever it loses focus.
    ''' </summary>
    Private Sub txeCompet_LostFocus() Handles txeCompet.LostFocus
        '-------------------------------------------------------
        If CRLib80.CRBiblioteca.GetTextBoxValue(txeCompet) <> "" Then
            llCompetencia = CRLib80.CRBiblioteca.GetTextBoxValue(txeCompet)
            lsDtCompet = CRLib80.CRBiblioteca.GetTextBoxValue(txeCompet)
        Else
            llCompetencia = 0
            lsDtCompet = ""
        End If

    End Sub

    ''' <summary>
    ''' The specific-scope caption follows the break choice, matching the field used in the filter
    ''' and the picklist source.
    ''' </summary>
    Private Sub opQbrLT_000_Click() Handles opQbrLT_000.Click
        optOpc_002.Text = "Lotação Específica"
    End Sub
    Private Sub opQbrLT_001_Click() Handles opQbrLT_001.Click
        optOpc_002.Text = "Time Específico"
    End Sub

End Class
