' Prints a per-person lines report. The toolbar handler calls sImprime, which checks the start/end
' range boxes, builds a record selection formula, sets three numbered report formulas and runs the
' report through Report1. The selection formula combines the chosen option, an optional provider
' range and a restriction string. The range boxes are filled by the PL1 picklist, whose Indice is
' the index of the cmdPLst button that opened it, so PL1_Change writes the returned code into the
' matching box. Form_Load loads the branch combos and disables the current-collaborator option
' when VT_lidCodPessoa is -1.
Partial Class f76VTLinhaIndivImp

    Dim Report1 As New CRRelMgr80.CRGerenciadorRelatorios
    Public cmdPLst As VBLibrary.VB6ControlArray(Of VBLibrary.VB6CommandButton)
    Public optOpc As VBLibrary.VB6ControlArray(Of VBLibrary.VB6OptionButton)

    <System.Diagnostics.DebuggerNonUserCode()> _
    Public Sub New()
        InitializeComponents()
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub InitializeComponents()
        Me.ObjectIsInitializing = True
        InitializeComponent()
        cmdPLst = New VBLibrary.VB6ControlArray(Of VBLibrary.VB6CommandButton)(New VBLibrary.VB6CommandButton() {cmdPLst_000, cmdPLst_001, cmdPLst_002, cmdPLst_003})
        optOpc = New VBLibrary.VB6ControlArray(Of VBLibrary.VB6OptionButton)(New VBLibrary.VB6OptionButton() {optOpc_000, optOpc_001, optOpc_003, optOpc_002})
        Me.ObjectIsInitializing = False
    End Sub

    ''' <summary>
    ''' Any runtime error jumps to TrataErro, which shows it and resumes at Saida so the pointer is
    ''' reset.
    ''' </summary>
    Private Sub sImprime()
        Dim sRestricao As String
        Dim sFormula As String
        sFormula = ""
        sRestricao = ""
        On Error GoTo TrataErro
        If optOpc(2).Value Then
            ' With the lotação option, an end code without a start code is rejected with message
            ' 24. A start code alone is copied to the end box, giving a one-value range.
            If txNomeLotacao.Text = "" And Not txNomeLotacaoF.Text = "" Then
                oErr.CR_Msg(24, vbInformation, "Crítica")
                cmdPLst(0).SetFocus()
                Exit Sub
            ElseIf Not txNomeLotacao.Text = "" And txNomeLotacaoF.Text = "" Then
                txNomeLotacaoF.Text = txNomeLotacao.Text
            End If
        End If
        ' The same rule applies to the provider range under every option.
        If txPrestI.Text = "" And Not txPrestF.Text = "" Then
            oErr.CR_Msg(24, vbInformation, "Crítica")
            cmdPLst(0).SetFocus()
            Exit Sub
        ElseIf Not txPrestI.Text = "" And txPrestF.Text = "" Then
            txPrestF.Text = txPrestI.Text
        End If
        Me.MousePointer = vbHourglass
        Report1.LogOnServer(CR_oRegConexao.FonteDados, CR_oRegConexao.UserID, CR_oRegConexao.UserPWD)
        sFormula = "{MATRICULA_EXTERNA.mteCodEmpresa} = '" & HSIS.CodEmpresa & "'"
        ' The agrupamento clause is added here only when chkTpPessoa is unchecked.
        If chkTpPessoa.Value = vbUnchecked Then
            sFormula = sFormula & " and {MATRICULA_EXTERNA.mteCodAgrupMatr} = '" & VT_lidCodAgrupMatr & "'"
        End If
        sFormula = sFormula & " and {MATRICULA_EXTERNA.mteCandidato} = 0"
        ' Option 0 adds no clause, so it keeps only the company, agrupamento and non-candidate
        ' tests.
        If optOpc(1).Value Then
            'filiais
            If cbFilial.Text = cbFilialF.Text Then
                sFormula = sFormula & " AND {MATRICULA_EXTERNA.mteNroFilial} = " & cbFilial.ItemData(cbFilial.ListIndex)
            Else
                sFormula = sFormula & " AND {MATRICULA_EXTERNA.mteNroFilial} >= " & cbFilial.ItemData(cbFilial.ListIndex)
                sFormula = sFormula & " AND {MATRICULA_EXTERNA.mteNroFilial} <= " & cbFilialF.ItemData(cbFilialF.ListIndex)
            End If
        ElseIf optOpc(2).Value Then
            'lotacao
            If cbFilial.Text = cbFilialF.Text Then
                sFormula = sFormula & " AND {MATRICULA_EXTERNA.mteNroFilial} = " & cbFilial.ItemData(cbFilial.ListIndex)
            Else
                sFormula = sFormula & " AND {MATRICULA_EXTERNA.mteNroFilial} >= " & cbFilial.ItemData(cbFilial.ListIndex)
                sFormula = sFormula & " AND {MATRICULA_EXTERNA.mteNroFilial} <= " & cbFilialF.ItemData(cbFilialF.ListIndex)
            End If
            ' Lotação codes are quoted, so the range is compared as strings.
            sFormula = sFormula & " AND {PESSOA_FUNC.pfuCodLotacao} >= '" & txNomeLotacao.Text & "'"
            sFormula = sFormula & " AND {PESSOA_FUNC.pfuCodLotacao} <= '" & txNomeLotacaoF.Text & "'"
        ElseIf optOpc(3).Value Then
            'colaborador
            If chkTpPessoa.Value = vbChecked Then
                'pessoa
                sFormula = sFormula & " and {MATRICULA_EXTERNA.mteCodAgrupMatr} = '" & VT_lidCodAgrupMatr & "'"
            End If
            ' When chkTpPessoa is checked, the agrupamento clause that was skipped at the top is
            ' added here, so this option filters by it in both cases. Branch and matriculation
            ' come from the VT_lid values unquoted.
            sFormula = sFormula & " AND {MATRICULA_EXTERNA.mteNroFilial} = " & VT_lidNroFilial & " and {MATRICULA_EXTERNA.mteNroMatrExterno} = " & VT_lidMatricula
        End If

        ' The end code was already defaulted above, so a start code alone gives a single-provider
        ' range.
        If txPrestI.Text <> "" Then
            sFormula = sFormula & " AND {LINHA.linCodPrestador} >='" & txPrestI.Text & "'"
            sFormula = sFormula & " AND {LINHA.linCodPrestador} <='" & txPrestF.Text & "'"
        End If

        ' The restriction is appended with no connector, so it takes effect as returned.
        sRestricao = CR_GetSqlRelRestricao(HSIS.CodEmpresa, "{MATRICULA_EXTERNA.mteNroFilial}", "{PESSOA_FUNC.pfuCodLotacao}", oModObj.CR_TipoRestricao)
        sFormula = sFormula & sRestricao
        Report1.SelectionFormula = sFormula
        ' Slot 0 holds the company name. Each single quote is doubled, so a name containing '
        ' becomes '' and stays one string literal.
        Report1.SetFormula("NomEmpr= '" & Replace(HSIS.NomeEmpresa, "'", "''") & "'", 0)
        If txPrestI.Text <> "" Then
            ' Slot 1 holds the selection caption, and it is cleared when no provider range is
            ' used.
            Report1.SetFormula("Selecao= " & "'Prestador Inicial: " & txPrestI.Text & "   Final: " & txPrestF.Text & "'", 1)
        Else
            Report1.SetFormula("", 1)
        End If
        ' Slot 2 receives the numeric check state of chkQbrLot.
        Report1.SetFormula("QbrLot= " & chkQbrLot.Value, 2)

        Report1.ReportFileName = CR_f76MontaNomeExterno("rblnin", False, 0)
        ' A False result shows the report's own error code and message instead of raising.
        If Not Report1.Action(1) Then
            Dim X6 As Short
            X6 = oErr.CR_ExibeErros(Report1.CodErro, Report1.MsgErro, 16, "Impressão", 0)
        End If
