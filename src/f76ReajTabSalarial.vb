' Lets the user produce a reajusted salary table from an origin table, either as a plain reajuste
' or as a dissídio, and log the per-person effect under a reajuste identifier and description.
' Picklist buttons fill in the union, origin, destination and current tables and the identifier;
' PL1_Change routes each choice back to the form by its index. The run buttons validate input in a
' fixed order (identifier, description, fCriticaParametros, then mode-specific checks) before
' confirming. Each run uses the oRjTb worker in sequence: it copies every origin level into the
' destination, replaces the log header, then walks the selected people and writes one log row
' each. Form_Load connects the worker, picklist and log header to the HSIS connection, and
' Form_Unload releases them.
Imports VBLibrary

Partial Friend Class f76ReajTabSalarial
	Inherits VBLibrary.VB6Form
	''' <summary>
	''' Worker shared by both run routines. It holds the destination settings, the level cursor and
	''' the person cursor; Form_Unload sets it to Nothing.
	''' </summary>
	Private oRjTb As New o76ReajTabSalarial
	''' <summary>
	''' Group code of the chosen origin table. PL1_Change case 1 sets it, and the destination and
	''' current table picklists, the lookups and the inserts all filter by it.
	''' </summary>
	Private sCodGrupo As String = ""
	''' <summary>
	''' Value base of the origin table, copied by fBuscaDadosTabela. Here 0 shows "Mensal" and any
	''' other value shows "Hora"; sReajNormal passes it to the worker as CBaseValor.
	''' </summary>
	Private iBaseValor As Short
	''' <summary>
	''' Active flag of the origin table, copied by fBuscaDadosTabela; 1 makes lblAtiva visible.
	''' </summary>
	Private iAtiva As Short
    ''' <summary>
    ''' Reajuste log header. The run routines save it before the per-person rows are written, and
    ''' Command1_Click deletes headers through it.
    ''' </summary>
    Private oLogHdr As New o76LogReajusteHeader
    ''' <summary>
    ''' Picklist buttons. Their index is handed to PL1 as Indice, and the same number selects the
    ''' branch in PL1_Change.
    ''' </summary>
    Public cmdPlist As VBLibrary.VB6ControlArray(Of VBLibrary.VB6CommandButton)
    ''' <summary>
    ''' Reajuste form selector. Index 0 is a single factor typed in txPercent; index 1 is a lookup
    ''' in a salary band table.
    ''' </summary>
    Public optFormaReaj As VBLibrary.VB6ControlArray(Of VBLibrary.VB6OptionButton)

    <System.Diagnostics.DebuggerNonUserCode()>
    Public Sub New()
        InitializeComponents()
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()>
    Protected Overrides Sub InitializeComponents()
        Me.ObjectIsInitializing = True
        InitializeComponent()
        cmdPlist = New VBLibrary.VB6ControlArray(Of VBLibrary.VB6CommandButton)(New VBLibrary.VB6CommandButton() {cmdPlist_004, cmdPlist_000, cmdPlist_003, cmdPlist_002, cmdPlist_001})
        optFormaReaj = New VBLibrary.VB6ControlArray(Of VBLibrary.VB6OptionButton)(New VBLibrary.VB6OptionButton() {optFormaReaj_001, optFormaReaj_000})
        Me.ObjectIsInitializing = False
    End Sub

    ''' <summary>
    ''' Reads the header of the chosen origin table (company, group, code and vigência) to pick up
    ''' its value base and active flag. The result is False only when a runtime error is trapped.
    ''' When MontaSet reports a non-zero Retorno, iBaseValor and iAtiva keep their previous values
    ''' and the result is still True.
    ''' </summary>
    Private Function fBuscaDadosTabela() As Boolean
        On Error GoTo Trata_Erro

        Dim oTbHdr As New o76TabelaSalarial

        fBuscaDadosTabela = False
        With oTbHdr
            .TipoBanco = HSIS.BDClasse
            .BD = HSIS.BDConexao
            .CodEmpresa = P_EmpTabSalar
            .CodGrupo = sCodGrupo
            .CodTabela = txCodTabOrig.Text
            .DataVigencia = txVigTabOrig.Text
            .TotalSet = False
            ' TotalSet is switched off and the set is built in the with-dates mode, so the lookup
            ' is keyed by the vigência typed in txVigTabOrig.
            .MontaSet(crEnumTBSModoMontaSet.e1tbsComDatas)
            If .Retorno = 0 Then
                iBaseValor = .BaseValor
                iAtiva = .Ativa
            End If
        End With

        fBuscaDadosTabela = True
Trata_Saida:
        Exit Function

Trata_Erro:
        ' Shows the error and leaves through Trata_Saida, so the result stays False. PL1_Change
        ' then clears the origin fields.
        oErr.CR_ExibeErros(Err.Number, Err.Description, cr16TratarErro, "Busca Dados Tabela Salarial", 0)
        Resume Trata_Saida

    End Function

    ''' <summary>
    ''' Checks the form inputs in a fixed order and stops at the first failure, showing one message
    ''' and sometimes moving focus. It starts as True, so a call that passes every check returns
    ''' True. Errors are ignored inside, so a failing SetFocus cannot abort the validation.
    ''' </summary>
    Private Function fCriticaParametros() As Boolean

        On Error Resume Next
        fCriticaParametros = True
        If txCodTabOrig.Text = "" Then
            oErr.CR_Msg(179, cr16TratarErro, "Crítica: Tabela Origem")
            fCriticaParametros = False
            Exit Function
        End If

        If txCodTabDest.Text = "" Then
            oErr.CR_Msg(179, cr16TratarErro, "Crítica: Tabela Destino")
            fCriticaParametros = False
            Exit Function
        End If
        ' The current table is only needed for a dissídio run. An empty code is accepted while
        ' chkDissidio is unchecked (1 is the checked value).
        If txCodTabAtual.Text = "" And chkDissidio.Value = 1 Then
            oErr.CR_Msg(179, cr16TratarErro, "Crítica: Tabela Atual")
            fCriticaParametros = False
            Exit Function
        End If
        ' The destination vigência must be a real date. For example, a half-filled mask fails here
        ' before the name check is reached.
        If Not VB6Methods.IsDate6(txeVigTabDest.FormattedText) Then
            oErr.CR_Msg(22, cr16TratarErro, "Crítica: Tabela Destino")
            txeVigTabDest.SetFocus()
            fCriticaParametros = False
            Exit Function
        End If
        If Trim(txNomeTabDest.Text) = "" Then
            oErr.CR_Msg(14, cr16TratarErro, "Crítica: Tabela Destino")
            txNomeTabDest.SetFocus()
            fCriticaParametros = False
            Exit Function
        End If
        ' Rejects a destination that is the very same table and vigência as the origin. Either a
        ' different code or a different date passes.
        If txCodTabOrig.Text = txCodTabDest.Text And txVigTabOrig.Text = txeVigTabDest.FormattedText Then
            oErr.CR_Msg(180, cr16TratarErro, "Crítica")
            txeVigTabDest.SetFocus()
            fCriticaParametros = False
            Exit Function
        End If

    End Function
	
	''' <summary>
	''' Switches the screen between normal and dissídio layouts. Entering dissídio shows the
	''' current-table frame and enables proportional mode. Leaving it hides the frame and locks
	''' proportional mode off, so sReajDissidio's avos branch can only be reached while dissídio is
	''' checked.
	''' </summary>
	Private Sub chkDissidio_Click() Handles chkDissidio.Click
		If chkDissidio.Value = VBLibrary.VBRUN.CheckBoxConstants.vbChecked Then
			Call sAjustaTela(1)
			' Proportional mode always starts unchecked on each toggle, so a previous choice never
			' carries over silently.
			chkDissProp.Value = VBLibrary.VBRUN.CheckBoxConstants.vbUnchecked
			chkDissProp.Enabled = True
			frTAtu.Visible = True
		Else
			Call sAjustaTela(0)
			frTAtu.Visible = False
            chkDissProp.Value = VBLibrary.VBRUN.CheckBoxConstants.vbUnchecked
            chkDissProp.Enabled = False
        End If
    End Sub
	
	''' <summary>
	''' Same identifier and description checks as cmdReajusta, then the dissídio or normal
	''' efetivação after confirmation.
	''' </summary>
	Private Sub cmdEfetiva_Click() Handles cmdEfetiva.Click

		If Trim(txCdIdent.Text) = "" Then
			oErr.CR_Msg(63, cr16TratarErro, "Crítica")
			txCdIdent.SetFocus()
			Exit Sub
		End If
		
		If Trim(txDescr.Text) = "" Then
			oErr.CR_Msg(152, cr16TratarErro, "Crítica")
			txDescr.SetFocus()
			Exit Sub
		End If
		
		' These shared values are stored before fCriticaParametros runs, so they are set even when
		' the later validation or the confirmation stops the action.
		C_TabCodIdentReaj = txCdIdent.Text
		C_TabDescricao = txDescr.Text
		
		If fCriticaParametros Then
			' Proceeds only on a Yes answer; any other answer leaves everything unchanged.
			If oErr.CR_Msg(12, 292, "Confirma Efetivação") = vbYes Then
				If chkDissidio.Value = VBLibrary.VBRUN.CheckBoxConstants.vbChecked Then
					Call sEfetDissidio()
				Else
					Call sEfetNormal()
				End If
			End If
		End If
		
	End Sub

	''' <summary>
	''' Opened modally (Show with 1), so the rounding options are set before control returns here.
	''' </summary>
	Private Sub cmdOpcArred_Click() Handles cmdOpcArred.Click
        f76Arredondamento.Show(1, Nothing)
    End Sub
	
	''' <summary>
	''' Configures the shared picklist PL1 for the lookup that the button index selects, then opens
	''' it. The chosen row comes back through PL1_Change with the same index. The hourglass set here
	''' is reset by PL1_Change, PL1_TrapError, or the early exits when no union is chosen.
	''' </summary>
	Private Sub cmdPlist_Click(ByRef Index As Short)
		Dim sSql As String = ""
		
		Me.MousePointer = VBRUN.MousePointerConstants.vbHourglass
		PL1.Tipo = 0
		' PL1 reports this value back as Indice, which is how PL1_Change knows which fields to
		' fill.
		PL1.Indice = Index
		
		Select Case Index
			Case 0 'seleciona sindicato
				PL1.Titulo = "Sindicatos"
				PL1.Campo1 = "sinCodSindicato"
				PL1.Campo2 = "sinNomeSindicato"
                ' Lists unions whose sinHabilitado is 0 or null.
                PL1.Sql = "SINDICATO WHERE (sinHabilitado = 0 OR sinHabilitado Is Null)"
                PL1.SqlOrdCod = "ORDER BY sinCodSindicato ASC"
                PL1.SqlOrdAlfa = "ORDER BY sinNomeSindicato ASC"
            Case 1 ' seleciona tabela salarial
                ' With global parameter 4 equal to 1, tables belong to a union, so a union code
                ' must be chosen before any table can be listed.
                If P_tbsParGbl4 = 1 Then
                    If Len(txCodSind.Text) = 0 Then
                        oErr.CR_Msg(346, cr16TratarErro, "Código do Sindicato")
                        cmdPlist(0).SetFocus()
                        Me.MousePointer = VBRUN.MousePointerConstants.vbDefault
                        Exit Sub
                    End If
                End If

                PL1.Titulo = "Tabelas Salariais"
                PL1.Campo1 = "TH.CodGrupo"
                PL1.Campo2 = "TH.CodTabela"
                PL1.Campo3 = "TH.Denominacao"
                PL1.Campo4 = "TV.DataVigencia"
                PL1.TituloCol1 = "Grupo"
                PL1.TituloCol2 = "Código"
                PL1.TituloCol3 = "Denominação"
				PL1.TituloCol4 = "Vigência"
				' Joins each table header to its vigências, so one table appears once per
				' vigência. The order lists the newest vigência first within each group and table.
				sSql = "CES_TABSAL_HEADER TH, CES_TABSAL_VIGENCIA TV"
                sSql = sSql & " WHERE TH.CodEmpresa=TV.CodEmpresa"
                sSql = sSql & " AND TH.CodGrupo=TV.CodGrupo"
				sSql = sSql & " AND TH.CodTabela=TV.CodTabela"
				' Single quotes are doubled so the value stays inside the SQL string literal.
				sSql = sSql & " AND TH.CodEmpresa='" & Replace(P_EmpTabSalar, "'", "''") & "'"
                If P_tbsParGbl4 = 1 Then
                    sSql = sSql & " AND TH.CodSindicato='" & Replace(txCodSind.Text, "'", "''") & "'"
                End If
                PL1.Sql = sSql
                PL1.SqlOrdCod = "ORDER BY TH.CodGrupo,TH.CodTabela, TV.DataVigencia DESC"

            ' Destination and current tables are limited to the origin table's group. sCodGrupo is
            ' set when an origin table is picked in PL1_Change case 1, so the origin should be
            ' chosen first.
            Case 2, 3 ' seleciona tabela destino, seleciona tabela atual

                If P_tbsParGbl4 = 1 Then
                    If Len(txCodSind.Text) = 0 Then
                        oErr.CR_Msg(346, cr16TratarErro, "Código do Sindicato")
                        cmdPlist(0).SetFocus()
                        Me.MousePointer = VBRUN.MousePointerConstants.vbDefault
                        Exit Sub
                    End If
                End If

                PL1.Titulo = "Tabelas Salariais"
                PL1.Campo1 = "TH.CodTabela"
                PL1.Campo2 = "TH.Denominacao"
                PL1.Campo3 = "TV.DataVigencia"
                PL1.TituloCol1 = "Código"
                PL1.TituloCol2 = "Denominação"
                PL1.TituloCol3 = "Vigência"
                sSql = "CES_TABSAL_HEADER TH, CES_TABSAL_VIGENCIA TV"
                sSql = sSql & " WHERE TH.CodEmpresa=TV.CodEmpresa"
                sSql = sSql & " AND TH.CodGrupo=TV.CodGrupo"
                sSql = sSql & " AND TH.CodTabela=TV.CodTabela"
                sSql = sSql & " AND TH.CodEmpresa='" & Replace(P_EmpTabSalar, "'", "''") & "'"
                sSql = sSql & " AND TH.CodGrupo='" & Replace(sCodGrupo, "'", "''") & "'"
                If P_tbsParGbl4 = 1 Then
                    sSql = sSql & " AND TH.CodSindicato='" & Replace(txCodSind.Text, "'", "''") & "'"
                End If
                PL1.Sql = sSql
                PL1.SqlOrdCod = "ORDER BY TH.CodGrupo,TH.CodTabela, TV.DataVigencia DESC"
            Case 4 'seleciona arquivo reajuste
                PL1.Titulo = "Reajustes"
                PL1.Campo1 = "CodIdentReaj"
                PL1.Campo2 = "Descricao"
                ' Lists reajuste headers of the current company with TipoReajuste 2, the same type
                ' the run routines write and Command1_Click deletes.
                sSql = "CES_LOG_REAJUSTE_HEADER WHERE CodEmpresa='" & Replace(HSIS.CodEmpresa, "'", "''") & "'"
                sSql = sSql & " AND TipoReajuste = 2"
                PL1.Sql = sSql
                PL1.SqlOrdCod = "ORDER BY CodIdentReaj ASC"
                PL1.SqlOrdAlfa = "ORDER BY Descricao ASC"
        End Select
        ' Opens the picklist. DoEvents6 and Refresh let the form repaint afterwards.
        PL1.Ativa()
        VB6Methods.DoEvents6()
        Me.Refresh()

    End Sub

    ''' <summary>
    ''' Validates the identifier and description, then the parameters, then what the chosen reajuste
    ''' form needs. After confirmation it runs sReajDissidio when dissídio is checked, otherwise
    ''' sReajNormal.
    ''' </summary>
    Private Sub cmdReajusta_Click() Handles cmdReajusta.Click

        If Trim(txCdIdent.Text) = "" Then
            oErr.CR_Msg(63, cr16TratarErro, "Crítica")
            txCdIdent.SetFocus()
            Exit Sub
        End If
		If Trim(txDescr.Text) = "" Then
            oErr.CR_Msg(152, cr16TratarErro, "Crítica")
            txDescr.SetFocus()
            Exit Sub
        End If
		
		C_TabCodIdentReaj = txCdIdent.Text
		C_TabDescricao = txDescr.Text
		
        If fCriticaParametros() Then

            ' A single factor must be numeric; the run routines convert it with CDbl and multiply
            ' each value by it.
            If optFormaReaj(0).Value Then 'percentual único
                If Not VB6Methods.IsNumeric6(txPercent.Text) Then
                    oErr.CR_Msg(177, cr16TratarErro, "Crítica")
                    Exit Sub
                End If
            Else 'percentual por faixa salarial
                ' Band mode needs a band table code in I_sCodTbFaixas, which the run routines pass
                ' to the band lookup.
                If I_sCodTbFaixas = "" Then
                    oErr.CR_Msg(178, cr16TratarErro, "Crítica")
                    Exit Sub
                End If
            End If

            ' The answer is compared with vbYes; anything else cancels without touching the
            ' tables.
            If oErr.CR_Msg(12, 292, "Confirma Reajuste") = vbYes Then
                If chkDissidio.Value = VBLibrary.VBRUN.CheckBoxConstants.vbChecked Then
                    Call sReajDissidio()
                Else
                    Call sReajNormal()
                End If
            End If
        End If

	End Sub

    ''' <summary>
    ''' Opens the band table selection modally.
    ''' </summary>
    Private Sub cmdTabFx_Click() Handles cmdTabFx.Click
		
		f76SelecaoTabFaixa.Show(1, Nothing)
		
	End Sub
	
	''' <summary>
	''' Opens the preview only after the same identifier, description and parameter checks as the
	''' run buttons. The shared identifier and description are stored only once validation passes.
	''' </summary>
	Private Sub cmdVisualiza_Click() Handles cmdVisualiza.Click
		
		If Trim(txCdIdent.Text) = "" Then
			oErr.CR_Msg(63, cr16TratarErro, "Crítica")
			txCdIdent.SetFocus()
			Exit Sub
		End If
		If Trim(txDescr.Text) = "" Then
			oErr.CR_Msg(152, cr16TratarErro, "Crítica")
			txDescr.SetFocus()
			Exit Sub
		End If
		
		If fCriticaParametros Then
			C_TabCodIdentReaj = txCdIdent.Text
			C_TabDescricao = txDescr.Text
			Me.MousePointer = VBRUN.MousePointerConstants.vbHourglass
			' Opened non-modally (Show with 0), so the preview stays open beside this form until
			' Form_Unload unloads it.
			f76ReajTabSalVisualiza.Show(0, Nothing)
			Me.MousePointer = VBRUN.MousePointerConstants.vbDefault
		End If
		
	End Sub
	
	''' <summary>
	''' After confirmation, deletes the reajuste log headers of the logged-in company with
	''' TipoReajuste 2 through ExcluiGeral.
	''' </summary>
	Private Sub Command1_Click() Handles Command1.Click
		If oErr.CR_Msg(12, 292, "Confirma Exclusão") = vbYes Then
			With oLogHdr
				.CodEmpresa = CR77LibLogin.HSIS.CodEmpresa
				.TipoReajuste = 2
				.ExcluiGeral()
			End With
		End If
	End Sub
	
    ''' <summary>
    ''' Handles the toolbar. Only "SAI" acts, by unloading the form; the other keys are accepted and
    ''' do nothing.
    ''' </summary>
    Private Sub CRTBAR1_Clicado(ByVal Button As Object) Handles CRTBAR1.Clicado
        On Error GoTo Trata_Erro
        Select Case Button.Key
            Case "SAI" : VB6Methods.Unload6(Me) : Exit Sub
            Case "INCLUI"
            Case "EDITA"
            Case "EXCLUI"
            Case "SALVA"
            Case "CANCELA"
            Case "IMPRIME"
        End Select
