''' <summary>
''' Lets the user compute, review, apply and delete independent salary adjustments, each kept as a
''' log identified by txCdIdent/txDescr. Form_Load wires the database objects and fills the filter
''' lists for unions, lotações, cargos, person types and branches. Each "opção" checkbox enables its
''' filter and clears its selection when turned off. cmdReajusta validates the screen, rebuilds the
''' comma-separated filter fields and starts a dissídio or normal adjustment. cmdEfetiva walks the
''' log rows for the identifier, writes each into salary history and audit, then clears the log. The
''' single picklist PL1 serves several buttons, and the index passed to it decides which field
''' PL1_Change fills.
''' </summary>
Friend Class f76ReajIndependente
    ''' <summary>
    ''' liFilial is 0 when the combo shows "TODAS", otherwise the numeric value Val reads from the
    ''' combo text (see cbFilial_Click).
    ''' </summary>
    Private liFilial, liOpcao As Short
    ''' <summary>
    ''' Gets its connection and database type in Form_Load and is released in Form_Unload.
    ''' </summary>
    Private oRI As New o76ReajIndependente
    ''' <summary>
    ''' Must get its connection in Form_Load before sCarregaSind calls MontaSet on it.
    ''' </summary>
    Private oSind As New oSindicato
    ''' <summary>
    ''' Comma-separated union codes taken from the selected lstSind entries; cmdReajusta rebuilds it
    ''' from empty on every call, so it stays empty when the union filter is off.
    ''' </summary>
    Private sRlSind As String = ""
    ''' <summary>
    ''' Comma-separated lotação codes, each cut from the first 17 characters of a selected lstLotac
    ''' entry; it stays empty when the filter is off.
    ''' </summary>
    Private sRlLotac As String = ""
    ''' <summary>
    ''' Points at the f76SelecaoTabFaixa form, assigned in Form_Load.
    ''' </summary>
    Public WithEvents TabFaixa As VBLibrary.VB6Form
    ''' <summary>
    ''' Used only by Command1_Click to delete every adjustment header of the company with
    ''' TipoReajuste 1.
    ''' </summary>
    Private oLogHdr As New o76LogReajusteHeader
    ''' <summary>
    ''' Comma-separated person-type codes taken from the text before the first hyphen of each
    ''' selected lstTpPes entry.
    ''' </summary>
    Dim sRlTpPess As String = ""
    ''' <summary>
    ''' Comma-separated cargo codes, each the first 8 characters of a selected lstCargo entry with
    ''' the padding trimmed.
    ''' </summary>
    Dim sRlCargo As String = ""

    ''' <summary>
    ''' Builds the designer controls, then groups the option and command buttons into the indexed
    ''' arrays that the handlers below use.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()> _
    Public Sub New()
        MyBase.New()
        InitializeComponents()
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub InitializeComponents()
        MyBase.ObjectIsInitializing = True
        InitializeComponent()
        opHistR615 = New VBLibrary.VB6ControlArray(Of VBLibrary.VB6OptionButton)(New VBLibrary.VB6OptionButton() {opHistR615_001, opHistR615_000})
        opConcAvo = New VBLibrary.VB6ControlArray(Of VBLibrary.VB6OptionButton)(New VBLibrary.VB6OptionButton() {opConcAvo_001, opConcAvo_000})
        cmdPlist = New VBLibrary.VB6ControlArray(Of VBLibrary.VB6CommandButton)(New VBLibrary.VB6CommandButton() {cmdPlist_004, cmdPlist_003, cmdPlist_001, cmdPlist_000})
        optFormaReaj = New VBLibrary.VB6ControlArray(Of VBLibrary.VB6OptionButton)(New VBLibrary.VB6OptionButton() {optFormaReaj_001, optFormaReaj_000})
        MyBase.ObjectIsInitializing = False
    End Sub

    '---------------------------------------------------------------------------------------
    ' Method   : sCarregaCargos
    ' DateTime : 02/08/2007 16:30
    ' Purpose  : Carga da picklist de Cargos
    ' Obs.     : Recebe ListBox por parâmetro para que seja crida a chamada de outras
    '---------------------------------------------------------------------------------------

    Private Sub sCarregaCargos(ByRef pLstCargo As VBLibrary.VB6ListBox)

        ' On any database error the handler at TrataErro either resumes at the next statement or
        ' jumps to TrapErro, where the list is shown again and the recordset closed.
        On Error GoTo TrataErro
        Dim sSql As String
        Dim sCodCargo As String
        Dim RS As ADODB.Recordset

        sSql = "SELECT CodCargo, Denominacao From CES_CARGO"
        ' Restricts to enabled cargos (Habilitado=0) of the cargo company P_EmpCargo, with single
        ' quotes doubled so the value stays one SQL literal.
        sSql = sSql + " WHERE CodEmpresa = '" & Replace(P_EmpCargo, "'", "''") & "' AND Habilitado=0"
        sSql = sSql + " Order by CodCargo ASC"

        RS = HSIS.BDConexao.Execute(sSql)

        pLstCargo.Clear()
        ' The list is hidden while it fills and made visible again under TrapErro, so it reappears
        ' on both the normal path and the error path.
        pLstCargo.Visible = False
        Do While Not RS.EOF
            ' Pads and then cuts the code to exactly 8 characters so every entry starts with a
            ' fixed-width code; for example code "12" becomes "12      - " plus the name.
            ' cmdReajusta reads the code back with Left(…, 8), so both widths must stay equal.
            sCodCargo = Trim(RS.Fields("CodCargo").Value) & Space(8)
            sCodCargo = Strings.Left(sCodCargo, 8)
            pLstCargo.AddItem(sCodCargo & " - " & RS.Fields("Denominacao").Value, -1)
            RS.MoveNext()
        Loop
TrapErro:
        pLstCargo.Visible = True
        ' The recordset is closed only if it was created, because this label is also reached from
        ' the error handler.
        If RS Is Nothing = False Then
            RS.Close()
        End If
        RS = Nothing
        Exit Sub

