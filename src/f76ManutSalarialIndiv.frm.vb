' Maintains an employee's individual salary data, including cargo, salary tables, gratifications,
' lotação and sindicato, once a person has been picked through the CRMATR1 selector. Form_Load
' points every data object and the PL1 picklist at the login's connection and database class, then
' starts the selector. The tabs stay disabled until CRMATR1_Resposta reports a person.
' cmdPlist_Click sets up the shared picklist PL1 for one button index, and PL1_Change writes the
' chosen row back to that index's fields. SSTab1_Click sets liOperacao and the toolbar for each
' tab. lfLoading is set while the form resets the tab, so SSTab1_Click does nothing during that
' time.
Option Strict Off
Option Explicit On
Imports VBLibrary
Partial Friend Class f76ManutSalarialIndiv
	Inherits VBLibrary.VB6Form
	
	''' <summary>
	''' Sets up the single shared picklist PL1 for the button Index and opens it with Ativa. The
	''' choice comes back in PL1_Change under the same Indice. The hourglass set here is put back
	''' only in PL1_Change or PL1_TrapError.
	''' </summary>
	Private Sub cmdPlist_Click(ByRef Index As Short)
		
		Dim sSql As String = ""
		Me.MousePointer = VBRUN.MousePointerConstants.vbHourglass
		
		With PL1
			.Indice = Index
			.Tipo = CRPLst80.crEnumTipoPickList.crPLSel1
			Select Case Index
				Case 0 'Cargo
                    ' Picking a new cargo clears the whole screen and the level, because those
                    ' values are loaded from the chosen cargo.
                    sLimpaTela()
                    iNroNivel = 0
                    lblNivel.Caption = ""
				
                    C_CES.P_crgCodGrupoCd = sCodGrupoCb
                    .Titulo = "Cargos"
                    .Campo1 = "C.CodCargo"
                    .Campo2 = "C.Denominacao"

				
                    ' Without multiple group linking, or with no group chosen, the list holds
                    ' every enabled cargo of the company. Otherwise CES_CLASSE_CARGO is joined to
                    ' keep only cargos of the selected group. Single quotes are doubled so a value
                    ' cannot end the SQL literal.
                    If Not C_CES.C_Opcoes.VincMultplGrupoCargo Or C_CES.P_crgCodGrupoCd = "" Then
                        .Sql = "CES_CARGO C WHERE C.CodEmpresa='" & Replace(CR77Lib.P_EmpCargo, "'", "''") & "' AND" & " C.Habilitado=0"
                    Else
                        sSql = "CES_CARGO C, CES_CLASSE_CARGO CC WHERE C.CodEmpresa='" & Replace(CR77Lib.P_EmpCargo, "'", "''") & "' AND" & " C.Habilitado=0"
                        sSql = sSql & " AND C.CodEmpresa=CC.CodEmpresa AND C.CodCargo=CC.CodCargo AND CC.CodGrupo = '" & Replace(C_CES.P_crgCodGrupoCd, "'", "''") & "'"
                        .Sql = sSql
                    End If

                    ' When cargo codes are numeric, each BDClasse value picks its own conversion
                    ' so codes sort by number. For example, '10' then comes after '9' instead of
                    ' after '1'. Any class not listed falls back to TO_NUMBER.
                    If CR77Lib.oModObj.CR_f76CodCargoNumerico Then
                        If CR77LibLogin.HSIS.BDClasse = 0 Then
                            .SqlOrdCod = "ORDER BY Val(C.Codcargo) ASC"
                        ElseIf CR77LibLogin.HSIS.BDClasse = 1 Then
                            .SqlOrdCod = "ORDER BY TO_NUMBER(C.Codcargo) ASC"
                        ElseIf CR77LibLogin.HSIS.BDClasse = 2 Or CR77LibLogin.HSIS.BDClasse = 3 Or CR77LibLogin.HSIS.BDClasse = 4 Then
                            .SqlOrdCod = "ORDER BY Cast(C.Codcargo as int) ASC"
                        Else
                            .SqlOrdCod = "ORDER BY TO_NUMBER(C.Codcargo) ASC"
                        End If
                    Else
                        .SqlOrdCod = "ORDER BY C.Codcargo ASC"
                    End If
                    .SqlOrdAlfa = "ORDER BY C.Denominacao ASC"
				' Column 3 holds the vigência date, which PL1_Change copies into txDtVig with the
				' table code.
				Case 1 'Tabela de Gratificação
                    .Titulo = "Tabelas de Gratificações"
                    .Campo1 = "DISTINCT gtfCodTabela"
                    .Campo2 = "gtfDenominacao"
                    .Campo3 = "gtfDataVigencia"
                    .TituloCol3 = "Vigência"
                    sSql = "GRATIFICACAO"
                    sSql = sSql & " WHERE gtfCodEmpresa='" & Replace(CR77Lib.P_EmpTabSalar, "'", "''") & "'"
                    .Sql = sSql
                    .SqlOrdCod = "ORDER BY gtfCodTabela ASC"
				' Filters on the table code and vigência date set by picklist 1. The date is
				' formatted for the current database class. PL1_Change enables this button only
				' after a table has been chosen.
				Case 2 'Programação Grat idividual - Valor
                    .Titulo = "Valores de Gratificações"
                    .Campo1 = "gvlCodGratificacao"
                    .Campo2 = "gvlDenominacao"
                    .Campo3 = "gvlValorGratificacao"
                    .TituloCol3 = "Valor"
                    sSql = "GRATIF_VALOR"
                    sSql = sSql & " WHERE gvlCodEmpresa='" & Replace(CR77Lib.P_EmpTabSalar, "'", "''") & "'"
                    sSql = sSql & " AND gvlCodTabela='" & Replace(txCodTab.Text, "'", "''") & "'"
                    sSql = sSql & " AND gvlDataVigencia=" & CR77Lib.oLib.CR_FormatData(txDtVig.Text, CR77LibLogin.HSIS.BDClasse)
                    .Sql = sSql
				' Lists only rubricas of type P or A that are enabled, meaning a flag of 0 or
				' null.
				Case 3 'Programação Grat idividual - Rubrica
                    .Titulo = "Rubricas"
                    .Campo1 = "rubCodigoRubrica"
                    .Campo2 = "rubDenominacao"
                    sSql = "RUBRICA WHERE rubCodEmpresa='" & Replace(CR77Lib.P_EmpRubrica, "'", "''") & "'"
                    sSql = sSql & " AND (rubTipo='P' OR rubTipo='A')"
                    sSql = sSql & " AND (rubHabilitada=0 OR rubHabilitada is null)"
                    .Sql = sSql
                    .SqlOrdCod = "ORDER BY rubCodigoRubrica ASC"
                    .SqlOrdAlfa = "ORDER BY rubDenominacao ASC"
				Case 11 'Lotações
                    .Titulo = "Lotação"
                    .Campo1 = "lotCodLotacao"
                    .Campo2 = "lotDenominacao"
                    .Sql = "LOTACAO WHERE lotCodEmpresa='" & Replace(CR77Lib.P_EmpLotac, "'", "''") & "' AND lotHabilitado=0"
                    .SqlOrdCod = "ORDER BY lotCodLotacao ASC"
                    .SqlOrdAlfa = "ORDER BY lotDenominacao ASC"
                Case 15 'Sindicato
                    .Titulo = "Sindicatos"
                    .Campo1 = "sinCodSindicato"
                    .Campo2 = "sinNomeSindicato"
                    .Sql = "SINDICATO WHERE (sinHabilitado Is Null or sinHabilitado = 0)"
                    .SqlOrdCod = "ORDER BY  sinCodSindicato ASC"
                    .SqlOrdAlfa = "ORDER BY sinNomeSindicato ASC"

                ' Index 4 sets no query.
                Case 4  'Tabela Salarial
			End Select
			.Ativa()
		End With
		
	End Sub
	
	''' <summary>
	''' Passes picklist errors from the person selector to the shared error display with style 16.
	''' The returned answer is not used.
	''' </summary>
	Private Sub CRMATR1_Erro(ByVal CodErro As Integer, ByVal Descricao As String, ByVal Onde As String, ByVal Tipo As Short) Handles CRMATR1.Erro
		Dim i As Short
		i = CR77Lib.oErr.CR_ExibeErros(CodErro, Descricao, 16, Onde, Tipo)
	End Sub
	
	''' <summary>
	''' On success the person's code, matrícula, name and filial are copied into form state. An
	''' UltimaSituacao of "3" only warns that the person is desligado and does not block editing.
	''' The screen is cleared before sMostraTela so no fields are left from the previous person.
	''' </summary>
	Private Sub CRMATR1_Resposta(ByVal Status As Boolean) Handles CRMATR1.Resposta
		If Status Then
            lCodPessoa = CRMATR1.CR_oCodPessoa
            lMatricula = CRMATR1.CR_oMatricula
            sNomePessoa = CRMATR1.CR_oNomePessoa
            iNroFilial = CRMATR1.CR_oNroFilial
            If Trim(CRMATR1.CR_oUltimaSituacao) = "3" Then
                VB6Methods.MsgBox6("O Colaborador selecionado está desligado. Certifique-se se houver alteração!", MsgBoxStyle.Critical, "Crítica")
            End If
			SSTab1.Enabled = True
			SSTab1.Tab = 0
			
			sLimpaTela()
			
			sMostraTela()
		Else
			
			' On failure or cancel, lfLoading stops SSTab1_Click from reacting while the tab is
			' reset. Person codes go to -1 as a "no person" marker, and the selector is started
			' again for a new pick.
			lfLoading = True
			SSTab1.Tab = 0
			SSTab1.Enabled = False
			lCodPessoa = -1
			lMatricula = -1
			
			sLimpaTela()
			
			sNomePessoa = ""
			
			txValor.Text = ""
			ReDim vFaixa(0)
			iNroNiveisRef = 0
			
			CRTBAR1.CR_SetBarra("000220")
			
			CRLibMatric.MATRIC.Candidato = 0
			CRLibMatric.CR_fStartMATRIC(CRMATR1)
			
			
			lfLoading = False
		End If
	End Sub
	
	''' <summary>
	''' Nothing else is set up unless oHistSal initializes, and the form unloads if that fails or
	''' the person selector cannot start. The order matters: connections are set first, then
	''' options, then the selector.
	''' </summary>
	Private Sub Form_Load() Handles MyBase.Load
		CR77Lib.setaHelpContextID(Me)

        Dim temp As String = ""

		Me.Icon = CR77LibView.FMDI.Icon
		
		
		Me.Top = 45
		Me.Left = 45
		Me.Width = 6345
		
		frEdicaoGrat.Top = 3195
		
		CRTBAR1.CR_SetBarra("000220")

        ' When reajuste approval is on (option 1), the destination frame is hidden and the
        ' salary-table frame moves up into its place.
        If C_CES.C_Opcoes.AprovReajuste = 1 Then
            frDestino.Visible = False
            frTabSal.Top = 3000
        Else
            frDestino.Visible = True
            frTabSal.Top = 2380
        End If

        If Not C_CES.C_Opcoes.DataAltOriginal Then
            txeDataAltOriginal.Visible = False
            lblDataAltOriginal.Visible = False
        End If

		
		' Tab 4 is shown only for this one CustomID and is hidden for all others.
		If CR77LibLogin.HSIS.CustomID = "CST0021" Then
			SSTab1.TabVisible(4) = True
		Else
			SSTab1.TabVisible(4) = False
		End If
		
		oPesPFU.BD = CR77LibLogin.HSIS.BDConexao
        oPesPFU.TipoBanco = CR77LibLogin.HSIS.BDClasse
		oHstLot.BD = CR77LibLogin.HSIS.BDConexao
        oHstLot.TipoBanco = CR77LibLogin.HSIS.BDClasse
		oPesPFF.BD = CR77LibLogin.HSIS.BDConexao
        oPesPFF.TipoBanco = CR77LibLogin.HSIS.BDClasse

		With oHistSal
            .CR_iBDClasse = CR77LibLogin.HSIS.BDClasse
            .CR_iBDConexao = CR77LibLogin.HSIS.BDConexao
			If .CR_Inicializa Then
				oSalPes.BD = CR77LibLogin.HSIS.BDConexao
				oSalPes.TipoBanco = CR77LibLogin.HSIS.BDClasse
				
				oCargoClasse.BD = CR77LibLogin.HSIS.BDConexao
				oCargoClasse.TipoBanco = CR77LibLogin.HSIS.BDClasse
				
				oTabSal.BD = CR77LibLogin.HSIS.BDConexao
				oTabSal.TipoBanco = CR77LibLogin.HSIS.BDClasse
				
				oTabRef.BD = CR77LibLogin.HSIS.BDConexao
				oTabRef.TipoBanco = CR77LibLogin.HSIS.BDClasse
				
				oGratIndiv.BD = CR77LibLogin.HSIS.BDConexao
				oGratIndiv.TipoBanco = CR77LibLogin.HSIS.BDClasse
				
                oProgSal.BDConexao = CR77LibLogin.HSIS.BDConexao
                oProgSal.BDClasse = CR77LibLogin.HSIS.BDClasse

                oLogApr.BDConexao = CR77LibLogin.HSIS.BDConexao
                oLogApr.BDClasse = CR77LibLogin.HSIS.BDClasse
				oLogApr.IdDataAltOriginal = C_CES.C_Opcoes.DataAltOriginal
				
                oEmlCtrAvs.BDConexao = CR77LibLogin.HSIS.BDConexao
                oEmlCtrAvs.BDClasse = CR77LibLogin.HSIS.BDClasse

                PL1.DBClasse = CR77LibLogin.HSIS.BDClasse
                PL1.DBConexao = CR77LibLogin.HSIS.BDConexao

				lfErro = False
				
				lblCargo.Caption = ""
				lblClasse.Caption = ""
				lblGrupo.Caption = ""
				
				lblTabSalVig.Caption = ""
				lblTabRefVig.Caption = ""
				lblTabSalNome.Caption = ""
				lblNivel.Caption = ""
                CType(lblTipoStep, System.Windows.Forms.Label).Text = ""
				bStepVariavel = False
                ' Module option (3, 10) turns on variable step only when its trimmed value is
                ' exactly "1".
                CR77Lib.oFAD.CR_fGetOpcaoModulo(3, 10, temp)
                If Trim(temp) = "1" Then
					bStepVariavel = True
				End If
				
				ReDim vFaixa(0)
				
				' Global parameter 4 is stored in CRObsoletas. When it equals 1, the frame caption
				' notes that the salary table is linked to a sindicato.
				CRObsoletas.P_tbsParGbl4 = Val(CR77Lib.oModObj.CR_fGetParamGlobal(4))
				
				If CRObsoletas.P_tbsParGbl4 = 1 Then
					
					frTabSal.Caption = frTabSal.Caption & "  (Tabela Salarial Vinculada a Sindicato)"
					
				End If
				
                ' Reads option 0 of module 2 to decide whether benefits are tied to the cargo: an
                ' empty value or "0" means no. The module number is then set back to the login's
                ' module, so later option reads use the right module. lfBenefPorCargo is checked
                ' in PL1_Change case 0.
                With C_CES.oOpcMgr
                    .CR_NroModulo = 2
                    CR77Lib.I_sArgRet = .CR_GetValorOpcao(0)
                    If CR77Lib.I_sArgRet = "" Or CR77Lib.I_sArgRet = "0" Then
                        lfBenefPorCargo = False
                    Else
                        lfBenefPorCargo = True
                    End If
                    .CR_NroModulo = CR77LibLogin.HSIS.NroModulo
                    CR77Lib.I_sArgRet = .CR_GetValorOpcao(0)
                End With
				' Tabs stay disabled until CRMATR1_Resposta reports a selected person.
				SSTab1.Enabled = False
				
				CRLibMatric.MATRIC.Cadastro = CRSelMat80.crEnumTipoCadastro.crMatriculaPessoa
				CRLibMatric.MATRIC.Pessoa = CRSelMat80.crEnumTipoPessoa.crFuncionario
				CRLibMatric.MATRIC.Situacao = CRSelMat80.crEnumUltimaSituacao.crTodas
				CRLibMatric.MATRIC.PermiteSelecao = True
				
				If CRLibMatric.CR_fStartMATRIC(CRMATR1) Then
					
					With grCot
						.Cols = 5
                        ' Fills the visible height with rows of about 285 twips each. For example,
                        ' a Height of 2850 gives 10 rows, including the header row.
                        .Rows = CInt(.Height / 285)
                        .FixedAlignment(0) = MSFlexGridLib.AlignmentSettings.flexAlignCenterCenter
                        .FixedAlignment(1) = MSFlexGridLib.AlignmentSettings.flexAlignCenterCenter
                        .FixedAlignment(2) = MSFlexGridLib.AlignmentSettings.flexAlignCenterCenter
                        .FixedAlignment(3) = MSFlexGridLib.AlignmentSettings.flexAlignCenterCenter
                        .FixedAlignment(4) = MSFlexGridLib.AlignmentSettings.flexAlignCenterCenter
                        .ColWidth(0) = 960
                        .ColWidth(1) = 1500
                        .ColWidth(2) = 960
                        .ColWidth(3) = 1250
                        .ColWidth(4) = 700
                        .Row = 0
						.Col = 0
						.Text = "Gratif."
						.Col = 1
						.Text = "Valor"
						.Col = 2
						.Text = "tabela"
						.Col = 3
						.Text = "Vigencia"
						.Col = 4
						.Text = "Rubr."
				End With
				
                ' Option (9, 14) sets EmlLimSal. A missing or non-numeric value becomes 0, so CDbl
                ' does not fail.
                CR77Lib.oFAD.CR_fGetOpcaoModulo(9, 14, temp)
				
                If Not VB6Methods.IsNumeric6(Trim(temp)) Then
                    temp = 0
                End If
                EmlLimSal = CDbl(temp)

                setaCB = True
				
				' The placeholder entry is added first, so the groups loaded by sCarregaGrupos
				' follow it. setaCB is True only while the combo is being filled.
				cbGrupos.AddItem("<Selecione um Grupo de Atividades>", -1)
                sCarregaGrupos()
				
				setaCB = False
				Exit Sub
				
			Else
				VB6Methods.Unload6(Me)
			End If
		Else
			VB6Methods.Unload6(Me)
		End If
		End With
	End Sub
	
	''' <summary>
	''' Clears the cargo, table, level and detail fields. It does not touch the selected person's
	''' codes or the gratification grid grCot.
	''' </summary>
	Private Sub sLimpaTela()
		
        txCargo.Text = ""
        lblGrupo.Caption = ""
        lblClasse.Caption = ""
        lblNivel.Caption = ""
        lblTabSal.Caption = ""
        lblTabSalNome.Caption = ""
		lblTabSalVig.Caption = ""
		
        lblCargo.Caption = ""
		
		txeDataAltOriginal.Text = ""
		
        txValor.Enabled = False

        cbNiveis.ListIndex = -1
        cbNiveis.Enabled = False

		
        lblCodTabRef.Caption = ""
        lblDenomTbRef.Caption = ""
        lblTabRefVig.Caption = ""
		
		txCodLotacao.Text = ""
        txCodSind.Text = ""
        txLogPess.Text = ""
		txAvalDesemp.Text = ""

        CType(lblTipoStep, System.Windows.Forms.Label).Text = ""
		
		'------- Distribuição -------
        With grDistr
            ' Setting Rows to 0 first drops every old row. The grid is then refilled with blank
            ' rows of about 230 twips to cover its visible height.
            .Rows = 0
            .Rows = CInt(.Height / 230)
        End With
	End Sub
	
	''' <summary>
	''' Clears only the gratification edit fields, leaving the rest of the screen unchanged.
	''' </summary>
	Private Sub sLimpaTelaGrat()
		txCodTab.Text = ""
		txDtVig.Text = ""
		txCodGratif.Text = ""
        txDenom.Text = ""
		txValorGratif.Text = ""
		txCodRub.Text = ""
	End Sub
	
	''' <summary>
	''' Lists the person's gratifications in grCot. oGratIndiv is read as a cursor: MontaSet opens
	''' it, LeProximo moves to the next record, and a non-zero Retorno ends the loop. Any error is
	''' shown, and the cursor is reset through Sai.
	''' </summary>
	Private Sub sMontaGrid()
		
		Dim iCont As Short
		
		On Error GoTo Erro
		Me.MousePointer = VBRUN.MousePointerConstants.vbHourglass
		

        With grCot
            ' Rows = 1 keeps only the header row and throws away the previous person's rows. Blank
            ' rows are then re-added to fill the visible height.
            .Rows = 1
            .Rows = CInt(.Height / 235)
        End With

        With oGratIndiv
            .CodPessoa = lCodPessoa
            .CodEmpresa = CR77Lib.P_EmpTabSalar
            .TotalSet = True

            .MontaSet()

            iCont = 1
            Do Until .Retorno <> 0
                grCot.Row = iCont
                grCot.Col = 0
                grCot.ColAlignment(0) = MSFlexGridLib.AlignmentSettings.flexAlignCenterCenter
                grCot.Text = .CodGratificacao
                grCot.Col = 1
                grCot.ColAlignment(1) = MSFlexGridLib.AlignmentSettings.flexAlignLeftCenter
                grCot.Text = VB6Methods.Format6(.Valor, "#,##0.00", 0, 0)
                grCot.Col = 2
                grCot.ColAlignment(2) = MSFlexGridLib.AlignmentSettings.flexAlignCenterCenter
                grCot.Text = .CodTabela
                grCot.Col = 3
                grCot.ColAlignment(3) = MSFlexGridLib.AlignmentSettings.flexAlignCenterCenter
                grCot.Text = VB6Methods.Format6(.DataVigencia, "dd/mm/yyyy", 0, 0)
                grCot.Col = 4
                grCot.ColAlignment(4) = MSFlexGridLib.AlignmentSettings.flexAlignCenterCenter
                grCot.Text = CStr(.CodRubrica)
                iCont = iCont + 1
                ' Adds a row once the grid is full. For example, with 5 rows (0 to 4), writing row
                ' 4 makes iCont 5, which is greater than 4, so Rows becomes 6 for the next record.
                If iCont > grCot.Rows - 1 Then
                    grCot.Rows = iCont + 1
                End If
                .LeProximo()
            Loop

        End With
Sai: 
		Me.MousePointer = VBRUN.MousePointerConstants.vbDefault
		Exit Sub
		
' The error is shown, then execution resumes at Sai so the mouse pointer always returns to normal.
Erro: 
		iCont = CR77Lib.oErr.CR_ExibeErros(Err.Number, Err.Description, 16, "Exibição da Tela", 0)
		Resume Sai
		
	End Sub
	
	''' <summary>
	''' An active Save button means there are unsaved changes. Answering Yes cancels the unload and
	''' runs Save. Any other answer lets the form close without saving.
	''' </summary>
	Private Sub Form_QueryUnload(ByRef Cancel As Short, ByRef UnloadMode As Short) Handles Me.QueryUnload
        On Error Resume Next
        If CRTBAR1.CR_BotaoAtivo(CRToolBar80.crEnumTBBotoes.crTBSalvar) Then
            If CR77Lib.oErr.CR_ExibeErros(1, "", 36, "Confirmação", 1) = MsgBoxResult.Yes Then
                Cancel = True
                CRTBAR1.CR_ClicaBotao(CRToolBar80.crEnumTBBotoes.crTBSalvar)
            End If
        End If

	End Sub
	
	Private Sub Form_Unload(ByRef Cancel As Short) Handles Me.Unload
        On Error Resume Next
		oHistSal = Nothing
	End Sub
	
	''' <summary>
	''' Clicking a row with no gratification code fires Zapear. Otherwise the whole row, columns 0
	''' through 4, is highlighted.
	''' </summary>
	Private Sub grCot_Click() Handles grCot.Click
        With grCot
            .Col = 0
            If .Text = "" Then
                CRTBAR1.CR_ClicaBotao(CRToolBar80.crEnumTBBotoes.crTBZapear)
            Else
                .HighLight = MSFlexGridLib.HighLightSettings.flexHighlightAlways
                .ColSel = 4
            End If
        End With
    End Sub
	
	''' <summary>
	''' Each .Text read after setting .Col returns that column's cell in the current row.
	''' Gratification, table and vigência are the key fields copied into the edit boxes before
	''' Alterar is clicked.
	''' </summary>
	Private Sub grCot_DblClick() Handles grCot.DblClick
        With grCot
            .Col = 0

            If .Text = "" Then
                CRTBAR1.CR_ClicaBotao(CRToolBar80.crEnumTBBotoes.crTBZapear)
            Else
                txCodGratif.Text = .Text
                .Col = 2
                txCodTab.Text = .Text
                .Col = 3
                txDtVig.Text = .Text
                .Col = 0
                .ColSel = 4
                .HighLight = MSFlexGridLib.HighLightSettings.flexHighlightAlways
                CRTBAR1.CR_ClicaBotao(CRToolBar80.crEnumTBBotoes.crTBAlterar)
            End If

        End With
    End Sub
	
	''' <summary>
	''' Option 0 builds the ranges (faixas) and clears the RTG index label. Any other option builds
	''' the RTG view instead.
	''' </summary>
	Private Sub optTipo_Click(ByRef Index As Short)
		If optTipo(0).Value Then
			
			sMontaFaixas()
			
			Me.lblIndiceRTG.Caption = ""
			
		Else
			
			sMontaRTG()
			
		End If
		
	End Sub
	
    ''' <summary>
    ''' A false Status means nothing was chosen, so no field changes. The mouse pointer is restored
    ''' on every path, including the early exit in case 0.
    ''' </summary>
    Private Sub PL1_Change(ByVal Indice As Short, ByVal Status As Boolean) Handles PL1.Change
        If Status Then

            Select Case Indice

                Case 0 'Cargos

                    ' When benefits are tied to cargo and the benefit check for this cargo and
                    ' person fails, message 571 is shown. The cargo fields are then left as they
                    ' were.
                    If Not CR77Lib.oModObj.CR_f76GetBenefGeralVincCargo(CR77Lib.P_EmpBenef, CR77Lib.P_EmpCargo, Val(PL1.Retorno1), (lCodPessoa)) And lfBenefPorCargo Then
                        CR77Lib.oErr.CR_Msg(571, 16, "Crítica")
                        Me.MousePointer = VBRUN.MousePointerConstants.vbDefault
                        Exit Sub
                    End If

                    txCargo.Text = PL1.Retorno1
                    C_CES.P_crgCodCargo = txCargo.Text
                    lblCargo.Caption = PL1.Retorno2
                    C_CES.P_crgDenominacao = lblCargo.Caption

                    sBuscaDadosCargo()

                Case 1 '  Gratificações (Tabela)
                    txCodTab.Text = PL1.Retorno1
                    txDtVig.Text = PL1.Retorno3
                    ' The gratification-value picklist needs the table code and date just filled
                    ' in, so it is enabled only at this point.
                    cmdPList(2).Enabled = True

                Case 2 '  Gratificações (Código)
                    txCodGratif.Text = PL1.Retorno1
                    txDenom.Text = PL1.Retorno2
                    txValorGratif.Text = VB6Methods.Format6(PL1.Retorno3, "#,##0.00", 0, 0)

                Case 3 '  Rubricas

                    txCodRub.Text = PL1.Retorno1
                    'Alteração de rubrica para manutencao de rubricas com valor variável. Se não estiver em dupla validação pergunta se ele tem certeza
                    If liModoEdicao = 0 Then
                        If CR77Lib.oErr.CR_ExibeErros(685, "", 36, "Confirmação", 1) = MsgBoxResult.Yes Then
                            With oHistSal
                                .CR_aCodPessoa = lCodPessoa
                                .CR_aHGCodTabela = txCodTab.Text
                                .CR_aHGCodGratificacao = txCodGratif.Text
                                .CR_aHGDataVigencia = txDtVig.Text
                                .CR_aHGCodRubrica = CShort(txCodRub.Text)
                                .CR_AlteraCodRubrica()
                            End With
                        End If
                    End If

                Case 11  '  Lotações

                    txCodLotacao.Text = PL1.Retorno1

                Case 15  '  Sindicatos

                    txCodSind.Text = PL1.Retorno1

            End Select

        End If

        Me.MousePointer = VBRUN.MousePointerConstants.vbDefault
    End Sub

	''' <summary>
	''' Shows picklist errors under the "Picklist" heading and restores the pointer, because
	''' PL1_Change will not run after an error.
	''' </summary>
	Private Sub PL1_TrapError(ByVal Tipo As Short, ByVal CodErro As Integer, ByVal Descricao As String, ByVal OndeOcorreu As String) Handles PL1.TrapError
		
		Dim i As Short
		i = CR77Lib.oErr.CR_ExibeErros(CodErro, Descricao, 16, "Picklist", Tipo)
		
		Me.MousePointer = VBRUN.MousePointerConstants.vbDefault
		
	End Sub
	
	''' <summary>
	''' Does nothing while lfLoading is set. Otherwise each tab sets liOperacao and its own toolbar
	''' layout. Tab 2 loads the gratification grid, tab 3 loads the programação, and tab 0 disables
	''' the cargo picklist for users without cadastro privilege.
	''' </summary>
	Private Sub SSTab1_Click(ByRef PreviousTab As Short) Handles SSTab1.Click
        If lfLoading Then Exit Sub

        If SSTab1.Tab = 2 Then

            liOperacao = 1
            CRTBAR1.CR_SetBarra("10222")
            sMontaGrid()

        ElseIf SSTab1.Tab = 3 Then

            liOperacao = 3
            If C_CES.C_Opcoes.AprovReajuste = 1 Then
                ' When approval is on, the toolbar layout depends on whether the user may approve
                ' individual changes and has a non-zero user level.
                If C_CES.I_fAprAltSalIndv And CR77LibLogin.HSIS.UsrNivel <> 0 Then
                    CRTBAR1.CR_SetBarra("20202")
                Else
                    CRTBAR1.CR_SetBarra("10202")
                End If
            Else
                CRTBAR1.CR_SetBarra("10202")
            End If
            sBuscaProgramacao()

        ElseIf SSTab1.Tab = 0 Then

            liOperacao = 0
            CRTBAR1.CR_SetBarra("000220")
            If Not CR77Lib.CR_f76ChecaUsrPriv(C_CES.C_mtsUsrPriv, CRSegMgr80.crEnumPrivilegios.crPrvCadastro, 1) Then
                cmdPList(0).Enabled = False
            End If
        Else

            CRTBAR1.CR_SetBarra("0")

        End If

    End Sub
	
End Class
