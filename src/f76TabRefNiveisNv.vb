' Maintains the salary levels (level number, value and delta) of each class in one reference
' table, identified by the group, table, denomination, validity date and level limit that the
' caller sets through the CR_ properties before calling CR_Exibe. sMostraGrid lists every stored
' level in grCot, and a click on a grid row puts the form into edit mode through the toolbar's
' EDITA button. The toolbar handler CRTBAR1_Clicado drives inclusion, editing, deletion and saving
' of single levels, always through the shared oNvlSal object, whose key fields are reassigned
' before each call. cmdGera instead deletes every level of the selected class and regenerates them
' from a starting value with a fixed, percentage or parameter-driven step. liModoEdicao, lfLoading
' and lfFilling are the state shared between these handlers.
#Region "Imports"
Imports VB = Microsoft.VisualBasic
Imports VBLibrary
Imports CRLgnMgr80
Imports ADODB
Imports CRSql80
Imports CRLibFAD80
Imports CRCnxMgr80
Imports CRToolBar80
Imports CRSegMgr80
#End Region

Partial Friend Class f76TabRefNiveisNv
    Inherits VB6Form

#Region "Variáveis Particulares"
    ''' <summary>
    ''' Context values written by the CR_ properties; they must all be set before CR_Exibe, since
    ''' every query below uses them as key fields.
    ''' </summary>
    Private mCodGrupo As String = ""
    Private mCodTabela As String = ""
    Private mDenominacao As String = ""
    ''' <summary>
    ''' Kept as Object and copied as-is into the status bar panel and into the DataVigencia of
    ''' oNvlSal.
    ''' </summary>
    Private mDataVigencia As Object
    ''' <summary>
    ''' Upper bound on levels per class: inclusion is refused once a class reaches it, and it is the
    ''' default level count offered for generation.
    ''' </summary>
    Private mNroNiveis As Short

    ''' <summary>
    ''' Single data object reused for listing, reading, saving, deleting and generating; each
    ''' handler sets its key fields again because earlier calls leave other values in it.
    ''' </summary>
    Private oNvlSal As New o76TabRefNiveisNv
    Private lsUsrPrivInd As String = ""
    ''' <summary>
    ''' 1 while including a new level, 0 while editing or idle; passed straight to Salva as its mode
    ''' argument.
    ''' </summary>
    Private liModoEdicao As Short
    ''' <summary>
    ''' Set while EDITA loads a record into the text boxes, so txValor_Change does not treat that
    ''' load as a user change.
    ''' </summary>
    Private lfLoading As Boolean
    ''' <summary>
    ''' Set while sMostraGrid fills the grid; because the fill calls DoEvents, EDITA checks this
    ''' flag to ignore grid clicks made during the fill.
    ''' </summary>
    Private lfFilling As Boolean
    'Códigos das classes de referência
    Private sCodClasse As String = "" 'Classe atual
    'Armazena Parâmetros para RTG
    Private vIdxRTG() As Double
    ''' <summary>
    ''' Supplies the per-level percentages in vIdxRTG when generation uses the third delta option.
    ''' </summary>
    Private oTabRef As New o76TabSalRef
#End Region
#Region "Construtor"
    '##################################################################################
    <System.Diagnostics.DebuggerNonUserCode()> _
    Public Sub New()
        ' InitializeComponents builds the optDelta array in the order optDelta_002, optDelta_000,
        ' optDelta_001, so an array index does not match the button's name suffix; the code below
        ' uses only indices: 0 is a fixed amount, 1 a percentage, 2 the table parameters.
        MyBase.New()
        InitializeComponents()
    End Sub
    '##################################################################################
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub InitializeComponents()
        MyBase.ObjectIsInitializing = True
        InitializeComponent()
        optDelta = New VB6ControlArray(Of VB6OptionButton)(New VB6OptionButton() {optDelta_002, optDelta_000, optDelta_001})
        MyBase.ObjectIsInitializing = False
    End Sub
#End Region
#Region "Propriedades Públicas"
    '##################################################################################
    Public WriteOnly Property CR_CodigoGrupo() As String
        Set(ByVal Value As String)
            mCodGrupo = Value
        End Set
    End Property
    '##################################################################################
    Public WriteOnly Property CR_CodigoTabela() As String
        Set(ByVal Value As String)
            mCodTabela = Value
        End Set
    End Property
    '##################################################################################
    Public WriteOnly Property CR_Denominacao() As String
        Set(ByVal Value As String)
            mDenominacao = Value
        End Set
    End Property
    '##################################################################################
    Public WriteOnly Property CR_DataVigencia() As Object
        Set(ByVal Value As Object)
            mDataVigencia = Value
        End Set
    End Property
    '##################################################################################
    Public WriteOnly Property CR_NroNiveis() As Short
        Set(ByVal Value As Short)
            mNroNiveis = Value
        End Set
    End Property
#End Region
#Region "Procedimentos Públicos"
    '##################################################################################
    Public Sub CR_Exibe()
        ' The three panels show table code, denomination and validity date, taken from the values
        ' the caller set.
        stBar.Panels.Item(1).Text = mCodTabela
        stBar.Panels.Item(2).Text = mDenominacao
        stBar.Panels.Item(3).Text = mDataVigencia
        lblNroNiveis.Caption = "Esta tabela opera com " & mNroNiveis & " Níveis Salariais por Classe"
        ' Fills the class combo with the classes of the group; inclusion and the grid click both
        ' select classes from this list.
        C_sCarregaClasses(mCodGrupo, cbClasses)
        ' Grid is filled before the form is shown; Show(1) is modal, so CR_Exibe returns only
        ' after the form closes.
        sMostraGrid()
        Me.Show(1)
    End Sub
    '##################################################################################
#End Region
#Region "Procedimentos Particulares"
    '##################################################################################
    Private Sub sMostraGrid()
        ' Any runtime error is reported and then resumes at L0, so lfFilling, the toolbar and the
        ' cursor are always restored.
        On Error GoTo L1
        Dim i As Short
        Dim lsClasse As String = ""
        Dim lfClasseNumerica As Boolean
        Me.MousePointer = VBRUN.MousePointerConstants.vbHourglass
        lfFilling = True
        With grCot
            ' Dropping to the header row erases the previous contents; the grid is then regrown to
            ' as many rows as fit its height at 230 per row.
            .Rows = 1
            .Rows = .Height / 230
        End With
        ' Tells the query whether class codes are numeric; this presumably affects how the set is
        ' ordered.
        lfClasseNumerica = oModObj.CR_f76CodClasseNumerica()
        With oNvlSal
            .CodEmpresa = P_EmpCargo
            .CodGrupo = mCodGrupo
            .CodTabela = mCodTabela
            .DataVigencia = mDataVigencia
            .TotalSet = True
            If lfClasseNumerica Then
                .ClasseNumerica = 1
            Else
                .ClasseNumerica = 0
            End If
            ' With TotalSet True the set covers every level of the table; Retorno 0 means a
            ' current record is loaded, and LeProximo advances until Retorno changes.
            .MontaSet()
            If .Retorno = 0 Then
                With oNvlSal
                    i = 0
                    lsClasse = ""
                    Do While .Retorno = 0
                        ' A change of class advances i once more before writing, which leaves one
                        ' empty row between classes: with classes A (two levels) and B, rows 1-2
                        ' hold A, row 3 stays blank and B starts at row 4. grCot_Click relies on
                        ' such blank rows to cancel editing.
                        If lsClasse <> .CodClasse Then
                            lsClasse = .CodClasse
                            i = i + 1
                            ' Grows the grid by one row whenever the data outruns the rows that
                            ' fit on screen.
                            If i > grCot.Rows - 1 Then grCot.Rows = i + 1
                        End If
                        grCot.Row = i
                        grCot.Col = 0
                        grCot.set_ColAlignment(0, 4)
                        grCot.Text = .CodClasse
                        grCot.CellBackColor = VB6Support.FromOleColor6(&H80FFFF)
                        grCot.Col = 1
                        grCot.set_ColAlignment(1, 7)
                        grCot.CellBackColor = VB6Support.FromOleColor6(&H80FFFF)
                        grCot.Text = VB6Methods.Format6(.NroNivel, "###0", 0, 0)
                        grCot.Col = 2
                        grCot.set_ColAlignment(2, 7)
                        grCot.CellBackColor = VB6Support.FromOleColor6(&H80FFFF)
                        grCot.Text = VB6Methods.Format6(.ValorNivel, "#,##0.00", 0, 0)
                        grCot.Col = 3
                        grCot.set_ColAlignment(3, 7)
                        grCot.CellBackColor = VB6Support.FromOleColor6(&H80FFFF)
                        ' Delta display by type: 1 is a plain amount, 2 adds a percent sign, 3
                        ' adds the RTG prefix and a percent sign; any other type leaves the cell
                        ' empty.
                        Select Case .TipoDelta
                            Case 1
                                grCot.Text = VB6Methods.Format6(.ValorDelta, "#,##0.00", 0, 0)
                            Case 2
                                grCot.Text = VB6Methods.Format6(.ValorDelta, "#,##0.00", 0, 0) & "%"
                            Case 3
                                grCot.Text = "RTG " & VB6Methods.Format6(.ValorDelta, "#,##0.00", 0, 0) & "%"
                            Case Else
                                grCot.Text = ""
                        End Select
                        i = i + 1
                        If i > grCot.Rows - 1 Then grCot.Rows = i + 1
                        .LeProximo()
                        ' Keeps the form responsive during long fills; this is why lfFilling
                        ' exists.
                        VB6Methods.DoEvents6()
                    Loop
                End With
            End If
        End With
L0:
        lfFilling = False
        ' Puts the toolbar in the same state that Form_Load and CANCELA set.
        CRTBAR1.CR_SetBarra("10222")
        Me.MousePointer = VBRUN.MousePointerConstants.vbDefault
        Exit Sub
L1:
        oErr.CR_ExibeErros(Err.Number, Err.Description, 16, "Montagem da Grade", 0)
        Resume L0
    End Sub
    '##################################################################################
#End Region
#Region "Procedimentos de evento de objetos"
    '##################################################################################
    Private Sub cbClasses_Click() Handles cbClasses.Click
        ' Only acts in inclusion mode: it checks the chosen class against the level limit and
        ' prepares the next level number.
        Dim liProxNivel As Short
        Dim liTotNivel As Short
        If cbClasses.ListIndex <> -1 Then
            sCodClasse = cbClasses.Text
            If liModoEdicao = 1 Then 'Operação de Inclusão
                With oNvlSal
                    .CodEmpresa = P_EmpCargo
                    .CodGrupo = mCodGrupo
                    .CodTabela = mCodTabela
                    .CodClasse = sCodClasse
                    .DataVigencia = mDataVigencia
                    ' ProximoNivel and TotalNivel are read after the class key is set; a negative
                    ' total, like a total at or above mNroNiveis, ends by cancelling the
                    ' inclusion.
                    liProxNivel = .ProximoNivel
                    liTotNivel = .TotalNivel

                    If liTotNivel >= 0 Then
                        If liTotNivel >= mNroNiveis Then 'Nível já atingiu o limiar
                            liTotNivel = oErr.CR_ExibeErros(680, "", 16, "Crítica", 1)
                        Else
                            ' The next free level is proposed and generation is enabled, so a new
                            ' level can be saved on its own or a whole series generated from it.
                            txNivel.Text = liProxNivel
                            txValor.Text = ""
                            Call sSetaGeracaoNiveis(True)
                            txValor.SetFocus()
                            Exit Sub
                        End If
                    End If
                    CRTBAR1.CR_ClicaBotao(crEnumTBBotoes.CANCELA)
                End With
            End If
        End If
    End Sub
    '##################################################################################
    Private Sub cmdGera_Click() Handles cmdGera.Click
        ' A runtime error inside the generation is shown and stops the run, which then goes
        ' straight to refreshing the grid.
        On Error GoTo L1
        ' On the fixed option ldValorInicial holds the previous level's value as the loop runs; on
        ' the percentage option ldDeltaCalc holds the multiplier.
        Dim ldValorInicial, ldDeltaCalc, ldValorCalc As Double
        Dim liNivel As Short
        Dim i As Short
        '* checa privilegio
        If Not CR_f76ChecaUsrPriv(lsUsrPrivInd, crEnumPrivilegios.PRIV_INCL, 0) Then Exit Sub
        ' Starting value and level count must be numeric; the delta is checked only when the third
        ' option is not chosen, because that option takes its steps from the table parameters.
        If Not VB6Methods.IsNumeric6(Trim(txValorInicial.Text)) Then
            oErr.CR_Msg(168, 16, "Crítica")
            txValorInicial.SetFocus()
            Exit Sub
        ElseIf Not VB6Methods.IsNumeric6(Trim(txNroNiveis.Text)) Then
            oErr.CR_Msg(168, 16, "Crítica")
            txNroNiveis.SetFocus()
            Exit Sub
        End If
        If Not optDelta(2).Value Then
            If Not VB6Methods.IsNumeric6(Trim(txDelta.Text)) Then
                oErr.CR_Msg(168, 16, "Crítica")
                txDelta.SetFocus()
                Exit Sub
            ElseIf Trim(txDelta.Text) = 0 Then
                oErr.CR_Msg(168, 16, "Crítica")
                txDelta.SetFocus()
                Exit Sub
            End If
        End If

        Me.MousePointer = VBRUN.MousePointerConstants.vbHourglass
        ldValorInicial = txValorInicial.Text
        If Not optDelta(2).Value Then ldDeltaCalc = txDelta.Text
        ' A percentage below 1 is taken as a fraction and turned into a multiplier: 0.05 becomes
        ' 1.05, so a start of 1000 gives 1050 before rounding.
        If optDelta(1).Value And ldDeltaCalc < 1 Then
            ldDeltaCalc = 1 + ldDeltaCalc
        End If
        If optDelta(2).Value Then
            oTabRef.CodEmpresa = P_EmpCargo
            oTabRef.CodGrupo = mCodGrupo
            oTabRef.CodTabela = mCodTabela
            ' vIdxRTG is filled from the table parameters and read by level number, index 1 for
            ' the first generated level.
            Call oTabRef.CarregaParametros(vIdxRTG)
        End If
        'Exclui tabela antes de inserir
        With oNvlSal
            .CodEmpresa = P_EmpCargo
            .CodGrupo = mCodGrupo
            .CodTabela = mCodTabela
            .CodClasse = sCodClasse
            .ExcluiNiveis()
            If .Retorno = 2 Then GoTo L0
            ' Generation starts at the level number in txNivel and numbers the following levels
            ' consecutively from it.
            .NroNivel = txNivel.Text
            If optDelta(0).Value Then
                .ValorNivel = ldValorInicial
                .TipoDelta = 1
                .ValorDelta = ldDeltaCalc
            ElseIf optDelta(1).Value Then
                .ValorNivel = ldValorInicial
                .TipoDelta = 2
                .ValorDelta = ldDeltaCalc
            ElseIf optDelta(2).Value Then
                .TipoDelta = 3
                ' Every RTG level is a percentage of the original starting value, not of the
                ' previous level: with a start of 1000 and parameters 100 and 110, levels 1 and 2
                ' are 1000 and 1100 before rounding.
                ldValorCalc = txValorInicial.Text * vIdxRTG(1) / 100
                ldValorCalc = C_fArredonda(ldValorCalc, I_ModoArredonda, I_IntervArredondam)
                .ValorNivel = ldValorCalc
                .ValorDelta = vIdxRTG(1)
            End If
            ' An existing key is saved with mode 0 (update), a missing one with mode 1 (insert),
            ' the same convention liModoEdicao follows.
            If .BuscaChave Then
                .Salva(0)
            Else
                .Salva(1)
            End If
            If .Retorno = 2 Then GoTo L0
            liNivel = txNroNiveis.Text

            ' Creates the remaining levels; with a level count of 1 the loop does not run and only
            ' the first level exists.
            For i = 2 To liNivel
                If optDelta(0).Value Then
                    ' Fixed step adds the delta to the previous value: start 1000, delta 50 and 3
                    ' levels give 1000, 1050 and 1100.
                    ldValorCalc = VB6Methods.Format6(ldValorInicial + ldDeltaCalc, "#,##0.00", 0, 0)
                ElseIf optDelta(1).Value Then
                    ' The percentage step compounds and is rounded each time: 1000 with multiplier
                    ' 1.05 gives 1050, then 1102.5 before rounding.
                    ldValorCalc = ldValorInicial * ldDeltaCalc
                    ldValorCalc = C_fArredonda(ldValorCalc, I_ModoArredonda, I_IntervArredondam)
                ElseIf optDelta(2).Value Then
                    ldValorCalc = txValorInicial.Text * vIdxRTG(i) / 100
                    ldValorCalc = C_fArredonda(ldValorCalc, I_ModoArredonda, I_IntervArredondam)
                End If
                .NroNivel += 1
                ' Carries the value forward as the base for the next level on the fixed and
                ' percentage options.
                ldValorInicial = ldValorCalc
                .ValorNivel = ldValorCalc
                If optDelta(0).Value Then
                    .TipoDelta = 1
                    .ValorDelta = ldDeltaCalc
                ElseIf optDelta(1).Value Then
                    .TipoDelta = 2
                    .ValorDelta = ldDeltaCalc
                ElseIf optDelta(2).Value Then
                    .TipoDelta = 3
                    ' The stored delta of an RTG level is that level's own parameter percentage.
                    .ValorDelta = vIdxRTG(i)
                End If
                If .BuscaChave Then
                    .Salva(0)
                Else
                    .Salva(1)
                End If
                If .Retorno = 2 Then GoTo L0
            Next
        End With
L0:
        ' Reached on success, on Retorno 2 and after an error, so the grid always shows what was
        ' actually saved before the form returns to idle.
        sMostraGrid()
        CRTBAR1.CR_ClicaBotao(crEnumTBBotoes.CANCELA)
        Me.MousePointer = VBRUN.MousePointerConstants.vbDefault
        Exit Sub
L1:
        oErr.CR_ExibeErros(Err.Number, Err.Description, 16, "Geração", 0)
        Resume L0
    End Sub
    '##################################################################################
    Private Sub cmdOpcArred_Click() Handles cmdOpcArred.Click
        f76Arredondamento.Show(1)
    End Sub
    '##################################################################################
    Private Sub cmdParametros_Click() Handles cmdParametros.Click
        ' Opens the parameter form with the same context values; the form's own CR_Exibe decides
        ' how it is shown.
        VB6Methods.Load6(f76TabRefParametros)
        With f76TabRefParametros
            .CR_CodigoGrupo = mCodGrupo
            .CR_CodigoTabela = mCodTabela
            .CR_Denominacao = mDenominacao
            .CR_DataVigencia = mDataVigencia
            .CR_NroNiveis = mNroNiveis
            .CR_Exibe()
        End With
    End Sub
    '##################################################################################
    Private Sub Form_Load() Handles MyBase.Load
        ' Help context and centering are applied first, then the toolbar starts in the same state
        ' that CANCELA sets.
        Call setaHelpContextID(Me)
        CR_s76CenterForm(Me)
        CRTBAR1.CR_SetBarra("10222")
        lsUsrPrivInd = C_Priv.TabSalRef
        ' Status bar width is derived from the form width divided by 15, minus 1.
        stBar_Control.Width = Me.Width / 15 - 1
        With oNvlSal
            ' Both data objects share the application's connection and database type, and must
            ' have them before any query runs.
            .BD = HSIS.BDConexao
            .TipoBanco = HSIS.BDClasse
        End With
        With oTabRef
            .BD = HSIS.BDConexao
            .TipoBanco = HSIS.BDClasse
        End With

        With grCot
            ' Four columns: class, level, value and delta, matching the cells that sMostraGrid
            ' writes.
            .Cols = 4
            .Rows = Me.grCot.Height / 230
            .set_FixedAlignment(0, 4)
            .set_FixedAlignment(1, 4)
            .set_FixedAlignment(2, 4)
            .set_FixedAlignment(3, 4)
            .set_ColWidth(0, CShort(1250))
            .set_ColWidth(1, CShort(1250))
            .set_ColWidth(2, CShort(2000))
            .set_ColWidth(3, CShort(1500))
            .Row = 0
            .Col = 0
            .Text = "Classe"
            .Col = 1
            .Text = "Nível"
            .Col = 2
            .Text = "Valor"
            .Col = 3
            .Text = "Delta"
        End With

        'opcao padrao Ativar campo de edicao NvlSal
        With oOpcMgr
            ' Option 8 of module 3 controls whether the level number may be typed; empty or "0"
            ' locks txNivel so the proposed level is used.
            .CR_NroModulo = 3
            I_sArgRet = .CR_GetValorOpcao(8)
            If I_sArgRet = "" Or I_sArgRet = "0" Then
                txNivel.Enabled = False
            Else
                txNivel.Enabled = True
            End If
            ' Switches the option manager back to the current module and re-reads option 8, so
            ' I_sArgRet holds the current module's value afterwards.
            .CR_NroModulo = HSIS.NroModulo
            I_sArgRet = .CR_GetValorOpcao(8)
        End With
    End Sub
    '##################################################################################
    Private Sub sSetaGeracaoNiveis(ByVal pModo As Boolean)
        ' Copies the typed value into the generation start and proposes mNroNiveis as the level
        ' count. Option 0 is selected only when enabling, and option 2 is not reset here, so EDITA
        ' selects the stored option after calling this.
        CRTBAR1.CR_SetBarra("20221")
        frGeracao.Enabled = pModo
        cmdGera.Enabled = pModo
        txValorInicial.Text = txValor.Text
        txNroNiveis.Text = mNroNiveis
        txDelta.Text = ""
        optDelta(0).Value = False
        If pModo Then optDelta(0).Value = True
        optDelta(1).Value = False
    End Sub
    '##################################################################################
    Private Sub Form_QueryUnload(ByRef Cancel As Short, ByRef UnloadMode As Short) Handles MyBase.QueryUnload
        ' Errors are ignored so that closing the form cannot be blocked by one.
        On Error Resume Next
        If CRTBAR1.CR_BotaoAtivo(crEnumTBBotoes.SALVA) Then
            ' With Save still active the user is asked; Yes cancels the close and saves, while any
            ' other answer lets the form close and drops the pending change.
            If oErr.CR_ExibeErros(1, "", 36, "Confirmação", 1) = MsgBoxResult.Yes Then
                Cancel = True
                CRTBAR1.CR_ClicaBotao(crEnumTBBotoes.SALVA)
            End If
        End If
    End Sub
    '##################################################################################
    Private Sub grCot_Click() Handles grCot.Click
        ' Class column is read first: an empty cell is a separator row or an unused row, and
        ' clicking it leaves edit mode.
        With grCot
            .Col = 0
            If .Text = "" Then
                CRTBAR1.CR_ClicaBotao(crEnumTBBotoes.CANCELA)
                .HighLight = MSFlexGridLib.HighLightSettings.flexHighlightNever
                Exit Sub
            End If
            sCodClasse = .Text
            sSetClasse()
            .Col = 1
            txNivel.Text = .Text
            ' The chosen class and level in txNivel are the keys that EDITA uses to load the
            ' record.
            CRTBAR1.CR_ClicaBotao(crEnumTBBotoes.EDITA)
            .HighLight = MSFlexGridLib.HighLightSettings.flexHighlightAlways
            .Col = 0
            ' Highlights the class, level and value cells of the clicked row.
            .ColSel = 2
        End With
    End Sub
    '##################################################################################
    Private Sub sSetClasse()
        Dim i As Short
        ' Finds the combo entry whose text equals sCodClasse; when none matches, the combo
        ' selection stays as it was.
        For i = 0 To cbClasses.ListCount - 1
            If cbClasses.List(i) = sCodClasse Then
                cbClasses.ListIndex = i
                Exit For
            End If
        Next
    End Sub
    '##################################################################################
    Private Sub CRTBAR1_Clicado(ByVal Button As VBLibrary.VB6Button) Handles CRTBAR1.Clicado
        ' A runtime error in any toolbar action clears lfLoading and is reported; unlike the other
        ' handlers, it does not resume.
        On Error GoTo L0
        Select Case Button.Key
            Case "SAI"
                VB6Methods.Unload6(Me)
            Case "INCLUI"

                '* checa privilegio
                If Not CR_f76ChecaUsrPriv(lsUsrPrivInd, crEnumPrivilegios.PRIV_INCL, 0) Then Exit Sub
                ' Inclusion unlocks the class combo; choosing a class then triggers
                ' cbClasses_Click to propose the next level.
                CRTBAR1.CR_SetBarra("20211")
                liModoEdicao = 1
                frEdicao.Enabled = True
                frEdicao.Caption = "Inclusão"
                cbClasses.Enabled = True
                With oOpcMgr
                    .CR_NroModulo = 3
                    I_sArgRet = .CR_GetValorOpcao(8)
                    If I_sArgRet = "" Or I_sArgRet = "0" Then
                        txNivel.Enabled = False
                    Else
                        txNivel.Enabled = True
                    End If
                    .CR_NroModulo = HSIS.NroModulo
                    I_sArgRet = .CR_GetValorOpcao(8)
                End With
                cbClasses.SetFocus()
            Case "EDITA"
                ' Grid clicks that DoEvents lets through during a fill are ignored.
                If lfFilling Then Exit Sub
                lfLoading = True
                liModoEdicao = 0
                cbClasses.Enabled = False
                txNivel.Enabled = False
                With oNvlSal
                    .CodEmpresa = P_EmpCargo
                    .CodGrupo = mCodGrupo
                    .CodTabela = mCodTabela
                    .CodClasse = sCodClasse
                    ' With TotalSet False the set is restricted to the one level keyed by class
                    ' and txNivel, unlike the whole table in sMostraGrid.
                    .NroNivel = txNivel.Text
                    .TotalSet = False
                    .MontaSet()
                    If .Retorno = 0 Then
                        frEdicao.Enabled = True
                        frEdicao.Caption = "Edição"
                        txNivel.Enabled = False
                        sCodClasse = .CodClasse
                        sSetClasse()
                        txNivel.Text = VB6Methods.Format6(.NroNivel, "###0", 0, 0)
                        txValor.Text = VB6Methods.Format6(.ValorNivel, "#,##0.00", 0, 0)
                        ' Generation fields are refreshed from the loaded value before the stored
                        ' delta type re-selects its option, overriding the default.
                        sSetaGeracaoNiveis(True)
                        If .TipoDelta = 1 Then
                            optDelta(0).Value = True
                            txDelta.Text = VB6Methods.Format6(.ValorDelta, "#,##0.00", 0, 0)
                        ElseIf .TipoDelta = 2 Then
                            optDelta(1).Value = True
                            txDelta.Text = VB6Methods.Format6(.ValorDelta, "#,##0.00", 0, 0)
                        ElseIf .TipoDelta = 3 Then
                            optDelta(2).Value = True
                            txDelta.Text = VB6Methods.Format6(.ValorDelta, "#,##0.00", 0, 0)
                        End If
                        ' Only a successful read switches the toolbar to its editing state;
                        ' otherwise the form stays as it was.
                        CRTBAR1.CR_SetBarra("20121")
                    End If
                End With
                lfLoading = False
            Case "EXCLUI"
                '* checa privilegio
                If Not CR_f76ChecaUsrPriv(lsUsrPrivInd, crEnumPrivilegios.PRIV_EXCL, 0) Then Exit Sub
                ' Deletion needs both the delete privilege and a confirmation answered with
                ' anything other than No.
                If oErr.CR_ExibeErros(12, "", 292, "Confirmação", 1) = MsgBoxResult.No Then
                    Exit Sub
                End If
                With oNvlSal
                    .CodEmpresa = P_EmpCargo
                    .CodGrupo = mCodGrupo
                    .CodTabela = mCodTabela
                    .CodClasse = sCodClasse
                    .DataVigencia = mDataVigencia
                    .NroNivel = txNivel.Text
                    .Exclui()
                    If .Retorno = 0 Then
                        ' The audit entry is written only when the delete succeeded, and the grid
                        ' is then reloaded.
                        oAudit.CR_Registra("Níveis Salariais/Exclui/Grupo: " & mCodGrupo & "/Tabela:" & mCodTabela & "/Classe:" & sCodClasse & "/Nvl:" & txNivel.Text)
                        CRTBAR1.CR_ClicaBotao(crEnumTBBotoes.CANCELA)
                        Call sMostraGrid()
                    End If
                End With

            Case "SALVA"
                '* checa privilegio
                If Not CR_f76ChecaUsrPriv(lsUsrPrivInd, crEnumPrivilegios.PRIV_INCL, 0) Then Exit Sub

                ' A class must be selected and level and value must be numeric; an empty delta is
                ' saved as 0.
                If cbClasses.ListIndex = -1 Then
                    oErr.CR_ExibeErros(345, "", 16, "Crítica", 1)
                    cbClasses.SetFocus()
                    Exit Sub
                ElseIf Not VB6Methods.IsNumeric6(Trim(txNivel.Text)) Then
                    oErr.CR_Msg(168, 16, "Crítica")
                    txNivel.SetFocus()
                    Exit Sub
                ElseIf Not VB6Methods.IsNumeric6(Trim(txValor.Text)) Then
                    oErr.CR_Msg(168, 16, "Crítica")
                    txValor.SetFocus()
                    Exit Sub
                ElseIf Trim(txDelta.Text) = "" Then
                    txDelta.Text() = 0
                End If
                If Not VB6Methods.IsNumeric6(Trim(txDelta.Text)) Then
                    oErr.CR_Msg(168, 16, "Crítica")
                    txDelta.SetFocus()
                    Exit Sub
                End If
                With oNvlSal
                    .CodEmpresa = P_EmpCargo
                    .CodGrupo = mCodGrupo
                    .CodTabela = mCodTabela
                    .CodClasse = sCodClasse
                    .DataVigencia = mDataVigencia
                    .NroNivel = txNivel.Text
                    .ValorNivel = txValor.Text
                    If optDelta(0).Value Then
                        .TipoDelta = 1
                        .ValorDelta = txDelta.Text
                    ElseIf optDelta(1).Value Then
                        .TipoDelta = 2
                        .ValorDelta = txDelta.Text
                    ElseIf optDelta(2).Value Then
                        .TipoDelta = 3
                        .ValorDelta = txDelta.Text
                    End If
                    ' BuscaChave is called before Salva; the save mode comes from liModoEdicao, 1
                    ' for inclusion and 0 for edit.
                    Dim liChave As Short = .BuscaChave
                    .Salva(liModoEdicao)
                    ' Return codes above 2 are shown as errors and leave the form in edit mode; 0
                    ' audits and refreshes; codes 1 and 2 do neither.
                    If .Retorno > 2 Then
                        oErr.CR_ExibeErros(.Retorno, "", 16, "Salva", 1)
                        Exit Sub
                    End If
                    If .Retorno = 0 Then
                        oAudit.CR_Registra("Níveis Salariais/" & If(liModoEdicao = 1, "Inclui", "Edita") & "/Grupo: " & mCodGrupo & "/Tabela:" & mCodTabela & "/Classe:" & sCodClasse & "/Nvl:" & txNivel.Text)
                        CRTBAR1.CR_ClicaBotao(crEnumTBBotoes.CANCELA)
                        Call sMostraGrid()
                    End If
                End With
            Case "CANCELA"
                ' Returns every editing control to idle; sSetaGeracaoNiveis(False) also clears the
                ' delta and locks generation.
                frEdicao.Enabled = False
                frEdicao.Caption = "<>"
                cbClasses.ListIndex = -1
                cbClasses.Enabled = False
                txNivel.Text = ""
                txValor.Text = 0
                sSetaGeracaoNiveis(False)
                ' Resetting the mode means a later class selection no longer runs the inclusion
                ' logic.
                liModoEdicao = 0
                CRTBAR1.CR_SetBarra("10222")
            Case "IMPRIME"
                '* checa privilegio
                If Not CR_f76ChecaUsrPriv(lsUsrPrivInd, crEnumPrivilegios.PRIV_LIST, 0) Then Exit Sub
        End Select
        Exit Sub
L0:
        lfLoading = False
        oErr.CR_ExibeErros(Err.Number, Err.Description, 16, "Operação", 0)
    End Sub
    '##################################################################################
    Private Sub optDelta_Click(ByRef Index As Short)
        ' The third option takes its steps from the table parameters, so the delta box is cleared
        ' and locked.
        If Index = 2 Then
            txDelta.Text = ""
            txDelta.Enabled = False
            txDelta.BackColor = System.Drawing.Color.Silver
        Else
            txDelta.Enabled = True
            txDelta.BackColor = System.Drawing.SystemColors.Window
        End If
    End Sub
    '##################################################################################
    Private Sub txDelta_KeyPress(ByRef KeyAscii As Short) Handles txDelta.KeyPress
        If KeyAscii = 13 Then KeyAscii = 0
        ' A typed period becomes a comma, so decimals are always entered with a comma; Enter is
        ' swallowed.
        If KeyAscii = Asc(".") Then KeyAscii = 44
    End Sub
    '##################################################################################
    Private Sub txNivel_KeyPress(ByRef KeyAscii As Short) Handles txNivel.KeyPress
        If KeyAscii = 13 Then KeyAscii = 0
        ' Level numbers are whole numbers, so both decimal separators and Enter are swallowed.
        If KeyAscii = Asc(",") Then KeyAscii = 0
        If KeyAscii = Asc(".") Then KeyAscii = 0
    End Sub
    '##################################################################################
    Private Sub txValor_Change() Handles txValor.Change
        ' Any user edit of the value enables Save and Cancel; loads done by EDITA are skipped
        ' through lfLoading.
        If Not lfLoading Then
            CRTBAR1.CR_SetBotao(crEnumTBBotoes.SALVA, crEnumTBBotaoStatus.ATIVO)
            CRTBAR1.CR_SetBotao(crEnumTBBotoes.CANCELA, crEnumTBBotaoStatus.ATIVO)
        End If
    End Sub
    '##################################################################################
    Private Sub txValor_KeyPress(ByRef KeyAscii As Short) Handles txValor.KeyPress
        ' Enter in the value box saves immediately through the toolbar's Save button.
        If KeyAscii = 13 Then
            KeyAscii = 0
            CRTBAR1.CR_ClicaBotao(crEnumTBBotoes.SALVA)
        End If
        If KeyAscii = Asc(".") Then KeyAscii = 44
    End Sub
    '##################################################################################
    Private Sub txValorInicial_GotFocus() Handles txValorInicial.GotFocus
        ' Entering the starting value puts the toolbar in the same state that sSetaGeracaoNiveis
        ' sets.
        CRTBAR1.CR_SetBarra("20221")
    End Sub
    '##################################################################################
    Private Sub txValorInicial_KeyPress(ByRef KeyAscii As Short) Handles txValorInicial.KeyPress
        ' Same decimal-comma handling as the other value boxes.
        If KeyAscii = 13 Then KeyAscii = 0
        If KeyAscii = Asc(".") Then KeyAscii = 44
    End Sub
    '##################################################################################
    Private Sub Form_Unload(ByRef Cancel As Short) Handles MyBase.Unload
    End Sub
#End Region

End Class