TrataErro:
        ' A handler result of 5 resumes at the statement after the failure; any other result goes
        ' to cleanup.
        If oErr.CR_TrataErros(Err.Number, ErrorToString(), 0, "Carrega Cargos") = 5 Then
            Resume Next
        Else
            Resume TrapErro
        End If
    End Sub

    '---------------------------------------------------------------------------------------
    ' Method   : sListaLotacao
    ' DateTime :
    ' Purpose  : Carrega a ListBox frLotac com as lotações cadastrdas para a empresa
    '---------------------------------------------------------------------------------------

    Private Sub sListaLotacao()

        ' Uses the same error scheme as sCarregaCargos: a result of 5 resumes at the next
        ' statement, anything else goes to the cleanup label.
        On Error GoTo TrataErro
        Dim iRetorno As Short
        Dim sSql, sCodLotac As String
        Dim RS As ADODB.Recordset

        sSql = "SELECT lotCodlotacao, lotDenominacao FROM LOTACAO"
        ' The list is emptied before the query runs, so a failed load leaves it empty rather than
        ' holding old entries.
        lstLotac.Clear()
        ' Only enabled lotações (lotHabilitado=0) of P_EmpLotac are listed, with single quotes in
        ' the code doubled.
        sSql = sSql & " WHERE lotCodEmpresa = '" & Replace(P_EmpLotac, "'", "''") & "' AND lotHabilitado=0"
        sSql = sSql & " ORDER BY lotCodLotacao ASC"
        RS = HSIS.BDConexao.Execute(sSql)
        Do While Not RS.EOF
            ' Fixes the code to 17 characters so cmdReajusta can recover it with Left(…, 17). A
            ' code longer than 17 characters is cut the same way on both sides.
            sCodLotac = Trim(RS.Fields("lotCodlotacao").Value) & Space(17)
            sCodLotac = Strings.Left(sCodLotac, 17)
            lstLotac.AddItem(sCodLotac & " - " & RS.Fields("lotDenominacao").Value, -1)
            RS.MoveNext()
        Loop

TrapErro:
        If RS Is Nothing = False Then
            RS.Close()
        End If
        RS = Nothing
        Exit Sub

TrataErro:
        iRetorno = oErr.CR_TrataErros(Err.Number, ErrorToString(), 0, "Carrega Lotações")
        If iRetorno = 5 Then
            Resume Next
        Else
            Resume TrapErro
        End If
    End Sub

    '---------------------------------------------------------------------------------------
    ' Method   : fGetVlrFicha
    ' DateTime : 20/06/2014 13:01
    ' Purpose  : Busca o valor de uma determinada rubrica na último mês de pagamento da
    '            competência em questão
    '---------------------------------------------------------------------------------------

    Private Function fGetVlrFicha(ByVal pCodPessoa As Integer, ByVal lCompet As Integer, ByVal pCodRub As Short) As Double
        Dim sSql As String = ""

        On Error GoTo TrataErro

        ' Returns 0 unless a matching row is found.
        fGetVlrFicha = 0
        ' Joins each detail row to its header on the full key (person, competence, payroll types,
        ' start of validity, payroll characteristic) and keeps only payroll types flagged
        ' tflFolhaConsolidadora = 1.
        sSql = "SELECT * FROM FICHAFINANC_DETALHE,"
        sSql = sSql & " FICHAFINANC_HEADER, TIPOFOLHA "
        sSql = sSql & " WHERE fihCodPessoa=" & pCodPessoa
        sSql = sSql & " AND fihDataCompet=" & lCompet
        sSql = sSql & " AND finCodigoRubrica=" & pCodRub
        sSql = sSql & " AND fihCodPessoa = finCodPessoa"
        sSql = sSql & " AND fihDataCompet = finDataCompet"
        sSql = sSql & " AND fihTipoFolha = finTipoFolha"
        sSql = sSql & " AND fihTipoFolhaSecund = finTipoFolhaSecund"
        sSql = sSql & " AND fihDtInicVigencia = finDtInicVigencia"
        sSql = sSql & " AND fihCaracFolha = finCaracFolha"
        sSql = sSql & " AND fihTipoFolhaSecund=tflCodFolha"
        sSql = sSql & " AND tflFolhaConsolidadora = 1"
        ' Sorting by most recent start of validity, then most recent payment date, puts the latest
        ' payment of the competence in the first row.
        sSql = sSql & " ORDER BY finDtInicVigencia Desc, fihDataPagto Desc"

        Dim RS As ADODB.Recordset
        RS = HSIS.BDConexao.Execute(sSql)

        '' Fica com o valor do primeiro registro apenas
        If Not RS.EOF Then
            ' Only the first row is read, so with several payments in the competence the latest
            ' one wins; the value passes through CR_fFormataValor before it is returned.
            fGetVlrFicha = oLib.CR_fFormataValor(RS.Fields("finValorMonetario").Value)
        End If

TrapErro:
        If RS Is Nothing = False Then
            RS.Close()
        End If
        RS = Nothing
        Exit Function

TrataErro:
        ' A handler result of 5 resumes at the next statement; otherwise the function returns 0
        ' and leaves through the cleanup label.
        If oErr.CR_TrataErros(Err.Number, ErrorToString(), 0, "BuscaValorRubrica") = 5 Then
            Resume Next
        End If

        fGetVlrFicha = 0
        Resume TrapErro

    End Function

    ''' <summary>
    ''' Fills lstSind with "code - name" entries through the oSind object rather than SQL.
    ''' cmdReajusta later splits each entry at its first hyphen to recover the code.
    ''' </summary>
    Private Sub sCarregaSind()

        On Error GoTo TrataErro
        Dim iRetorno As Short

        With oSind
            lstSind.Clear()
            ' TpAcesso and Habilitado are set before MontaSet, which opens the record set that the
            ' loop then walks.
            .TpAcesso = 0
            .Habilitado = 1
            .MontaSet()
            If .Retorno = 0 Then
                ' Retorno 0 means a record is current; LeProximo moves on, and any other Retorno
                ' ends the loop, which also covers an empty set.
                Do While .Retorno = 0
                    lstSind.AddItem(.CodSindicato & " - " & .NomeSindicato, -1)
                    .LeProximo()
                    ' Lets pending window messages run while many unions load.
                    VBLibrary.VB6Methods.DoEvents6()
                Loop
            End If
        End With

TrapErro:
        Exit Sub

