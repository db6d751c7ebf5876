' Shows and generates the salary levels of one salary table, grouped by class, in a grid. The
' caller sets the write-only properties and then calls Exibe, which fills the status bar, loads
' the class list and builds the grid through sMostraGrid. The one oNvlSal object is shared by
' reading, next-level lookup and bulk generation, so each routine sets the keys it needs before
' calling it. Keys it does not set (such as DataVigencia in cmdGera_Click) keep the last value
' assigned. After calls, Retorno is read: sMostraGrid treats 0 as normal, while cmdGera_Click
' stops on 2.
Imports VB = Microsoft.VisualBasic
Imports VBLibrary
Imports CRToolBar80

Partial Friend Class f76TabSalNiveis
    Inherits VB6Form
	Dim mCodGrupo As String = ""
	Dim mCodTabela As String = ""
	Dim mDenominacao As String = ""
	''' <summary>
	''' Held as Object and turned to text with CStr both for the status bar and for
	''' oNvlSal.DataVigencia.
	''' </summary>
	Dim mDataVigencia As Object
	''' <summary>
	''' Only a value of 1 turns on the LimiteVlrHora ceiling checks in cmdGera_Click. The status bar
	''' shows "M" for 0 and "H" for anything else.
	''' </summary>
	Dim mBaseValor As Short
	Dim mNroNiveis As Short
    'O corpo da tabela salarial(todos os níveis) é sempre relacionada a uma tabela
    Dim oNvlSal As New PelmeRa.o76TabSalNiveis
	Dim lsUsrPrivInd As String = ""
	''' <summary>
	''' cbClasses_Click prepares a new level only when this equals 1.
	''' </summary>
	Dim liModoEdicao As Short
	''' <summary>
	''' When True, the change handlers leave the Salvar and Cancelar buttons as they are.
	''' </summary>
	Dim lfLoading As Boolean
	''' <summary>
	''' Current class key, set from the combo or from a grid click, and used as CodClasse for
	''' lookups and generation.
	''' </summary>
	Dim sCodClasse As String = ""

    <System.Diagnostics.DebuggerNonUserCode()> _
    Public Sub New()
        MyBase.New()
        InitializeComponents()
        AddHandler CRTBAR1.Clicado, AddressOf CRTBAR1_Clicado
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub InitializeComponents()
        Me.ObjectIsInitializing = True
        InitializeComponent()
        optDelta = New VB6ControlArray(Of VB6OptionButton)(New VB6OptionButton() {optDelta_000, optDelta_001})
        Me.ObjectIsInitializing = False
    End Sub
	
	Public Property Ativa() As Boolean
		Get
			Ativa = mAtiva
		End Get
		Set(ByVal Value As Boolean)
			mAtiva = Value
		End Set
	End Property
    Private mAtiva As Boolean

    Public WriteOnly Property CodigoGrupo() As String
        Set(ByVal Value As String)
            mCodGrupo = Value
        End Set
    End Property

    Public WriteOnly Property CodigoTabela() As String
        Set(ByVal Value As String)
            mCodTabela = Value
        End Set
    End Property
    Public WriteOnly Property Denominacao() As String
        Set(ByVal Value As String)
            mDenominacao = Value
        End Set
    End Property
    Public WriteOnly Property DataVigencia() As Object
        Set(ByVal Value As Object)
            mDataVigencia = Value
        End Set
    End Property
    Public WriteOnly Property BaseValor() As Short
        Set(ByVal Value As Short)
            mBaseValor = Value
        End Set
    End Property
    ''' <summary>
    ''' Expects the properties to be set beforehand, since the class list depends on mCodGrupo and
    ''' the grid query on the group, table and date. Show(0) opens the form non-modally, so Exibe
    ''' returns at once.
    ''' </summary>
    Public Sub Exibe()
        stBar.Panels.Item(1).Text = mCodTabela
        stBar.Panels.Item(2).Text = mDenominacao
        stBar.Panels.Item(3).Text = CStr(mDataVigencia)
        stBar.Panels.Item(4).Text = If(mBaseValor = 0, "M", "H")
        C_CES.C_sCarregaClasses(mCodGrupo, cbClasses)
        sMostraGrid()
        Me.Show(0)
    End Sub
    ''' <summary>
    ''' Linear search of the combo for sCodClasse. If no entry matches, the current selection is
    ''' left unchanged.
    ''' </summary>
    Private Sub sSetClasse()
		Dim i As Short
		
		For i = 0 To cbClasses.ListCount - 1
			If cbClasses.List(i) = Me.sCodClasse Then
				cbClasses.ListIndex = i
				Exit For
			End If
		Next i
	End Sub
	
	''' <summary>
	''' In mode 1, choosing a class asks oNvlSal for that class's next free level. For example, a
	''' result of 5 puts "5" in txNivel, clears the value and the admissional flag, and focuses
	''' txValor. A negative result cancels through the toolbar.
	''' </summary>
	Private Sub cbClasses_Click() Handles cbClasses.Click
		
		If cbClasses.ListIndex <> - 1 Then
			Me.sCodClasse = cbClasses.Text
			If Me.liModoEdicao = 1 Then
				With oNvlSal
                    .CodEmpresa = CR77Lib.P_EmpCargo
					.CodGrupo = mCodGrupo
                    .CodTabela = mCodTabela
                    .CodClasse = Me.sCodClasse
                    .DataVigencia = CStr(mDataVigencia)
                    Dim prox_nivel = .ProximoNivel
                    If prox_nivel >= 0 Then
                        txNivel.Text = CStr(prox_nivel)
                        txValor.Text = ""
                        chkAdmissional.Value = 0
                        txValor.SetFocus()
                    Else
                        CRTBAR1.CR_ClicaBotao(crEnumTBBotoes.crTBCancelar)
                    End If
                End With
			End If
		End If
	End Sub
    ''' <summary>
    ''' Enables or disables the generation frame and seeds the initial value from txValor. The
    ''' additive option (index 0) is selected only when enabling, and the percentage option is
    ''' always cleared.
    ''' </summary>
    Private Sub sSetaGeracaoNiveis(ByVal pModo As Boolean)
        CRTBAR1.CR_SetBarra("20221")
        frGeracao.Enabled = pModo
        cmdGera.Enabled = pModo
        txValorInicial.Text = txValor.Text
        txDelta.Text = ""
        optDelta(0).Value = False
        If pModo Then optDelta(0).Value = True
        optDelta(1).Value = False
    End Sub

    Private Sub chkAdmissional_Click() Handles chkAdmissional.Click
        If Not lfLoading Then
            CRTBAR1.CR_SetBotao(crEnumTBBotoes.crTBSalvar, crEnumTBBotaoStatus.crHabilitado)
            CRTBAR1.CR_SetBotao(crEnumTBBotoes.crTBCancelar, crEnumTBBotaoStatus.crHabilitado)
        End If
    End Sub
    ''' <summary>
    ''' Regenerates all levels of the selected class. It clears the class's existing levels, then
    ''' saves itens_max levels numbered consecutively from txNivel. Each level after the first is
    ''' built from the previous one, either by adding delta or by multiplying by it.
    ''' </summary>
    Private Sub cmdGera_Click() Handles cmdGera.Click
        Dim itens_max As Short
        Dim x As Short
        Dim iNivel As Short
        Dim valor As Double, delta As Double

        ' With Resume Next, a failed call does not stop the run. Only the input checks, the Retorno
        ' checks and the hourly ceiling check end it early.
        On Error Resume Next

        ' Needs the inclusion privilege for the table-salary key loaded in Form_Load. Without it,
        ' the routine ends silently.
        If CR77Lib.CR_f76ChecaUsrPriv(lsUsrPrivInd, CRSegMgr80.crEnumPrivilegios.crPrivInclusao, 0) = False Then Exit Sub

        If Not (VB6Methods.IsNumeric6(Trim(txValorInicial.Text))) Then
            CR77Lib.oErr.CR_Msg(168, 16, "Crítica")
            txValorInicial.SetFocus()
            Exit Sub
        End If
        If Not (VB6Methods.IsNumeric6(Trim(txNroNiveis.Text))) Then
            CR77Lib.oErr.CR_Msg(168, 16, "Crítica")
            txNroNiveis.SetFocus()
            Exit Sub
        End If
        If Not (VB6Methods.IsNumeric6(Trim(txDelta.Text))) Then
            CR77Lib.oErr.CR_Msg(168, 16, "Crítica")
            txDelta.SetFocus()
            Exit Sub
        ElseIf Trim(txDelta.Text) = 0 Then
            CR77Lib.oErr.CR_Msg(168, 16, "Crítica")
            txDelta.SetFocus()
            Exit Sub
        End If

        ' For an hourly base (1), an initial value above the configured ceiling is refused before
        ' anything is deleted.
        If mBaseValor = 1 Then
            If CDbl(txValorInicial.Text) > C_CES.C_Opcoes.LimiteVlrHora Then
                CR77Lib.oErr.CR_Msg(682, 16, "Crítica")
                txValorInicial.SetFocus()
                Exit Sub
            End If
        End If
        
        ' Under Resume Next, a failed CShort would only set Err, so Err is cleared first and read
        ' after both conversions. An empty txNivel or a count above 32767 ends here with a
        ' message.
        Err.Clear()
        itens_max = CShort(txNroNiveis.Text)
        iNivel = CShort(txNivel.Text)
        If Err.Number <> 0 Then
            CR77Lib.oErr.CR_Msg(168, 16, "Crítica")
            Exit Sub
        End If

        Me.MousePointer = VBRUN.MousePointerConstants.vbHourglass
        valor = CDbl(txValorInicial.Text)
        delta = CDbl(txDelta.Text)
        ' In percentage mode, a delta below 1 is read as a rate. For example, 0.05 becomes a
        ' factor of 1.05, while 1.05 is used as it is.
        If optDelta(1).Value = True And delta < 1 Then
            delta = 1 + delta
        End If
        With oNvlSal
            .CodEmpresa = CR77Lib.P_EmpCargo
            .CodGrupo = mCodGrupo
            .CodTabela = mCodTabela
            .CodClasse = sCodClasse
            'Remove todos os níveis da classe:
            .ExcluiNiveis()
            ' A Retorno of 2 jumps to SAIDA, which skips the audit record but still reloads the
            ' grid.
            If .Retorno = 2 Then GoTo SAIDA
            'Salva o primeiro nível
            .NroNivel = iNivel
            .ValorNivel = valor
            'Tratando caso seja alteração do primeiro nível
            If .BuscaChave() Then
                .Salva(0)
            Else
                .Salva(1)
            End If
            If .Retorno = 2 Then GoTo SAIDA

            'Grava os outros níveis
            ' The count starts at 2 because the first level is already saved. A count of 1 or less
            ' saves only the first level.
            For x = 2 To itens_max
                If optDelta(0).Value Then
                    ' Additive step. The sum is formatted to two decimals and converted back to
                    ' Double, so each level is rounded before the next one is added.
                    valor = VB6Methods.Format6(valor + delta, "#,##.00", 0, 0)
                Else
                    ' Percentage step, compounded. For example, 1000 with factor 1.05 gives 1050,
                    ' then 1102.5, each passed through the configured rounding mode and interval.
                    valor = valor * delta
                    valor = C_CES.C_fArredonda(valor, CR77Lib.I_ModoArredonda, CR77Lib.I_IntervArredondam)
                End If
                If mBaseValor = 1 Then
                    ' Stops at the first level over the ceiling. Levels saved before it stay
                    ' saved, and the earlier delete is not undone.
                    If valor > C_CES.C_Opcoes.LimiteVlrHora Then
                        CR77Lib.oErr.CR_Msg(682, 16, "Crítica:Nível " & CStr(x))
                        GoTo SAIDA
                    End If
                End If
                'Salvando Nível
                .NroNivel += 1
                .ValorNivel = valor
                If .BuscaChave() Then
                    .Salva(0)
                Else
                    .Salva(1)
                End If
                If .Retorno = 2 Then GoTo SAIDA
            Next x
        End With
        ' Reached only when every level was saved.
        CR77Lib.oAudit.CR_Registra("Níveis Salariais/Geração Aut/" + "Grupo: " + mCodGrupo + "/" + "Tabela:" + mCodTabela + "/" + "Classe:" + sCodClasse)
