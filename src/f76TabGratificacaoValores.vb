''' <summary>
''' Shows one gratification table's values for a given effective date in a grid, and lets edits to
''' the detail fields enable the toolbar's save and undo buttons. A caller sets the code,
''' denomination and date through the write-only properties and then calls CR_Exibe. CR_Exibe copies
''' those values to the status bar, fills the grid through the o76TabGratValores cursor, and shows
''' the form modally. Clicking a grid row puts its code in txCodGratificacao and presses the
''' toolbar's change button. Closing while save is enabled asks whether to save first.
''' </summary>
Friend Class f76TabGratificacaoValores
    Inherits VBLibrary.VB6Form
    ''' <summary>
    ''' Filled by the write-only properties and read by CR_Exibe and sMostraGrid as the status bar
    ''' text and the query keys.
    ''' </summary>
    Private mCodTabela As String = ""
    Private mDenominacao As String = ""
    Private mDataVigencia As Object
    ''' <summary>
    ''' Created in Form_Load on the login connection and released in Form_Unload; sMostraGrid walks
    ''' it as a cursor with MontaSet and LeProximo.
    ''' </summary>
    Private oGratVal As o76TabGratValores
    Private lsUsrPrivInd As String = "" 'Nivel de privilegio no form
    Private liModoEdicao As Short
    ''' <summary>
    ''' While True, the change and click handlers return without touching the toolbar buttons.
    ''' </summary>
    Private lfLoading As Boolean

    Public WriteOnly Property CR_CodigoTabela() As String
        Set(ByVal Value As String)
            mCodTabela = Value
        End Set
    End Property

    Public WriteOnly Property CR_Denominacao() As String
        Set(ByVal Value As String)
            mDenominacao = Value
        End Set
    End Property

    Public WriteOnly Property CR_DataVigencia() As Object
        Set(ByVal Value As Object)
            mDataVigencia = Value
        End Set
    End Property

    ''' <summary>
    ''' The three CR_ properties must be set before this call; Show(1) is modal, so control returns
    ''' only after the form closes.
    ''' </summary>
    Public Sub CR_Exibe()
        stBar.Panels.Item(1).Text = mCodTabela
        stBar.Panels.Item(2).Text = mDenominacao
        stBar.Panels.Item(3).Text = mDataVigencia
        sMostraGrid()
        Me.Show(1)
    End Sub

    Private Sub chkIdFuncaoConfESocial_Click() Handles chkIdFuncaoConfESocial.Click
        If lfLoading Then Exit Sub
        CRTBAR1.CR_SetBotao(CRToolBar80.crEnumTBBotoes.SALVA, CRToolBar80.crEnumTBBotaoStatus.HABILITADO)
        CRTBAR1.CR_SetBotao(CRToolBar80.crEnumTBBotoes.DESFAZ, CRToolBar80.crEnumTBBotaoStatus.HABILITADO)
    End Sub

    Private Sub Form_Load() Handles MyBase.Load
        CR77Lib.setaHelpContextID(Me)
        ' Divides the form width by 15 and subtracts 1, so a width of 9000 gives 599.
        stBar_Control.Width = (Me.Width / 15) - 1
        CR77LibView.CR_s76CenterForm(Me)
        CRTBAR1.CR_SetBarra("102220")
        oGratVal = New o76TabGratValores
        With oGratVal
            .BD = CR77LibLogin.HSIS.BDConexao
            .TipoBanco = CR77LibLogin.HSIS.BDClasse
        End With
        lsUsrPrivInd = C_CES.C_Priv.TabGrat

        With grCot
            .Cols = 5
            ' Sizes the row count to the grid height at 230 per row, so a height of 2300 gives 10
            ' rows including the header.
            .Rows = .Height / 230
            .FixedAlignment(0) = VBLibrary.MSFlexGridLib.AlignmentSettings.flexAlignCenterCenter
            .FixedAlignment(1) = VBLibrary.MSFlexGridLib.AlignmentSettings.flexAlignCenterCenter
            .FixedAlignment(2) = VBLibrary.MSFlexGridLib.AlignmentSettings.flexAlignCenterCenter
            .FixedAlignment(3) = VBLibrary.MSFlexGridLib.AlignmentSettings.flexAlignCenterCenter
            .FixedAlignment(4) = VBLibrary.MSFlexGridLib.AlignmentSettings.flexAlignCenterBottom
            .ColWidth(0) = 1035
            .ColWidth(1) = 3500
            .ColWidth(2) = 1035
            .ColWidth(3) = 1250
            .ColWidth(4) = 1500

            .Row = 0
            .Col = 0
            .Text = "Cód. Grat."
            .Col = 1
            .Text = "Denominação"
            .Col = 2
            .Text = "Cod. CBO"
            .Col = 3
            .Text = "Valor"
            .Col = 4
            .Text = "Função eSocial"
        End With

        ' A positive result from the CBO mask lookup shows message 30 and closes the form, because
        ' sMostraGrid formats CBO codes with P_gtfCboFormat.
        If CR77Lib.oModObj.CR_fGetMascEdicao(11, "global", C_CES.P_gtfCbomask, C_CES.P_gtfCboFormat) > 0 Then
            CR77Lib.oErr.CR_Msg(30, 16, "Crítica")
            VBLibrary.VB6Methods.Unload6(Me)
        End If
    End Sub

    ''' <summary>
    ''' If save is enabled and the user answers Yes, the close is cancelled and save is pressed; any
    ''' other answer lets the form close without saving.
    ''' </summary>
    Private Sub Form_QueryUnload(ByRef Cancel As Short, ByRef UnloadMode As Short) Handles MyBase.QueryUnload
        On Error Resume Next
        If CRTBAR1.CR_BotaoAtivo(CRToolBar80.crEnumTBBotoes.SALVA) Then
            If CR77Lib.oErr.CR_ExibeErros(1, "", 36, "Confirmação", 1) = MsgBoxResult.Yes Then
                Cancel = True
                CRTBAR1.CR_ClicaBotao(CRToolBar80.crEnumTBBotoes.SALVA)
            End If
        End If
    End Sub

    Private Sub Form_Unload(ByRef Cancel As Short) Handles MyBase.Unload
        On Error Resume Next
        Me.MousePointer = VBLibrary.VBRUN.MousePointerConstants.vbHourglass
        oGratVal = Nothing
        Me.MousePointer = VBLibrary.VBRUN.MousePointerConstants.vbDefault
    End Sub

    Private Sub grCot_Click() Handles grCot.Click
        With grCot
            .Col = 0
            ' A click on an empty row presses undo instead of loading a code.
            If .Text = "" Then
                CRTBAR1.CR_ClicaBotao(CRToolBar80.crEnumTBBotoes.DESFAZ)
                Exit Sub
            End If
            txCodGratificacao.Text = .Text
            CRTBAR1.CR_ClicaBotao(CRToolBar80.crEnumTBBotoes.ALTERA)
            ' Selects columns 0 through 3 of the clicked row.
            .Col = 0
            .ColSel = 3
        End With
    End Sub

    Private Sub sMostraGrid()
        On Error Resume Next
        Me.MousePointer = VBLibrary.VBRUN.MousePointerConstants.vbHourglass
        With grCot
            ' Setting Rows to 1 drops every data row but keeps the header, and the second line
            ' re-creates blank rows at 235 per row of height.
            .Rows = 1 'LIMPA O GRID
            .Rows = .Height / 235
        End With
        With oGratVal
            .CodEmpresa = CR77Lib.P_EmpCargo
            .CodTabela = mCodTabela
            .DataVigencia = mDataVigencia
            ' A nonzero Retorno after MontaSet means no set was built, and the grid is left with
            ' blank rows.
            .TotalSet = True
            .MontaSet()
            If .Retorno <> 0 Then
                Me.MousePointer = VBLibrary.VBRUN.MousePointerConstants.vbDefault
                Exit Sub
            End If
        End With
        Dim I As Short = 1
        Do
            With oGratVal
                grCot.Row = I
                grCot.Col = 0
                grCot.ColAlignment(0) = VBLibrary.MSFlexGridLib.AlignmentSettings.flexAlignLeftBottom
                grCot.Text = .CodGratificacao
                grCot.Col = 1
                grCot.ColAlignment(1) = VBLibrary.MSFlexGridLib.AlignmentSettings.flexAlignLeftBottom
                grCot.Text = .Denominacao
                grCot.Col = 2
                grCot.ColAlignment(2) = VBLibrary.MSFlexGridLib.AlignmentSettings.flexAlignCenterCenter
                grCot.Text = VBLibrary.VB6Methods.Format6(.CodCBO, C_CES.P_gtfCboFormat, 0, 0)
                grCot.Col = 3
                grCot.ColAlignment(3) = VBLibrary.MSFlexGridLib.AlignmentSettings.flexAlignRightCenter
                grCot.Text = VBLibrary.VB6Methods.Format6(.ValorGratificacao, "#,##0.00", 0, 0)
                grCot.Col = 4
                grCot.ColAlignment(4) = VBLibrary.MSFlexGridLib.AlignmentSettings.flexAlignCenterBottom
                ' Zero shows "Não"; any other value shows "Sim".
                grCot.Text = If(.IdFuncaoConfESocial = 0, "Não", "Sim")
                I = I + 1
                If I > grCot.Rows - 1 Then
                    grCot.Rows = I + 1
                End If
                ' The loop ends when LeProximo returns a nonzero Retorno.
                .LeProximo()
                If .Retorno <> 0 Then
                    Exit Do
                End If
            End With
        Loop
        Me.MousePointer = VBLibrary.VBRUN.MousePointerConstants.vbDefault
    End Sub

    Private Sub txDenominacao_Change() Handles txDenominacao.Change
        If lfLoading Then Exit Sub
        CRTBAR1.CR_SetBotao(CRToolBar80.crEnumTBBotoes.SALVA, CRToolBar80.crEnumTBBotaoStatus.HABILITADO)
        CRTBAR1.CR_SetBotao(CRToolBar80.crEnumTBBotoes.DESFAZ, CRToolBar80.crEnumTBBotaoStatus.HABILITADO)
    End Sub

    Private Sub txeCodCBO_Change() Handles txeCodCBO.Change
        If lfLoading Then Exit Sub
        CRTBAR1.CR_SetBotao(CRToolBar80.crEnumTBBotoes.SALVA, CRToolBar80.crEnumTBBotaoStatus.HABILITADO)
        CRTBAR1.CR_SetBotao(CRToolBar80.crEnumTBBotoes.DESFAZ, CRToolBar80.crEnumTBBotaoStatus.HABILITADO)
    End Sub

    Private Sub txValor_Change() Handles txValor.Change
        If lfLoading Then Exit Sub
        CRTBAR1.CR_SetBotao(CRToolBar80.crEnumTBBotoes.SALVA, CRToolBar80.crEnumTBBotaoStatus.HABILITADO)
        CRTBAR1.CR_SetBotao(CRToolBar80.crEnumTBBotoes.DESFAZ, CRToolBar80.crEnumTBBotaoStatus.HABILITADO)
    End Sub

    Private Sub txValor_KeyPress(ByRef KeyAscii As Short) Handles txValor.KeyPress
        ' Turns a typed dot (46) into a comma (44), so the decimal separator is always a comma.
        ' Enter (13) is swallowed and presses save.
        If KeyAscii = 46 Then KeyAscii = 44
        If KeyAscii = 13 Then
            KeyAscii = 0
            CRTBAR1.CR_ClicaBotao(CRToolBar80.crEnumTBBotoes.SALVA)
        End If
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()> _
    Public Sub New()
        MyBase.New()
        InitializeComponents()
        ' Sends toolbar clicks to CRTBAR1_Clicado once the components exist.
        AddHandler CRTBAR1.Clicado, AddressOf CRTBAR1_Clicado
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub InitializeComponents()
        MyBase.ObjectIsInitializing = True
        InitializeComponent()
        MyBase.ObjectIsInitializing = False
    End Sub
End Class