TrataErro:
        ' Errors are shown with CR_ExibeErros; a result of 5 resumes at the next statement,
        ' otherwise the method exits.
        iRetorno = oErr.CR_ExibeErros(Err.Number, Err.Description, 16, "Carga Sindicatos", 0)
        If iRetorno = 5 Then
            Resume Next
        Else
            Resume TrapErro
        End If
    End Sub

    Private Sub cbFilial_Click() Handles cbFilial.Click
        ' "TODAS" means no branch filter and is stored as 0.
        If cbFilial.Text = "TODAS" Then
            liFilial = 0
        Else
            ' Val reads the leading number of the combo text, so an entry that does not start with
            ' a number gives 0, the same as "TODAS".
            liFilial = Val(cbFilial.Text)
        End If
    End Sub

    Private Sub chkDissidio_Click() Handles chkDissidio.Click
        ' Checking dissídio enables its dependent options and selects the first history option by
        ' default. The proportional dissídio box starts unchecked, and chkPerVar stays disabled
        ' until chkDissProp is checked.
        If chkDissidio.Value = VBLibrary.VBRUN.CheckBoxConstants.vbChecked Then
            chkDissProp.Value = VBLibrary.VBRUN.CheckBoxConstants.vbUnchecked
            chkDissProp.Enabled = True
            chkPerVar.Value = VBLibrary.VBRUN.CheckBoxConstants.vbUnchecked
            chkPerVar.Enabled = False

            lbIdentif.Enabled = True
            chkSalAtual.Enabled = True
            frHistR615.Enabled = True
            opHistR615(0).Value = True
            chkAdicDif.Enabled = True

        Else
            ' Unchecking dissídio clears every dependent value (history codes, dates, labels,
            ' salary and difference boxes) so that no leftover entry reaches the checks in
            ' cmdReajusta.
            chkDissProp.Value = VBLibrary.VBRUN.CheckBoxConstants.vbUnchecked
            chkPerVar.Value = VBLibrary.VBRUN.CheckBoxConstants.vbUnchecked
            chkDissProp.Enabled = False
            chkPerVar.Enabled = False
            txHistDissidio.Text = ""
            txeDtDissidio.Text = ""

            lbIdentif.Enabled = False
            lblHist.Caption = ""
            txHistAdmissao.Text = ""
            lblAdmissao.Caption = ""
            chkSalAtual.Value = VBLibrary.VBRUN.CheckBoxConstants.vbUnchecked
            chkSalAtual.Enabled = False

            opHistR615(0).Value = False
            opHistR615(1).Value = False
            frHistR615.Enabled = False
            chkAdicDif.Value = VBLibrary.VBRUN.CheckBoxConstants.vbUnchecked
            chkAdicDif.Enabled = False
        End If
    End Sub

    Private Sub chkDissProp_Click() Handles chkDissProp.Click

        ' Proportional dissídio controls chkPerVar and the "avos" option frame: turning it off
        ' clears and disables both, and turning it on enables them with the first "avos" option
        ' selected.
        If chkDissProp.Value = VBLibrary.VBRUN.CheckBoxConstants.vbUnchecked Then
            chkPerVar.Value = VBLibrary.VBRUN.CheckBoxConstants.vbUnchecked
            chkPerVar.Enabled = False
            opConcAvo(0).Value = False
            opConcAvo(1).Value = False
            frConcAvo.Enabled = False
        Else
            chkPerVar.Enabled = True
            frConcAvo.Enabled = True
            opConcAvo(0).Value = True
        End If
    End Sub

    Private Sub chkOpcaoCargo_Click() Handles chkOpcaoCargo.Click
        Dim i As Short

        ' Turning the cargo filter off deselects every cargo, so turning it on again starts with
        ' nothing selected; cmdReajusta then rejects the run until a cargo is chosen.
        If chkOpcaoCargo.Value = VBLibrary.VBRUN.CheckBoxConstants.vbUnchecked Then

            For i = 0 To lstCargo.ListCount - 1
                lstCargo.Selected(i) = False
            Next i

            frCargo.Enabled = False
        Else
            frCargo.Enabled = True
        End If
    End Sub

    Private Sub chkOpcaoFil_Click() Handles chkOpcaoFil.Click

        ' The branch combo returns to its first entry whether the filter is being turned on or
        ' off.
        cbFilial.ListIndex = 0

        If chkOpcaoFil.Value = VBLibrary.VBRUN.CheckBoxConstants.vbChecked Then
            cbFilial.Enabled = True
        Else
            cbFilial.Enabled = False
        End If
    End Sub

    Private Sub chkOpcaoLotac_Click() Handles chkOpcaoLotac.Click
        Dim i As Short

        ' Same rule as the cargo filter: switching the filter off clears the lotação selection
        ' before disabling the frame.
        If chkOpcaoLotac.Value = VBLibrary.VBRUN.CheckBoxConstants.vbUnchecked Then

            For i = 0 To lstLotac.ListCount - 1
                lstLotac.Selected(i) = False
            Next i

            frLotac.Enabled = False
        Else
            frLotac.Enabled = True
        End If
    End Sub

    Private Sub chkOpcaoSind_Click() Handles chkOpcaoSind.Click
        Dim i As Short

        ' Switching the union filter off clears every union selection before disabling the frame.
        If chkOpcaoSind.Value = VBLibrary.VBRUN.CheckBoxConstants.vbUnchecked Then

            For i = 0 To lstSind.ListCount - 1
                lstSind.Selected(i) = False
            Next i

            frSind.Enabled = False
        Else
            frSind.Enabled = True
        End If
    End Sub

    Private Sub chkOpcaoTpPessoa_Click() Handles chkOpcaoTpPessoa.Click
        Dim i As Short

        ' Switching the person-type filter off clears every selection before disabling the frame.
        If chkOpcaoTpPessoa.Value = VBLibrary.VBRUN.CheckBoxConstants.vbUnchecked Then

            For i = 0 To lstTpPes.ListCount - 1
                lstTpPes.Selected(i) = False
            Next i

            frTipoPessoa.Enabled = False
        Else
            frTipoPessoa.Enabled = True
        End If
    End Sub

    Private Sub chkOpcaoTpSal_Click() Handles chkOpcaoTpSal.Click

        ' The salary type is cleared on every toggle, so a new value has to be picked through
        ' cmdPlist(3) each time the filter is turned on.
        txTpSal.Text = ""
        If chkOpcaoTpSal.Value = VBLibrary.VBRUN.CheckBoxConstants.vbChecked Then
            cmdPlist(3).Enabled = True
        Else
            cmdPlist(3).Enabled = False
        End If
    End Sub

    Private Sub chkPerVar_Click() Handles chkPerVar.Click

        ' Variable percentage forces the range-table option and disables the fixed-percentage
        ' option; unchecking it re-enables the fixed option and selects it again.
        If chkPerVar.Value = VBLibrary.VBRUN.CheckBoxConstants.vbChecked Then
            optFormaReaj(1).Value = True
            optFormaReaj(0).Enabled = False
        Else
            optFormaReaj(0).Enabled = True
            optFormaReaj(0).Value = True
        End If
    End Sub

    Private Sub chkSalAtual_Click() Handles chkSalAtual.Click

        ' When the current salary is used, the history-based dissídio options are cleared and
        ' disabled; cmdReajusta then skips the history code and dissídio date checks.
        If chkSalAtual.Value = VBLibrary.VBRUN.CheckBoxConstants.vbUnchecked Then
            frHistR615.Enabled = True
            opHistR615(0).Value = True
        Else
            opHistR615(0).Value = False
            opHistR615(1).Value = False
            frHistR615.Enabled = False
            txHistDissidio.Text = ""
            txeDtDissidio.Text = ""

            lbIdentif.Enabled = False
            txHistAdmissao.Text = ""
            lblHist.Caption = ""
            lblAdmissao.Caption = ""
        End If
    End Sub

    Private Sub cmdEfetiva_Click() Handles cmdEfetiva.Click

        On Error GoTo TrataErro
        Dim oLogReaj As New o76LogReajuste
        Dim oHstSal As New CRHstSal80.CRHistoricoSalarial
        Dim iCodPessoa As Integer
        Dim iNroRegistros As Integer
        Dim fPercent As Single
        Dim iCont As Integer
        Dim iRetorno As Short
        Dim sNomePessoa As String = ""
        Dim sNomeCargo As String = ""
        Dim sAuditMsg As String = ""
        Dim dValor As Double

        ' The identifier and description must be filled, because the identifier selects which log
        ' rows are applied.
        If Trim(txCdIdent.Text) = "" Then
            oErr.CR_Msg(63, 16, "Crítica")
            txCdIdent.SetFocus()
            Exit Sub
        End If
        If Trim(txDescr.Text) = "" Then
            oErr.CR_Msg(152, 16, "Crítica")
            txDescr.SetFocus()
            Exit Sub
        End If
        ' Stored in globals that the rest of this method and the viewer form read.
        C_CodIdentReaj = txCdIdent.Text
        C_Descricao = txDescr.Text

        oLogReaj.BDClasse = HSIS.BDClasse
        oLogReaj.BDConexao = HSIS.BDConexao

        '' Configurações prévias para uso dos objetos de histórico salarial
        oHstSal.CR_iBDClasse = HSIS.BDClasse
        oHstSal.CR_iBDConexao = HSIS.BDConexao
        ' The history object must initialise before anything is applied; if it fails, the method
        ' goes straight to cleanup without touching the log.
        If Not oHstSal.CR_Inicializa() Then
            GoTo TrapErro
        End If

        If Not VBLibrary.VB6Methods.IsDate6(txeDataReajuste.FormattedText) Then
            oErr.CR_Msg(22, 16, "Crítica")
            txeDataReajuste.SetFocus()
            Exit Sub
        End If

        ' The original change date is checked only when the DataAltOriginal option is on, since it
        ' is written to history only in that case.
        If C_Opcoes.DataAltOriginal Then
            If Not VBLibrary.VB6Methods.IsDate6(txeDataAltOriginal.FormattedText) Then
                oErr.CR_Msg(22, 16, "Crítica")
                txeDataAltOriginal.SetFocus()
                Exit Sub
            End If
        End If

        '' Pergunta de confirmação
        If oErr.CR_Msg(12, 292, "Confirma Efetivação") <> 6 Then
            Exit Sub
        End If

        '' Exibição do cursor de progresso
        Me.MousePointer = VBLibrary.VBRUN.MousePointerConstants.vbHourglass

        '' Gravação no arq. de auditoria dos dados do reajuste e individualizado por usuário
        oAudit.CR_Registra("Efetivação do Reajuste de Salários Independentes" & " - Identif.: " & txCdIdent.Text & " - " & txDescr.Text)

        With oLogReaj
            .CodEmpresa = HSIS.CodEmpresa
            .CodIdentReaj = C_CodIdentReaj
            ' TotalSet is set before MontaSet, and the row count is read afterwards through
            ' CalcNroRegs to size the progress bar.
            .TotalSet = True
            .MontaSet()

            ' Retorno 1 only shows message 185 and skips both the apply loop and LimpaLog. Any
            ' Retorno up to 0 goes on to the loop and the log clearing.
            If .Retorno = 1 Then
                oErr.CR_Msg(185, 64, "Efetivação")
            ElseIf .Retorno <= 1 Then

                '' Total de registros a ser processado - cálculo do percentual para a barra de progresso
                iNroRegistros = .CalcNroRegs
                If iNroRegistros > 0 Then
                    ' Each row adds 100 / count percent; with 200 rows each step is 0.5, so row
                    ' 200 reports 100.
                    fPercent = 100 / iNroRegistros

                    '' Inicializa o processo de gravação dos reajustes
                    With oProgresso
                        .CR_iAtivaGlobal = False
                        .CR_iPermiteInterromper = False
                        .CR_iTituloJanela = "Efetivação de Reajuste"
                        .CR_iTituloProcesso = "Efetivando..."
                    End With


                    '' Inicializa o processo de histórico salarial para atualizar as informações de cargo/salário
                    oHstSal.CR_iModoDoHistorico = CRHstSal80.crEnumHSModoHistorico.MHORealTime
                    ' The adjustment date is set once here for the history data dialog; inside the
                    ' loop it is set again for each person.
                    oHstSal.CR_aDataAlteracao = txeDataReajuste.FormattedText
                    oHstSal.CR_iDataLimite = CStr("")
                    oHstSal.CR_iPodeDispensar = Not C_Opcoes.HistSalObrigatorio
                    ' If the user abandons the history dialog, the GoTo skips LimpaLog below, so
                    ' the log rows remain.
                    If oHstSal.CR_PedeDadosHistorico() = CRHstSal80.crEnumHSTipoRetorno.HSTA_Abandona Then
                        GoTo TrapErro
                    End If

                    iCont = 1
                    Do While .Retorno = 0

                        ' The person code is kept apart because the DataAltOriginal write below
                        ' runs inside the With block of the history object.
                        iCodPessoa = .CodPessoa
                        dValor = .ValorAtual
                        ' The cargo name is looked up for each row, because the log holds only the
                        ' cargo code.
                        sNomeCargo = oModObj.CR_f76GetNomeCargo(P_EmpCargo, oLogReaj.CodCargo)
                        '' Invocação do método de atualização
                        With oHstSal
                            ' If the contract starts after the adjustment date (DateDiff from
                            ' contract start to adjustment is negative), the change is dated at
                            ' the contract start, so history never predates the contract; a
                            ' contract starting nine days after the adjustment gets its own start
                            ' date.
                            If VBLibrary.VB6VariantMethods.DateDiff6("d", oLogReaj.DtInicioContrato, txeDataReajuste.FormattedText, FirstDayOfWeek.Sunday, FirstWeekOfYear.Jan1) < 0 Then
                                .CR_aDataAlteracao = oLogReaj.DtInicioContrato
                            Else
                                .CR_aDataAlteracao = txeDataReajuste.FormattedText
                            End If
                            .CR_aCodPessoa = oLogReaj.CodPessoa
                            .CR_aCodEmpresaCargo = P_EmpCargo
                            .CR_aHSCodCargo = oLogReaj.CodCargo
                            .CR_aHSDenominacao = sNomeCargo
                            ' Class, table, validity, group and level are left blank, and the
                            ' salary is set directly from the log's ValorAtual.
                            .CR_aHSCodClasse = ""
                            .CR_aHSCodTabela = ""
                            .CR_aHSDataVigencia = CStr("")
                            .CR_aHSCodGrupo = ""
                            .CR_aHSNroNivel = 0
                            .CR_aHSValorSalario = oLogReaj.ValorAtual
                            .CR_aVariacaoPercentual = oLogReaj.VarPercentual
                            .CR_aCodEmpresa = HSIS.CodEmpresa
                            .CR_aNroFilial = oLogReaj.NroFilial
                            .CR_aNroRegistro = oLogReaj.NroRegistro
                            .CR_aNroMatricula = oLogReaj.NroMatricula
                            .CR_AtualizaCargoSalario()
                            ' A failed update leaves the loop through TrapErro, which skips
                            ' LimpaLog; rows already applied stay in history and the remaining
                            ' rows stay in the log.
                            If .CR_oRetorno <> 0 Then
                                GoTo TrapErro
                            End If

                            sAuditMsg = "Efetivação Reajuste Sal. Independentes" & " - Identif.: " & txCdIdent.Text & " - " & txDescr.Text
                            sAuditMsg = sAuditMsg & " Matr.: " & oLogReaj.NroMatricula & "  Cargo/Salário: "
                            sAuditMsg = sAuditMsg & oLogReaj.CodCargo & "-" & sNomeCargo & "/" &
                                VBLibrary.VB6Methods.Format6(oLogReaj.ValorAtual, "#,##0.00", 0, 0)
                            oAudit.CR_Registra(sAuditMsg)

                            If C_Opcoes.DataAltOriginal Then
                                ' Runs only when the DataAltOriginal option is on. It records the
                                ' date entered in txeDataAltOriginal against the change date and
                                ' motive just used for this person.
                                oModObj.CR_f77HistSalGravaDataAltOriginal(iCodPessoa, .CR_aDataAlteracao,
                                    .CR_aCodMotivo, txeDataAltOriginal.FormattedText)
                            End If
                        End With

                        sNomePessoa = "Matrícula: " & .NroMatricula
                        ' The progress text shows the matrícula of the row just applied.
                        iRetorno = oProgresso.CR_SetProgresso(sNomePessoa, iCont * fPercent)
                        iCont = iCont + 1

                        ' Moves to the next log row; a nonzero Retorno ends the loop.
                        .LeProximo()
                        VBLibrary.VB6Methods.DoEvents6()
                    Loop
                End If

                '' Exclui os reajustes do log, independentemente se obteve sucesso ou não
                .CodEmpresa = HSIS.CodEmpresa
                .CodIdentReaj = C_CodIdentReaj
                .LimpaLog()
            End If
        End With