' Every path, including a trapped error, ends here and restores the default pointer.
Trata_Saida:
        Me.MousePointer = VBRUN.MousePointerConstants.vbDefault
        Exit Sub
Trata_Erro:
        oErr.CR_ExibeErros(Err.Number, Err.Description, cr16TratarErro, "Operação", 0)
        Resume Trata_Saida
    End Sub
	
	''' <summary>
	''' Wires the worker, picklist and log header to the HSIS connection, clears the labels, and
	''' sets the defaults: normal mode, single factor, rounding mode 0. It then reads global
	''' parameter 4 to decide whether tables are tied to a union.
	''' </summary>
	Private Sub Form_Load() Handles MyBase.Load
		
		CR77Lib.setaHelpContextID(Me)
		Me.Icon = CR77LibView.FMDI.Icon
		
		Me.Top = 45
		Me.Left = 45
        CRTBAR1.CR_MostraTitulo(HSIS.MostraTituloTBar)
        ' The toolbar is configured with all positions given as "0"; the close action is handled
        ' separately in CRTBAR1_Clicado.
        CRTBAR1.CR_SetBarra("0000000")
		' Seta Propriedades de conexão com O Banco de Dados
        oRjTb.BD = HSIS.BDConexao
        oRjTb.TipoBanco = HSIS.BDClasse
        With PL1
            .DBClasse = HSIS.BDClasse
            .DBConexao = HSIS.BDConexao
        End With
        With oLogHdr
            .BDClasse = HSIS.BDClasse
            .BDConexao = HSIS.BDConexao
        End With
        lblSindicato.Caption = ""
        lblBase.Caption = ""
        lblAtiva.Visible = False
        'Mostra a tela para o usuario
        Me.Show(0, Nothing)
        Me.Refresh()
        chkDissidio.Value = VBRUN.CheckBoxConstants.vbUnchecked
        optFormaReaj(0).Value = True
        ' Starting rounding mode, passed to C_fArredonda by both run routines until the rounding
        ' dialog changes it.
        I_ModoArredonda = 0

        ' Verifica Paramêtro Global 4 = Sindicato
        P_tbsParGbl4 = Val(oModObj.CR_fGetParamGlobal(4))
        If P_tbsParGbl4 = 1 Then
            pnlParam4.Caption = "Tabela Salarial Vinculada a Sindicato"
            txCodSind.Enabled = True
            cmdPlist(0).Enabled = True
        Else
            pnlParam4.Caption = "Tabela Salarial Independente"
            txCodSind.Enabled = False
            cmdPlist(0).Enabled = False
        End If

        ' Counter shared with the rest of the application; Form_Unload decrements it, so each load
        ' and unload stay paired.
        I_ProcGeracaoAtivo = I_ProcGeracaoAtivo + 1

    End Sub
	
	''' <summary>
	''' Releases the worker, closes the preview form and decrements the shared counter. Errors are
	''' ignored, so the decrement still happens even if unloading the preview fails.
	''' </summary>
	Private Sub Form_Unload(ByRef Cancel As Short) Handles MyBase.Unload

		On Error Resume Next
		
		Me.MousePointer = VBRUN.MousePointerConstants.vbHourglass
		oRjTb = Nothing
		
		' The preview was opened non-modally, so it is closed here together with this form.
		VB6Methods.Unload6(f76ReajTabSalVisualiza)
		
		Me.MousePointer = VBRUN.MousePointerConstants.vbDefault

        I_ProcGeracaoAtivo = I_ProcGeracaoAtivo - 1

    End Sub
	
	''' <summary>
	''' Keeps the inputs in step with the selected reajuste form. When option 0 (single factor) is
	''' selected, txPercent is shown and focused and the band table button is disabled. When option
	''' 1 is selected, the reverse applies. Both index branches test the current option values, so
	''' the result depends only on which option is now set.
	''' </summary>
	Private Sub optFormaReaj_Click(ByRef Index As Short)
        If Index = 1 Then 'por faixa salarial
            If optFormaReaj(0).Value Then 'percentual
                txPercent.Visible = True
                txPercent.SetFocus()
                cmdTabFx.Enabled = False
            Else 'valor
                txPercent.Visible = False
                cmdTabFx.Enabled = True
            End If
        Else 'por percentual
            If optFormaReaj(1).Value Then 'valor
                txPercent.Visible = False
                cmdTabFx.Enabled = True
            Else 'percentual
                txPercent.Visible = True
                txPercent.SetFocus()
                cmdTabFx.Enabled = False
            End If
        End If
	End Sub
	
	''' <summary>
	''' Mode 0 places the buttons at 6800 and the form height at 7830. Any other mode uses 7750 and
	''' 8730, leaving room for the current-table frame shown in dissídio mode.
	''' </summary>
	Private Sub sAjustaTela(ByRef pModo As Short)
		If pModo = 0 Then 'normal
			cmdReajusta.Top = 6800
			cmdVisualiza.Top = 6800
			cmdVisualiza.Enabled = True
			cmdEfetiva.Top = 6800
			Me.Height = 7830
		Else 'dissídio
			cmdReajusta.Top = 7750
			cmdVisualiza.Enabled = True
			cmdVisualiza.Top = 7750
			cmdEfetiva.Top = 7750
			Me.Height = 8730
		End If
	End Sub

    ''' <summary>
    ''' Dissídio run. It copies every origin level into the destination table with its adjusted
    ''' value, replaces the reajuste log header, and walks the people found through the current
    ''' table. For each person it computes a new value, optionally prorated by avos, and writes a
    ''' log row. Every exit goes through Trata_Saida, so the progress window is always closed and
    ''' the pointer restored.
    ''' </summary>
    Private Sub sReajDissidio()
        On Error GoTo Trata_Erro

        Dim iRet As Short
        Dim iCodClasse As Short

        Dim iReajustado As Integer
        Dim iTotRegistros As Integer
        Dim lValDest As Double
        Dim lValOrig As Double
        Dim sCodClasse As String
        Dim fPercent As Single
        Dim iNivelSal As Short

        Dim iCodCargo As String

        Dim lValAtu As Double

        Dim iHoras As Short
        Dim lPercent As Double

        Dim iRetChk As Short

        Me.MousePointer = VBRUN.MousePointerConstants.vbHourglass

        ' The global progress bar is turned on here; the normal run leaves it off.
        With oProgresso
            .CR_iAtivaGlobal = True
            .CR_iPermiteInterromper = False
            .CR_iTituloJanela = "Reajuste Tabela Salarial - Dissídio"
            .CR_iTituloProcesso = "Inicializando..."
            iRetChk = .CR_SetProgresso("", 0)
        End With
        VB6Methods.DoEvents6()

        With oRjTb
            .CCodEmpresa = P_EmpTabSalar
            .CCodGrupo = sCodGrupo
            .CCodTabDest = txCodTabDest.Text
            .CNomeTbDest = txNomeTabDest.Text
            .CDtVigDest = txeVigTabDest.FormattedText
            .CCodSindicato = txCodSind.Text
            ' Inicializa prepares the destination from the C* settings. A non-zero Retorno skips
            ' all the work and goes straight to Trata_Saida.
            .Inicializa()

            If .Retorno = 0 Then
                .NCodTabela = txCodTabOrig.Text
                .NCodGrupo = sCodGrupo
                .NDataInicVigencia = txVigTabOrig.Text
                ' Number of origin levels, used only to size the progress steps. Zero shows a
                ' message and a negative count ends silently.
                iTotRegistros = .CalcNroNiveis()
                If iTotRegistros > 0 Then
                    ' Progress step per level. For example, 40 levels gives 2.5, so level n
                    ' reports n × 2.5 and the last level reaches 100.
                    fPercent = 100 / iTotRegistros
                    .NivelAbre()
                ElseIf iTotRegistros = 0 Then
                    oErr.CR_Msg(253, cr16TratarErro, "Tabela Origem")
                    GoTo Trata_Saida
                Else
                    GoTo Trata_Saida
                End If
                oProgresso.CR_iTituloProcesso = "Reajustando a Tabela Origem..."
                ' The global bar advances to 20 once the level copy starts.
                oProgresso.CR_iPercGlobal = 20
                iRetChk = oProgresso.CR_SetProgresso("", 0)
                iReajustado = 1
                ' Runs until the level cursor reports a non-zero Retorno after NivelLeProximo, so
                ' every origin level is visited exactly once.
                Do While .Retorno = 0
                    If optFormaReaj(0).Value Then 'percentual único
                        ' The typed value is a multiplier, not a percentage. For example, a level
                        ' of 1000 with 1.05 gives 1050.
                        lValDest = .NValorNivel * CDbl(txPercent.Text)
                    Else 'percentual por faixa salarial
                        With oFAD
                            ' Band lookup for the level value in the band table and vigência held
                            ' in I_sCodTbFaixas and I_dDtVigTbFaixas. The result goes into
                            ' lValDest; a failure shows the lookup error and stops the whole run.
                            If Not .CR_fEnquadraValor(oRjTb.NValorNivel, oRjTb.NValorNivel, 0, I_dDtVigTbFaixas, I_sCodTbFaixas, lValDest) Then
                                iRet = oErr.CR_ExibeErros(.CR_CodErro, .CR_MsgErro, cr16TratarErro, .CR_OndeOcorreu, .CR_TipoErro)
                                GoTo Trata_Saida
                            End If
                        End With
                    End If

                    ' Rounds the value using the mode and interval chosen in the rounding dialog.
                    lValDest = C_fArredonda(lValDest, I_ModoArredonda, I_IntervArredondam)

                    ' Mode 0 writes the level under the origin class, level number and admissional
                    ' flag, so the destination mirrors the origin structure.
                    .InsereNivel(0, P_EmpTabSalar, sCodGrupo, txCodTabDest.Text, txeVigTabDest.FormattedText, oRjTb.NCodClasse, oRjTb.NNroNivel, lValDest, oRjTb.NAdmissional)
                    iRetChk = oProgresso.CR_SetProgresso("Nivel " & oRjTb.NNroNivel, iReajustado * fPercent)
                    iReajustado = iReajustado + 1
                    .NivelLeProximo()
                    VB6Methods.DoEvents6()
                Loop

                With oProgresso
                    .CR_iTituloProcesso = "Selecionando as Pessoas..."
                    .CR_iAtivaGlobal = True
                    iRetChk = .CR_SetProgresso("", 0)
                End With

                ' Removes earlier log rows for this identifier before the header is saved and new
                ' rows are written, so a rerun does not pile up duplicate rows.
                .ExcluiLog(HSIS.CodEmpresa, C_TabCodIdentReaj)

                ' Grava Log Reajuste
                With oLogHdr
                    .CodEmpresa = HSIS.CodEmpresa
                    .CodIdentReaj = C_TabCodIdentReaj
                    .Descricao = C_TabDescricao
                    .TipoReajuste = 2
                    ' BuscaChave decides whether the header already exists: Salva(2) is used when
                    ' it does and Salva(1) when it does not.
                    If .BuscaChave Then
                        .Salva(2)
                    Else
                        .Salva(1)
                    End If
                End With

                ' The people are selected through the levels of the current table, not the origin.
                .NCodTabela = txCodTabAtual.Text
                .NCodGrupo = sCodGrupo
                .NDataInicVigencia = txVigTabAtual.Text
                .NivelAbre()

                ' If the current table cannot be opened, a message is shown and the person phase
                ' is skipped. The levels already copied stay in the destination.
                If .Retorno <> 0 Then
                    oErr.CR_Msg(16, 16, "Tabela Atual")
                Else
                    .pCodEmpresa = HSIS.CodEmpresa
                    ' From here the company code switches to the cargo company, because the person
                    ' selection works on cargo data while the level lookups still pass
                    ' P_EmpTabSalar explicitly.
                    .CCodEmpresa = P_EmpCargo
                    .pCodGrupo = sCodGrupo
                    'verifica se foi informado para vincular os grupos de atividade com os subgrupos
                    If C_Opcoes.VincMultplGrupoCargo Then
                        .VincMultplGrupoCargo = 1
                    Else
                        .VincMultplGrupoCargo = 0
                    End If
                    .TabVincSind = P_tbsParGbl4
                    .CodSindicato = txCodSind.Text
                    ' Counts the people to process for the progress bar. An error or a zero count
                    ' shows message 141; a negative count ends silently.
                    iTotRegistros = .CalcNroPessoas() ' Calcula total de registros a processar (calcula percentual a cada registro processado)
                    If .Retorno <> 0 Then
                        oErr.CR_Msg(141, cr16TratarErro, "Cálculo do Dissídio")
                        GoTo Trata_Saida
                    End If
                    If iTotRegistros > 0 Then
                        fPercent = 100 / iTotRegistros
                    ElseIf iTotRegistros = 0 Then
                        oErr.CR_Msg(141, cr16TratarErro, "Cálculo do Dissídio")
                        GoTo Trata_Saida
                    Else
                        GoTo Trata_Saida
                    End If

                    ' Opens the person cursor. The loop below runs until PessoaLeProximo sets a
                    ' non-zero Retorno.
                    .BuscaPessoas()
                    iReajustado = 0
                    Do While .Retorno = 0
                        lValAtu = .PValorSalario
                        iNivelSal = .PNivelSalarial
                        iCodCargo = .pCodCargo
                        sCodClasse = .PCodClasse

                        ' Pega Horas Semanais
                        If chkDissProp.Value = VBLibrary.VBRUN.CheckBoxConstants.vbChecked Then
                            ' In proportional mode, each person's avos at the destination vigência
                            ' are used; a negative result ends the whole run.
                            iHoras = oModObj.CR_fGetAvosPessoa(.PCodPessoa, txeVigTabDest.FormattedText, 0)
                            If iHoras < 0 Then
                                GoTo Trata_Saida
                            End If
                        Else
                            ' 12 avos means no proration, since the value is later divided by 12
                            ' and multiplied by this number.
                            iHoras = 12
                        End If
                        ' Calcula Valor Orginal do Funcionario
                        lValOrig = .GetValor(P_EmpTabSalar, sCodGrupo, txCodTabOrig.Text, txVigTabOrig.Text, sCodClasse, iNivelSal)

                        If lValOrig > 0 Then
                            If optFormaReaj(0).Value Then
                                lValDest = lValOrig * CDbl(txPercent.Text)
                            Else 'percentual por faixa salarial
                                With oFAD
                                    If Not .CR_fEnquadraValor(lValOrig, lValOrig, 0, I_dDtVigTbFaixas, I_sCodTbFaixas, lValDest) Then
                                        iRet = oErr.CR_ExibeErros(.CR_CodErro, .CR_MsgErro, cr16TratarErro, .CR_OndeOcorreu, .CR_TipoErro)
                                        GoTo Trata_Saida
                                    End If
                                End With
                            End If

                            ' Proration by twelfths. For example, 1200 with 6 avos gives 1200 / 12
                            ' × 6 = 600, and with the default 12 the value is unchanged.
                            lValDest = lValDest / 12 * iHoras

                            lValDest = C_fArredonda(lValDest, I_ModoArredonda, I_IntervArredondam)

                            ' Only a value below the destination entry for the same class and
                            ' level creates a new level (mode 1, level 0), and the code
                            ' InsereNivel returns is logged. For example, a destination entry of
                            ' 1100 and a prorated 550 creates a new level; 1100 or more keeps
                            ' iNivelSal.
                            If lValDest < .GetValor(P_EmpTabSalar, sCodGrupo, txCodTabDest.Text, txeVigTabDest.FormattedText, sCodClasse, iNivelSal) Then
                                iCodClasse = .InsereNivel(1, P_EmpTabSalar, sCodGrupo, txCodTabDest.Text, txeVigTabDest.FormattedText, sCodClasse, 0, lValDest, 0)
                            Else
                                iCodClasse = iNivelSal
                            End If

                        Else
                            ' Pega Valor da Tabela Atual
                            lValOrig = .GetValor(P_EmpTabSalar, sCodGrupo, txCodTabAtual.Text, txVigTabAtual.Text, sCodClasse, iNivelSal)
                            lValDest = lValOrig
                            ' Without an origin value, the person's current-table value is carried
                            ' over unchanged as a new destination level.
                            iCodClasse = .InsereNivel(1, P_EmpTabSalar, sCodGrupo, txCodTabDest.Text, txeVigTabDest.FormattedText, sCodClasse, 0, lValOrig, 0)
                        End If
                        If lValAtu > 0 Then
                            ' Change against the person's current salary. For example, a current
                            ' salary of 1000 and a new value of 1080 give (80 × 100) / 1000 = 8. A
                            ' current salary of 0 or less logs 0 and avoids dividing by zero.
                            lPercent = ((lValDest - lValAtu) * 100) / lValAtu
                            ' Rounded to two decimals by formatting and converting back.
                            lPercent = CDbl(VB6Methods.Format6(lPercent, "#,##0.00", 0, 0))
                        Else
                            lPercent = 0
                        End If
                        .EscreveLog(HSIS.CodEmpresa, .PCodPessoa, sCodClasse, iNivelSal, lValOrig, iCodClasse, lValDest, lPercent, C_TabCodIdentReaj)
                        ' iReajustado starts at 0 here, so the first person reports 0 and the bar
                        ' stays one step behind the count.
                        iRetChk = oProgresso.CR_SetProgresso("Matrícula " & .pNroMatricula, fPercent * iReajustado)
                        .PessoaLeProximo()
                        iReajustado = iReajustado + 1
                        VB6Methods.DoEvents6()
                    Loop
                End If
            End If
        End With

