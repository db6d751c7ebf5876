' Lets the user pick an employee through the CRMATR1 selector, then shows that person's salary and
' gratification history in flex grids, with two more tabs only when HSIS.CustomID is "CST0007".
' Form_Load sets up oHistSal, reads a module option that decides whether the original-change-date
' column is shown, lays out the grids and starts the selector; if setup or the selector start
' fails, the form unloads. CRMATR1_Resposta either stores the chosen person in form fields and
' C_CES and fills the grids, or resets everything and restarts selection. Grid click handlers copy
' key columns of the clicked row into edit fields or P_hsl properties and lock the selector, and
' double-clicks do this only after an alter-privilege check. sMostraGridGF reads oHistSal's record
' set for lCodPessoa one record at a time into grGrat.
Option Strict Off
Option Explicit On

Imports VBLibrary
Imports ADODB
Partial Friend Class f77HistoricoSalarial
	Inherits VB6Form

    ''' <summary>
    ''' Runs when the selector answers: True means a person was chosen, and any other answer resets
    ''' the form to its no-selection state and starts a new selection.
    ''' </summary>
    Private Sub CRMATR1_Resposta(ByVal Status As Boolean) Handles CRMATR1.Resposta
        DoEvents6()
        If Status Then
            ' These fields hold the selected person for the rest of the form; sMostraGridGF, for
            ' one, reads lCodPessoa to build its query, so they must be set before the grids are
            ' filled.
            sCodAgrupMatr = CRMATR1.CR_oCodAgrupMatr
            lCodPessoa = CRMATR1.CR_oCodPessoa
            lMatricula = CRMATR1.CR_oMatricula
            iNroFilial = CRMATR1.CR_oNroFilial
            ' Code and registration are also copied into the shared C_CES object, so anything that
            ' reads them through C_CES sees the same person as this form.
            C_CES.P_hslCodPessoa = lCodPessoa
            C_CES.P_hslMatricula = lMatricula

            SSTab1.Enabled = True

            ' The salary and gratification grids are always loaded; the last two load only for the
            ' same customer ID that makes tabs 2 and 3 visible in Form_Load.
            sMostraGridSL()
            sMostraGridGF()
            If HSIS.CustomID = "CST0007" Then
                sMostraGridRC()
                sMostraGridGR() 'IN101110
            End If

            CRTBAR1.CR_SetBarra("1222201")
            ' Leaving here keeps the reset steps below from undoing the selection just made.
            Exit Sub
        End If

        MousePointer = VBRUN.MousePointerConstants.vbHourglass

        ' -1 marks "no person selected", the same value Form_Load puts into C_CES.P_hslCodPessoa
        ' before any selection.
        lCodPessoa = -1
        lMatricula = -1
        iNroFilial = 0

        SSTab1.Tab = 0

        ' Setting Rows to 1 drops every data row and keeps only the header; the grid then grows
        ' back to as many blank rows as fit its height, so a 2350-twip grid gets 2350 / 235 = 10
        ' rows.
        With grCot
            .Rows = 1
            .Rows = .Height / 235
        End With

        With grGrat
            .Rows = 1
            .Rows = .Height / 235
        End With

        ' Tabs stay disabled until a later True answer re-enables them.
        SSTab1.Enabled = False

        CRTBAR1.CR_SetBarra("2222202")

        CRLibMatric.MATRIC.Candidato = 0

        ' The result of restarting the selector is ignored, and the pointer is restored either
        ' way.
        If CR_fStartMATRIC(CRMATR1) Then
        End If

        MousePointer = VBRUN.MousePointerConstants.vbDefault
    End Sub

    Private Sub Form_Load() Handles MyBase.Load
        Dim sPrivilegioVO As String = ""

        CR77Lib.setaHelpContextID(Me)
        Call CRTBAR1.CR_MostraTitulo(HSIS.MostraTituloTBar)
        CRTBAR1.CR_SetBarra("2222202")

        ' The privilege indicator kept here is what the double-click handlers pass to
        ' CR_f76ChecaUsrPriv before allowing an alteration.
        lsUsrPrivInd = I_PrivHistSal
        Icon = CR77LibView.FMDI.Icon
        Left = 45
        Top = 45

        P_hslTabAtiva = 0
        frEdicaoHS.Left = 820
        frEdicaoHS.Top = 3000

        frEdicaoHG.Left = 700
        frEdicaoHG.Top = 3000

        lblHGMotivo.Caption = ""
        lblHSMotivo.Caption = ""

        ' No person is selected yet, so the shared code starts at the same -1 sentinel that
        ' CRMATR1_Resposta uses on reset.
        C_CES.P_hslCodPessoa = -1

        With oHistSal
            .CR_iBDClasse = HSIS.BDClasse
            .CR_iBDConexao = HSIS.BDConexao
            If .CR_Inicializa() Then

                ' OPCOES RGL
                If CR77Lib.oFAD.CR_fGetOpcaoModulo(3, 9, sPrivilegioVO) = False Then
                End If
                ' The option lookup's own return value is ignored, so a failed lookup leaves
                ' sPrivilegioVO empty and the feature off. Only an empty string or "0" turns it
                ' off; any other text turns it on.
                If sPrivilegioVO = "" Or sPrivilegioVO = "0" Then
                    IdDataAltOriginal = False
                Else
                    IdDataAltOriginal = True
                End If
                'FIM
                If IdDataAltOriginal = False Then
                    Me.txeDataAltOriginal.Visible = False
                    Me.lblDataAltOriginal.Visible = False
                End If

                'SE A OPCAO DO RGL ESTA HABILITADA A COLUNA DA TABELA PODE NÃO EXISTIR
                If IdDataAltOriginal Then
                    ' When the feature is on, the form only warns if the table lacks the column
                    ' and then keeps loading.
                    If CR77Lib.oModObj.CR_f77ExisteColunaTabela("RGL_HISTORICO_SALARIAL", "DataAltOriginal") = False Then
                        MsgBox6("Por favor, execute o serviço de atualização 828", vbCritical, "Crítica")
                    End If
                End If

                ' The two extra history objects get their connection only for this customer ID,
                ' the same test CRMATR1_Resposta uses before filling their grids.
                If HSIS.CustomID = "CST0007" Then
                    oHistComp.BD = HSIS.BDConexao
                    oHistComp.TipoBanco = HSIS.BDClasse
                    oHistGrad.BD = HSIS.BDConexao
                    oHistGrad.TipoBanco = HSIS.BDClasse

                    SSTab1.TabVisible(2) = True
                    SSTab1.TabVisible(3) = True
                Else
                    SSTab1.TabVisible(2) = False
                    SSTab1.TabVisible(3) = False
                End If

                ' seta as conexões
                With PL1
                    .DBClasse = HSIS.BDClasse
                    SetaConexao(.DBConexao)
                End With

                ' lfLoading stays True while the selector is being started and is cleared only if
                ' the start succeeds.
                lfLoading = True

                With MATRIC
                    .Cadastro = CRSelMat80.crEnumTipoCadastro.CRI_Ativos
                    .Pessoa = CRSelMat80.crEnumTipoPessoa.CRI_Funcionarios
                    .Situacao = CRSelMat80.crEnumUltimaSituacao.CRI_OsDois
                    .PermiteSelecao = True
                End With

                ' The tabs stay disabled here; they are enabled only when the selector later
                ' answers with True.
                If CR_fStartMATRIC(CRMATR1) Then
                    SSTab1.Enabled = False

                    lfLoading = False

                    With grCot
                        ' Thirteen columns, 0 to 12, whose indices must match the columns the
                        ' salary-grid fill and the grCot handlers read. Rows here are Height /
                        ' 230, while the reset paths use Height / 235.
                        .Cols = 13
                        .Rows = .Height / 230

                        ' FixedAlignment affects only the header row; data-cell alignment is set
                        ' column by column by the fill routines, as sMostraGridGF does.
                        .FixedAlignment(0) = MSFlexGridLib.AlignmentSettings.flexAlignCenterCenter
                        .FixedAlignment(1) = MSFlexGridLib.AlignmentSettings.flexAlignCenterCenter
                        .FixedAlignment(2) = MSFlexGridLib.AlignmentSettings.flexAlignCenterCenter
                        .FixedAlignment(3) = MSFlexGridLib.AlignmentSettings.flexAlignCenterCenter
                        .FixedAlignment(4) = MSFlexGridLib.AlignmentSettings.flexAlignCenterCenter
                        .FixedAlignment(5) = MSFlexGridLib.AlignmentSettings.flexAlignCenterCenter
                        .FixedAlignment(6) = MSFlexGridLib.AlignmentSettings.flexAlignCenterCenter
                        .FixedAlignment(7) = MSFlexGridLib.AlignmentSettings.flexAlignCenterCenter
                        .FixedAlignment(8) = MSFlexGridLib.AlignmentSettings.flexAlignCenterCenter
                        .FixedAlignment(9) = MSFlexGridLib.AlignmentSettings.flexAlignCenterCenter
                        .FixedAlignment(10) = MSFlexGridLib.AlignmentSettings.flexAlignCenterCenter
                        .FixedAlignment(11) = MSFlexGridLib.AlignmentSettings.flexAlignCenterCenter
                        .FixedAlignment(12) = MSFlexGridLib.AlignmentSettings.flexAlignCenterCenter

                        .ColWidth(0) = 1125
                        .ColWidth(1) = 625
                        .ColWidth(2) = 1800
                        .ColWidth(3) = 1000
                        .ColWidth(4) = 3000

                        .ColWidth(5) = 750
                        .ColWidth(6) = 750
                        .ColWidth(7) = 500
                        .ColWidth(8) = 750
                        .ColWidth(9) = 1075
                        .ColWidth(10) = 1125

                        ' With the option off, column 11 ("Data Original") gets zero width instead
                        ' of being removed, so column 12 keeps its index and the handlers' column
                        ' numbers still hold.
                        If IdDataAltOriginal Then
                            .ColWidth(11) = 1125
                        Else
                            .ColWidth(11) = 0
                        End If

                        .ColWidth(12) = 750

                        ' Header text is written by setting Row 0 and each Col in turn and then
                        ' assigning Text to that current cell.
                        .Row = 0

                        .Col = 0
                        .Text = "Data"

                        .Col = 1
                        .Text = "Motivo"

                        .Col = 2
                        .Text = "Denominação"

                        .Col = 3
                        .Text = "Cargo"

                        .Col = 4
                        .Text = "Denominação"

                        .Col = 5
                        .Text = "Grupo"

                        .Col = 6
                        .Text = "Classe"

                        .Col = 7
                        .Text = "Nível"

                        .Col = 8
                        .Text = "Tabela"

                        .Col = 9
                        .Text = "Vigência"

                        .Col = 10
                        .Text = "Salário"

                        .Col = 11
                        .Text = "Data Original"

                        .Col = 12
                        .Text = "Var. %"

                    End With

                    With grGrat
                        ' Nine columns; grGrat_Click reads columns 1, 3 and 6, and sMostraGridGF
                        ' writes all of them by these same indices.
                        .Cols = 9
                        .Rows = .Height / 230

                        .FixedAlignment(0) = MSFlexGridLib.AlignmentSettings.flexAlignCenterCenter
                        .FixedAlignment(1) = MSFlexGridLib.AlignmentSettings.flexAlignCenterCenter
                        .FixedAlignment(2) = MSFlexGridLib.AlignmentSettings.flexAlignCenterCenter
                        .FixedAlignment(3) = MSFlexGridLib.AlignmentSettings.flexAlignCenterCenter
                        .FixedAlignment(4) = MSFlexGridLib.AlignmentSettings.flexAlignCenterCenter
                        .FixedAlignment(5) = MSFlexGridLib.AlignmentSettings.flexAlignCenterCenter
                        .FixedAlignment(6) = MSFlexGridLib.AlignmentSettings.flexAlignCenterCenter
                        .FixedAlignment(7) = MSFlexGridLib.AlignmentSettings.flexAlignCenterCenter
                        .FixedAlignment(8) = MSFlexGridLib.AlignmentSettings.flexAlignCenterCenter

                        .ColWidth(0) = 1125
                        .ColWidth(1) = 625
                        .ColWidth(2) = 3540
                        .ColWidth(3) = 750
                        .ColWidth(4) = 3500
                        .ColWidth(5) = 1125
                        .ColWidth(6) = 750
                        .ColWidth(7) = 1125
                        .ColWidth(8) = 750

                        .Row = 0

                        .Col = 0
                        .Text = "Data"

                        .Col = 1
                        .Text = "Motivo"

                        .Col = 2
                        .Text = "Denominação"

                        .Col = 3
                        .Text = "Gratif."

                        .Col = 4
                        .Text = "Denominação"

                        .Col = 5
                        .Text = "Valor"

                        .Col = 6
                        .Text = "Tabela"

                        .Col = 7
                        .Text = "Vigência"

                        .Col = 8
                        .Text = "Var. %"
                    End With

                    ' grGrade's columns 0 and 1 are what grGrade_Click and grGrade_DblClick copy
                    ' into P_hslData and p_hslMotivo.
                    With grGrade
                        .Cols = 3
                        .Rows = .Height / 230

                        .FixedAlignment(0) = MSFlexGridLib.AlignmentSettings.flexAlignCenterCenter
                        .FixedAlignment(1) = MSFlexGridLib.AlignmentSettings.flexAlignCenterCenter
                        .FixedAlignment(2) = MSFlexGridLib.AlignmentSettings.flexAlignCenterCenter

                        .ColWidth(0) = 1125 'data
                        .ColWidth(1) = 800 'Código
                        .ColWidth(2) = 800 'Condição

                        .Row = 0

                        .Col = 0
                        .Text = "Data"

                        .Col = 1
                        .Text = "Código"

                        .Col = 2
                        .Text = "Condição"

                    End With

                    With grRem
                        .Cols = 4
                        .Rows = .Height / 230

                        .FixedAlignment(0) = MSFlexGridLib.AlignmentSettings.flexAlignCenterCenter
                        .FixedAlignment(1) = MSFlexGridLib.AlignmentSettings.flexAlignCenterCenter
                        .FixedAlignment(2) = MSFlexGridLib.AlignmentSettings.flexAlignCenterCenter
                        .FixedAlignment(3) = MSFlexGridLib.AlignmentSettings.flexAlignCenterCenter

                        .ColWidth(0) = 1125
                        .ColWidth(1) = 700  'Código
                        .ColWidth(2) = 2500 'Denominação
                        .ColWidth(3) = 1000 'Valor

                        .Row = 0

                        .Col = 0
                        .Text = "Data"

                        .Col = 1
                        .Text = "Código"

                        .Col = 2
                        .Text = "Denominação"

                        .Col = 3
                        .Text = "Valor"
                    End With

                    ' A successful load leaves here, so Unload6 below runs only when setup or the
                    ' selector start failed.
                    Exit Sub
                End If

            End If

        End With

        Unload6(Me)

    End Sub

    ''' <summary>
    ''' If the save button is enabled and the user answers Yes, a nonzero Cancel keeps the form open
    ''' and a save is triggered by clicking that button; any other answer lets the close go ahead.
    ''' </summary>
    Private Sub Form_QueryUnload(ByRef Cancel As Short, ByRef UnloadMode As Short) Handles Me.QueryUnload
        If CRTBAR1.CR_BotaoAtivo(CRToolBar80.crEnumTBBotoes.crGrava) Then
            If CR77Lib.oErr.CR_ExibeErros(1, "", 36, "Conformação", 1) = MsgBoxResult.Yes Then
                Cancel = -1
                Call CRTBAR1.CR_ClicaBotao(CRToolBar80.crEnumTBBotoes.crGrava)
            End If
        End If
    End Sub

    Private Sub Form_Unload(ByRef Cancel As Short) Handles Me.Unload
        ' Errors are ignored so that releasing the history object cannot stop the unload.
        On Error Resume Next

        MousePointer = VBRUN.MousePointerConstants.vbHourglass
        oHistSal = Nothing
        MousePointer = VBRUN.MousePointerConstants.vbDefault
    End Sub

    ''' <summary>
    ''' The click has already moved Row to the clicked line, so switching Col reads cells of that
    ''' line. A blank date marks a filler row, and clicking one triggers Cancel instead of selecting
    ''' it.
    ''' </summary>
    Private Sub grCot_Click() Handles grCot.Click
        With grCot

            .Col = 0
            If Trim(.Text) = "" Then
                Call CRTBAR1.CR_ClicaBotao(CRToolBar80.crEnumTBBotoes.crCancela)
                Exit Sub
            End If

            txeData.Text = .Text

            .Col = 1
            txMotivoAlter.Text = .Text
        End With

        Call CRTBAR1.CR_SetBarra("2112101")
        ' The selector is locked so the person cannot change while a history row is selected.
        CRMATR1.CR_iBloqueado = True

        With grCot
            .Col = 0
            ' Selects columns 0 through 11 of the current row, which highlights it.
            .ColSel = 11
        End With
    End Sub

    ''' <summary>
    ''' Without the alter privilege nothing happens; with it, the row's date and motive are copied
    ''' and the Alter button is clicked on the user's behalf.
    ''' </summary>
    Private Sub grCot_DblClick() Handles grCot.DblClick

        On Error GoTo LbErro

        MousePointer = VBRUN.MousePointerConstants.vbHourglass

        If CR_f76ChecaUsrPriv(lsUsrPrivInd, CRSegMgr80.crEnumPrivilegios.CRI_Alt, 0) = True Then
            With grCot
                .Col = 0
                If Trim(.Text) = "" Then
                    Call CRTBAR1.CR_ClicaBotao(CRToolBar80.crEnumTBBotoes.crCancela)
                Else
                    txeData.Text = .Text

                    .Col = 1
                    txMotivoAlter.Text = .Text

                    Call CRTBAR1.CR_ClicaBotao(CRToolBar80.crEnumTBBotoes.crAltera)

                    .Col = 0

                    .ColSel = 11
                End If
            End With
        End If
LbSai:
        MousePointer = VBRUN.MousePointerConstants.vbDefault
        Exit Sub

LbErro:
        ' Any runtime error is shown to the user, and Resume LbSai still restores the mouse
        ' pointer.
        Call CR77Lib.oErr.CR_ExibeErros(Err.Number, Err.Description, 16, "Operação", 0)
        Resume LbSai

    End Sub

    ''' <summary>
    ''' Unlike grCot, the row's date and code go into the P_hslData and p_hslMotivo properties
    ''' rather than into edit fields.
    ''' </summary>
    Private Sub grGrade_Click() Handles grGrade.Click
        With grGrade

            .Col = 0
            If Trim(.Text) = "" Then
                Call CRTBAR1.CR_ClicaBotao(CRToolBar80.crEnumTBBotoes.crCancela)
                Exit Sub
            End If
            P_hslData = .Text

            .Col = 1
            p_hslMotivo = .Text
        End With

        Call CRTBAR1.CR_SetBarra("2212101")
        CRMATR1.CR_iBloqueado = True

        With grGrade
            .Col = 0
            .ColSel = 1
        End With
    End Sub

    Private Sub grGrade_DblClick() Handles grGrade.DblClick

        On Error GoTo LbErro

        'Verifica o privilégio do usuário antes da alteração

        MousePointer = VBRUN.MousePointerConstants.vbHourglass

        If CR_f76ChecaUsrPriv(lsUsrPrivInd, CRSegMgr80.crEnumPrivilegios.CRI_Alt, 0) = True Then
            With grGrade
                .Col = 0
                If Trim(.Text) = "" Then
                    Call CRTBAR1.CR_ClicaBotao(CRToolBar80.crEnumTBBotoes.crCancela)
                Else
                    P_hslData = .Text

                    .Col = 1
                    p_hslMotivo = .Text

                    ' Operation mode 0 is set before opening f76HistSalGradeEdita as a modal
                    ' dialog, so the next line waits until that dialog closes.
                    P_ModoOperacao = 0
                    Call f76HistSalGradeEdita.Show(1, Nothing)
                    DoEvents6()

                    ' The grade grid is reloaded only when the dialog left a nonzero return code
                    ' in C_CES.
                    If C_CES.P_CodRetorno <> 0 Then
                        Call sMostraGridGR()
                    End If

                    ' Cancel is clicked whether or not anything changed, so the toolbar and
                    ' selector leave the row-selected state.
                    Call CRTBAR1.CR_ClicaBotao(CRToolBar80.crEnumTBBotoes.crCancela)
                End If
            End With
        End If
LbSai:
        MousePointer = VBRUN.MousePointerConstants.vbDefault
        Exit Sub

LbErro:
        Call CR77Lib.oErr.CR_ExibeErros(Err.Number, Err.Description, 16, "Operação", 0)
        Resume LbSai

    End Sub

    Private Sub grGrat_Click() Handles grGrat.Click

        With grGrat

            .Col = 0
            If Trim(.Text) = "" Then
                Call CRTBAR1.CR_ClicaBotao(CRToolBar80.crEnumTBBotoes.crCancela)
                Exit Sub
            End If

            ' Date, motive, gratification code and table code come from columns 0, 1, 3 and 6, the
            ' layout set up in Form_Load.
            txeHGData.Text = .Text

            .Col = 1
            txHGCodMotivo.Text = .Text

            .Col = 3
            txHGCodGratif.Text = .Text

            .Col = 6
            txHGCodTab.Text = .Text

        End With

        Call CRTBAR1.CR_SetBarra("2112101")
        CRMATR1.CR_iBloqueado = True

        With grGrat
            .Col = 0
            ' The highlight covers columns 0 to 7, leaving out column 8.
            .ColSel = 7
        End With
    End Sub

    Private Sub grGrat_DblClick() Handles grGrat.DblClick

        On Error GoTo LbErro

        MousePointer = VBRUN.MousePointerConstants.vbHourglass

        If CR_f76ChecaUsrPriv(lsUsrPrivInd, CRSegMgr80.crEnumPrivilegios.CRI_Alt, 0) = True Then
            With grGrat
                .Col = 0
                If Trim(.Text) = "" Then
                    Call CRTBAR1.CR_ClicaBotao(CRToolBar80.crEnumTBBotoes.crCancela)
                Else
                    ' Only the date and motive are copied before Alter is clicked, unlike the
                    ' single click, which also fills the gratification and table codes.
                    txeHGData.Text = .Text

                    .Col = 1
                    txHGCodMotivo.Text = .Text

                    Call CRTBAR1.CR_ClicaBotao(CRToolBar80.crEnumTBBotoes.crAltera)

                    .Col = 0

                    .ColSel = 7
                End If
            End With
        End If
LbSai:
        MousePointer = VBRUN.MousePointerConstants.vbDefault
        Exit Sub

LbErro:
        Call CR77Lib.oErr.CR_ExibeErros(Err.Number, Err.Description, 16, "Operação", 0)
        Resume LbSai

    End Sub

    ''' <summary>
    ''' Fills grGrat with one row per gratification record of lCodPessoa, starting at row 1 below
    ''' the header, and reads records until CR_oRetorno is no longer zero.
    ''' </summary>
    Private Sub sMostraGridGF()
        On Error GoTo LbErro

        MousePointer = VBRUN.MousePointerConstants.vbHourglass

        With grGrat
            ' Clearing to the header and regrowing to fit the height means a person with few
            ' records shows blank filler rows, which the click handlers treat as Cancel.
            .Rows = 1
            .Rows = .Height / 235
        End With

        With oHistSal
            .CR_aCodPessoa = lCodPessoa
            .CR_MontaSet(CRHstSal80.crEnumHSSelectSet.CRI_HSTang, CRHstSal80.crEnumHSModoSet.CRI_aCodPessoa)

            Dim i As Short
            i = 1
            Do While .CR_oRetorno = 0

                grGrat.Row = i

                grGrat.Col = 0
                grGrat.ColAlignment(0) = MSFlexGridLib.AlignmentSettings.flexAlignCenterCenter
                grGrat.Text = Format6(.CR_aDataAlteracao, "dd/mm/yyyy", 0, 0)

                grGrat.Col = 1
                grGrat.ColAlignment(1) = MSFlexGridLib.AlignmentSettings.flexAlignCenterCenter
                grGrat.Text = .CR_aCodMotivo

                grGrat.Col = 2
                grGrat.ColAlignment(2) = MSFlexGridLib.AlignmentSettings.flexAlignLeftBottom
                ' Column 2 holds a description looked up from the trimmed motive code under the
                ' "HSTSALAR" key rather than a field of the record.
                grGrat.Text = CR77Lib.oModObj.CR_fGetDescrCarac("HSTSALAR", Trim(.CR_aCodMotivo))

                grGrat.Col = 3
                grGrat.ColAlignment(3) = MSFlexGridLib.AlignmentSettings.flexAlignCenterCenter
                grGrat.Text = .CR_aHGCodGratificacao

                grGrat.Col = 4
                grGrat.ColAlignment(4) = MSFlexGridLib.AlignmentSettings.flexAlignLeftBottom
                grGrat.Text = .CR_aHGDenominacao

                grGrat.Col = 5
                grGrat.ColAlignment(5) = MSFlexGridLib.AlignmentSettings.flexAlignRightCenter
                ' Values use two decimals with grouping, so 1234.5 shows as 1,234.50 in the
                ' format's separators.
                grGrat.Text = Format6(.CR_aHGValorGratificacao, "#,##0.00", 0, 0)

                grGrat.Col = 6
                grGrat.ColAlignment(6) = MSFlexGridLib.AlignmentSettings.flexAlignCenterCenter
                grGrat.Text = .CR_aHGCodTabela

                grGrat.Col = 7
                grGrat.ColAlignment(7) = MSFlexGridLib.AlignmentSettings.flexAlignCenterCenter
                grGrat.Text = Format6(.CR_aHGDataVigencia, "dd/mm/yyyy", 0, 0)

                grGrat.Col = 8
                grGrat.ColAlignment(8) = MSFlexGridLib.AlignmentSettings.flexAlignRightCenter
                grGrat.Text = Format6(.CR_aHGVariacaoPercentual, "#,##0.00", 0, 0)

                i = i + 1

                ' The grid grows one row at a time once the fill catches up: with 10 rows (0 to
                ' 9), filling row 9 makes i 10, which is greater than 9, so Rows becomes 11 and a
                ' blank row always follows the last record.
                If i > grGrat.Rows - 1 Then
                    grGrat.Rows = i + 1
                End If

                ' Moves to the next record, which sets CR_oRetorno for the loop test.
                .CR_LeProximo(CRHstSal80.crEnumHSSelectSet.CRI_HSTang)

                ' Pending UI events are processed after each record, so the form keeps responding
                ' during a long load.
                DoEvents6()
            Loop
        End With

LbSai:
        MousePointer = VBRUN.MousePointerConstants.vbDefault
        Exit Sub
LbErro:
        ' Errors are reported under the gratification-grid title, and Resume LbSai still restores
        ' the pointer.
        Call CR77Lib.oErr.CR_ExibeErros(Err.Number, Err.Description, 16, "Grade de Gratificações", 0)
        Resume LbSai
    End Sub

End Class