Saida:
        Me.MousePointer = vbDefault
        Exit Sub
TrataErro:
        Dim X7 As Short
        X7 = oErr.CR_ExibeErros(Err.Number, Err.Description, 16, "Impressão", 0)
        Resume Saida
    End Sub


    ''' <summary>
    ''' Configures PL1 for the clicked button. Index 0/1 lists providers and 2/3 lists lotações;
    ''' Indice carries the index back in PL1_Change.
    ''' </summary>
    Private Sub cmdPlst_Click(ByRef Index As Short)

        Me.MousePointer = vbHourglass
        PL1.DBClasse = HSIS.BDClasse
        PL1.DBConexao = HSIS.BDConexao
        PL1.Tipo = crPLsTitEsq
        PL1.Indice = Index
        Select Case Index
            Case 0, 1 'prestador
                PL1.Tipo = crPLsTitEsq
                PL1.Titulo = "Prestadores de Benefícios"
                PL1.Campo1 = "prsCodPrestador"
                PL1.Campo2 = "prsRazaoSocial"
                ' Only providers of company P_EmpPrest with prsHabilitado null or 0 are listed.
                PL1.Sql = "PRESTADOR_BENEFICIO WHERE prsCodEmpresa='" & P_EmpPrest & "' AND (prsHabilitado Is Null OR prsHabilitado = 0)"
                PL1.SqlOrdCod = "ORDER BY prsCodPrestador ASC"
                PL1.SqlOrdAlfa = "ORDER BY prsRazaoSocial ASC"
            Case 2, 3 'lotacao
                PL1.Tipo = crPLsTitEsq
                PL1.Titulo = "Lotação"
                PL1.Campo1 = "lotCodLotacao"
                PL1.Campo2 = "lotDenominacao"
                PL1.Sql = "LOTACAO WHERE lotCodEmpresa='" & P_EmpLotac & "' AND lotHabilitado=0"
                PL1.SqlOrdCod = "ORDER BY lotCodLotacao ASC"
                PL1.SqlOrdAlfa = "ORDER BY lotDenominacao ASC"
        End Select
        ' The hourglass set above is reset in PL1_Change or PL1_TrapError.
        PL1.Ativa()
    End Sub

    Private Sub CRTBAR1_Clicado(ByVal Button As Object) Handles CRTBAR1.Clicado

        On Error GoTo TrataErro

        Select Case Button.Key
            Case "SAI"
                VBLibrary.VB6Methods.Unload6(Me)
            Case "IMPRIME"
                Call sImprime()
        End Select