TrapErro:
        ' Shared exit for the normal, abandon and error paths: it releases the objects, restores
        ' the pointer and resets the progress window.
        oLogReaj = Nothing
        oHstSal = Nothing
        Me.MousePointer = VBLibrary.VBRUN.MousePointerConstants.vbDefault
        CR_sResetProgresso()
        Exit Sub

TrataErro:
        ' Any runtime error is reported and sent to the shared exit, which skips LimpaLog.
        oErr.CR_TrataErros(Err.Number, ErrorToString(), 0, "Efetivação do Reajuste")
        Resume TrapErro

    End Sub

    Private Sub cmdExcluiReajSelec_Click() Handles cmdExcluiReajSelec.Click

        ' Errors are ignored from here on, so the audit entry and the clearing of the fields run
        ' even if LimpaLog fails.
        On Error Resume Next
        '' Excluir os dados de reajuste selecionados
        If VBLibrary.VB6Methods.MsgBox6("Tem certeza? Esta operação remove o presente cálculo de reajuste!", vbQuestion + vbYesNo, "Confirma Exclusão") <> vbYes Then
            Exit Sub
        End If

        Dim oLogReaj As New o76LogReajuste
        With oLogReaj
            .BDClasse = HSIS.BDClasse
            .BDConexao = HSIS.BDConexao
        End With
        oLogReaj.CodEmpresa = HSIS.CodEmpresa
        ' Deletes the rows of whatever identifier is in the text box now, not necessarily the one
        ' last picked.
        oLogReaj.CodIdentReaj = txCdIdent.Text
        oLogReaj.LimpaLog()

        '' Gravação no arq. de auditoria dos dados do reajuste e individualizado por usuário
        oAudit.CR_Registra("Exclusão de Reajuste de Salários Independentes" & " - Identif.: " & txCdIdent.Text & " - " & txDescr.Text)

        ' The button stays disabled until another adjustment is picked through picklist index 4.
        cmdExcluiReajSelec.Enabled = False
        txCdIdent.Text = ""
        txDescr.Text = ""
        oLogReaj = Nothing

    End Sub

    Private Sub cmdOpcArred_Click() Handles cmdOpcArred.Click
        ' Shown modally, so this form waits until the rounding options are closed.
        f76Arredondamento.Show(1, Nothing)
    End Sub

    ''' <summary>
    ''' Shared click handler for the cmdPlist buttons. Index is passed to PL1 as Indice, and
    ''' PL1_Change uses it to decide which field receives the result.
    ''' </summary>
    Private Sub cmdPlist_Click(ByRef Index As Short)
        Dim sSql As String = ""

        Me.MousePointer = VBLibrary.VBRUN.MousePointerConstants.vbHourglass

        With PL1
            .DBClasse = HSIS.BDClasse
            .DBConexao = HSIS.BDConexao
            ' SQL picklist is the default, and indexes 0, 1 and 3 switch to the standard picklist
            ' keyed by a table name.
            .Tipo = CRPLst80.crEnumTipoPickList.PLSQL
            .Indice = Index

            Select Case Index
                Case 0, 1 '' Motivos da alteração do HS e Rubrica 615
                    .Tipo = CRPLst80.crEnumTipoPickList.PLPadrao
                    .Titulo = "Motivos Alteração Salarial"
                    .Sql = "HSTSALAR"

                Case 2 '' Cargos 
                    .Titulo = "Cargos"
                    .Campo1 = "CodCargo"
                    .Campo2 = "Denominacao"
                    sSql = "CES_CARGO WHERE CodEmpresa='" & Replace(P_EmpCargo, "'", "''") & "' AND Habilitado=0"
                    .Sql = sSql
                    ' When cargo codes are numeric they are sorted as numbers in each database's
                    ' dialect, chosen by BDClasse, so "9" comes before "10"; a plain text sort
                    ' would put "10" first.
                    If oModObj.CR_f76CodCargoNumerico = True Then
                        If HSIS.BDClasse = 0 Then '' Access
                            .SqlOrdCod = "ORDER BY Val(Codcargo) ASC"
                        ElseIf HSIS.BDClasse = 1 Then 'Oracle
                            .SqlOrdCod = "ORDER BY TO_NUMBER(Codcargo) ASC"
                        ElseIf HSIS.BDClasse = 2 Or HSIS.BDClasse = 3 Or HSIS.BDClasse = 4 Then
                            .SqlOrdCod = "ORDER BY Cast(Codcargo as int) ASC"
                        Else ' 5-Firebird
                            .SqlOrdCod = "ORDER BY TO_NUMBER(Codcargo) ASC"
                        End If
                    Else
                        .SqlOrdCod = "ORDER BY Codcargo ASC"
                    End If
                    .SqlOrdAlfa = "ORDER BY Denominacao ASC"


                Case 3 ' As opções de tipo de salário
                    .Tipo = CRPLst80.crEnumTipoPickList.PLPadrao
                    .Titulo = "Tipo de Salário"
                    .Sql = "TIPOSAL"

                Case 4 'Logs de reajustes
                    .Titulo = "Reajustes"
                    .Campo1 = "CodIdentReaj"
                    .Campo2 = "Descricao"
                    ' Lists only headers with TipoReajuste = 1, the same type that Command1_Click
                    ' deletes.
                    sSql = "CES_LOG_REAJUSTE_HEADER WHERE CodEmpresa='" & Replace(HSIS.CodEmpresa, "'", "''") & "'"
                    sSql = sSql & " AND TipoReajuste = 1"
                    .Sql = sSql
                    .SqlOrdCod = "ORDER BY CodIdentReaj ASC"
                    .SqlOrdAlfa = "ORDER BY Descricao ASC"

            End Select
            ' The hourglass set above is reset in PL1_Change or PL1_TrapError.
            .Ativa()
        End With
    End Sub

    Private Sub cmdReajusta_Click() Handles cmdReajusta.Click

        Dim sSql As String = ""
        Dim iPos As Short
        Dim i As Short

        If Trim(txCdIdent.Text) = "" Then
            oErr.CR_Msg(63, 16, "Crítica")
            txCdIdent.SetFocus()
            Exit Sub
        End If
        If Trim(txDescr.Text) = "" Then
            oErr.CR_Msg(152, 16, "Crítica")
            txDescr.SetFocus()
            Exit Sub
        End If

        ' A dissídio based on history (current salary off, first history option) requires a
        ' history motive code.
        If chkDissidio.Value = VBLibrary.VBRUN.CheckBoxConstants.vbChecked Then
            If chkSalAtual.Value = VBLibrary.VBRUN.CheckBoxConstants.vbUnchecked Then
                If opHistR615(0).Value = True Then
                    If txHistDissidio.Text = "" Then
                        oErr.CR_Msg(24, 16, "Crítica")
                        cmdPlist(0).SetFocus()
                        Exit Sub
                    End If
                End If
            End If
        End If

        If chkDissidio.Value = VBLibrary.VBRUN.CheckBoxConstants.vbChecked Then
            If chkSalAtual.Value = VBLibrary.VBRUN.CheckBoxConstants.vbUnchecked Then
                If opHistR615(0).Value = True Then
                    If Not VBLibrary.VB6Methods.IsDate6(txeDtDissidio.FormattedText) Then
                        oErr.CR_Msg(22, 16, "Crítica")
                        txeDtDissidio.SetFocus()
                        Exit Sub
                    End If
                End If
            End If
        End If

        ' The admission date is optional, but if anything was typed it must be a valid date.
        If oModObj.GetTextBoxValue(txeDataAdmissao) <> "" Then
            If Not VBLibrary.VB6Methods.IsDate6(txeDataAdmissao.FormattedText) Then
                oErr.CR_Msg(22, 16, "Crítica")
                txeDataAdmissao.SetFocus()
                Exit Sub
            End If
        End If

        If Not VBLibrary.VB6Methods.IsDate6(txeDataReajuste.FormattedText) Then
            oErr.CR_Msg(22, 16, "Crítica")
            txeDataReajuste.SetFocus()
            Exit Sub
        End If

        If C_Opcoes.DataAltOriginal Then
            If Not VBLibrary.VB6Methods.IsDate6(txeDataAltOriginal.FormattedText) Then
                oErr.CR_Msg(22, 16, "Crítica")
                txeDataAltOriginal.SetFocus()
                Exit Sub
            End If
        End If

        '' Confirmar Reajuste
        sRlSind = ""
        ' Entries look like "15 - Name". InStr finds the first hyphen (position 4), and Left(iPos
        ' - 2) keeps "15", dropping the space before it. A code that itself contains a hyphen
        ' would be cut at that hyphen.
        If chkOpcaoSind.Value = VBLibrary.VBRUN.CheckBoxConstants.vbChecked Then
            For i = 0 To lstSind.ListCount - 1
                If lstSind.Selected(i) Then
                    sSql = lstSind.List(i)
                    iPos = InStr(sSql, "-")
                    sSql = Strings.Left(sSql, iPos - 2)
                    If sRlSind = "" Then
                        sRlSind = Trim(sSql)
                    Else
                        sRlSind = sRlSind & "," & Trim(sSql)
                    End If
                End If
            Next

            ' If the filter is on but nothing is selected, the run stops and the union tab is
            ' shown.
            If Trim(sRlSind) = "" Then
                oErr.CR_Msg(346, 16, "Crítica")
                SSTab1.Tab = 0
                Exit Sub
            End If

        Else
            '' Reajuste não considera os sindicatos
        End If

        sRlCargo = ""
        If chkOpcaoCargo.Value = VBLibrary.VBRUN.CheckBoxConstants.vbChecked Then
            For i = 0 To lstCargo.ListCount - 1
                If lstCargo.Selected(i) Then
                    sSql = lstCargo.List(i)
                    ' Relies on the fixed 8-character code width written by sCarregaCargos.
                    sSql = Strings.Left(sSql, 8)
                    If sRlCargo = "" Then
                        sRlCargo = Trim(sSql)
                    Else
                        sRlCargo = sRlCargo & "," & Trim(sSql)
                    End If
                End If
            Next

            If Trim(sRlCargo) = "" Then
                VBLibrary.VB6Methods.MsgBox6("Um cargo deve ser selecionado!", vbCritical, "Crítica")
                SSTab1.Tab = 3
                Exit Sub
            End If

        Else
            '' Reajuste não considera o cargo
        End If

        If chkOpcaoTpSal.Value = VBLibrary.VBRUN.CheckBoxConstants.vbChecked Then
            ' An enabled salary-type filter needs a type picked through cmdPlist(3).
            If VBLibrary.VB6Methods.Len6(txTpSal.Text) = 0 Then
                VBLibrary.VB6Methods.MsgBox6("Selecione um tipo de salário!", vbCritical, "Crítica")
                cmdPlist(3).SetFocus()
                Exit Sub
            End If
        Else
            '' Reajuste não considera o tipo de salário
        End If

        sRlLotac = ""
        If chkOpcaoLotac.Value = VBLibrary.VBRUN.CheckBoxConstants.vbChecked Then
            For i = 0 To lstLotac.ListCount - 1
                If lstLotac.Selected(i) Then
                    sSql = lstLotac.List(i)
                    ' Relies on the 17-character code width written by sListaLotacao.
                    sSql = Strings.Left(sSql, 17)
                    If sRlLotac = "" Then
                        sRlLotac = Trim(sSql)
                    Else
                        sRlLotac = sRlLotac & "," & Trim(sSql)
                    End If
                End If
            Next

            If Trim(sRlLotac) = "" Then
                VBLibrary.VB6Methods.MsgBox6("Uma lotação deve ser selecionada!", vbCritical, "Crítica")
                SSTab1.Tab = 1
                Exit Sub
            End If

        Else
            '' Reajuste não considera as lotações
        End If

        sRlTpPess = ""
        If chkOpcaoTpPessoa.Value = VBLibrary.VBRUN.CheckBoxConstants.vbChecked Then
            For i = 0 To lstTpPes.ListCount - 1
                If lstTpPes.Selected(i) Then
                    sSql = lstTpPes.List(i)
                    iPos = InStr(sSql, "-")
                    ' Takes everything before the first hyphen, and Trim then removes any padding
                    ' around the code.
                    sSql = Strings.Left(sSql, iPos - 1)
                    If sRlTpPess = "" Then
                        sRlTpPess = Trim(sSql)
                    Else
                        sRlTpPess = sRlTpPess & "," & Trim(sSql)
                    End If
                End If
            Next

            If Trim(sRlTpPess) = "" Then
                oErr.CR_Msg(264, 16, "Crítica")
                SSTab1.Tab = 2
                Exit Sub
            End If

        Else
            '' Reajuste não considera o tipo de pessoa
        End If

        ' Fixed percentage mode needs a numeric txPercent; range-table mode needs a table code in
        ' the global I_sCodTbFaixas.
        If optFormaReaj(0).Value Then
            If Not VBLibrary.VB6Methods.IsNumeric6(txPercent.Text) Then
                oErr.CR_Msg(177, 16, "Crítica")
                Exit Sub
            End If
        Else
            If I_sCodTbFaixas = "" Then
                oErr.CR_Msg(178, 16, "Crítica")
                Exit Sub
            End If
        End If

        ' After confirmation the run is audited, then the dissídio checkbox decides which
        ' adjustment routine runs.
        If oErr.CR_Msg(12, 292, "Confirma Reajuste") = 6 Then
            If chkDissidio.Value = VBLibrary.VBRUN.CheckBoxConstants.vbChecked Then
                oAudit.CR_Registra("Reajuste de Salários Independentes (Dissídio)" & " - Identif.: " & txCdIdent.Text & " - " & txDescr.Text)
                sReajDissidio()
            Else
                oAudit.CR_Registra("Reajuste de Salários Independentes (Reajuste Normal)" & " - Identif.: " & txCdIdent.Text & " - " & txDescr.Text)
                sReajNormal()
            End If
        End If

    End Sub

    Private Sub cmdTabFx_Click() Handles cmdTabFx.Click
        ' Shown modally to choose the range table used in range-table mode.
        f76SelecaoTabFaixa.Show(1, Nothing)
    End Sub

    Private Sub cmdVisualiza_Click() Handles cmdVisualiza.Click

        If Trim(txCdIdent.Text) = "" Then
            oErr.CR_Msg(63, 16, "Crítica")
            txCdIdent.SetFocus()
            Exit Sub
        End If
        If Trim(txDescr.Text) = "" Then
            oErr.CR_Msg(152, 16, "Crítica")
            txDescr.SetFocus()
            Exit Sub
        End If
        Me.MousePointer = VBLibrary.VBRUN.MousePointerConstants.vbHourglass
        ' The viewer reads the identifier and description from these globals. It opens modelessly,
        ' so the pointer is restored as soon as it appears.
        C_CodIdentReaj = txCdIdent.Text
        C_Descricao = txDescr.Text
        f76ReajIndepVisualiza.Show(0, Nothing)
        Me.MousePointer = VBLibrary.VBRUN.MousePointerConstants.vbDefault

    End Sub

    Private Sub Command1_Click() Handles Command1.Click
        ' Deletes every adjustment header of this type for the company, not only the one on
        ' screen.
        If VBLibrary.VB6Methods.MsgBox6("Tem certeza? Esta operação remove todos os cálculos de reajuste havidos!", vbQuestion + vbYesNo, "Confirma Exclusão") = vbYes Then
            With oLogHdr
                .CodEmpresa = HSIS.CodEmpresa
                .TipoReajuste = 1
                .ExcluiGeral()
            End With
            oAudit.CR_Registra("Exclusão de Reajustes" & " de Salários Independentes")
        End If
    End Sub

    Private Sub CRTBAR1_Clicado(ByVal Button As VBLibrary.VB6Button) Handles CRTBAR1.Clicado

        On Error GoTo TrataErro
        Dim Opcao As String

        ' Only "SAI" acts, by unloading the form; the other toolbar keys fall through to the
        ' pointer reset.
        Opcao = Button.Key
        Select Case Opcao
            Case "SAI"
                VBLibrary.VB6Methods.Unload6(Me)
                Exit Sub
            Case "INCLUI"
            Case "EDITA"
            Case "EXCLUI"
            Case "SALVA"
            Case "CANCELA"
            Case "IMPRIME"
        End Select

