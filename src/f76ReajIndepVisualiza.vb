''' <summary>
''' Shows the logged adjustments of one reajuste identifier in a grid and lets the user edit a
''' person's new value and percentage, delete the entry, or print a report. sMostraGrid pages
''' through oLog with MontaSet/LeProximo and records each row's CodPessoa in vtCodPess. grDiss_Click
''' uses that array to turn a clicked row into lCodPessoa, and the toolbar handler uses lCodPessoa
''' as the key for editing, saving and deleting through the same oLog object. lfMontando and
''' lfRecarregar serialize grid rebuilds that DoEvents can trigger mid-load. lfLoading silences the
''' change events while the edit fields are filled from code.
''' </summary>
Friend Class f76ReajIndepVisualiza
	Inherits VBLibrary.VB6Form
	' Form com exibição de LOG de Reajuste Independente

    Private oLog As New o76LogReajuste
    ''' <summary>
    ''' Passed as the first argument of every privilege check in EXCLUI, SALVA and IMPRIME.
    ''' </summary>
    Private lsUsrPrivInd As String = "" 'se usuário tem privilégio

	Private lfLoading As Boolean 'se está carregando o form
	Private lfMontando As Boolean 'se o grid está sendo montado
	Private lfRecarregar As Boolean 'se o grid deve ser montado de novo ao terminar
	''' <summary>
	''' Indexed by grid row, so index 0 (the header row) is never filled; grown one slot per row
	''' with ReDim Preserve.
	''' </summary>
	Private vtCodPess() As Integer 'matrículas mostrados no grid
	''' <summary>
	''' Set by a grid click and used as the key for the EDITA, EXCLUI and SALVA operations.
	''' </summary>
	Private lCodPessoa As Integer
    ''' <summary>
    ''' Copied from txMatric in EDITA and used only in the audit messages.
    ''' </summary>
    Private lMatricula As Integer
	Private sNome As String = "" 'nome da pessoa selecionada
	''' <summary>
	''' Set in EDITA; it is the base of the percentage calculation and is written back as
	''' ValorAnterior when saving.
	''' </summary>
	Private SalAnt As Double 'salário da pessoa selecionada
    Private Report1 As New CRRelMgr80.CRGerenciadorRelatorios

    <System.Diagnostics.DebuggerNonUserCode()> Public Sub New()
        MyBase.New()
        InitializeComponents()
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()> Protected Overrides Sub InitializeComponents()
        MyBase.ObjectIsInitializing = True
        InitializeComponent()
        opOrdem = New VBLibrary.VB6ControlArray(Of VBLibrary.VB6OptionButton)(New VBLibrary.VB6OptionButton() {opOrdem_001, opOrdem_000})
        MyBase.ObjectIsInitializing = False
    End Sub

    ''' <summary>
    ''' Toggling cargo ordering rebuilds the grid, switching OrdemSet to 3 or 4.
    ''' </summary>
    Private Sub chkOrdCargo_Click() Handles chkOrdCargo.Click
        sMostraGrid()
    End Sub

    Private Sub Form_Load() Handles MyBase.Load
        ' carga do formulário

        CR77Lib.setaHelpContextID(Me)
        ' From here on, a failing step in the load is skipped and the next one still runs.
        On Error Resume Next

        Me.Icon = CType(CR77LibView.FMDI, VBLibrary.VB6Form).Icon

        Report1 = New CRRelMgr80.CRGerenciadorRelatorios

        CR77LibRelats.CR_s77SetRPreviewDim(Report1, Caption)

        Left = 45 : Top = 45

        ' Later calls reset the toolbar with a different status string once rows are loaded and on
        ' CANCELA.
        CRTBAR1.CR_SetBarra("0022202")

        With oLog
            .BDClasse = HSIS.BDClasse
            .BDConexao = HSIS.BDConexao
        End With

        txCdIdent.Text = C_CES.C_CodIdentReaj
        txDescr.Text = C_CES.C_Descricao

        grDiss.Cols = 6
        ' Row count follows the grid height, e.g. a height of 4600 gives 20 rows, so blank rows
        ' fill the visible area.
        grDiss.Rows = grDiss.Height / 230

        grDiss.FixedAlignment(0) = VBLibrary.MSFlexGridLib.AlignmentSettings.flexAlignCenterCenter
        grDiss.FixedAlignment(1) = VBLibrary.MSFlexGridLib.AlignmentSettings.flexAlignCenterCenter
        grDiss.FixedAlignment(2) = VBLibrary.MSFlexGridLib.AlignmentSettings.flexAlignCenterCenter
        grDiss.FixedAlignment(3) = VBLibrary.MSFlexGridLib.AlignmentSettings.flexAlignCenterCenter
        grDiss.FixedAlignment(4) = VBLibrary.MSFlexGridLib.AlignmentSettings.flexAlignCenterCenter
        grDiss.FixedAlignment(5) = VBLibrary.MSFlexGridLib.AlignmentSettings.flexAlignCenterCenter

        grDiss.ColWidth(0) = 1000
        ' The other five columns take 1000+2500+3*1190 = 7070, so Nome gets the rest minus a
        ' further 375.
        grDiss.ColWidth(1) = grDiss.Width - 7445 'necessário por causa do vScroll
        grDiss.ColWidth(2) = 2500
        grDiss.ColWidth(3) = 1190
        grDiss.ColWidth(4) = 1190
        grDiss.ColWidth(5) = 1190

        grDiss.Row = 0

        grDiss.Col = 0 : grDiss.Text = "Matrícula"
        grDiss.Col = 1 : grDiss.Text = "Nome"
        grDiss.Col = 2 : grDiss.Text = "Cargo"
        grDiss.Col = 3 : grDiss.Text = "Valor Ant."
        grDiss.Col = 4 : grDiss.Text = "Valor"
        grDiss.Col = 5 : grDiss.Text = "%"

        ' Shown before loading so the form is visible while the loop fills the grid.
        MyBase.Show(0, Nothing)

        sMostraGrid()

    End Sub

    Private Sub Form_QueryUnload(ByRef Cancel As Short, ByRef UnloadMode As Short) Handles MyBase.QueryUnload
        On Error Resume Next

        ' An active save button means the edit fields were changed; Yes cancels the close and
        ' saves instead, No closes without saving.
        If CRTBAR1.CR_BotaoAtivo(CRToolBar80.crEnumTBBotoes.tbGravar) Then
            If oErr.CR_ExibeErros(1, "", 36, "Confirmação", 1) = MsgBoxResult.Yes Then
                Cancel = True
                CRTBAR1.CR_ClicaBotao(CRToolBar80.crEnumTBBotoes.tbGravar)
            End If
        End If

    End Sub

    Private Sub Form_Unload(ByRef Cancel As Short) Handles MyBase.Unload
        On Error Resume Next
        oLog = Nothing

    End Sub

    Private Sub sMostraGrid()
        ' monta o grid com os funcionários do grupo

        On Error GoTo L_Erro

        Dim lCount As Integer
        Dim sCodCargo As String = ""

        ' DoEvents in the loop below can let a click call this again; the second call only flags a
        ' reload, which runs once this one finishes.
        If lfMontando Then
            lfRecarregar = True
            Exit Sub
        End If
        lfMontando = True

        Me.MousePointer = VBLibrary.VBRUN.MousePointerConstants.vbHourglass

        txNome.Text = ""
        txMatric.Text = ""
        txValor.Text = ""

        With grDiss
            ' Dropping to one row discards all data rows before restoring the height-based blank
            ' rows.
            .Rows = 1
            .Rows = .Height / 230
        End With

        With oLog

            .CodEmpresa = HSIS.CodEmpresa
            .CodIdentReaj = C_CES.C_CodIdentReaj

            ' opOrdem(0) is opOrdem_001, the first element of the control array. Its state picks
            ' order 1 or 2, and the cargo checkbox lifts that to 3 or 4.
            If opOrdem(0).Value Then
                .OrdemSet = 1
            Else
                .OrdemSet = 2
            End If

            If chkOrdCargo.Value = VBLibrary.VBRUN.CheckBoxConstants.vbChecked Then
                If opOrdem(0).Value Then
                    .OrdemSet = 3
                Else
                    .OrdemSet = 4
                End If
            End If

            ' Whole set for the reajuste; EDITA uses False with a CodPessoa to fetch a single
            ' person.
            .TotalSet = True
            .MontaSet()

            ' A failed query shows a message and skips the loop, still passing through L_Final so
            ' the guard is released.
            If .Retorno Then
                oErr.CR_Msg(vbCritical, vbCritical, "Visualização do Reajuste")
                GoTo L_Final
            End If

            CRTBAR1.CR_SetBarra("0022201")

            lCount = 1
            Do While .Retorno = 0
                grDiss.Row = lCount

                ' Keeps the array index equal to the grid row just written.
                ReDim Preserve vtCodPess(lCount)

                vtCodPess(lCount) = .CodPessoa

                grDiss.Col = 0
                grDiss.ColAlignment(0) = VBLibrary.MSFlexGridLib.AlignmentSettings.flexAlignRightCenter
                grDiss.Text = .NroMatricula

                grDiss.Col = 1 : grDiss.ColAlignment(1) = VBLibrary.MSFlexGridLib.AlignmentSettings.flexAlignLeftBottom
                grDiss.Text = .NomePessoa

                grDiss.Col = 2
                grDiss.ColAlignment(2) = VBLibrary.MSFlexGridLib.AlignmentSettings.flexAlignLeftBottom
                sCodCargo = .CodCargo
                ' The cargo name is looked up per row from the code, using the cargo company
                ' P_EmpCargo.
                grDiss.Text = oModObj.CR_f76GetNomeCargo(P_EmpCargo, sCodCargo)

                grDiss.Col = 3 : grDiss.ColAlignment(3) = VBLibrary.MSFlexGridLib.AlignmentSettings.flexAlignRightCenter
                grDiss.Text = VBLibrary.VB6Methods.Format6(.ValorAnterior, "#,##0.00", 0, 0)

                grDiss.Col = 4 : grDiss.ColAlignment(4) = VBLibrary.MSFlexGridLib.AlignmentSettings.flexAlignRightCenter
                grDiss.Text = VBLibrary.VB6Methods.Format6(.ValorAtual, "#,##0.00", 0, 0)

                grDiss.Col = 5 : grDiss.ColAlignment(5) = VBLibrary.MSFlexGridLib.AlignmentSettings.flexAlignRightCenter
                grDiss.Text = VBLibrary.VB6Methods.Format6(.VarPercentual, "#,##0.00", 0, 0)

                lCount = lCount + 1

                ' Grows the grid just ahead of the next row, e.g. with 20 rows, after row 19 is
                ' filled lCount is 20 and Rows becomes 21.
                If lCount > grDiss.Rows - 1 Then
                    grDiss.Rows = lCount + 1
                End If

                .LeProximo()
                ' Keeps the form responsive during long loads and is why the re-entrancy guard
                ' above is needed.
                VBLibrary.VB6Methods.DoEvents6()

            Loop

        End With

L_Final:

        lfMontando = False
        Me.MousePointer = VBLibrary.VBRUN.MousePointerConstants.vbDefault

        ' Runs the single rebuild that was requested while this one was in progress.
        If lfRecarregar Then
            lfRecarregar = False
            sMostraGrid()
        End If

        Exit Sub

L_Erro:

        ' After the message, the method resumes at L_Final so lfMontando is cleared and the cursor
        ' restored.
        Dim oEr As Short = oErr.CR_ExibeErros(Err.Number, Err.Description, 16, "Exibição da Tela", vbOKOnly)

        Resume L_Final

    End Sub

    Private Sub grDiss_Click() Handles grDiss.Click

        ' vtCodPess may be half rebuilt while the grid is loading, so clicks are ignored then.
        If lfMontando Then Exit Sub

        On Error Resume Next

        With grDiss
            .Col = 0
            ' An empty Matrícula cell is one of the padding rows, so any edit in progress is
            ' cancelled.
            If .Text = "" Then
                CRTBAR1.CR_ClicaBotao(CRToolBar80.crEnumTBBotoes.tbCancelar)
                GoTo L_Final
            End If

            ' Maps the clicked row to its person, then presses the toolbar's edit button to load
            ' that person.
            lCodPessoa = vtCodPess(grDiss.Row)
            CRTBAR1.CR_ClicaBotao(CRToolBar80.crEnumTBBotoes.tbEditar)
            grDiss.Col = 0
            ' Highlights the whole row, columns 0 through 5.
            grDiss.ColSel = 5
        End With

L_Final:

    End Sub

    Private Sub CRTBAR1_Clicado(ByVal Button As VBLibrary.VB6Button) Handles CRTBAR1.Clicado

        On Error GoTo L_Erro

        Dim sSql As String = ""

        Select Case Button.Key

            Case "SAI"
                VBLibrary.VB6Methods.Unload6(Me) : Exit Sub

            Case "EDITA"

                ' Keeps the Change handlers from enabling save and cancel while fields are filled
                ' from the database.
                lfLoading = True

                With oLog

                    .CodEmpresa = HSIS.CodEmpresa
                    .CodIdentReaj = C_CES.C_CodIdentReaj
                    .CodPessoa = lCodPessoa
                    .TotalSet = False
                    .MontaSet()

                    If .Retorno = 0 Then
                        frEdicao.Enabled = True
                        frEdicao.Caption = "Edição"
                        txMatric.Text = .NroMatricula
                        ' Converted from the text box; used later only in the audit messages.
                        lMatricula = txMatric.Text
                        txNome.Text = .NomePessoa
                        txValor.Text = VBLibrary.VB6Methods.Format6(.ValorAtual, "#,##0.00", 0, 0)
                        txVariacao.Text = VBLibrary.VB6Methods.Format6(.VarPercentual, "#,##0.00", 0, 0)
                        SalAnt = .ValorAnterior
                        CRTBAR1.CR_SetBotao(CRToolBar80.crEnumTBBotoes.tbExcluir, CRToolBar80.crEnumTBBotaoStatus.crBotaoAtivo)
                    End If

                End With

                lfLoading = False

            Case "EXCLUI"

                ' Both the privilege check and the confirmation can abort the delete before
                ' anything is sent to oLog.
                If Not CR77Lib.CR_f76ChecaUsrPriv(lsUsrPrivInd, CRSegMgr80.crEnumPrivilegios.priv_Excluir, 0) Then Exit Sub

                If oErr.CR_ExibeErros(12, "", 292, "Confirmação", 1) = MsgBoxResult.No Then Exit Sub

                With oLog

                    .CodEmpresa = HSIS.CodEmpresa
                    .CodIdentReaj = C_CES.C_CodIdentReaj
                    .CodPessoa = lCodPessoa
                    .Exclui()

                    ' On failure the grid and the edit fields are left as they were.
                    If .Retorno Then GoTo L_Final

                    ' Clears the edit fields before the audit record and the grid reload.
                    CRTBAR1.CR_ClicaBotao(CRToolBar80.crEnumTBBotoes.tbCancelar)
                    oAudit.CR_Registra("Visualização Reaj. Indep/Exclui/Matr: " & lMatricula)

                    sMostraGrid()

                End With

            Case "SALVA"

                If Not CR77Lib.CR_f76ChecaUsrPriv(lsUsrPrivInd, CRSegMgr80.crEnumPrivilegios.priv_Gravar, 0) Then Exit Sub

                ' Blank fields are saved as zero rather than rejected.
                If Trim(txValor.Text) = "" Then txValor.Text = "0"
                If Trim(txVariacao.Text) = "" Then txVariacao.Text = "0"

                If Not VBLibrary.VB6Methods.IsNumeric6(txValor.Text) Then
                    oErr.CR_ExibeErros(168, "", 16, "Crítica", vbOK) : txValor.SetFocus()
                    Exit Sub
                End If

                If Not VBLibrary.VB6Methods.IsNumeric6(txVariacao.Text) Then
                    oErr.CR_ExibeErros(168, "", 16, "Crítica", vbOK) : txVariacao.SetFocus()
                    Exit Sub
                End If

                With oLog

                    .CodEmpresa = HSIS.CodEmpresa
                    .CodIdentReaj = C_CES.C_CodIdentReaj
                    .CodPessoa = lCodPessoa
                    ' Class and levels are zeroed; this form edits only the values.
                    .CodClasse = ""
                    .NivelAnterior = 0
                    .NivelAtual = 0
                    .ValorAnterior = SalAnt
                    .ValorAtual = txValor.Text
                    .VarPercentual = txVariacao.Text
                    ' BuscaChave runs with the same key fields just before Salva.
                    Dim fOk As Short = .BuscaChave()
                    .Salva(0)

                    If .Retorno Then GoTo L_Final

                    oAudit.CR_Registra("Visualização Reaj. Indep/Edita/Matr: " & lMatricula)

                    CRTBAR1.CR_ClicaBotao(CRToolBar80.crEnumTBBotoes.tbCancelar)

                    sMostraGrid()

                End With

            Case "CANCELA"

                ' Returns the form to its browse state: frame disabled, fields cleared, toolbar
                ' reset.
                frEdicao.Enabled = False : frEdicao.Caption = "<>"
                txMatric.Text = ""
                txNome.Text = ""
                txValor.Text = ""
                txVariacao.Text = ""
                CRTBAR1.CR_SetBarra("0022201")

            Case "IMPRIME"

                If Not CR77Lib.CR_f76ChecaUsrPriv(lsUsrPrivInd, CRSegMgr80.crEnumPrivilegios.priv_Imprimir, 0) Then Exit Sub

                Me.MousePointer = VBLibrary.VBRUN.MousePointerConstants.vbHourglass

                Report1.LogOnServer(CR77Lib.CR_oRegConexao.FonteDados, CR77Lib.CR_oRegConexao.UserID, CR77Lib.CR_oRegConexao.UserPWD)

                ' Company and reajuste must match. Cargo and lotação rows match either a blank
                ' company code or the configured company.
                sSql = "{MATRICULA_EXTERNA.mteCodEmpresa} = '" & HSIS.CodEmpresa & "'"
                sSql = sSql & " AND {CES_LOG_REAJUSTE.CodIdentReaj} ='" & C_CES.C_CodIdentReaj & "'"
                sSql = sSql & " AND {CES_CARGO.CodEmpresa} in ['   ', '" & CR77Lib.P_EmpCargo & "']"
                sSql = sSql & " AND {LOTACAO.lotCodEmpresa} in ['   ', '" & CR77Lib.P_EmpLotac & "']"

                Report1.SelectionFormula = sSql

                ' Apostrophes in the name are doubled so the report formula's string literal stays
                ' closed, e.g. O'Neil becomes O''Neil.
                Report1.SetFormula("NomEmpr= '" & Replace(HSIS.NomeEmpresa, "'", "''") & "'", 1)

                Report1.SetFormula("IdentReajuste= '" & C_CES.C_CodIdentReaj & "-" & Replace(C_CES.C_Descricao, "'", "''") & "'", 2)

                Report1.ReportFileName = CR77Lib.CR_f76MontaNomeExterno("rcvsds", False, 0)

                ' A false return shows the report manager's own error code and message.
                If Not Report1.Action(1) Then
                    oErr.CR_ExibeErros(Report1.CodErro, Report1.MsgErro, 16, "Impressão", vbOKOnly)
                End If

        End Select

L_Final:

        ' Every path ends here, so the hourglass set by IMPRIME is always reset.
        Me.MousePointer = VBLibrary.VBRUN.MousePointerConstants.vbDefault

        Exit Sub

L_Erro:

        oErr.CR_ExibeErros(Err.Number, Err.Description, 16, "Operação", vbOKOnly)

        Resume L_Final

    End Sub

    ''' <summary>
    ''' Changing the sort option rebuilds the grid in the new order.
    ''' </summary>
    Private Sub opOrdem_Click(ByRef Index As Short)
        sMostraGrid()
    End Sub

    ''' <summary>
    ''' Any user edit enables save and cancel, which QueryUnload then treats as unsaved changes.
    ''' </summary>
    Private Sub txValor_Change() Handles txValor.Change
        If lfLoading Then Exit Sub
        CRTBAR1.CR_SetBotao(CRToolBar80.crEnumTBBotoes.tbGravar, CRToolBar80.crEnumTBBotaoStatus.crBotaoAtivo)
        CRTBAR1.CR_SetBotao(CRToolBar80.crEnumTBBotoes.tbCancelar, CRToolBar80.crEnumTBBotaoStatus.crBotaoAtivo)
    End Sub

    Private Sub txValor_KeyPress(ByRef KeyAscii As Short) Handles txValor.KeyPress
        ' Enter is swallowed and recomputes the percentage as (value − SalAnt) × 100 / SalAnt,
        ' e.g. 1100 over 1000 gives 10,00.
        If KeyAscii = 13 Then
            KeyAscii = 0
            If VBLibrary.VB6Methods.IsNumeric6(txValor.Text) Then
                ' A zero or negative previous value gives a percentage of 0 instead of dividing by
                ' it.
                If SalAnt > 0 Then
                    txVariacao.Text = VBLibrary.VB6Methods.Format6((txValor.Text - SalAnt) * 100 / SalAnt, "#,##0.00", 0, 0)
                Else
                    txVariacao.Text = "0"
                End If
            End If

        End If

        ' A typed period is replaced by a comma.
        If KeyAscii = 46 Then KeyAscii = 44

    End Sub

    Private Sub txValor_LostFocus() Handles txValor.LostFocus
        ' Leaving the field reformats the value and recomputes the percentage the same way as
        ' Enter.
        txValor.Text = VBLibrary.VB6Methods.Format6(txValor.Text, "#,##0.00", 0, 0)

        If VBLibrary.VB6Methods.IsNumeric6(txValor.Text) Then
            If SalAnt > 0 Then
                txVariacao.Text = VBLibrary.VB6Methods.Format6((txValor.Text - SalAnt) * 100 / SalAnt, "#,##0.00", 0, 0)
            Else
                txVariacao.Text = "0"
            End If
        End If

    End Sub

    ''' <summary>
    ''' Same as txValor_Change: user edits enable save and cancel.
    ''' </summary>
    Private Sub txVariacao_Change() Handles txVariacao.Change
        If lfLoading Then Exit Sub
        CRTBAR1.CR_SetBotao(CRToolBar80.crEnumTBBotoes.tbGravar, CRToolBar80.crEnumTBBotaoStatus.crBotaoAtivo)
        CRTBAR1.CR_SetBotao(CRToolBar80.crEnumTBBotoes.tbCancelar, CRToolBar80.crEnumTBBotaoStatus.crBotaoAtivo)
    End Sub

    Private Sub txVariacao_KeyPress(ByRef KeyAscii As Short) Handles txVariacao.KeyPress
        ' Enter is swallowed here too but nothing is recomputed, and a typed period becomes a
        ' comma.
        If KeyAscii = 13 Then KeyAscii = 0
        If KeyAscii = 46 Then KeyAscii = 44
    End Sub


End Class
