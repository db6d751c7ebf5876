' Holds public state shared across the program, plus helpers that fill or read it.
' C_sCarregaOpcoes fills C_Opcoes from two option sources on top of fixed defaults.
' C_fVerificaAcesso turns the user's per-resource privileges into enabled or disabled menu items
' and toolbar buttons on CR77LibView.FMDI, and into the approval flags; it also keeps some
' privileges in C_Priv and C_mtsUsrPriv for later readers. C_sCarregaClasses fills a combo box
' from a database set, and C_fArredonda rounds a value according to a numbered mode.
' C_fCaracFolhaLit and C_fCaracFolhaNum map a numeric code to a short label and back. Callers read
' and write the public fields directly, so each value stays until someone overwrites it.
Option Strict Off
Option Explicit On
Module C_CES
	''' <summary>
	''' Created on first use of the module; C_sCarregaOpcoes reads option numbers 0 to 5 from it.
	''' </summary>
	Public oOpcMgr As New CROpcMgr80.CRGerenciadorOpcoes
	'tabelas de salario
	
	Public P_crgCboFormat As String = ""
	Public P_crgCbomask As String = ""
	Public P_crgCodTabSal As String = ""
	Public P_crgDtVigTbSal As Object
	Public P_crgNomeTbSal As String = ""
	Public P_crgRqEscol As String = ""
	Public P_crgRqExper As String = ""
	Public P_crgRqOutros As String = ""
	Public P_crgCodClasse As Short
	Public P_crgAlterReq As Short
	Public P_crgPontos As Short
	Public P_crgIdEnqTab As Short
	Public P_crgCodCargo As String = ""
	Public P_crgCodGrupoCd As String = ""
	Public P_crgDenominacao As String = ""
	Public P_crgUsrPriv As String = ""
	Public P_decUsrPriv As String = ""
	'tabelas de estrutura de salario
	
	Public P_tscCodTab As String = ""
	Public P_tscModoCall As Short
	Public P_tscVigTab As Object
	Public P_tscClasse As Short
	'tabelas de salario referencia
	
	Public P_tbsCodAtiv As String = ""
	Public P_tbsCodTabSal As String = ""
	Public P_tbsDtCompetencia As Object
	Public P_tbsDenominacao As String = ""
	Public P_tbsCodClasse As Short
	Public P_tbsNroNivel As Short
	Public P_tbsValor As Double
	Public P_tbsCodSind As String = ""
	Public P_tbsNomeSind As String = ""
	Public P_tbsQualTab As Short
	Public P_tbsUsrPriv As String = ""
	'tabelas de gratificacao
	
	Public P_gtfCodTabGtf As String = ""
	Public P_gtfDenominacao As String = ""
	Public P_gtfDtCompetencia As Object
	Public P_gtfValor As Double
	Public P_gtfCodGratif As String = ""
	Public P_gtfDenomGratif As String = ""
	Public P_gtfUsrPriv As String = ""
	Public P_gtfCbomask As String = ""
	Public P_gtfCboFormat As String = ""
	'gratificacoes de pessoal
	
	Public P_gpsCodPessoa As Integer
	Public P_gpsCodTabGtf As String = ""
	Public P_gpsCodGratif As String = ""
	Public P_gpsDtCompetencia As Object
	Public P_gpsValor As Double
	Public P_gpsCodRub As Short
	'historico de pessoal
	
	Public P_ghsCodTabGtf As String = ""
	Public P_ghsCodGratif As String = ""
	Public P_ghsDataAlter As Object
	Public P_ghsDenom As String = ""
	Public P_ghsCodMotAlt As String = ""
	Public P_ghsMotivoAlter As String = ""
	Public P_ghsDtCompetencia As Object
	Public P_ghsValor As Double
	Public P_ghsMatric As Integer
	Public P_ghsNroReg As Integer
	Public P_ghsFilial As Short
	Public P_ghsEmpresa As String = ""
	Public P_PrivHistSal As String = ""
	'historico de pessoal (heranca)
	
	Public P_hslCodPessoa As Integer
	Public P_hslMatricula As Integer
	Public P_hslNroFilial As Short
	Public P_hslTabAtiva As Short
	Public P_hslCodAgrupMatr As String = ""
	Public P_hslData As Object
	Public p_hslMotivo As String = ""
	Public C_hslDataAlt As Object
	Public C_hslGeraHist As Short
	Public C_hslModoHist As Short
	Public C_hslDataLimite As Object
	Public C_hslCodMotivo As String = ""
	'financeiro
	
	Public C_mtsCodPessoa As Integer
	Public C_mtsNroMatric As Integer
	Public C_mtsNomePessoa As String = ""
	Public C_mtsTipoPessoa As String = ""
	''' <summary>
	''' Set by C_fVerificaAcesso from the MANTINDIV resource privilege, but only for users whose
	''' level is not 0; for level 0 users it keeps whatever value it already had.
	''' </summary>
	Public C_mtsUsrPriv As String = ""
	Public C_tsrDataVigencia As Object
	Public C_tsrMinimo As Double
	Public C_tsrMedio As Double
	Public C_tsrMaximo As Double
	'salarios medios por area
	Public P_tsrCodAtiv As String = ""
	
	
	'*****************************************************************************************
	' - Recurso: String ERRO
	'*****************************************************************************************
	Public P_IC As TD_InfoCargo
	Public C_FG As TD_FatorGrau
	Public C_HG As TD_RegHistGrat
	''' <summary>
	''' C_fVerificaAcesso stores the GRPATIV, CADCARGO, TABSAL, TABREF, TABGRAT and SLALTSAL
	''' privileges here on every non-zero-level run. It stores VTLINHA, VTLINPES and VTAQUIS only
	''' when the VALETRAN check passed, so otherwise those fields keep older values.
	''' </summary>
	Public C_Priv As TD_Privilegio
	''' <summary>
	''' Sized and filled inside C_fVerificaAcesso and erased before that function returns, so it
	''' holds no entries between calls.
	''' </summary>
	Public C_Rec() As TD_Recurso
	''' <summary>
	''' Filled by C_sCarregaOpcoes, which writes defaults first so that an option whose read fails
	''' keeps its default.
	''' </summary>
	Public C_Opcoes As TD_Opcoes
	'Variavel de ModoOperacao do Form
	Public P_ModoOperacao As Short
	Public P_CodRetorno As Short
	'Usado Para o Reajuste de Salario
	Public C_iTipoReajuste As Short
	Public C_fChamada As Short
	Public dsLogDiss As ADODB.Recordset
	Public FreqModa As Short
	Public FreqTotal As Integer
	Public FatorModal As Short
	
	Public C_lCompetDSRI As Integer
	Public C_cfgPercentMin As Double
	Public C_cfgPercentMax As Double
	
	Public C_cfgTipoClasse As Short
	Public C_cfgDistrPonto As Short
    Public C_tsrCodTabela As String = ""
    Public C_tsrDenomTabela As String = ""
    Public C_tsrClasse As String = ""
    Public C_tsrUsrPriv As String = ""
    Public C_sEmpTabela As String = ""
    Public C_CodIdentReaj As String = ""
    Public C_Descricao As String = ""
    Public C_TabCodIdentReaj As String = ""
    Public C_TabDescricao As String = ""
	''' <summary>
	''' I_fAprovAltSal, I_fAprAltSalIndv and I_fExcLogAprv are reset to False at the start of each
	''' C_fVerificaAcesso call. They become True either for a level 0 user or when the matching
	''' resource passes its privilege check.
	''' </summary>
	Public I_fAprovAltSal As Boolean
	Public I_fAprAltSalIndv As Boolean
	
	Public I_fExcLogAprv As Boolean
	Public I_VarContrlTabPrecosVT As Boolean
	Public I_PrecoVTAlterado As Boolean
	
	''' <summary>
	''' Maps a numeric code to a label whose meaning depends on pTipo. For tipos 1 and 3 to 6, code
	''' 0 gives "Normal" and any other code gives "Compl.". For tipo 2, code 3 gives "Normal" and
	''' any other code gives "Colet.". For any other tipo no branch assigns the result, so the
	''' caller gets the String default.
	''' </summary>
	Public Function C_fCaracFolhaLit(ByRef pCarac As Object, ByRef pTipo As Short) As String
		Select Case pTipo
			Case 1, 3, 4, 5, 6
				' pCarac is an Object, so with Option Strict Off this comparison is late-bound; it
				' expects a value that converts to a number.
				If pCarac = 0 Then
					C_fCaracFolhaLit = "Normal"
				Else
					C_fCaracFolhaLit = "Compl."
				End If
			Case 2
				If pCarac = 3 Then
					C_fCaracFolhaLit = "Normal"
				Else
					C_fCaracFolhaLit = "Colet."
				End If
		End Select
	End Function
	
	
	''' <summary>
	''' Reverse of C_fCaracFolhaLit, matching "Normal" exactly. Tipos 1 and 3 to 6 give 0 or 1, and
	''' any other tipo except 2 falls to Case Else and gives 0. Only 0/1 and 3/4 map back and forth.
	''' </summary>
	Public Function C_fCaracFolhaNum(ByRef pCarac As Object, ByRef pTipo As Short) As Short
		Select Case pTipo
			Case 1, 3, 4, 5, 6
				' pCarac is compared as text here, so it should hold a label like those
				' C_fCaracFolhaLit produces.
				If pCarac = "Normal" Then
					C_fCaracFolhaNum = 0
				Else
					C_fCaracFolhaNum = 1
				End If
			Case 2
				If pCarac = "Normal" Then
					C_fCaracFolhaNum = 3
				Else
					C_fCaracFolhaNum = 4
				End If
			Case Else
				C_fCaracFolhaNum = 0
		End Select
	End Function
	
	Public Function C_fGravaHistSalar(ByRef I_HS As TD_RegHistSal, ByRef P_IC As TD_InfoCargo) As Short
		
	End Function
	
	''' <summary>
	''' Builds an o76Classes set for the company in P_EmpCargo and the given group, then adds each
	''' returned CodClasse to the combo in the order the set yields them. The combo ends up holding
	''' only the rows read in this call.
	''' </summary>
	Public Sub C_sCarregaClasses(ByVal pCodGrupo As String, ByRef pCombo As VBLibrary.VB6ComboBox)
		'Procedimento que carrega a combo box de classe do Cargo a partir da
		'codificacao de cargos.
		'
		'ParamentrosS
		' a) pCodGrupo... : cod. do grupo de atividade do cargo
		' b) pCombo...... : Combo que sera carregada.
		'
		On Error GoTo L1
		
		Dim oClasse As o76Classes
		Dim fCodNumerica As Boolean
		
		oClasse = New o76Classes
		
		' Read before the set is built because it decides the ClasseNumerica flag passed to
		' o76Classes below: True gives 1 and False gives 0.
		fCodNumerica = oModObj.CR_f76CodClasseNumerica()
		
		' Cleared before any database work, so if an error occurs the combo is left empty or
		' holding only the rows read before the failure.
		pCombo.Clear()
		
		With oClasse
			.BD = HSIS.BDConexao
			.TipoBanco = HSIS.BDClasse
			.CodEmpresa = P_EmpCargo
			.CodGrupo = pCodGrupo 'codigo do grupo de atividade
			.TotalSet = True
			
			If fCodNumerica Then
				.ClasseNumerica = 1
			Else
				.ClasseNumerica = 0
			End If
			
			' The loop reads CodClasse before its first LeProximo, so MontaSet must leave the
			' first row current. A nonzero Retorno right after MontaSet means an empty set and no
			' items added.
			.MontaSet()
			
			Do While .Retorno = 0
				pCombo.AddItem(.CodClasse, -1)
				.LeProximo()
				
				' Lets pending window messages run on each row, so other event code can execute
				' while the combo is still being filled.
				VBLibrary.VB6Methods.DoEvents6()
			Loop 
			
		End With
		
		