TrapErro:
        Me.MousePointer = VBLibrary.VBRUN.MousePointerConstants.vbDefault
        Exit Sub

TrataErro:
        oErr.CR_ExibeErros(Err.Number, Err.Description, 16, "Operação", 0)
        Resume TrapErro
    End Sub

    Private Sub Form_Load() Handles MyBase.Load

        setaHelpContextID(Me)
        Me.Icon = FMDI.Icon
        Me.Top = 50
        Me.Left = 50


        'Menu da Barra de Ferramentas
        CRTBAR1.CR_MostraTitulo(HSIS.MostraTituloTBar)
        CRTBAR1.CR_SetBarra("0000000")

        ' The connections must be set before the list loaders below use oSind.
        With oRI
            .BD = HSIS.BDConexao
            .TipoBanco = HSIS.BDClasse
        End With
        With oSind
            .BD = HSIS.BDConexao
            .TipoBanco = HSIS.BDClasse
        End With
        With oLogHdr
            .BDClasse = HSIS.BDClasse
            .BDConexao = HSIS.BDConexao
        End With

        TabFaixa = f76SelecaoTabFaixa

        ' When adjustment approval is on (AprovReajuste = 1), the adjust button follows
        ' I_fAprovAltSal: disabled when it is True, enabled otherwise.
        If C_Opcoes.AprovReajuste = 1 Then
            If I_fAprovAltSal Then
                cmdReajusta.Enabled = False
            Else
                cmdReajusta.Enabled = True
            End If
        End If

        '' Filiais
        oModObj.CR_sCarregaFiliais(Me.cbFilial, 1)

        '' Carrega as listas
        '' Sindicatos
        Call sCarregaSind()

        '' Lotações
        Call sListaLotacao()

        '' Cargos
        Call sCarregaCargos(lstCargo)

        '' Tipos de Pessoa
        oModObj.CR_sCarregaTpPessLstBox(Me.lstTpPes, 2)

        ' Every filter starts off and fixed percentage is the default mode.
        Me.chkDissidio.Value = VBLibrary.VBRUN.CheckBoxConstants.vbUnchecked
        Me.chkOpcaoFil.Value = VBLibrary.VBRUN.CheckBoxConstants.vbUnchecked
        Me.chkOpcaoSind.Value = VBLibrary.VBRUN.CheckBoxConstants.vbUnchecked
        Me.chkOpcaoCargo.Value = VBLibrary.VBRUN.CheckBoxConstants.vbUnchecked
        Me.chkOpcaoTpSal.Value = VBLibrary.VBRUN.CheckBoxConstants.vbUnchecked
        Me.chkOpcaoTpPessoa.Value = VBLibrary.VBRUN.CheckBoxConstants.vbUnchecked
        Me.chkOpcaoLotac.Value = VBLibrary.VBRUN.CheckBoxConstants.vbUnchecked
        Me.optFormaReaj(0).Value = True
        ' Counts open generation forms; Form_Unload decrements it again.
        I_ProcGeracaoAtivo = I_ProcGeracaoAtivo + 1
    End Sub

    Private Sub Form_Unload(ByRef Cancel As Short) Handles MyBase.Unload

        ' Errors are ignored so the counter is still decremented even if unloading the viewer
        ' fails.
        On Error Resume Next
        VBLibrary.VB6Methods.Unload6(f76ReajIndepVisualiza)
        oRI = Nothing
        I_ProcGeracaoAtivo = I_ProcGeracaoAtivo - 1

    End Sub

    Private Sub opHistR615_Click(ByRef Index As Short)

        ' When the second history option is not selected, the identification area is enabled and
        ' nothing is cleared; selecting it clears the dissídio motive, date and admission fields.
        If opHistR615(1).Value = False Then
            lbIdentif.Enabled = True
            Exit Sub
        End If
        txHistDissidio.Text = ""
        txeDtDissidio.Text = ""

        lbIdentif.Enabled = False
        txHistAdmissao.Text = ""
        lblHist.Caption = ""
        lblAdmissao.Caption = ""
    End Sub

    Private Sub optFormaReaj_Click(ByRef Index As Short)
        ' Errors are ignored here, since SetFocus can fail when txPercent cannot take focus.
        On Error Resume Next

        ' Each branch reads the other button's state, so the result is the same whichever button
        ' was clicked: fixed percentage shows txPercent and disables cmdTabFx, and range table
        ' does the opposite.
        If Index = 1 Then
            If optFormaReaj(0).Value Then
                txPercent.Visible = True
                txPercent.SetFocus()
                cmdTabFx.Enabled = False
            Else
                txPercent.Visible = False
                cmdTabFx.Enabled = True
            End If
        Else
            If optFormaReaj(1).Value = True Then
                txPercent.Visible = False
                cmdTabFx.Enabled = True
            Else
                txPercent.Visible = True
                txPercent.SetFocus()
                cmdTabFx.Enabled = False
            End If
        End If
    End Sub

    Private Sub PL1_Change(ByVal Indice As Short, ByVal Status As Boolean) Handles PL1.Change

        ' When Status is False, only the pointer is reset and no field changes.
        If Status = False Then
            Me.MousePointer = VBLibrary.VBRUN.MousePointerConstants.vbDefault
            Exit Sub
        End If

        ' Index 2 (cargos) has no case, so a cargo picked here fills no field.
        Select Case Indice
            Case 0 ' MotivoAlt
                Me.txHistDissidio.Text = PL1.Retorno1
                Me.lblHist.Caption = PL1.Retorno2
            Case 1 ' MotivoAlt
                Me.txHistAdmissao.Text = PL1.Retorno1
                Me.lblAdmissao.Caption = PL1.Retorno2
            Case 3 ' TipoSalario
                Me.txTpSal.Text = PL1.Retorno1
            Case 4 ' Reajustes
                Me.txCdIdent.Text = PL1.Retorno1
                Me.txDescr.Text = PL1.Retorno2
                ' Picking an existing adjustment enables deleting it through cmdExcluiReajSelec.
                Me.cmdExcluiReajSelec.Enabled = True

        End Select
        Me.MousePointer = VBLibrary.VBRUN.MousePointerConstants.vbDefault
    End Sub

    Private Sub PL1_TrapError(ByVal Tipo As Short, ByVal CodErro As Integer, ByVal Descricao As String, ByVal OndeOcorreu As String) Handles PL1.TrapError

        ' Reports the picklist error and restores the pointer left as an hourglass by
        ' cmdPlist_Click.
        oErr.CR_TrataErros(CodErro, Descricao, 16, "Picklist")
        Me.MousePointer = VBLibrary.VBRUN.MousePointerConstants.vbDefault
    End Sub

    Private Sub txPercent_KeyPress(ByRef KeyAscii As Short) Handles txPercent.KeyPress

        ' Enter (13) is discarded and a typed period (46) becomes a comma (44).
        If KeyAscii = 13 Then KeyAscii = 0
        If KeyAscii = 46 Then
            KeyAscii = 44 ' Ponto por Virgula
        End If
    End Sub

End Class