' Every exit after the delete passes here. The grid is refreshed, edit mode is cancelled and the
' cursor is restored.
SAIDA:
        Call sMostraGrid()
        CRTBAR1.CR_ClicaBotao(crEnumTBBotoes.crTBCancelar)
        Me.MousePointer = VBRUN.MousePointerConstants.vbDefault
    End Sub

    Private Sub cmdOpcArred_Click() Handles cmdOpcArred.Click
        Call f76Arredondamento.Show(VBRUN.FormShowConstants.vbModal)
    End Sub

    ''' <summary>
    ''' Connects oNvlSal to the session database, sets the privilege key and lays out the four grid
    ''' columns. The number of rows comes from the grid height, for example 2300 / 230 = 10.
    ''' </summary>
    Private Sub Form_Load() Handles MyBase.Load
		
        CR77Lib.setaHelpContextID(Me)
        CR77LibView.CR_s76CenterForm(Me)
        CRTBAR1.CR_SetBarra("10222")
        With oNvlSal
            .BD = CR77LibLogin.HSIS.BDConexao
            .TipoBanco = CR77LibLogin.HSIS.BDClasse
        End With
        ' Divides the form width, in twips, by 15 to get the panel width in pixels.
        stBar_Control.Width = Me.Width / 15 - 1
        lsUsrPrivInd = C_CES.C_Priv.TabSal
        With grCot
            .Cols = 4
            .Rows = .Height / 230
            .FixedAlignment(0) = VBLibrary.MSFlexGridLib.AlignmentSettings.flexAlignCenterCenter
            .FixedAlignment(1) = VBLibrary.MSFlexGridLib.AlignmentSettings.flexAlignCenterCenter
            .FixedAlignment(2) = VBLibrary.MSFlexGridLib.AlignmentSettings.flexAlignCenterCenter
            .FixedAlignment(3) = VBLibrary.MSFlexGridLib.AlignmentSettings.flexAlignCenterCenter
            .ColWidth(0) = 1250
            .ColWidth(1) = 1200
            .ColWidth(2) = 2100
            .ColWidth(3) = 450
            .Row = 0
            .Col = 0 : .Text = "Classe"
            .Col = 1 : .Text = "Nível"
            .Col = 2 : .Text = "Valor"
            .Col = 3 : .Text = "Adm"
        End With
        With C_CES.oOpcMgr
            .CR_NroModulo = 3
            ' Option 8 of module 3 controls whether the level number can be typed in. Empty or "0"
            ' locks txNivel. The session's own module is restored afterwards, and the option is
            ' read again, so I_sArgRet holds the session module's value.
            CR77Lib.I_sArgRet = .CR_GetValorOpcao(8)
            If CR77Lib.I_sArgRet = "" Or CR77Lib.I_sArgRet = "0" Then
                txNivel.Enabled = False
            Else
                txNivel.Enabled = True
            End If
            .CR_NroModulo = CR77LibLogin.HSIS.NroModulo
            CR77Lib.I_sArgRet = .CR_GetValorOpcao(8)
        End With
	End Sub
	
	''' <summary>
	''' If Salvar is still enabled and the user answers Yes, closing is cancelled and a save is
	''' fired instead. Any other answer lets the form close without saving.
	''' </summary>
	Private Sub Form_QueryUnload(ByRef Cancel As Short, ByRef UnloadMode As Short) Handles MyBase.QueryUnload
        On Error Resume Next
        If CRTBAR1.CR_BotaoAtivo(crEnumTBBotoes.crTBSalvar) Then
            If CR77Lib.oErr.CR_ExibeErros(1, "", 36, "Confirmação", 1) = MsgBoxResult.Yes Then
                Cancel = True
                CRTBAR1.CR_ClicaBotao(crEnumTBBotoes.crTBSalvar)
            End If
        End If
    End Sub
	
	Private Sub Form_Unload(ByRef Cancel As Short) Handles MyBase.Unload
        On Error Resume Next
        Me.MousePointer = VBRUN.MousePointerConstants.vbHourglass
        Me.MousePointer = VBRUN.MousePointerConstants.vbDefault
    End Sub
	
	''' <summary>
	''' A row with an empty class cell is a blank row, so clicking it cancels and removes the
	''' highlight. Otherwise the row's class and level are loaded, the toolbar goes to edit mode and
	''' all four columns are selected.
	''' </summary>
	Private Sub grCot_Click() Handles grCot.Click
		With grCot
			.Col = 0
            If .Text = "" Then
                CRTBAR1.CR_ClicaBotao(crEnumTBBotoes.crTBCancelar)
                .HighLight = VBLibrary.MSFlexGridLib.HighLightSettings.flexHighlightNever
                Exit Sub
            End If
			sCodClasse = .Text
			sSetClasse()
			.Col = 1 : txNivel.Text = .Text
			CRTBAR1.CR_ClicaBotao(crEnumTBBotoes.crTBEditar)
			.HighLight = VBLibrary.MSFlexGridLib.HighLightSettings.flexHighlightAlways
			.Col = 0 : .ColSel = 3
		End With
	End Sub
    ''' <summary>
    ''' Rebuilds the grid from oNvlSal's result set, reading with LeProximo until Retorno is no
    ''' longer 0. Setting Rows to 1 clears old rows before the grid is refilled to its visible
    ''' height.
    ''' </summary>
    Private Sub sMostraGrid()
        On Error GoTo Trata_Erro
        Dim sCodClasseAnt = ""
        Dim linhas As Short
        Dim fClasseNum As Boolean
        Const NORMAL = 0

        Me.MousePointer = VBRUN.MousePointerConstants.vbHourglass
        With grCot
            .Rows = 1
            .Rows = .Height / 230
        End With
        fClasseNum = CR77Lib.oModObj.CR_f76CodClasseNumerica()

        With oNvlSal
            .CodEmpresa = CR77Lib.P_EmpCargo
            .CodGrupo = mCodGrupo
            .CodTabela = mCodTabela
            .DataVigencia = CStr(mDataVigencia)
            .TotalSet = True
            If fClasseNum Then
                .ClasseNumerica = 1
            Else
                .ClasseNumerica = 0
            End If
            .MontaSet()
            If .Retorno <> NORMAL Then
                GoTo Saida
            End If
        End With
        linhas = 0
        sCodClasseAnt = ""
        With oNvlSal
            Do While .Retorno = NORMAL
                ' A new class skips one row, so classes are separated by a blank row. For example,
                ' A1, A2 and B1 land on rows 1, 2 and 4.
                If sCodClasseAnt <> .CodClasse Then
                    sCodClasseAnt = .CodClasse
                    linhas = linhas + 1
                    ' The grid grows only as needed, keeping one spare row past the last one
                    ' written.
                    If linhas > grCot.Rows - 1 Then grCot.Rows = linhas + 1
                End If

                grCot.Row = linhas
                'Codigo da classe
                grCot.Col = 0 : grCot.ColAlignment(0) = VBLibrary.MSFlexGridLib.AlignmentSettings.flexAlignCenterCenter : grCot.Text = .CodClasse : grCot.CellBackColor = VB6Support.FromOleColor6(&H80FFFF)
                'Nível
                grCot.Col = 1 : grCot.ColAlignment(1) = VBLibrary.MSFlexGridLib.AlignmentSettings.flexAlignRightCenter : grCot.CellBackColor = VB6Support.FromOleColor6(&H80FFFF) : grCot.Text = VB6Methods.Format6(.NroNivel, "###0", 0, 0)
                'Valor
                grCot.Col = 2 : grCot.ColAlignment(2) = VBLibrary.MSFlexGridLib.AlignmentSettings.flexAlignRightCenter : grCot.CellBackColor = VB6Support.FromOleColor6(&H80FFFF) : grCot.Text = VB6Methods.Format6(.ValorNivel, "#,##0.00", 0, 0)

                'Admissional:
                grCot.Col = 3 : grCot.ColAlignment(3) = VBLibrary.MSFlexGridLib.AlignmentSettings.flexAlignCenterCenter : grCot.CellBackColor = VB6Support.FromOleColor6(&H80FFFF) : grCot.Text = If(.Admissional = 1, "Sim", "Não")
                linhas = linhas + 1
                If linhas > grCot.Rows - 1 Then grCot.Rows = linhas + 1
                .LeProximo()
                ' Lets the form repaint while a long set is read.
                VB6Methods.DoEvents6()
            Loop
        End With
