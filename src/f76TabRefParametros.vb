' Form for viewing and editing the percentage of each parameter of one reference table. The caller
' sets group, table, description, effective date and level count through the CR_ write-only
' properties, then calls CR_Exibe, which fills the status bar, loads the grid through sMostraGrid
' and shows the form modally. sMostraGrid first makes the stored parameter count match the level
' count, creating default parameters when it does not, then copies each record of oParam into
' grCot. Clicking a filled row copies its number to txParametro and presses toolbar button 4. The
' toolbar handler then loads, validates, saves and audits that one parameter and rebuilds the
' grid.
Partial Friend Class f76TabRefParametros
    Inherits VBLibrary.VB6Form
    Private mCodGrupo As String = "" 'recebido do programa da tabela 
    Private mCodTabela As String = "" 'recebido do programa da tabela 
    Private mDenominacao As String = "" 'recebido do programa da tabela 
    ''' <summary>
    ''' Held as Object and turned into text with CStr only for the status bar.
    ''' </summary>
    Private mDataVigencia As Object 'recebido do programa da tabela 
    ''' <summary>
    ''' Used both as the number of parameters the table must have and to find the middle level,
    ''' whose value is locked.
    ''' </summary>
    Private mNroNiveis As Short 'recebido do programa da tabela 
    '
    Dim oParam As New o76TabRefParam
    Dim lsUsrPrivInd As String = ""
    ''' <summary>
    ''' Only CANCELA resets this to 0; the audit text in SALVA says "Inclui" when it is 1 and
    ''' "Edita" otherwise.
    ''' </summary>
    Dim liModoEdicao As Short
    ''' <summary>
    ''' True while EDITA fills the text boxes, so txValor_Change does not enable buttons 6 and 7 for
    ''' values the user did not type.
    ''' </summary>
    Dim lfLoading As Boolean
    ''' <summary>
    ''' True while the grid is being built; EDITA exits at once when it is set, because DoEvents6 in
    ''' the fill loop lets clicks through.
    ''' </summary>
    Dim lfFilling As Boolean

    <System.Diagnostics.DebuggerNonUserCode()> _
    Public Sub New()
        MyBase.New()
        InitializeComponents()
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub InitializeComponents()
        MyBase.ObjectIsInitializing = True
        InitializeComponent()
        MyBase.ObjectIsInitializing = False
    End Sub

    Public WriteOnly Property CR_CodigoGrupo() As String
        Set(ByVal Value As String)
            mCodGrupo = Value
        End Set
    End Property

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

    Public WriteOnly Property CR_NroNiveis() As Short
        Set(ByVal Value As Short)
            mNroNiveis = Value
        End Set
    End Property

    ''' <summary>
    ''' All CR_ properties must be set before this call, because the labels and the grid are built
    ''' from them here.
    ''' </summary>
    Public Sub CR_Exibe()
        stBar.Panels(1).Text = mCodTabela
        stBar.Panels(2).Text = mDenominacao
        stBar.Panels(3).Text = CStr(mDataVigencia)
        lblNroNiveis.Caption = "Esta tabela opera com " & CStr(mNroNiveis) & " Níveis Salariais por Classe"
        sMostraGrid()
        ' Shown modally, so this call returns only after the form closes.
        Me.Show(1, Nothing)
    End Sub
    ' 
    Private Sub sMostraGrid()
        On Error GoTo L2
        Dim liLinha As Short
        '
        Me.MousePointer = VBLibrary.VBRUN.MousePointerConstants.vbHourglass
        lfFilling = True
        '
        With grCot
            ' Setting Rows to 1 drops the old data rows but keeps the header. Rows is then set to
            ' the number that fit at 230 twips each, for example 10 for a height of 2300.
            .Rows = 1
            .Rows = .Height / 230
        End With
        ' Verifica quantidade de parâmetros existentes e cria os que faltam
L0:     With oParam
            .CodEmpresa = CR77Lib.P_EmpCargo
            .CodGrupo = mCodGrupo
            .CodTabela = mCodTabela
            ' When the count differs, default parameters are created and control returns to L0 to
            ' count again. A failed creation skips to L1 and leaves the grid empty.
            If .ContaRegistros <> mNroNiveis Then
                If .CriaParametrosPadrao(mNroNiveis) = False Then GoTo L1
                GoTo L0
            End If
            ' TotalSet True asks MontaSet for every parameter of the table. A nonzero Retorno
            ' means no record to show.
            .TotalSet = True
            .MontaSet()
            If .Retorno <> 0 Then GoTo L1
        End With
        ' Row 0 holds the header, so data starts at row 1.
        liLinha = 1
        With oParam
            Do While .Retorno = 0
                grCot.Row = liLinha
                grCot.Col = 0
                grCot.ColAlignment(0) = VBLibrary.MSFlexGridLib.AlignmentSettings.flexAlignCenterCenter
                grCot.Text = CStr(.NroParametro)
                grCot.Col = 1
                grCot.ColAlignment(1) = VBLibrary.MSFlexGridLib.AlignmentSettings.flexAlignRightCenter
                grCot.Text = VBLibrary.VB6Methods.Format6(.Percentual, "#,##0.00", 0, 0)
                liLinha = liLinha + 1
                ' Adds one row when the data reaches the last row. For example, with Rows 10,
                ' writing row 9 makes liLinha 10, so Rows becomes 11.
                If liLinha > grCot.Rows - 1 Then
                    grCot.Rows = liLinha + 1
                End If
                .LeProximo()
                VBLibrary.VB6Methods.DoEvents6()
            Loop
        End With
' Shared exit, also reached through Resume after an error, so lfFilling, the toolbar state and the
' cursor are always restored.
L1:
        lfFilling = False
        CRTBAR1.CR_SetBarra("000220")
        Me.MousePointer = VBLibrary.VBRUN.MousePointerConstants.vbDefault
        Exit Sub
        '
L2:
        Dim CR_Retorno As Short = CR77Lib.oErr.CR_ExibeErros(Err.Number, Err.Description, 16, "Montagem da Grade", 0)
        Resume L1
    End Sub

    Private Sub Form_Load() Handles MyBase.Load
        CR77Lib.setaHelpContextID(Me)
        CR77LibView.CR_s76CenterForm(Me)
        '
        CRTBAR1.CR_SetBarra("000220")
        lsUsrPrivInd = C_CES.C_Priv.TabSalRef
        '
        stBar_Control.Width = MyBase.Width / 15 - 1
        '
        With oParam
            .BD = CR77LibLogin.HSIS.BDConexao
            .TipoBanco = CR77LibLogin.HSIS.BDClasse
            With grCot
                .Cols = 2
                ' Uses the same 230-twip row height as sMostraGrid.
                .Rows = grCot.Height / 230
                .FixedAlignment(0) = VBLibrary.MSFlexGridLib.AlignmentSettings.flexAlignCenterCenter
                .FixedAlignment(1) = VBLibrary.MSFlexGridLib.AlignmentSettings.flexAlignCenterCenter
                .ColWidth(0) = 1250
                .ColWidth(1) = 2470
                .Row = 0
                .Col = 0
                .Text = "Param."
                .Col = 1
                .Text = "%"
            End With
        End With
    End Sub

    Private Sub Form_QueryUnload(ByRef Cancel As Short, ByRef UnloadMode As Short) Handles MyBase.QueryUnload
        On Error Resume Next
        ' Button 6 is enabled by txValor_Change once the user types. If it is active and the user
        ' answers Yes, the unload is cancelled and button 6 is pressed.
        If CRTBAR1.CR_BotaoAtivo(6) Then
            If CR77Lib.oErr.CR_ExibeErros(1, "", 36, "Confirmação", 1) = MsgBoxResult.Yes Then
                Cancel = -1
                CRTBAR1.CR_ClicaBotao(6)
            End If
        End If
    End Sub
    '
    Private Sub grCot_Click() Handles grCot.Click
        With grCot
            .Col = 0
            ' An empty first column means a filler row with no parameter, so button 7 is pressed
            ' and nothing is highlighted. Otherwise both columns of the row are selected.
            If .Text = "" Then
                CRTBAR1.CR_ClicaBotao(7)
                .HighLight = VBLibrary.MSFlexGridLib.HighLightSettings.flexHighlightNever
            Else
                txParametro.Text = .Text
                CRTBAR1.CR_ClicaBotao(4)
                .HighLight = VBLibrary.MSFlexGridLib.HighLightSettings.flexHighlightAlways
                .Col = 0
                .ColSel = 1
            End If
        End With
    End Sub

    Private Sub CRTBAR1_Clicado(ByVal Button As VBLibrary.VB6Button) Handles CRTBAR1.Clicado
        Dim CR_Retorno As Short
        On Error GoTo L4
        Select Case Button.Key
            Case "SAI" 'Sai da Janela
                VBLibrary.VB6Methods.Unload6(Me)
            Case "EDITA" 'Modifica o Registro Corrente
                If lfFilling Then Exit Sub
                lfLoading = True
                With oParam
                    .CodEmpresa = CR77Lib.P_EmpCargo
                    .CodGrupo = mCodGrupo
                    .CodTabela = mCodTabela
                    ' CShort raises an error on empty or non-numeric text, and that error is
                    ' handled at L4.
                    .NroParametro = CShort(txParametro.Text)
                    .TotalSet = False
                    .MontaSet()
                    If .Retorno = 0 Then
                        frEdicao.Enabled = True
                        frEdicao.Caption = "Edição"
                        txParametro.Enabled = False
                        txParametro.Text = VBLibrary.VB6Methods.Format6(.NroParametro, "###0", 0, 0)
                        txValor.Text = VBLibrary.VB6Methods.Format6(.Percentual, "#,##0.00", 0, 0)
                        ' Locks the middle level. With mNroNiveis 5, (5+1)/2 is 3, so parameter 3
                        ' cannot be changed; with 4 the result is 2.5, which no parameter matches.
                        If CShort(txParametro.Text) = (mNroNiveis + 1) / 2# Then
                            txValor.Enabled = False
                        Else
                            txValor.Enabled = True
                        End If
                        CRTBAR1.CR_SetBarra("000210")
                    End If
                End With
                lfLoading = False
            Case "EXCLUI" 'Exclui o Registro Corrente
            Case "SALVA" 'Salva na tabela
                ' Privilege level 2 is required to save; without it nothing happens.
                If CR77Lib.CR_f76ChecaUsrPriv(lsUsrPrivInd, 2, 0) = False Then Exit Sub
                If VBLibrary.VB6Methods.IsNumeric6(Trim(txValor.Text)) = False Then
                    CR77Lib.oErr.CR_Msg(168, 16, "Crítica")
                    txValor.SetFocus()
                    Exit Sub
                End If
                '
                With oParam
                    .CodEmpresa = CR77Lib.P_EmpCargo
                    .CodGrupo = mCodGrupo
                    .CodTabela = mCodTabela
                    .NroParametro = CShort(txParametro.Text)
                    .Percentual = CDbl(txValor.Text)
                    .Salva()
                    ' A Retorno above 2 is reported as an error. A Retorno of 1 or 2 stops without
                    ' a message and without auditing.
                    If .Retorno > 2 Then
                        CR_Retorno = CR77Lib.oErr.CR_ExibeErros(.Retorno, "", 16, "Salva", 1)
                        Exit Sub
                    End If
                    If .Retorno <> 0 Then Exit Sub
                End With
                ' Escreve para Auditagem
                CR77Lib.oAudit.CR_Registra("Param. RTG/" & If(liModoEdicao = 1, "Inclui", "Edita") & "/Grupo: " & mCodGrupo & "/Tabela:" & mCodTabela & "/Param:" & txParametro.Text)
                ' Button 7 is pressed, then the grid is rebuilt so it shows the saved percentage.
                CRTBAR1.CR_ClicaBotao(7)
                sMostraGrid()
            Case "CANCELA" 'Cancela Operação
                frEdicao.Enabled = False
                frEdicao.Caption = "<>"
                txParametro.Text = ""
                txValor.Text = CStr(0)
                liModoEdicao = 0
                CRTBAR1.CR_SetBarra("000220")
            Case "IMPRIME"
                If CR77Lib.CR_f76ChecaUsrPriv(lsUsrPrivInd, 4, 0) Then Exit Sub
        End Select
        Exit Sub
L4:
        ' Clears lfLoading because the error may have come in the middle of EDITA. There is no
        ' Resume, so the handler ends after the message.
        lfLoading = False
        CR_Retorno = CR77Lib.oErr.CR_ExibeErros(Err.Number, Err.Description, 16, "Operação", 0)
    End Sub

    Private Sub txParametro_KeyPress(ByRef KeyAscii As Short) Handles txParametro.KeyPress
        ' Discards Enter, comma and dot, so no separator can be typed into the parameter number.
        If KeyAscii = 13 Then KeyAscii = 0
        If KeyAscii = 44 Then KeyAscii = 0
        If KeyAscii = 46 Then KeyAscii = 0
    End Sub

    Private Sub txValor_Change() Handles txValor.Change
        If lfLoading = False Then
            ' Runs only for user typing, since EDITA sets lfLoading while it fills the field.
            CRTBAR1.CR_SetBotao(6, 1)
            CRTBAR1.CR_SetBotao(7, 1)
        End If
    End Sub

    Private Sub txValor_KeyPress(ByRef KeyAscii As Short) Handles txValor.KeyPress
        If KeyAscii = 13 Then KeyAscii = 0
        ' Turns a typed dot into a comma, so the decimal reaches IsNumeric6 and CDbl with a comma
        ' separator.
        If KeyAscii = 46 Then KeyAscii = 44
    End Sub

    Private Sub Form_Unload(ByRef Cancel As Short) Handles MyBase.Unload

    End Sub
End Class