Saida:
        Exit Sub

TrataErro:

        Dim X1 As Short
        X1 = oErr.CR_ExibeErros(Err.Number, Err.Description, 16, "Operação", 0)
        Resume Saida

    End Sub

    Private Sub Form_Load() Handles MyBase.Load

        setaHelpContextID(Me)
        CR_s76CenterForm(Me)

        '-- Traz a Toolbar
        CRTBAR1.CR_MostraTitulo(HSIS.MostraTituloTBar)
        CRTBAR1.CR_SetBarra("0000001")

        '-- Traz as Filiais
        oModObj.CR_sCarregaFiliais(cbFilial, 2)
        oModObj.CR_sCarregaFiliais(cbFilialF, 2)

        '-- Trata a op. "Colaborador Corrente"
        If VT_lidCodPessoa = -1 Then
            optOpc(3).Enabled = False
            optOpc(0).Value = True
        End If

        '-- Atribui os parametros conforme a Scala de Previsualização
        Report1 = New CRRelMgr80.CRGerenciadorRelatorios
        Call CR_s77SetRPreviewDim(Report1, "Linhas por Pessoa")

    End Sub

    Private Sub Form_Unload(ByRef Cancel As Short) Handles MyBase.Unload

    End Sub

    Private Sub PL1_Change(ByVal Indice As Short, ByVal Status As Boolean) Handles PL1.Change

        ' A False status clears the box belonging to Indice instead of filling it.
        If Status = False Then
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
            Me.MousePointer = vbDefault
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
        End Select

        Me.MousePointer = vbDefault

    End Sub

    Private Sub PL1_TrapError(ByVal Tipo As Short, ByVal CodErro As Integer, ByVal Descricao As String, ByVal OndeOcorreu As String) Handles PL1.TrapError

        ' The pointer is reset here as well, so the hourglass from cmdPlst_Click is cleared on the
        ' error path.
        oErr.CR_TrataErros(CodErro, Descricao, 16, "Picklist")
        Me.MousePointer = vbDefault

    End Sub
End Class
