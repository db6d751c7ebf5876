' Prints the transport-voucher delivery report for the user's chosen date range, scope (branch or
' lotação range), optional provider range and person type. cmdImprime_Click validates the inputs,
' builds a report selection formula and named formula values from the controls, picks one of two
' report files and runs Report1. The picklist PL1 fills the code text boxes: cmdPlst_Click passes
' the button index as PL1.Indice, and PL1_Change uses that index to choose which box gets the
' result. Form_Load sets defaults and increments the shared counter CR77Lib.I_ProcGeracaoAtivo,
' which Form_Unload decrements.
Partial Friend Class f76VTEntregaVale
    Inherits VBLibrary.VB6Form

    ''' <summary>
    ''' Passed to CR_fGetAgrupMatricula in cbTpPess_Click, and used in the selection formula only
    ''' when chkTpPessoa is unchecked.
    ''' </summary>
    Dim sCodAgrupMatr As String = ""
    Dim sTipoPessoa As String = ""
    Private vrLotac As String = "" '*** 23/01/2013 NOVA-130176

    Private Report1 As New CRRelMgr80.CRGerenciadorRelatorios

    Private Sub cbTpPess_Click() Handles cbTpPess.Click
        Dim sTPess As String = ""

        On Error Resume Next

        sTPess = cbTpPess.Text
        ' The type code is the text before the first hyphen; for "1-Funcionário", iPos is 2, so
        ' sTipoPessoa is "1". With no hyphen, Left gets -1 and raises an error that On Error
        ' Resume Next swallows, so sTipoPessoa keeps its previous value.
        Dim iPos As Short = InStr(sTPess, "-")
        sTipoPessoa = Microsoft.VisualBasic.Left(sTPess, iPos - 1)
        ' iPos is reused only to receive the return value, which is then ignored.
        iPos = CR77Lib.oFAD.CR_fGetAgrupMatricula(sTipoPessoa, sCodAgrupMatr)
    End Sub
    Private Sub chkQbrLot_Click() Handles chkQbrLot.Click
        ' A new page per lotação can be chosen only when breaking by lotação; toggling the break
        ' always clears it.
        If (chkQbrLot.Value = 1) Then
            chkPagNova.Value = 0
            chkPagNova.Enabled = True
        Else
            chkPagNova.Enabled = False
            chkPagNova.Value = 0
        End If
    End Sub
    Private Sub cmdImprime_Click() Handles cmdImprime.Click
        On Error GoTo L1
        Dim sql As String = ""

        ' In lotação mode a final code without an initial one is rejected, and an initial code
        ' alone is copied to the final box so the range covers that single code.
        If (optOpc(2).Value = True) Then
            If txNomeLotacao.Text = "" And txNomeLotacaoF.Text <> "" Then
                Call CR77Lib.oErr.CR_Msg(24, 64, "Crítica")
                cmdPlst(0).SetFocus()
                Exit Sub
            ElseIf txNomeLotacao.Text <> "" And txNomeLotacaoF.Text = "" Then
                txNomeLotacaoF.Text = txNomeLotacao.Text
            End If
        End If

        ' The provider range follows the same rule as the lotação range.
        If txPrestI.Text = "" And txPrestF.Text <> "" Then
            Call CR77Lib.oErr.CR_Msg(24, 64, "Crítica")
            cmdPlst(0).SetFocus()
            Exit Sub
        ElseIf txPrestI.Text <> "" And txPrestF.Text = "" Then
            txPrestF.Text = txPrestI.Text
        End If

        ' The dates are only checked here; they reach the report only as the Periodo1/Periodo2
        ' text values, not as part of the selection.
        If Not VBLibrary.VB6Methods.IsDate6(txeDataInicio.Text) Then
            Call CR77Lib.oErr.CR_Msg(22, 64, "Crítica")
            txeDataInicio.SetFocus()
            Exit Sub
        End If

        If Not VBLibrary.VB6Methods.IsDate6(txeDataFinal.Text) Then
            Call CR77Lib.oErr.CR_Msg(22, 64, "Crítica")
            txeDataFinal.SetFocus()
            Exit Sub
        End If

        ' Shows the hourglass; L0 restores it on both the normal path and the error path.
        Me.MousePointer = 11
        Call CR77LibRelats.CR_s77SetRPreviewDim(Report1, Me.Caption)

        Report1.LogOnServer(CR77Lib.CR_oRegConexao.FonteDados, CR77Lib.CR_oRegConexao.UserID, CR77Lib.CR_oRegConexao.UserPWD)

        ' User values are inserted between single quotes, so a code containing an apostrophe would
        ' break the formula text.
        sql = "{VALE_TRANSP_INDIV.vtiCodEmpresa} = '" & CR77LibLogin.HSIS.CodEmpresa & "'"

        'Ignora Candidato
        sql = sql & " and {MATRICULA_EXTERNA.mteCandidato} = 0"

        'Compartilha Lotação
        sql = sql & " and {LOTACAO.lotCodEmpresa} in ['" & CR77Lib.P_EmpLotac & "', '']"

        ' optOpc(1) limits the report to the chosen branch, and optOpc(2) adds the lotação range.
        ' With neither set, no branch filter is added.
        If optOpc(1).Value = True Then
            'Traz filial especifica    
            sql = sql & " and {MATRICULA_EXTERNA.mteNroFilial} = " & cbFilial.ItemData(cbFilial.ListIndex)
        ElseIf optOpc(2).Value = True Then
            'Traz lotacao
            sql = sql & " and {MATRICULA_EXTERNA.mteNroFilial} = " & cbFilial.ItemData(cbFilial.ListIndex)
            sql = sql & " AND {PESSOA_FUNC.pfuCodLotacao} >= '" & txNomeLotacao.Text & "'"
            sql = sql & " AND {PESSOA_FUNC.pfuCodLotacao} <= '" & txNomeLotacaoF.Text & "'"
        End If

        If txPrestI.Text <> "" Then
            sql = sql & " AND {LINHA.linCodPrestador} >='" & txPrestI.Text & "'"
            sql = sql & " AND {LINHA.linCodPrestador} <='" & txPrestF.Text & "'"
        End If

        If chkTpPessoa.Value = 0 Then
            sql = sql & " AND {MATRICULA_EXTERNA.mteCodAgrupMatr} = '" & sCodAgrupMatr & "'"
        End If

        Report1.SelectionFormula = sql

        ' The formula slots are numbered 0 to 6. Apostrophes in the company name are doubled so
        ' the name stays inside its quoted literal.
        Report1.SetFormula("NomEmpr= '" & Replace(CR77LibLogin.HSIS.NomeEmpresa, "'", "''") & "'", 0)
        Report1.SetFormula("Periodo1= '" & txeDataInicio.Text & "'", 1)
        Report1.SetFormula("Periodo2= '" & txeDataFinal.Text & "'", 2)
        Report1.SetFormula("ComplNormal= '" & IIf(opTpVale(0).Value, "Normal", "Complementar") & "'", 3)

        If txPrestI.Text <> "" Then
            Report1.SetFormula("Selecao= 'Prestador Inicial: " & txPrestI.Text & "   Final: " & txPrestF.Text & "'", 4)
        Else
            ' Slot 4 is cleared when no provider range is given.
            Report1.SetFormula("", 4)
        End If
        ' The checkbox states are passed as the numbers 0 or 1.
        Report1.SetFormula("QbrLot= " & CInt(chkQbrLot.Value), 5)
        Report1.SetFormula("PagNova= " & CInt(chkPagNova.Value), 6)

        If opRelat(0).Value Then
            Report1.ReportFileName = CR77Lib.CR_f76MontaNomeExterno("rbenvl", False, 0)
        Else
            Report1.ReportFileName = CR77Lib.CR_f76MontaNomeExterno("rbenap", False, 0)
        End If

        ' When Action(1) returns False, the report manager's own error code and message are shown
        ' instead of raising an error.
        If Not Report1.Action(1) Then
            Call CR77Lib.oErr.CR_ExibeErros(Report1.CodErro, Report1.MsgErro, 16, "Impressão", 0)
        End If

L0:
        Me.MousePointer = 0
        Exit Sub

L1:
        Call CR77Lib.oErr.CR_ExibeErros(Err.Number, Err.Description, 16, "Impressão", 0)
        Resume L0
    End Sub
    ''' <summary>
    ''' The index identifies which box the picklist result belongs to: 0 and 1 are the initial and
    ''' final provider, 2 and 3 the initial and final lotação, and 4 the line. It is stored in
    ''' PL1.Indice and comes back in PL1_Change.
    ''' </summary>
    Private Sub cmdPlst_Click(ByRef Index As Short)

        Me.MousePointer = 11

        PL1.DBClasse = CR77LibLogin.HSIS.BDClasse
        PL1.DBConexao = CR77LibLogin.HSIS.BDConexao
        PL1.Tipo = 0
        PL1.Indice = Index

        Select Case Index
            Case 0, 1
                PL1.Tipo = 0
                PL1.Titulo = "Prestadores de Benefícios"
                PL1.Campo1 = "prsCodPrestador"
                PL1.Campo2 = "prsRazaoSocial"
                ' Sql holds only the table and the WHERE clause; the two possible orderings go in
                ' separate properties. Only providers whose prsHabilitado is null or 0 are listed.
                PL1.Sql = "PRESTADOR_BENEFICIO WHERE prsCodEmpresa='" & CR77Lib.P_EmpPrest & "'" & " AND (prsHabilitado Is Null OR prsHabilitado = 0)"
                PL1.SqlOrdCod = "ORDER BY prsCodPrestador ASC"
                PL1.SqlOrdAlfa = "ORDER BY prsRazaoSocial ASC"

            Case 2, 3
                PL1.Tipo = 0
                PL1.Titulo = "Lotação" '*** 23/01/2013 / NOVA-130176 ***
                PL1.Campo1 = "lotCodLotacao"
                PL1.Campo2 = "lotDenominacao"
                PL1.Sql = "LOTACAO WHERE lotCodEmpresa='" & CR77Lib.P_EmpLotac & "'" & " AND lotHabilitado=0" '*** 23/01/2013 / NOVA-130176 ***
                PL1.SqlOrdCod = "ORDER BY lotCodLotacao ASC" '*** 30/04/2013 / CHG11473 ***
                PL1.SqlOrdAlfa = "ORDER BY lotDenominacao ASC" '*** 30/04/2013 / CHG11473 ***

            Case 4
                PL1.Tipo = 0
                PL1.Titulo = "Linhas de Vale Transporte"
                PL1.Campo1 = "linCodLinha"
                PL1.Campo2 = "linDenominacao"
                PL1.Sql = "LINHA WHERE linTipoPassagem='3'"
                PL1.SqlOrdCod = "ORDER BY linCodLinha ASC" '*** 30/04/2013 / CHG11473 ***
        End Select

        ' The hourglass set above is cleared in PL1_Change or PL1_TrapError.
        PL1.Ativa()

    End Sub
    Private Sub cmdTelaOK_Click()
        Call VBLibrary.VB6Methods.Unload6(Me)
    End Sub
    Private Sub CRTBAR1_Clicado(ByVal Button As Object) Handles CRTBAR1.Clicado

        On Error GoTo L1

        Dim Botao As Object

        ' Only SAI and IMPRIME do anything; the other keys fall through without effect.
        Botao = Button.Key

        If (Botao = "SAI") Then
            Call VBLibrary.VB6Methods.Unload6(Me)
            Exit Sub
        ElseIf (Botao = "INCLUI") Then

        ElseIf (Botao = "EDITA") Then

        ElseIf (Botao = "EXCLUI") Then

        ElseIf (Botao = "SALVA") Then

        ElseIf (Botao = "CANCELA") Then

        ElseIf (Botao = "IMPRIME") Then
            cmdImprime_Click()
        End If

L0:
        Me.MousePointer = 0
        Exit Sub

L1:
        Call CR77Lib.oErr.CR_ExibeErros(Err.Number, Err.Description, 16, "Operação", 0)
        Resume L0
    End Sub
    Private Sub Form_Activate() Handles MyBase.Activate
        txeDataInicio.SetFocus()
    End Sub
    ''' <summary>
    ''' Builds the filter lists, selects the branch scope and lotação break by default, and prepares
    ''' Report1.
    ''' </summary>
    Private Sub Form_Load() Handles MyBase.Load
        Call CR77Lib.setaHelpContextID(Me)

        Me.Icon = CR77LibView.FMDI.Icon

        Me.Left = 100
        Me.Top = 100

        Call CRTBAR1.CR_MostraTitulo(CR77LibLogin.HSIS.MostraTituloTBar)
        Call CRTBAR1.CR_SetBarra("0000001")

        Call CR77Lib.oModObj.CR_sCarregaFiliais(cbFilial, 2)
        Call CR77Lib.oModObj.CR_sCarregaTpPess(cbTpPess, 2)

        optOpc(1).Value = True
        chkQbrLot.Value = 1

        Report1 = New CRRelMgr80.CRGerenciadorRelatorios
        Call CR77LibRelats.CR_s77SetRPreviewDim(Report1, Me.Caption)
        ' Paired with the decrement in Form_Unload, so the shared counter reflects how many of
        ' these forms are open.
        CR77Lib.I_ProcGeracaoAtivo = CR77Lib.I_ProcGeracaoAtivo + 1
    End Sub
    Private Sub Form_Unload(ByRef Cancel As Short) Handles MyBase.Unload
        CR77Lib.I_ProcGeracaoAtivo = CR77Lib.I_ProcGeracaoAtivo - 1
    End Sub
    Private Sub PL1_Change(ByVal Indice As Short, ByVal Status As Boolean) Handles PL1.Change
        ' A False status clears the box matching the index, so a cancelled pick leaves no stale
        ' code behind.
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
            Me.MousePointer = 0

            Exit Sub
        End If

        ' On success, the returned code goes into the box chosen by the index that cmdPlst_Click
        ' stored.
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
        Me.MousePointer = 0
    End Sub
    Private Sub PL1_TrapError(ByVal Tipo As Short, ByVal CodErro As Integer, ByVal Descricao As String, ByVal OndeOcorreu As String) Handles PL1.TrapError
        Call CR77Lib.oErr.CR_TrataErros(CodErro, Descricao, 16, "Picklist")
        Me.MousePointer = 0
    End Sub
    Private Sub txeDataFinal_GotFocus() Handles txeDataFinal.GotFocus
        ' The date mask is applied when the field gets focus, giving dd/mm/yyyy-shaped input that
        ' IsDate6 then checks at print time.
        txeDataFinal.Mask = "##/##/####"
    End Sub
    Private Sub txeDataInicio_GotFocus() Handles txeDataInicio.GotFocus
        txeDataInicio.Mask = "##/##/####"
    End Sub

End Class