' Shared exit for the normal end, the early GoTo exits and trapped errors; it closes the progress
' window before restoring the pointer.
Trata_Saida:
        oProgresso.CR_Termina()

        Me.MousePointer = VBRUN.MousePointerConstants.vbDefault

        Exit Sub

' Any runtime error is shown under "Dissídio" and then routed through Trata_Saida.
Trata_Erro:
        iRet = oErr.CR_ExibeErros(Err.Number, Err.Description, cr16TratarErro, "Dissídio", 0)
        Resume Trata_Saida

    End Sub
	
	''' <summary>
	''' Normal run. Like the dissídio, it copies every origin level into the destination with its
	''' adjusted value and replaces the log header. It then walks the people, recomputes each
	''' person's origin value, and logs the new value and class. It does not prorate or insert
	''' levels per person.
	''' </summary>
	Private Sub sReajNormal()
        On Error GoTo Trata_Erro

        Dim iRet As Short
        Dim iCodClasse As Short

        Dim iReajustado As Integer
        Dim iTotRegistros As Integer
        Dim lValDest As Double
        Dim sCodClasse As String
        Dim fPercent As Single
        Dim iNivelSal As Short

        Dim iCodCargo As String

        Dim lValAtu As Double

        Dim lPercent As Double
        Dim lNewValor As Double

        Dim iRetChk As Short

        Me.MousePointer = VBRUN.MousePointerConstants.vbHourglass

        With oProgresso
            ' The global progress bar stays off in the normal run.
            .CR_iAtivaGlobal = False
            .CR_iPermiteInterromper = False
            .CR_iTituloJanela = "Reajuste Tabela Salarial - Normal"
            .CR_iTituloProcesso = "Inicializando..."
            iRetChk = .CR_SetProgresso("", 0)
        End With
        VB6Methods.DoEvents6()

        With oRjTb
            .CCodEmpresa = P_EmpTabSalar
            .CCodGrupo = sCodGrupo
            .CCodTabDest = txCodTabDest.Text
            .CNomeTbDest = txNomeTabDest.Text
            .CDtVigDest = txeVigTabDest.FormattedText
            .CCodSindicato = txCodSind.Text
            ' The origin table's value base, read by fBuscaDadosTabela, is passed to the
            ' destination before Inicializa.
            .CBaseValor = iBaseValor
            .Inicializa()

            If .Retorno = 0 Then
                .NCodTabela = txCodTabOrig.Text
                .NCodGrupo = sCodGrupo
                .NDataInicVigencia = txVigTabOrig.Text
                iTotRegistros = .CalcNroNiveis()
                If iTotRegistros > 0 Then
                    fPercent = 100 / iTotRegistros
                    .NivelAbre()
                ElseIf iTotRegistros = 0 Then
                    oErr.CR_Msg(253, cr16TratarErro, "Tabela Origem")
                    GoTo Trata_Saida
                Else
                    GoTo Trata_Saida
                End If
                oProgresso.CR_iTituloProcesso = "Reajustando a Tabela..."
                iReajustado = 1
                ' Same level copy as the dissídio: multiply by the factor or use the band lookup,
                ' round, then write in mode 0 with the origin class, level and admissional flag.
                Do While .Retorno = 0
                    If optFormaReaj(0).Value Then 'percentual único
                        lValDest = .NValorNivel * CDbl(txPercent.Text)
                    Else 'percentual por faixa salarial
                        With oFAD
                            If Not .CR_fEnquadraValor(oRjTb.NValorNivel, oRjTb.NValorNivel, 0, I_dDtVigTbFaixas, I_sCodTbFaixas, lValDest) Then
                                iRet = oErr.CR_ExibeErros(.CR_CodErro, .CR_MsgErro, cr16TratarErro, .CR_OndeOcorreu, .CR_TipoErro)
                                GoTo Trata_Saida
                            End If
                        End With
                    End If
                    lValDest = C_fArredonda(lValDest, I_ModoArredonda, I_IntervArredondam)
                    .InsereNivel(0, P_EmpTabSalar, sCodGrupo, txCodTabDest.Text, txeVigTabDest.FormattedText, .NCodClasse, .NNroNivel, lValDest, .NAdmissional)
                    iRetChk = oProgresso.CR_SetProgresso("Nivel " & .NNroNivel, fPercent * iReajustado)
                    iReajustado = iReajustado + 1
                    .NivelLeProximo()
                    VB6Methods.DoEvents6()
                Loop

                With oProgresso
                    .CR_iTituloProcesso = "Selecionando as Pessoas..."
                    .CR_iAtivaGlobal = False
                    iRetChk = .CR_SetProgresso("", 0)
                End With

                ' Same log replacement order as the dissídio: old rows are removed, then the
                ' header is updated or inserted depending on BuscaChave.
                .ExcluiLog(HSIS.CodEmpresa, C_TabCodIdentReaj)

                ' Grava Log Reajuste
                With oLogHdr
                    .CodEmpresa = HSIS.CodEmpresa
                    .CodIdentReaj = C_TabCodIdentReaj
                    .Descricao = C_TabDescricao
                    .TipoReajuste = 2
                    If .BuscaChave Then
                        .Salva(2)
                    Else
                        .Salva(1)
                    End If
                End With

                .NCodTabela = txCodTabOrig.Text
                .NCodGrupo = sCodGrupo
                .NDataInicVigencia = txVigTabOrig.Text
                .NivelAbre()

                If .Retorno <> 0 Then
                    oErr.CR_Msg(16, 16, "Tabela Atual")
                Else
                    .pCodEmpresa = HSIS.CodEmpresa
                    .CCodEmpresa = P_EmpCargo
                    .pCodGrupo = sCodGrupo
                    'verifica se foi informado para vincular os grupos de atividade com os subgrupos
                    If C_Opcoes.VincMultplGrupoCargo Then
                        .VincMultplGrupoCargo = 1
                    Else
                        .VincMultplGrupoCargo = 0
                    End If
                    .TabVincSind = P_tbsParGbl4
                    .CodSindicato = txCodSind.Text
                    iTotRegistros = .CalcNroPessoas() ' Calcula total de registros a processar (calcula percentual a cada registro processado)
                    If .Retorno <> 0 Then
                        oErr.CR_Msg(141, cr16TratarErro, "Cálculo do Reajuste Normal")
                        GoTo Trata_Saida
                    End If
                    If iTotRegistros > 0 Then
                        fPercent = 100 / iTotRegistros
                    ElseIf iTotRegistros = 0 Then
                        oErr.CR_Msg(141, cr16TratarErro, "Cálculo do Reajuste Normal")
                        GoTo Trata_Saida
                    Else
                        GoTo Trata_Saida
                    End If

                    ' Person loop: the origin value for the person's class and level goes through
                    ' the same factor or band step and rounding as the level copy.
                    .BuscaPessoas()
                    iReajustado = 0
                    Do While .Retorno = 0
                        lValAtu = .PValorSalario
                        iNivelSal = .PNivelSalarial
                        iCodCargo = .pCodCargo
                        sCodClasse = .PCodClasse

                        ' Pega Valor Original
                        lValDest = .GetValor(P_EmpTabSalar, sCodGrupo, txCodTabOrig.Text, txVigTabOrig.Text, sCodClasse, iNivelSal)
                        ' Efetiva Tabela Destino
                        If lValDest > 0 Then
                            ' The origin value is logged as the old value and lNewValor as the new
                            ' one.
                            If optFormaReaj(0).Value Then
                                lNewValor = lValDest * CDbl(txPercent.Text)
                            Else 'percentual por faixa salarial
                                With oFAD
                                    If Not .CR_fEnquadraValor(lValDest, lValDest, 0, I_dDtVigTbFaixas, I_sCodTbFaixas, lNewValor) Then
                                        iRet = oErr.CR_ExibeErros(.CR_CodErro, .CR_MsgErro, cr16TratarErro, .CR_OndeOcorreu, .CR_TipoErro)
                                        GoTo Trata_Saida
                                    End If
                                End With
                            End If

                            lNewValor = C_fArredonda(lNewValor, I_ModoArredonda, I_IntervArredondam)

                            ' The recomputed value is checked against the destination entry that
                            ' the level copy wrote for the same class and level. A match (for
                            ' example 1000 × 1.05 = 1050 on both sides) logs iNivelSal; a mismatch
                            ' logs class 0 and value 0.
                            If lNewValor <> .GetValor(P_EmpTabSalar, sCodGrupo, txCodTabDest.Text, txeVigTabDest.FormattedText, sCodClasse, iNivelSal) Then
                                iCodClasse = 0
                                lNewValor = 0
                            Else
                                iCodClasse = iNivelSal
                            End If
                        Else
                            ' A person without an origin value is logged with class 0 and new
                            ' value 0.
                            iCodClasse = 0
                            lNewValor = 0
                        End If

                        If lValAtu > 0 Then
                            ' With lNewValor 0, a positive current salary logs −100, since (0 −
                            ' salary) × 100 / salary = −100.
                            lPercent = ((lNewValor - lValAtu) * 100) / lValAtu
                            lPercent = CDbl(VB6Methods.Format6(lPercent, "#,##0.00", 0, 0))
                        Else
                            lPercent = 0
                        End If
                        ' One log row per person, tagged with the reajuste identifier saved in
                        ' C_TabCodIdentReaj.
                        .EscreveLog(HSIS.CodEmpresa, .PCodPessoa, sCodClasse, iNivelSal, lValDest, iCodClasse, lNewValor, lPercent, C_TabCodIdentReaj)
                        iRetChk = oProgresso.CR_SetProgresso("Matrícula " & .pNroMatricula, fPercent * iReajustado)
                        .PessoaLeProximo()
                        iReajustado = iReajustado + 1
                        VB6Methods.DoEvents6()
                    Loop
                End If
            End If
        End With