L0: 
		Exit Sub
' Any error shows a message through oErr.CR_ExibeErros with the title "Carrega Classes", then
' resumes at L0 to leave the sub. The caller gets no failure signal beyond the state of the combo.
L1: 
		Dim discard As Short
		discard = oErr.CR_ExibeErros(Err.Number, Err.Description, 16, "Carrega Classes", 0)
		Resume L0
		
	End Sub
	
	''' <summary>
	''' Loads module options into C_Opcoes. It first writes fixed defaults, then reads option
	''' numbers 0 to 5 from oOpcMgr, then module options 6, 7 and 9 of group 3 from oFAD.
	''' </summary>
	Public Sub C_sCarregaOpcoes()
		'Ultima Modificacao:  30/05/2006
		'
        On Error Resume Next

        Dim vValor As String = ""
        Dim iRetorno As Short
        ' These defaults stand in when an option read raises an error. HistSalObrigatorio and
        ' DataAltOriginal are not in this block; HistSalObrigatorio gets its own default of True
        ' just before option 2 is read.
        With C_Opcoes
            .EnquadramSalarial = 2
            .LimiteVlrHora = 0
            .ConsideraMinMax = 0
            .VincMultplGrupoCargo = False
            .VerificaSalNovo = False
            .AprovReajuste = 0
            .RtgDecimal = False
            .RtgSemAdic = False
        End With

        With oOpcMgr
            ' The raw text of option 0 is formatted with thousands grouping and two decimals
            ' before being stored. ConsideraMinMax below receives the raw option 1 value
            ' unchanged.
            C_Opcoes.LimiteVlrHora = VBLibrary.VB6Methods.Format6(.CR_GetValorOpcao(0), "#,##0.00", 0, 0)
            C_Opcoes.ConsideraMinMax = .CR_GetValorOpcao(1)

            C_Opcoes.HistSalObrigatorio = True
            vValor = .CR_GetValorOpcao(2)
            ' For options 2, 3 and 4 only the exact text "0" turns the flag off; any other text,
            ' including an empty one, turns it on.
            If vValor = "0" Then
                C_Opcoes.HistSalObrigatorio = False
            Else
                C_Opcoes.HistSalObrigatorio = True
            End If

            C_Opcoes.VincMultplGrupoCargo = False
            vValor = .CR_GetValorOpcao(3)
            If vValor = "0" Then
                C_Opcoes.VincMultplGrupoCargo = False
            Else
                C_Opcoes.VincMultplGrupoCargo = True
            End If

            C_Opcoes.VerificaSalNovo = False
            vValor = .CR_GetValorOpcao(4)
            If vValor = "0" Then
                C_Opcoes.VerificaSalNovo = False
            Else
                C_Opcoes.VerificaSalNovo = True
            End If

            ' "0" stores 0; any other text is converted implicitly to the field's type. For
            ' example, "2" stores 2.
            vValor = .CR_GetValorOpcao(5)
            If vValor = "0" Then
                C_Opcoes.AprovReajuste = 0
            Else
                C_Opcoes.AprovReajuste = vValor
            End If

        End With

        '**Nova opcao de sistema FAD que define como calcula os decimais do reajuste de salario
        '
        iRetorno = oFAD.CR_fGetOpcaoModulo(3, 6, vValor)
        ' vValor is read after each oFAD call, so the code relies on that call to fill it, and
        ' iRetorno is not checked. For these module options an empty value counts as off, unlike
        ' the oOpcMgr options above.
        If vValor = "" Or vValor = "0" Then
            C_Opcoes.RtgDecimal = False
        Else
            C_Opcoes.RtgDecimal = True
        End If

        '**Nova opcao de sistema FAD - Define se considera ou não os adicionais na rotina de reajuste
        '
        iRetorno = oFAD.CR_fGetOpcaoModulo(3, 7, vValor)
        If vValor = "" Or vValor = "0" Then
            C_Opcoes.RtgSemAdic = False
        Else
            C_Opcoes.RtgSemAdic = True
        End If

        '**Nova opcao de sistema FAD - Determina se a data da alteracao eh a do registro limitada ao data da aplicacao ou a
        'data original.Se não configurar sera considerada como foi até então, sugerindo sempre data do sistema para quem não configurar. Mas
        'se atribuido o valor 1 irá considerar apenas a data original, desconsiderando que possa ser limitada à data do sistema
        '
        iRetorno = oFAD.CR_fGetOpcaoModulo(3, 9, vValor)
        ' When set, the original change date is used as is; when off, the previous behaviour of
        ' limiting that date applies, as the comment above describes.
        If vValor = "" Or vValor = "0" Then
            C_Opcoes.DataAltOriginal = False
        Else
            C_Opcoes.DataAltOriginal = True
        End If


    End Sub
	
	''' <summary>
	''' Returns True unless the security lookup reports Retorno 2 or an unhandled error occurs. For
	''' users whose level is not 0 it fills C_Rec with privileges and then enables or disables menus
	''' and toolbar buttons to match. Parent resources gate their children: CADASTRO gates the items
	''' through SLALTSAL, SALARIO gates FXSALCRG through HISTORICO, REAJUSTE gates the RJ items,
	''' VALETRAN gates the VT items, and RELAT gates the reports.
	''' </summary>
	Public Function C_fVerificaAcesso() As Boolean
		'Data de Alteracao: 09/12/2002
		'
		On Error GoTo L154
		
		Dim oSegRec As CRSegMgr80.RecursoSistema
		Dim iQtdRec As Short
		Dim lIndice As Short
        Dim iSalarios As Short
        Dim iReajuste As Short
        Dim iReajOpc As Short
        Dim iOpcoes As Short
        Dim iRelat As Short
        Dim flag As Boolean

		oSegRec = New CRSegMgr80.RecursoSistema
		
		' Defaulting to True means the level 0 path and a normal lookup both succeed without
		' assigning the result again.
		C_fVerificaAcesso = True
		
		I_fAprovAltSal = False
		I_fAprAltSalIndv = False
		I_fExcLogAprv = False
		
		' A level 0 user gets all three approval flags and no menu or toolbar changes. For this
		' user C_Rec is never sized and C_Priv is not touched.
		If HSIS.UsrNivel = 0 Then
			I_fAprovAltSal = True
			I_fAprAltSalIndv = True
			I_fExcLogAprv = True
		Else
			' ReDim 37 gives 38 slots, of which indices 0 to 36 are used. Each slot starts with
			' the user's level privilege, so a resource with no individual record from the lookup
			' keeps that level privilege.
			ReDim C_Rec(37)
			For lIndice = 0 To 36
				C_Rec(lIndice).Privilegio = HSIS.UsrPrivilegioNivel
				VBLibrary.VB6Methods.DoEvents6()
			Next 
			
			VBLibrary.VB6Methods.DoEvents6()
			
			' The index order matters: each parent resource sits before its children, and the
			' second loop sets the parent's gate variable before the child cases read it.
			' Reordering these entries would let a child read a stale gate value.
			C_Rec(0).CodRecurso = "CADASTRO"
			C_Rec(1).CodRecurso = "GRPATIV"
			C_Rec(2).CodRecurso = "CADCARGO"
			C_Rec(3).CodRecurso = "TABSAL"
			C_Rec(4).CodRecurso = "TABREF"
			C_Rec(5).CodRecurso = "TABGRAT"
			C_Rec(6).CodRecurso = "SLALTSAL"
			C_Rec(7).CodRecurso = "SALARIO"
			C_Rec(8).CodRecurso = "FXSALCRG"
			C_Rec(9).CodRecurso = "MANTINDIV"
			C_Rec(10).CodRecurso = "REAJUSTE"
			C_Rec(11).CodRecurso = "RJINDEP"
			C_Rec(12).CodRecurso = "RJTABSAL"
			C_Rec(13).CodRecurso = "RJTABREF"
			C_Rec(14).CodRecurso = "RJTABGTF"
			C_Rec(15).CodRecurso = "ALTPROG"
			C_Rec(16).CodRecurso = "HISTORICO"
			C_Rec(17).CodRecurso = "VALETRAN"
			C_Rec(18).CodRecurso = "VTLINHA"
			C_Rec(19).CodRecurso = "VTLINPES"
			C_Rec(20).CodRecurso = "VTMAPA"
			C_Rec(21).CodRecurso = "VTAQUIS"
			C_Rec(22).CodRecurso = "VTAPURA"
			C_Rec(23).CodRecurso = "VTDISTR"
			C_Rec(24).CodRecurso = "OPCOES"
			C_Rec(25).CodRecurso = "RELAT"
			C_Rec(26).CodRecurso = "RELCES"
			C_Rec(27).CodRecurso = "RELFXREF"
			C_Rec(28).CodRecurso = "RELEVSAL"
			C_Rec(29).CodRecurso = "RSMSALAR"
			C_Rec(30).CodRecurso = "HEADCOUNT"
			C_Rec(31).CodRecurso = "CTRLAUM"
			C_Rec(32).CodRecurso = "RESCARSL"
			C_Rec(33).CodRecurso = "RELESP"
			C_Rec(34).CodRecurso = "APRVSAL"
			C_Rec(35).CodRecurso = "APRSALINDV"
			C_Rec(36).CodRecurso = "EXCLSALAPR"
			
			With oSegRec
				.NroModulo = HSIS.NroModulo
				.CodUsuario = HSIS.UsrNome
				''Custom Header
				.CustomID = HSIS.CustomID
				' Starts a privilege search for this user in this module. The first record is
				' already current when the While loop below reads ItemID.
				.BuscaRecurso(CRSegMgr80.crEnumModoBusca.crBsNivel)
				' Retorno 2 makes the function return False and skip all menu changes. It still
				' goes through the cleanup at L153.
				If .Retorno = 2 Then
					C_fVerificaAcesso = False
					GoTo L153
				Else
					' Each returned record replaces the level privilege of the matching resource
					' with its individual privilege. ItemIDs not listed in the Select are ignored,
					' and the loop ends on the first nonzero Retorno.
					While .Retorno = 0
						Select Case .ItemID
							
							Case "CADASTRO"
								C_Rec(0).Privilegio = .PrivilegioIndividual
								
							Case "GRPATIV"
								C_Rec(1).Privilegio = .PrivilegioIndividual
								
							Case "CADCARGO"
								C_Rec(2).Privilegio = .PrivilegioIndividual
								
							Case "TABSAL"
								C_Rec(3).Privilegio = .PrivilegioIndividual
								
							Case "TABREF"
								C_Rec(4).Privilegio = .PrivilegioIndividual
								
							Case "TABGRAT"
								C_Rec(5).Privilegio = .PrivilegioIndividual
								
							Case "SLALTSAL"
								C_Rec(6).Privilegio = .PrivilegioIndividual
								
							Case "SALARIO"
								C_Rec(7).Privilegio = .PrivilegioIndividual
								
							Case "FXSALCRG"
								C_Rec(8).Privilegio = .PrivilegioIndividual
								
							Case "MANTINDIV"
								C_Rec(9).Privilegio = .PrivilegioIndividual
								
							Case "REAJUSTE"
								C_Rec(10).Privilegio = .PrivilegioIndividual
								
							Case "RJINDEP"
								C_Rec(11).Privilegio = .PrivilegioIndividual
								
							Case "RJTABSAL"
								C_Rec(12).Privilegio = .PrivilegioIndividual
								
							Case "RJTABREF"
								C_Rec(13).Privilegio = .PrivilegioIndividual
								
							Case "RJTABGTF"
								C_Rec(14).Privilegio = .PrivilegioIndividual
								
							Case "ALTPROG"
								C_Rec(15).Privilegio = .PrivilegioIndividual
								
							Case "HISTORICO"
								C_Rec(16).Privilegio = .PrivilegioIndividual
								
							Case "VALETRAN"
								C_Rec(17).Privilegio = .PrivilegioIndividual
								
							Case "VTLINHA"
								C_Rec(18).Privilegio = .PrivilegioIndividual
								
							Case "VTLINPES"
								C_Rec(19).Privilegio = .PrivilegioIndividual
								
							Case "VTMAPA"
								C_Rec(20).Privilegio = .PrivilegioIndividual
								
							Case "VTAQUIS"
								C_Rec(21).Privilegio = .PrivilegioIndividual
								
							Case "VTAPURA"
								C_Rec(22).Privilegio = .PrivilegioIndividual
								
							Case "VTDISTR"
								C_Rec(23).Privilegio = .PrivilegioIndividual
								
							Case "OPCOES"
								C_Rec(24).Privilegio = .PrivilegioIndividual
								
							Case "RELAT"
								C_Rec(25).Privilegio = .PrivilegioIndividual
								
							Case "RELCES"
								C_Rec(26).Privilegio = .PrivilegioIndividual
								
							Case "RELFXREF"
								C_Rec(27).Privilegio = .PrivilegioIndividual
								
							Case "RELEVSAL"
								C_Rec(28).Privilegio = .PrivilegioIndividual
								
							Case "RSMSALAR"
								C_Rec(29).Privilegio = .PrivilegioIndividual
								
							Case "HEADCOUNT"
								C_Rec(30).Privilegio = .PrivilegioIndividual
								
							Case "CTRLAUM"
								C_Rec(31).Privilegio = .PrivilegioIndividual
								
							Case "RESCARSL"
								C_Rec(32).Privilegio = .PrivilegioIndividual
								
							Case "RELESP"
								C_Rec(33).Privilegio = .PrivilegioIndividual
								
							Case "APRVSAL"
								C_Rec(34).Privilegio = .PrivilegioIndividual
								
							Case "APRSALINDV"
								C_Rec(35).Privilegio = .PrivilegioIndividual
								
							Case "EXCLSALAPR"
								C_Rec(36).Privilegio = .PrivilegioIndividual
								
						End Select
						
						.BuscaProximo(CRSegMgr80.crEnumModoBusca.crBsNivel)
						VBLibrary.VB6Methods.DoEvents6()
					End While
					
				End If
			End With
			
			'checagem de acesso aos recursos do Modulo "Cargos e Salários"
			For iQtdRec = 0 To 36
				' Walks the 37 resources in index order. Most checks ask for crPrivConsulta, the
				' report entries ask for crPrivSelecionar, and EXCLSALAPR asks for crPrivIncluir.
				' A failed check disables the matching menu item, and for some resources also a
				' toolbar button.
				Select Case C_Rec(iQtdRec).CodRecurso
					
					Case "CADASTRO"
						If Not CR_f76ChecaUsrPriv(C_Rec(iQtdRec).Privilegio, CRSegMgr80.crEnumPrivilegios.crPrivConsulta, 1) Then
                            CR77LibView.FMDI.mnuCadastros.Enabled = False
                            CType(CR77LibView.FMDI, VBLibrary.VB6Form).Controls6("Toolbar").Buttons("CARGO").Enabled = False
                            CType(CR77LibView.FMDI, VBLibrary.VB6Form).Controls6("Toolbar").Buttons("TABSALAR").Enabled = False
                            ' iSalarios = 1 marks the parent as denied. GRPATIV through SLALTSAL
                            ' then skip their own checks, since their menu already sits under the
                            ' disabled mnuCadastros.
                            iSalarios = 1
                        Else
                            iSalarios = 0
						End If
						
					Case "GRPATIV"
						C_Priv.GrupoAtiv = C_Rec(iQtdRec).Privilegio
						If iSalarios = 0 Then
							If Not CR_f76ChecaUsrPriv(C_Priv.GrupoAtiv, CRSegMgr80.crEnumPrivilegios.crPrivConsulta, 1) Then
                                CR77LibView.FMDI.mnuCadOpc(0).Enabled = False
							End If
						End If
						
					Case "CADCARGO"
						C_Priv.Cargos = C_Rec(iQtdRec).Privilegio
                        ' When the parent is denied, the CARGO button is disabled again here
                        ' regardless of the CADCARGO privilege. TABSAL does the same for TABSALAR.
                        If iSalarios = 0 Then
                            If Not CR_f76ChecaUsrPriv(C_Priv.Cargos, CRSegMgr80.crEnumPrivilegios.crPrivConsulta, 1) Then
                                CR77LibView.FMDI.mnuCadOpc(1).Enabled = False
                                CType(CR77LibView.FMDI, VBLibrary.VB6Form).Controls6("Toolbar").Buttons("CARGO").Enabled = False
                                CR77LibView.FMDI.mnuCadOpc(8).Enabled = False
                            End If
                        Else
                            CType(CR77LibView.FMDI, VBLibrary.VB6Form).Controls6("Toolbar").Buttons("CARGO").Enabled = False
                        End If
						
					Case "TABSAL"
						C_Priv.TabSal = C_Rec(iQtdRec).Privilegio
                        If iSalarios = 0 Then
                            If Not CR_f76ChecaUsrPriv(C_Priv.TabSal, CRSegMgr80.crEnumPrivilegios.crPrivConsulta, 1) Then
                                CR77LibView.FMDI.mnuCadOpc(3).Enabled = False
                                CType(CR77LibView.FMDI, VBLibrary.VB6Form).Controls6("Toolbar").Buttons("TABSALAR").Enabled = False
                            End If
                        Else
                            CType(CR77LibView.FMDI, VBLibrary.VB6Form).Controls6("Toolbar").Buttons("TABSALAR").Enabled = False
                        End If
						
					Case "TABREF"
						C_Priv.TabSalRef = C_Rec(iQtdRec).Privilegio
						If iSalarios = 0 Then
							If Not CR_f76ChecaUsrPriv(C_Priv.TabSalRef, CRSegMgr80.crEnumPrivilegios.crPrivConsulta, 1) Then
                                CR77LibView.FMDI.mnuCadOpc(4).Enabled = False
							End If
						End If
						
					Case "TABGRAT"
						C_Priv.TabGrat = C_Rec(iQtdRec).Privilegio
						If iSalarios = 0 Then
							If Not CR_f76ChecaUsrPriv(C_Priv.TabGrat, CRSegMgr80.crEnumPrivilegios.crPrivConsulta, 1) Then
                                CR77LibView.FMDI.mnuCadOpc(6).Enabled = False
							End If
						End If
						
					Case "SLALTSAL"
						C_Priv.SolicAltSal = C_Rec(iQtdRec).Privilegio
						If iSalarios = 0 Then
							If Not CR_f76ChecaUsrPriv(C_Priv.SolicAltSal, CRSegMgr80.crEnumPrivilegios.crPrivConsulta, 1) Then
                                CR77LibView.FMDI.mnuCadOpc(9).Enabled = False
							End If
						End If
						
					Case "SALARIO"
						If Not CR_f76ChecaUsrPriv(C_Rec(iQtdRec).Privilegio, CRSegMgr80.crEnumPrivilegios.crPrivConsulta, 1) Then
                            CR77LibView.FMDI.mnuSalarios.Enabled = False
                            CType(CR77LibView.FMDI, VBLibrary.VB6Form).Controls6("Toolbar").Buttons("MANTINDIV").Enabled = False
                            CType(CR77LibView.FMDI, VBLibrary.VB6Form).Controls6("Toolbar").Buttons("HISTORICO").Enabled = False
                            ' iReajuste plays the same parent role for FXSALCRG, MANTINDIV,
                            ' REAJUSTE, ALTPROG and HISTORICO.
                            iReajuste = 1
                        Else
                            iReajuste = 0
						End If
						
					Case "FXSALCRG"
						If iReajuste = 0 Then
							If Not CR_f76ChecaUsrPriv(C_Rec(iQtdRec).Privilegio, CRSegMgr80.crEnumPrivilegios.crPrivConsulta, 1) Then
                                CR77LibView.FMDI.mnuSalOpc(0).Enabled = False
							End If
						End If
						
					Case "MANTINDIV"
						C_mtsUsrPriv = C_Rec(iQtdRec).Privilegio
                        If iReajuste = 0 Then
                            If Not CR_f76ChecaUsrPriv(C_mtsUsrPriv, CRSegMgr80.crEnumPrivilegios.crPrivConsulta, 1) Then
                                CR77LibView.FMDI.mnuSalOpc(1).Enabled = False
                                CR77LibView.FMDI.mnuSalOpc(2).Enabled = False
                                CType(CR77LibView.FMDI, VBLibrary.VB6Form).Controls6("Toolbar").Buttons("MANTINDIV").Enabled = False
                            End If
                        Else
                            CType(CR77LibView.FMDI, VBLibrary.VB6Form).Controls6("Toolbar").Buttons("MANTINDIV").Enabled = False
                        End If
						
					Case "REAJUSTE"
						' iReajOpc becomes 1 if either SALARIO or REAJUSTE was denied. Either way,
						' the four RJ entries that follow skip their checks.
						If iReajuste = 0 Then
							If Not CR_f76ChecaUsrPriv(C_Rec(iQtdRec).Privilegio, CRSegMgr80.crEnumPrivilegios.crPrivConsulta, 1) Then
                                CR77LibView.FMDI.mnuSalOpc(4).Enabled = False
								iReajOpc = 1
							Else
								iReajOpc = 0
							End If
						Else
							iReajOpc = 1
						End If
						
					Case "RJINDEP"
						If iReajOpc = 0 Then
							If Not CR_f76ChecaUsrPriv(C_Rec(iQtdRec).Privilegio, CRSegMgr80.crEnumPrivilegios.crPrivConsulta, 1) Then
                                CR77LibView.FMDI.mnuReajOpc(0).Enabled = False
							End If
						End If
						
					Case "RJTABSAL"
						If iReajOpc = 0 Then
							If Not CR_f76ChecaUsrPriv(C_Rec(iQtdRec).Privilegio, CRSegMgr80.crEnumPrivilegios.crPrivConsulta, 1) Then
                                CR77LibView.FMDI.mnuReajOpc(1).Enabled = False
                            End If
						End If
						
					Case "RJTABREF"
						If iReajOpc = 0 Then
							If Not CR_f76ChecaUsrPriv(C_Rec(iQtdRec).Privilegio, CRSegMgr80.crEnumPrivilegios.crPrivConsulta, 1) Then
                                CR77LibView.FMDI.mnuReajOpc(2).Enabled = False
							End If
						End If
						
					Case "RJTABGTF"
						If iReajOpc = 0 Then
							If Not CR_f76ChecaUsrPriv(C_Rec(iQtdRec).Privilegio, CRSegMgr80.crEnumPrivilegios.crPrivConsulta, 1) Then
                                CR77LibView.FMDI.mnuReajOpc(3).Enabled = False
							End If
						End If
						
					Case "ALTPROG"
                        If iReajuste = 0 Then
                            If Not CR_f76ChecaUsrPriv(C_Rec(iQtdRec).Privilegio, CRSegMgr80.crEnumPrivilegios.crPrivConsulta, 1) Then
                                CR77LibView.FMDI.mnuSalOpc(5).Enabled = False
                            End If
                        End If
						
					Case "HISTORICO"
                        If iReajuste = 0 Then
                            ' I_PrivHistSal is assigned only when SALARIO passed, so a denied
                            ' SALARIO leaves it with any earlier value.
                            I_PrivHistSal = C_Rec(iQtdRec).Privilegio
                            If Not CR_f76ChecaUsrPriv(I_PrivHistSal, CRSegMgr80.crEnumPrivilegios.crPrivConsulta, 1) Then
                                CR77LibView.FMDI.mnuSalOpc(7).Enabled = False
                                CType(CR77LibView.FMDI, VBLibrary.VB6Form).Controls6("Toolbar").Buttons("HISTORICO").Enabled = False
                            End If
                        Else
                            CType(CR77LibView.FMDI, VBLibrary.VB6Form).Controls6("Toolbar").Buttons("HISTORICO").Enabled = False
                        End If
						
					Case "VALETRAN"
                        ' flag gates the VT entries. When it is False, VTLINHA and VTLINPES still
                        ' disable their toolbar buttons, and those C_Priv fields are not updated.
                        If Not CR_f76ChecaUsrPriv(C_Rec(iQtdRec).Privilegio, CRSegMgr80.crEnumPrivilegios.crPrivConsulta, 1) Then
                            CR77LibView.FMDI.mnuValeTrans.Enabled = False
                            CType(CR77LibView.FMDI, VBLibrary.VB6Form).Controls6("Toolbar").Buttons("VTLINHAS").Enabled = False
                            CType(CR77LibView.FMDI, VBLibrary.VB6Form).Controls6("Toolbar").Buttons("VTLININDIV").Enabled = False
                            flag = False
                        Else
                            flag = True
                        End If
						
					Case "VTLINHA"
						If flag Then
                            C_Priv.VTLinhas = C_Rec(iQtdRec).Privilegio
							If Not CR_f76ChecaUsrPriv(C_Priv.VTLinhas, CRSegMgr80.crEnumPrivilegios.crPrivConsulta, 1) Then
                                CR77LibView.FMDI.mnuVTOpc(0).Enabled = False
                                CType(CR77LibView.FMDI, VBLibrary.VB6Form).Controls6("Toolbar").Buttons("VTLINHAS").Enabled = False
							End If
						Else
                            CType(CR77LibView.FMDI, VBLibrary.VB6Form).Controls6("Toolbar").Buttons("VTLINHAS").Enabled = False
						End If
						
					Case "VTLINPES"
						If flag Then
                            C_Priv.VTLinIndiv = C_Rec(iQtdRec).Privilegio
                            If Not CR_f76ChecaUsrPriv(C_Priv.VTLinIndiv, CRSegMgr80.crEnumPrivilegios.crPrivConsulta, 1) Then
                                CR77LibView.FMDI.mnuVTOpc(2).Enabled = False
                                CType(CR77LibView.FMDI, VBLibrary.VB6Form).Controls6("Toolbar").Buttons("VTLININDIV").Enabled = False
                            End If
                        Else
                            CType(CR77LibView.FMDI, VBLibrary.VB6Form).Controls6("Toolbar").Buttons("VTLININDIV").Enabled = False
                        End If
						
					Case "VTMAPA"
                        If flag Then
                            If Not CR_f76ChecaUsrPriv(C_Rec(iQtdRec).Privilegio, CRSegMgr80.crEnumPrivilegios.crPrivConsulta, 1) Then
                                CR77LibView.FMDI.mnuVTOpc(4).Enabled = False
                            End If
                        End If
						
					Case "VTAQUIS"
                        If flag Then
                            C_Priv.VTAquis = C_Rec(iQtdRec).Privilegio
                            If Not CR_f76ChecaUsrPriv(C_Priv.VTAquis, CRSegMgr80.crEnumPrivilegios.crPrivConsulta, 1) Then
                                CR77LibView.FMDI.mnuVTOpc(5).Enabled = False
                            End If
                        End If
						
					Case "VTAPURA"
                        If flag Then
                            If Not CR_f76ChecaUsrPriv(C_Rec(iQtdRec).Privilegio, CRSegMgr80.crEnumPrivilegios.crPrivConsulta, 1) Then
                                CR77LibView.FMDI.mnuVTOpc(6).Enabled = False
                            End If
                        End If
						
					Case "VTDISTR"
                        If flag Then
                            If Not CR_f76ChecaUsrPriv(C_Rec(iQtdRec).Privilegio, CRSegMgr80.crEnumPrivilegios.crPrivConsulta, 1) Then
                                CR77LibView.FMDI.mnuVTOpc(7).Enabled = False
                            End If
                        End If
						
					Case "OPCOES"
						If Not CR_f76ChecaUsrPriv(C_Rec(iQtdRec).Privilegio, CRSegMgr80.crEnumPrivilegios.crPrivConsulta, 1) Then
                            CR77LibView.FMDI.mnuOpcoes.Enabled = False
							iOpcoes = 1
						Else
							iOpcoes = 0
						End If
						
					Case "RELAT"
						' iRelat gates the report entries below; those checks ask for
						' crPrivSelecionar rather than crPrivConsulta.
						If Not CR_f76ChecaUsrPriv(C_Rec(iQtdRec).Privilegio, CRSegMgr80.crEnumPrivilegios.crPrivConsulta, 1) Then
                            CR77LibView.FMDI.mnuRelat.Enabled = False
							iRelat = 1
						Else
							iRelat = 0
						End If
						
					Case "RELCES"
						If iRelat = 0 Then
							If Not CR_f76ChecaUsrPriv(C_Rec(iQtdRec).Privilegio, CRSegMgr80.crEnumPrivilegios.crPrivSelecionar, 1) Then
                                CR77LibView.FMDI.mnuRelOpc(0).Enabled = False
							End If
						End If
						
					Case "RELFXREF"
						If iRelat = 0 Then
							If Not CR_f76ChecaUsrPriv(C_Rec(iQtdRec).Privilegio, CRSegMgr80.crEnumPrivilegios.crPrivSelecionar, 1) Then
                                CR77LibView.FMDI.mnuRelOpc(1).Enabled = False
							End If
						End If
						
					Case "RELEVSAL"
						If iRelat = 0 Then
							If Not CR_f76ChecaUsrPriv(C_Rec(iQtdRec).Privilegio, CRSegMgr80.crEnumPrivilegios.crPrivSelecionar, 1) Then
                                CR77LibView.FMDI.mnuRelOpc(2).Enabled = False
							End If
						End If
						
					Case "RSMSALAR"
						If iRelat = 0 Then
							If Not CR_f76ChecaUsrPriv(C_Rec(iQtdRec).Privilegio, CRSegMgr80.crEnumPrivilegios.crPrivSelecionar, 1) Then
                                CR77LibView.FMDI.mnuRelOpc(3).Enabled = False
							End If
						End If
						
					Case "HEADCOUNT"
						If iRelat = 0 Then
							If Not CR_f76ChecaUsrPriv(C_Rec(iQtdRec).Privilegio, CRSegMgr80.crEnumPrivilegios.crPrivSelecionar, 1) Then
                                CR77LibView.FMDI.mnuRelOpc(4).Enabled = False
							End If
						End If
						
					Case "CTRLAUM"
						If iRelat = 0 Then
							If Not CR_f76ChecaUsrPriv(C_Rec(iQtdRec).Privilegio, CRSegMgr80.crEnumPrivilegios.crPrivSelecionar, 1) Then
                                CR77LibView.FMDI.mnuRelOpc(5).Enabled = False
							End If
						End If
						
					Case "RESCARSL"
						If iRelat = 0 Then
							If Not CR_f76ChecaUsrPriv(C_Rec(iQtdRec).Privilegio, CRSegMgr80.crEnumPrivilegios.crPrivSelecionar, 1) Then
                                CR77LibView.FMDI.mnuRelOpc(6).Enabled = False
							End If
						End If
						
					Case "RELESP"
						If iRelat = 0 Then
							If Not CR_f76ChecaUsrPriv(C_Rec(iQtdRec).Privilegio, CRSegMgr80.crEnumPrivilegios.crPrivSelecionar, 1) Then
                                CR77LibView.FMDI.mnuRelOpc(8).Enabled = False
							End If
						End If
						
					Case "APRVSAL"
						' The approval flags are checked outside every parent gate, so they depend
						' only on their own privilege.
						If CR_f76ChecaUsrPriv(C_Rec(iQtdRec).Privilegio, CRSegMgr80.crEnumPrivilegios.crPrivSelecionar, 1) Then
							I_fAprovAltSal = True
						End If
						
					Case "APRSALINDV"
						If CR_f76ChecaUsrPriv(C_Rec(iQtdRec).Privilegio, CRSegMgr80.crEnumPrivilegios.crPrivSelecionar, 1) Then
							I_fAprAltSalIndv = True
						End If
						
					Case "EXCLSALAPR"
						If CR_f76ChecaUsrPriv(C_Rec(iQtdRec).Privilegio, CRSegMgr80.crEnumPrivilegios.crPrivIncluir, 1) Then
							I_fExcLogAprv = True
						End If
						
				End Select
				VBLibrary.VB6Methods.DoEvents6()
			Next iQtdRec
			
            ' Runs after the loop for every non-zero-level user, so mnuSalOpc(2) ends disabled
            ' even when the MANTINDIV check above allowed it.
            CR77LibView.FMDI.mnuSalOpc(2).Enabled = False 'passando para o menu livre(mantinv.)
		End If
L153: 
		
		' Reached on success, on Retorno 2 and after an error. It releases the security object and
		' empties C_Rec, so only C_Priv, C_mtsUsrPriv, I_PrivHistSal and the I_ flags keep
		' privilege data afterwards.
		oSegRec = Nothing
		Erase C_Rec
		
		Exit Function
		
L154: 
		
		' Error 387 is skipped and execution resumes at the statement after the one that raised
		' it. Any other error shows a message, makes the result False and jumps to the cleanup.
		If Err.Number = 387 Then
			Resume Next
		End If
		
		iQtdRec = oErr.CR_ExibeErros(Err.Number, Err.Description, 16, "Verificação de Acesso", 0)
		
		C_fVerificaAcesso = False
		Resume L153
		
	End Function
	
	''' <summary>
	''' Rounds pValor according to pModo, and returns 0 for any mode not listed. For example: mode 1
	''' drops the fraction; mode 2 rounds a fraction of 0.5 or more away from the integer part; mode
	''' 4 moves up on any fraction; mode 5 moves up to the next multiple of pInterv; mode 6 adds a
	''' cent when the third decimal is nonzero.
	''' </summary>
	Public Function C_fArredonda(ByVal pValor As Double, ByVal pModo As Object, ByVal pInterv As Short) As Double
		'Ultima Modificacao: 21/05/2007
		'
		On Error Resume Next
		
		Dim dValorInt As Double
		Dim dDecimal As Double
		Dim iIndice As Double
		Dim dValor As Double
		
		Select Case pModo
			Case 0
				' Mode 0 passes 2 decimals to oLib.CR_fTrunca and returns its result unchanged.
				dValor = oLib.CR_fTrunca(pValor, 2)
				C_fArredonda = dValor
			Case 1
				' Fix drops the fraction toward zero, so 12.7 gives 12 and -12.7 gives -12.
				C_fArredonda = Fix(pValor)
			Case 2, 4
				dValorInt = Fix(pValor)
				' The fraction goes through six-decimal text and back, so a fraction below half a
				' millionth becomes 0 and the value counts as whole. For example, 12.0000001 stays
				' 12 even in mode 4.
				dDecimal = CDbl(VBLibrary.VB6Methods.Format6(pValor - dValorInt, "#,##0.000000", 0, 0))
				
				If dDecimal <> 0 Then
					If pModo = 2 Then
						' Mode 2: 12.5 gives 13 and 12.3 gives 12. Mode 4: 12.3 gives 13. For a
						' negative value the fraction is negative, so -12.7 gives -12 in mode 2
						' and -11 in mode 4.
						If dDecimal >= 0.5 Then
							dValorInt = dValorInt + 1
						End If
					Else
						dValorInt = dValorInt + 1
					End If
				End If
				C_fArredonda = dValorInt
				
			Case 3
				' The "fixed" named format yields two decimals as text, which CDbl turns back into
				' a Double, so the result has at most two decimals.
				C_fArredonda = CDbl(VBLibrary.VB6Methods.Format6(pValor, "fixed", 0, 0))
				
			Case 5
				' The remainder uses CInt(pValor), which rounds rather than truncates. An exact
				' multiple, such as 1250 with pInterv 50, is returned unchanged. If pInterv is 0
				' the Mod fails, the error is skipped, dDecimal stays 0, and pValor comes back as
				' is.
				dDecimal = CInt(pValor) Mod pInterv
				If dDecimal <> 0 Then
					' Example: 1230 with pInterv 50 gives Fix(24.6) = 24, so the result is 25 * 50
					' = 1250. iIndice is Double, so the quotient is not limited to the Short
					' range.
					iIndice = Fix(pValor / pInterv)
					dValorInt = (iIndice + 1) * pInterv
					C_fArredonda = dValorInt
				Else
					C_fArredonda = pValor
				End If
			Case 6
				' Mode 6 compares the value truncated to 2 and to 3 decimals and adds 0.01 when
				' they differ. For example, 12.341 gives 12.34 against 12.341, so the result is
				' 12.35. For 12.3409 both truncations give 12.34, so the result stays 12.34,
				' because digits past the third decimal are ignored.
				dValor = oLib.CR_fTrunca(pValor, 2)
				C_fArredonda = dValor
				
				dValor = oLib.CR_fTrunca(pValor, 3)
				
				If C_fArredonda <> dValor Then
					C_fArredonda = C_fArredonda + 0.01
				End If
				
		End Select
		
	End Function
End Module