Saida:
        Call CRTBAR1.CR_SetBarra("10222")
        Me.MousePointer = VBRUN.MousePointerConstants.vbDefault
        Exit Sub
' Shows the error and resumes at Saida, so the toolbar and cursor are still reset.
Trata_Erro:
        Dim X As Short = CR77Lib.oErr.CR_ExibeErros(Err.Number, Err.Description, 16, "Montagem da Grade", 0)
        Resume Saida
        Resume
    End Sub

    ''' <summary>
    ''' Enter is swallowed and a typed "." becomes ",", so decimals are entered with a comma.
    ''' </summary>
    Private Sub txDelta_KeyPress(ByRef KeyAscii As Short) Handles txDelta.KeyPress
        If KeyAscii = Keys.Enter Then KeyAscii = 0
        If KeyAscii = Asc(".") Then KeyAscii = Asc(",")
    End Sub

    ''' <summary>
    ''' The level number takes no decimal separators.
    ''' </summary>
    Private Sub txNivel_KeyPress(ByRef KeyAscii As Short) Handles txNivel.KeyPress
        If KeyAscii = Keys.Enter Then KeyAscii = 0
        If KeyAscii = Asc(",") Then KeyAscii = 0
        If KeyAscii = Asc(".") Then KeyAscii = 0
    End Sub

    Private Sub txNroNiveis_KeyPress(ByRef KeyAscii As Short) Handles txNroNiveis.KeyPress
        If KeyAscii = Keys.Enter Then KeyAscii = 0
        If KeyAscii = Asc(",") Then KeyAscii = 0
        If KeyAscii = Asc(".") Then KeyAscii = 0
    End Sub

    Private Sub txValor_Change() Handles txValor.Change
        If Not lfLoading Then
            CRTBAR1.CR_SetBotao(crEnumTBBotoes.crTBSalvar, crEnumTBBotaoStatus.crHabilitado)
            CRTBAR1.CR_SetBotao(crEnumTBBotoes.crTBCancelar, crEnumTBBotaoStatus.crHabilitado)
        End If
    End Sub

    ''' <summary>
    ''' Enter saves the value at once through the toolbar.
    ''' </summary>
    Private Sub txValor_KeyPress(ByRef KeyAscii As Short) Handles txValor.KeyPress
        If KeyAscii = Keys.Enter Then
            KeyAscii = 0
            CRTBAR1.CR_ClicaBotao(crEnumTBBotoes.crTBSalvar)
        End If
        If KeyAscii = Asc(".") Then KeyAscii = Asc(",")
    End Sub

    ''' <summary>
    ''' Focusing the initial value switches the toolbar to the same configuration that
    ''' sSetaGeracaoNiveis uses.
    ''' </summary>
    Private Sub txValorInicial_GotFocus() Handles txValorInicial.GotFocus
        CRTBAR1.CR_SetBarra("20221")
    End Sub

    Private Sub txValorInicial_KeyPress(ByRef KeyAscii As Short) Handles txValorInicial.KeyPress
        If KeyAscii = Keys.Enter Then KeyAscii = 0
        If KeyAscii = Asc(".") Then KeyAscii = Asc(",")
    End Sub
End Class