' Shared exit for every path; it always closes the progress window and restores the pointer.
Trata_Saida:
        oProgresso.CR_Termina()
        Me.MousePointer = VBRUN.MousePointerConstants.vbDefault
        Exit Sub

Trata_Erro:
        iRet = oErr.CR_ExibeErros(Err.Number, Err.Description, cr16TratarErro, "Reajuste Normal", 0)
        Resume Trata_Saida

    End Sub

    ''' <summary>
    ''' Receives the picklist choice. Status False means nothing was chosen, and only the pointer is
    ''' restored. Indice is the button index set in cmdPlist_Click, and the Retorno fields follow
    ''' the column order configured there for that index.
    ''' </summary>
    Private Sub PL1_Change(ByVal Indice As Short, ByVal Status As Boolean) Handles PL1.Change
        If Status Then
            Select Case Indice
                Case 0 ' Sindicato
                    txCodSind.Text = PL1.Retorno1
                    lblSindicato.Caption = PL1.Retorno2
                Case 1 ' Tabela Salarial Origem
                    ' For the origin list, Retorno1 is the group, 2 the code, 3 the name and 4 the
                    ' vigência, matching Campo1..Campo4 of case 1.
                    sCodGrupo = PL1.Retorno1
                    txCodTabOrig.Text = PL1.Retorno2
                    txNomeTabOrig.Text = PL1.Retorno3
                    txVigTabOrig.Text = VB6Methods.Format6(PL1.Retorno4, "dd/mm/yyyy", 0, 0)
                    lblGrupoOrigem.Caption = sCodGrupo & "-" & oModObj.CR_fGetNomeGrupoAtividade(sCodGrupo)
                    ' The header read fails only on a runtime error. When it fails, all origin
                    ' fields and the group are cleared, so the destination and current lookups
                    ' cannot use a half-set origin.
                    If Not fBuscaDadosTabela() Then
                        sCodGrupo = ""
                        txCodTabOrig.Text = ""
                        txNomeTabOrig.Text = ""
                        txVigTabOrig.Text = ""
                        lblGrupoOrigem.Caption = ""
                        lblAtiva.Visible = False
                        Exit Select
                    End If
                    ' A value base of 0 shows "Mensal"; any other value shows "Hora".
                    If iBaseValor = 0 Then
                        lblBase.Caption = "Mensal"
                    Else
                        lblBase.Caption = "Hora"
                    End If
                    If iAtiva = 1 Then
                        lblAtiva.Visible = True
                    Else
                        lblAtiva.Visible = False
                    End If
                Case 2 'Tabela Destino
                    txCodTabDest.Text = PL1.Retorno1
                    ' For destination and current lists, Retorno1 is the code, 2 the name and 3
                    ' the vigência, matching Campo1..Campo3 of cases 2 and 3.
                    txeVigTabDest.Text = PL1.Retorno3
                    txNomeTabDest.Text = PL1.Retorno2
                Case 3 ' Tabela Atual
                    ' The current table may not be the same code and vigência as the chosen
                    ' destination; in that case the fields are left as they were.
                    If txCodTabDest.Text = PL1.Retorno1 And txeVigTabDest.FormattedText = PL1.Retorno3 Then
                        oErr.CR_Msg(180, cr16TratarErro, "Crítica")
                        Exit Select
                    Else
                        txCodTabAtual.Text = PL1.Retorno1
                        txVigTabAtual.Text = VB6Methods.Format6(PL1.Retorno3, "dd/mm/yyyy", 0, 0)
                        txNomeTabAtual.Text = PL1.Retorno2
                    End If
                ' Fills the reajuste identifier and description from the log header list.
                Case 4
                    txCdIdent.Text = PL1.Retorno1
                    txDescr.Text = PL1.Retorno2
            End Select
        End If
        Me.MousePointer = VBRUN.MousePointerConstants.vbDefault
    End Sub
	
    ''' <summary>
    ''' Errors raised by the picklist are shown with its own type code.
    ''' </summary>
    Private Sub PL1_TrapError(ByVal Tipo As Short, CodErro As Integer, Descricao As String, ByVal OndeOcorreu As String) Handles PL1.TrapError
        ' Monitora Erros
        oErr.CR_ExibeErros(CodErro, Descricao, cr16TratarErro, "Picklist", Tipo)
Trata_Saida:
        ' Restores the pointer that cmdPlist_Click set to the hourglass.
        Me.MousePointer = VBRUN.MousePointerConstants.vbDefault
    End Sub
	
    ''' <summary>
    ''' Any change to the union code clears all table selections, because the table lists depend on
    ''' the union when parameter 4 is 1.
    ''' </summary>
    Private Sub txCodSind_Change() Handles txCodSind.Change
		txCodTabOrig.Text = ""
		txVigTabOrig.Text = ""
		txNomeTabOrig.Text = ""
		txCodTabDest.Text = ""
		txeVigTabDest.Text = ""
		txNomeTabDest.Text = ""
		txCodTabAtual.Text = ""
		txVigTabAtual.Text = ""
		txNomeTabAtual.Text = ""
	End Sub
	
	''' <summary>
	''' Filters keys typed into the factor field.
	''' </summary>
	Private Sub txPercent_KeyPress(ByRef KeyAscii As Short) Handles txPercent.KeyPress
		'impede o enter
		If KeyAscii = 13 Then
			' Enter (ASCII 13) is swallowed.
			KeyAscii = 0
		End If
		' A period (46) is turned into a comma (44), so either key enters the decimal separator
		' used in the field.
		If KeyAscii = 46 Then
			KeyAscii = 44
		End If
    End Sub
End Class
