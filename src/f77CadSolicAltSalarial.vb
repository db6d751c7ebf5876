' Lists, filters, adds, edits and deletes salary-change requests, each one tied to a requester and
' a collaborator. Form_Load or Exibe builds the grid and the combos in sMontaTela, then
' sCarregaGrade fills the grid from oCadSolic using the situation and date filters. A grid click
' stores the requester and collaborator codes from hidden columns 5 and 6. EDITA then reloads that
' request through sCarregaObjeto, and INCLUI clears the form through sLimpaTela. Choosing a
' collaborator in CRMATR2 runs sMostraTela, sBuscaDadosCargo and sBuscaTbSalRef in turn to fill
' cargo, group, salary table and levels, and SALVA copies the fields into oSolic. While code is
' filling controls, the shared fLoading flag stops the Change handlers from resetting the toolbar.
Option Strict Off
Option Explicit On
Imports VB = Microsoft.VisualBasic
Imports System.Windows.Forms
Imports VBLibrary
Imports VBLibrary.VB6Methods


Partial Class f77CadSolicAltSalarial
	Inherits VBLibrary.VB6Form
	
	''' <summary>
	''' Serves as the grid's data source (Carrega, SolicAltSalariais), the lookup for a single
	''' request (BuscaSolicitacao, Item) and the target of Inclui, Edita and Exclui.
	''' </summary>
	Private oCadSolic As New o77CadSolicAltSalariais
	''' <summary>
	''' sCarregaGrade also uses this field as its For Each loop variable, so after a grid load it
	''' refers to the last request listed. SALVA overwrites every field it sends before calling
	''' Inclui or Edita.
	''' </summary>
	Private oSolic As New o77SolicAltSalarial
	''' <summary>
	''' Privilege key used in each toolbar privilege check. It stays empty until Exibe assigns it.
	''' </summary>
	Private sUsrPrivInd As String = ""
	''' <summary>
	''' Set to True while code fills controls, so the Change and Click handlers leave the toolbar
	''' state alone.
	''' </summary>
	Private fLoading As Boolean
	''' <summary>
	''' Decides whether SALVA calls Inclui or Edita, and which verb goes into the audit text.
	''' </summary>
	Private fInclusao As Boolean
	''' <summary>
	''' One-shot flag taken from ModoSelecao in Exibe. sCarregaGrade clears it after it opens a
	''' record automatically.
	''' </summary>
	Private fModoExibe As Boolean
	'Variáveis Globais para os dados do relatório
	Private Report1 As New CRRelMgr80.CRGerenciadorRelatorios
	''' <summary>
	''' The requester and the collaborator codes together identify a request for BuscaSolicitacao
	''' and Exclui. A value of 0 means no person is selected.
	''' </summary>
	Private lCodPessoaRequisitante As Integer
	Private lCodPessoaMovida As Integer
	Private lCodPessoaAprovador As Integer
	''' <summary>
	''' When True, EDITA is refused and a grid click only narrows the selection instead of offering
	''' the edit buttons.
	''' </summary>
	Private fModoSelecao As Boolean
	''' <summary>
	''' These four helper objects get their connection and database type in Form_Load before
	''' sMostraTela, sBuscaDadosCargo or sBuscaTbSalRef uses them.
	''' </summary>
	Private oSalPes As New o76SalarioPessoa
	Private oCargoClasse As New o76GrupoClasseCargo
	Private oTabSal As New o76TabelaSalarial
	Private oTabRef As New o76TabSalRef
	''' <summary>
	''' Set by sBuscaDadosCargo and then read by sBuscaTbSalRef, so the reference-table lookup
	''' depends on the cargo lookup having run first.
	''' </summary>
	Private sCodGrupo As String = ""
	Private sCodClasse As String = ""
	''' <summary>
	''' Handed to CR_fGetTabSalVigente in sBuscaDadosCargo and read right after it, to choose the
	''' salary table and show its start of validity.
	''' </summary>
	Private sCodTabela As String = ""
	Private dDataVigencia As Object
	''' <summary>
	''' Passed unchanged to CR_fGetTabSalVigente. Nothing in this form assigns it.
	''' </summary>
	Private lsCodSind As String = ""
    ''' <summary>
    ''' Copied into P_crgCodGrupoCd when the cargo picklist opens. An empty value lists all enabled
    ''' cargos of the company.
    ''' </summary>
    Private sCodGrupoCb As String = ""
    ''' <summary>
    ''' Read from option 0 of module 2 in Form_Load. When True, PL1_Change rejects a cargo that has
    ''' no general-benefit link for the collaborator.
    ''' </summary>
    Private lfBenefPorCargo As Boolean

	''' <summary>
	''' Each control array wraps a single _000 control, so code that indexes (0) reaches that
	''' control.
	''' </summary>
	Public cmdPList As VBLibrary.VB6ControlArray(Of VBLibrary.VB6CommandButton)
	Public fraIntervaloDatas As VBLibrary.VB6ControlArray(Of VBLibrary.VB6Frame)
	Public mskDataFim As VBLibrary.VB6ControlArray(Of VBLibrary.VB6MaskEdBox)
	Public mskDataIni As VBLibrary.VB6ControlArray(Of VBLibrary.VB6MaskEdBox)
	Public lblDataFim As VBLibrary.VB6ControlArray(Of VBLibrary.VB6Label)
	Public lblDataIni As VBLibrary.VB6ControlArray(Of VBLibrary.VB6Label)

	<System.Diagnostics.DebuggerNonUserCode()> _
	Public Sub New()
		InitializeComponents()
	End Sub

	<System.Diagnostics.DebuggerNonUserCode()> _
	Protected Overrides Sub InitializeComponents()
		Me.ObjectIsInitializing = True
		InitializeComponent()
		cmdPList = New VBLibrary.VB6ControlArray(Of VBLibrary.VB6CommandButton)(New VBLibrary.VB6CommandButton() {cmdPList_000})
		fraIntervaloDatas = New VBLibrary.VB6ControlArray(Of VBLibrary.VB6Frame)(New VBLibrary.VB6Frame() {fraIntervaloDatas_000})
		mskDataFim = New VBLibrary.VB6ControlArray(Of VBLibrary.VB6MaskEdBox)(New VBLibrary.VB6MaskEdBox() {mskDataFim_000})
		mskDataIni = New VBLibrary.VB6ControlArray(Of VBLibrary.VB6MaskEdBox)(New VBLibrary.VB6MaskEdBox() {mskDataIni_000})
		lblDataFim = New VBLibrary.VB6ControlArray(Of VBLibrary.VB6Label)(New VBLibrary.VB6Label() {lblDataFim_000})
		lblDataIni = New VBLibrary.VB6ControlArray(Of VBLibrary.VB6Label)(New VBLibrary.VB6Label() {lblDataIni_000})
		Me.ObjectIsInitializing = False
	End Sub
	
	Public Sub MostraTituloTBar(ByVal Mostra As Boolean)
		CRTBAR1.CR_MostraTitulo((Mostra))
	End Sub
	
	''' <summary>
	''' Entry point for opening the form. It sets toolbar selection mode and the privilege key,
	''' builds the grid and combos, picks the default situation filter, loads the grid and shows the
	''' form without blocking the caller.
	''' </summary>
	Public Sub Exibe(ByVal ModoSelecao As Boolean, ByVal pCodigo As Short)
		
		CRTBAR1.CR_MostraTitulo((HSIS.MostraTituloTBar))
		
		'Caso seja Modo de Seleção, esconde os botões da ToolBar
		'e mostra a opção de retorno da janela ("seta") em modo
		'seleção, deixando para exibir o registro selecionado
		CRTBAR1.CR_PermiteSelecao = ModoSelecao
		fModoSelecao = ModoSelecao
		CRTBAR1.CR_SetBarra("1222220")
		fModoExibe = ModoSelecao
		sUsrPrivInd = C_CES.C_Priv.SolicAltSal
		sMontaTela()
		' In sMontaTela's order, index 1 of cbSelSituacao is "Aprovada" and index 0 is "Aberta".
		If ModoSelecao Then
			cbSelSituacao.ListIndex = 1
		Else
			cbSelSituacao.ListIndex = 0
		End If
		
		sCarregaGrade()
		
		Me.Show(0)
		
	End Sub
	
	
	''' <summary>
	''' Column widths are in twips. Columns 5 and 6 have width 0, so they stay hidden while still
	''' holding the person codes that grGrid_Click reads back.
	''' </summary>
	Private Sub sMontaTela()
		
		With grGrid
			.Cols = 7
			.Row = 0
			.Col = 0
			.FixedAlignment(0) = MSFlexGridLib.AlignmentSettings.flexAlignCenterCenter
			.ColWidth(0) = 4300 'Requisitante
			.Text = "Requisitante"
			.Col = 1
			.FixedAlignment(1) = MSFlexGridLib.AlignmentSettings.flexAlignCenterCenter
			.ColWidth(1) = 4300 'colaborador
			.Text = "Colaborador"
			.Col = 2
			.FixedAlignment(2) = MSFlexGridLib.AlignmentSettings.flexAlignCenterCenter
			.ColWidth(2) = 1485 'Data Inclusão
			.Text = "Data Inclusão"
			.Col = 3
			.FixedAlignment(3) = MSFlexGridLib.AlignmentSettings.flexAlignCenterCenter
			.ColWidth(3) = 2000 'Situação
			.Text = "Situação"
			.Col = 4
			.FixedAlignment(4) = MSFlexGridLib.AlignmentSettings.flexAlignCenterCenter
			.ColWidth(4) = 1800 'Data Aprovação
			.Text = "Data Ação Aprovador"
			.Col = 5 'coluna oculta
			.ColWidth(5) = 0
			.Text = "cod req."
			.Col = 6 'coluna oculta
			.ColWidth(6) = 0
			.Text = "cod mov"
		End With
		
		'Carrega o combo de Exibição por intervalo cfme o enum de seleção
		cbSituacao.Clear()
		' The item order here must match the stored Situacao numbers. sCarregaGrade shows
		' cbSituacao.List(Situacao), and SALVA saves cbSituacao.ListIndex, so index 0 is Aberta, 1
		' Aprovada and 2 Não Aprovada.
		cbSituacao.AddItem("Aberta")
		cbSituacao.AddItem("Aprovada")
		cbSituacao.AddItem("Não Aprovada")
		'Colcoca na combo Select o último ítem da combo adicionado (Todos).
		cbSelSituacao.Clear()
		cbSelSituacao.AddItem("Aberta")
		cbSelSituacao.AddItem("Aprovada")
		cbSelSituacao.AddItem("Não Aprovada")
		cbSelSituacao.AddItem("Todos")
		cbSelSituacao.ListIndex = 3
		cbSituacao.ListIndex = 0
		
	End Sub
	
	''' <summary>
	''' Handles both cbSituacao and cbNiveis, so choosing a situation or a salary level marks the
	''' record as changed unless fLoading is set.
	''' </summary>
	Private Sub cbSituacao_Click() Handles cbSituacao.Click, cbNiveis.Click
		If Not fLoading Then
			CRTBAR1.CR_SetBarra("2221120")
		End If
	End Sub
	
	''' <summary>
	''' Checks the date filter before searching. Each filled date must be valid, both dates must be
	''' filled or both left empty, and the start may not come after the end.
	''' </summary>
	Private Sub cmdBusca_Click() Handles cmdBusca.Click
		
		If CRLib80.CRBiblioteca.GetTextBoxValue(mskDataIni(0)) <> "" Then
			If Not IsDate6(mskDataIni(0).FormattedText) Then
				oErr.CR_Msg(22, 16, "Crítica")
				mskDataIni(0).SetFocus()
				Exit Sub
			End If
		End If
		
		If CRLib80.CRBiblioteca.GetTextBoxValue(mskDataFim(0)) <> "" Then
			If Not IsDate6(mskDataFim(0).FormattedText) Then
				oErr.CR_Msg(22, 16, "Crítica")
				mskDataFim(0).SetFocus()
				Exit Sub
			End If
		End If
		
		If CRLib80.CRBiblioteca.GetTextBoxValue(mskDataIni(0)) <> "" And CRLib80.CRBiblioteca.GetTextBoxValue(mskDataFim(0)) = "" Then
			oErr.CR_Msg(22, 16, "Crítica")
			mskDataFim(0).SetFocus()
			Exit Sub
		End If
		
		If CRLib80.CRBiblioteca.GetTextBoxValue(mskDataIni(0)) = "" And CRLib80.CRBiblioteca.GetTextBoxValue(mskDataFim(0)) <> "" Then
			oErr.CR_Msg(22, 16, "Crítica")
			mskDataIni(0).SetFocus()
			Exit Sub
		End If
		
		' Because the one-sided cases have already exited, both dates are filled when this branch
		' runs.
		If CRLib80.CRBiblioteca.GetTextBoxValue(mskDataIni(0)) <> "" Or CRLib80.CRBiblioteca.GetTextBoxValue(mskDataFim(0)) <> "" Then
			
			' DateDiff counts days from start to end. If the end is nine days before the start it
			' returns -9, and the search stops with focus on the start date.
			If VB6VariantMethods.DateDiff6("d", mskDataIni(0).FormattedText, mskDataFim(0).FormattedText) < 0 Then
				oErr.CR_Msg(238, 16, "Crítica")
				mskDataIni(0).SetFocus()
				Exit Sub
			End If
		End If
		
		' sCarregaGrade assigns SelSituacao again from the same combo, so both paths send the same
		' filter.
		oCadSolic.SelSituacao = cbSelSituacao.ListIndex
		sCarregaGrade()
		
	End Sub
	
	''' <summary>
	''' Only index 0 (cargo) is set up. It fills the picklist's table clause, filter and sort
	''' orders, then opens it with Ativa.
	''' </summary>
	Private Sub cmdPlist_Click(ByRef Index As Short)
		
        Dim sSql As String = ""

		Me.MousePointer = VBRUN.MousePointerConstants.vbHourglass
		
		With PL1
			
			.Indice = Index
			.Tipo = CRPLst80.crEnumTipoPickList.e0plTexto
			
			Select Case Index
				
				Case 0
					P_crgCodGrupoCd = sCodGrupoCb
					.Titulo = "Cargos"
					.Campo1 = "C.CodCargo"
					.Campo2 = "C.Denominacao"
					' Without multiple group links, or with no group code, every enabled cargo of
					' P_EmpCargo is listed. Otherwise the list is joined to CES_CLASSE_CARGO and
					' limited to that group. Single quotes are doubled so a quote inside a code
					' cannot end the SQL literal.
					If Not (C_Opcoes.VincMultplGrupoCargo) Or P_crgCodGrupoCd = "" Then
						.Sql = "CES_CARGO C WHERE C.CodEmpresa='" & Replace(P_EmpCargo, "'", "''") & "' AND C.Habilitado=0"
					Else
						sSql = "CES_CARGO C, CES_CLASSE_CARGO CC WHERE C.CodEmpresa='" & Replace(P_EmpCargo, "'", "''") & "' AND C.Habilitado=0"
						sSql = sSql & " AND C.CodEmpresa=CC.CodEmpresa AND C.CodCargo=CC.CodCargo AND CC.CodGrupo = '" & Replace(P_crgCodGrupoCd, "'", "''") & "'"
						.Sql = sSql
					End If
					
					' For numeric cargo codes, sorting casts to a number in each database's own
					' syntax. A plain text sort would place "10" before "2".
					If oModObj.CR_f76CodCargoNumerico() Then
						If HSIS.BDClasse = CRCnxMgr80.crEnumBD.e0bdAccess Then
							.SqlOrdCod = "ORDER BY Val(C.Codcargo) ASC"
						ElseIf HSIS.BDClasse = CRCnxMgr80.crEnumBD.e1bdOracle Then 
							.SqlOrdCod = "ORDER BY TO_NUMBER(C.Codcargo) ASC"
						ElseIf HSIS.BDClasse = CRCnxMgr80.crEnumBD.e2bdSQLServer Or HSIS.BDClasse = CRCnxMgr80.crEnumBD.e3bdSQLAzure Or HSIS.BDClasse = CRCnxMgr80.crEnumBD.e4bdPostgreSQL Then 
							.SqlOrdCod = "ORDER BY Cast(C.Codcargo as int) ASC"
						Else
							.SqlOrdCod = "ORDER BY TO_NUMBER(C.Codcargo) ASC"
						End If
					Else
						.SqlOrdCod = "ORDER BY C.Codcargo ASC"
					End If
					.SqlOrdAlfa = "ORDER BY C.Denominacao ASC"
					
			End Select
			
			.Ativa()
			
		End With
		
	End Sub
	
	''' <summary>
	''' Passes picker errors to the shared error display and ignores its return value.
	''' </summary>
	Private Sub CRMATR1_Erro(ByVal CodErro As Integer, ByVal Descricao As String, ByVal Onde As String, ByVal Tipo As Short) Handles CRMATR1.Erro
		
        Dim bRet As Short = oErr.CR_ExibeErros(CodErro,Descricao,16,Onde,Tipo)
		
	End Sub
	
	''' <summary>
	''' When the requester pick succeeds, its code is stored. When it fails, the code goes back to
	''' 0, candidate mode is cleared and the picker is started again.
	''' </summary>
	Private Sub CRMATR1_Resposta(ByVal Status As Boolean) Handles CRMATR1.Resposta

        Dim fretorno As Short
		
		DoEvents6()
		
		If Status Then
			lCodPessoaRequisitante = CRMATR1.CR_oCodPessoa
			CRTBAR1.CR_SetBarra("2221120")
		Else
			lCodPessoaRequisitante = 0
			MATRIC.Candidato = 0
			fretorno = CR_fStartMATRIC(CRMATR1)
			Me.MousePointer = VBRUN.MousePointerConstants.vbDefault
		End If
		
	End Sub
	
	Private Sub CRMATR2_Erro(ByVal CodErro As Integer, ByVal Descricao As String, ByVal Onde As String, ByVal Tipo As Short) Handles CRMATR2.Erro
		
		Dim bRet As Short = oErr.CR_ExibeErros(CodErro, Descricao, 16, Onde, Tipo)
		
	End Sub
    ''' <summary>
    ''' Once a collaborator is chosen, sMostraTela loads their current cargo and salary and the data
    ''' frame opens. A failed pick resets the code and keeps the frame locked.
    ''' </summary>
    Private Sub CRMATR2_Resposta(ByVal Status As Boolean) Handles CRMATR2.Resposta

        Dim fRetorno As Short

        DoEvents6()

        If Status Then
            lCodPessoaMovida = CRMATR2.CR_oCodPessoa
            sMostraTela()
            fraDados.Enabled = True
            CRTBAR1.CR_SetBarra("2221120")
        Else
            Me.MousePointer = VBRUN.MousePointerConstants.vbHourglass
            lCodPessoaMovida = 0
            MATRIC.Candidato = 0
            fRetorno = CR_fStartMATRIC(CRMATR2)
            Me.MousePointer = VBRUN.MousePointerConstants.vbDefault
            fraDados.Enabled = False
        End If

    End Sub
    Private Sub CRMATR3_Erro(ByVal CodErro As Integer, ByVal Descricao As String, ByVal Onde As String, ByVal Tipo As Short) Handles CRMATR3.Erro
		
        Dim bRet As Short = oErr.CR_ExibeErros(CodErro, Descricao, 16, Onde, Tipo)
		
	End Sub
    ''' <summary>
    ''' Stores the approver. SALVA cross-checks CRMATR3.CR_oCodPessoa against the approval-date
    ''' field.
    ''' </summary>
    Private Sub CRMATR3_Resposta(ByVal Status As Boolean) Handles CRMATR3.Resposta

        Dim fRetorno As Short

        DoEvents6()

        If Status Then
            lCodPessoaAprovador = CRMATR3.CR_oCodPessoa
            CRTBAR1.CR_SetBarra("2221120")
        Else
            lCodPessoaAprovador = 0
            MATRIC.Candidato = 0
            fRetorno = CR_fStartMATRIC(CRMATR3)
            Me.MousePointer = VBRUN.MousePointerConstants.vbDefault
        End If

    End Sub
    ''' <summary>
    ''' Dispatches on the toolbar button key. Any runtime error goes to Trata_Erro, which shows the
    ''' message and resumes at Trata_Saida to restore the cursor.
    ''' </summary>
    Private Sub CRTBAR1_Clicado(ByVal Button As System.Object) Handles CRTBAR1.Clicado
		On Error GoTo Trata_Erro
		
		Select Case Button.Key
			
			'Caso o botão tenha sido o SAI
			Case "SAI"
				Unload6(Me)
				Exit Sub
				'Caso o botão tenha sido o EDITA
			Case "EDITA"
				If Not CR_f76ChecaUsrPriv(sUsrPrivInd, CRSegMgr80.crEnumPrivilegios.e2PrivPodeEditar, 0) Then
					Exit Sub
				End If
				'Caso esteja em modo de Seleção não pode permitir edição
				If fModoSelecao Then
					Exit Sub
				End If
				fInclusao = False
				fraDados.Enabled = True
				SSTab1.Tab = 1
				SSTab1.TabCaption(1) = "Edição"
				SSTab1.TabEnabled(1) = True
				' Locking both pickers keeps the requester and collaborator loaded by
				' sCarregaObjeto fixed while the request is edited.
				CRMATR1.CR_iBloqueado = True
				CRMATR2.CR_iBloqueado = True
				' Uses the two person codes stored by the last grid click to find the request.
				sCarregaObjeto()
				
				CRTBAR1.CR_SetBarra("2212110")
				
				'Caso o botão tenha sido o INCLUI
			Case "INCLUI"
				If Not CR_f76ChecaUsrPriv(sUsrPrivInd, CRSegMgr80.crEnumPrivilegios.e2PrivPodeEditar, 0) Then
					Exit Sub
				End If
				' A new request starts from a cleared form, today's date as its inclusion date and
				' situation "Aberta" (index 0).
				sLimpaTela()
				fInclusao = True
				frmGeral.Enabled = True
				txeDataInclusao.Enabled = True
                txeDataInclusao.Text = Today
                frmGeral.Enabled = True
                cbSituacao.ListIndex = 0
				CRTBAR1.CR_SetBarra("2222120")
				CRMATR1.CR_iBloqueado = False
                CRMATR2.CR_iBloqueado = False
				SSTab1.Enabled = True
				SSTab1.Tab = 1
				SSTab1.TabEnabled(1) = True
				SSTab1.TabCaption(1) = "Inclusão"
				
				'Caso o botão tenha sido o EXCLUI
			Case "EXCLUI"
				If Not CR_f76ChecaUsrPriv(sUsrPrivInd, CRSegMgr80.crEnumPrivilegios.e3PrivPodeExcluir, 0) Then
					Exit Sub
				End If
				' If the deletion is not confirmed, a search is triggered and the grid is
				' refreshed.
				If oErr.CR_Msg(12, 292, "Confirmação") <> MsgBoxResult.Yes Then
					CRTBAR1.CR_ClicaBotao(crBtnBUSCA)
					Exit Sub
				End If
				grGrid.Col = 4
				' The request to delete is identified only by the requester and collaborator codes
				' stored by the last grid click.
				oSolic.CodRequisitante = lCodPessoaRequisitante
				oSolic.CodRequisitado = lCodPessoaMovida
				oCadSolic.Exclui((oSolic))
                oAudit.CR_Registra("Solicitação de Alt. Salarial/Exclui/Requisitante: " & lCodPessoaRequisitante & " - Usuário: " & HSIS.UsrNome)
                ' Clicking the search button reloads the grid so that it shows the change just
                ' made.
                CRTBAR1.CR_ClicaBotao(crBtnBUSCA)

                'Caso o botão tenha sido o SALVA
			Case "SALVA"
				If Not CR_f76ChecaUsrPriv(sUsrPrivInd, CRSegMgr80.crEnumPrivilegios.e2PrivPodeEditar, 0) Then
					Exit Sub
				End If
				If Not IsDate6(txeDataInclusao.FormattedText) Then
					oErr.CR_Msg(22, 16, "Crítica")
					txeDataInclusao.SetFocus()
					Exit Sub
				End If
				'se houver aprovador não pode estar vazio do contrário não pode informar a data de aprovação
				If CRMATR3.CR_oCodPessoa > 0 Then
					If Not IsDate6(txeDataAcaoAprovador.FormattedText) Then
						oErr.CR_Msg(22, 16, "Crítica")
						txeDataAcaoAprovador.SetFocus()
						Exit Sub
					End If
				End If
				If Trim(txeDataAcaoAprovador.Text) <> "" Then
					If CRMATR3.CR_oCodPessoa <= 0 Then
						MsgBox6("Aprovador não infomado!", MsgBoxStyle.Critical + MsgBoxStyle.OKOnly, "Crítica")
						Exit Sub
					End If
				End If
				' The typed salary is only checked when the text box is showing, meaning no level
				' combo was loaded for the cargo.
				If Not IsNumeric6(Trim(txSalario.Text)) And txSalario.Visible = True Then
					MsgBox6("Salário não informado ou inválido!", MsgBoxStyle.Critical + MsgBoxStyle.OKOnly, "Crítica")
					txSalario.SetFocus()
					Exit Sub
				End If
				Me.MousePointer = VBRUN.MousePointerConstants.vbHourglass
				'objeto propriedade
				With oSolic
					.CodCargo = txCargo.Text
					If IsDate6(txeDataInclusao.FormattedText) Then
						.DataRequisicao = txeDataInclusao.FormattedText
					Else
						.DataRequisicao = ""
					End If
					
					If IsDate6(txeDataProg.FormattedText) Then
						.DataProgramada = txeDataProg.FormattedText
					Else
						.DataProgramada = ""
					End If
					
					.CodRequisitado = lCodPessoaMovida
					.CodRequisitante = lCodPessoaRequisitante
					.CodAprovador = lCodPessoaAprovador
					.Observacao = txObservacao.Text
					' Salary comes from one of two sources. The visible text box gives level 0 and
					' the typed amount. Otherwise the selected combo entry is split at its first
					' "-": "3 - 2500" gives NroNivel 3 and Salario 2500. An entry with no "-"
					' makes Left get length -1 and raise an error, which Trata_Erro handles.
					If txSalario.Visible Then
						.NroNivel = 0
						.Salario = CDbl(txSalario.Text)
					Else
						.NroNivel = Trim(VB.Left(cbNiveis.List(cbNiveis.ListIndex), InStr(cbNiveis.List(cbNiveis.ListIndex), "-") - 1))
						.Salario = CDbl(Trim(Mid(cbNiveis.List(cbNiveis.ListIndex), InStr(cbNiveis.List(cbNiveis.ListIndex), "-") + 1)))
					End If
					If IsDate6(txeDataAcaoAprovador.FormattedText) Then
						.DataAprovacao = txeDataAcaoAprovador.FormattedText
					Else
						.DataAprovacao = ""
					End If
					' The situation is stored as the cbSituacao index, matching the order set up
					' in sMontaTela.
					.Situacao = cbSituacao.ListIndex
				End With
				If fInclusao Then
					oCadSolic.Inclui(oSolic)
				Else
					oCadSolic.Edita(oSolic)
				End If
                oAudit.CR_Registra("Solicitação de Alt. Salarial/" & If(fInclusao, "Inclui", "Edita") & "/Requisitante: " & lCodPessoaRequisitante & " - Usuário: " & HSIS.UsrNome)
                CRTBAR1.CR_ClicaBotao(crBtnBUSCA)

                'Caso o botão tenha sido o CANCELA
			Case "CANCELA"
				' Returns to the list tab, disables the edit tab and reloads the grid, discarding
				' any unsaved input.
				CRTBAR1.CR_SetBarra("1222220")
				SSTab1.Tab = 0
				SSTab1.TabCaption(1) = "..."
				SSTab1.TabEnabled(1) = False
				fInclusao = False
				sCarregaGrade()
				
				'Caso o botão tenha sido o IMPRIME
			Case "IMPRIME"
				If Not CR_f76ChecaUsrPriv(sUsrPrivInd, CRSegMgr80.crEnumPrivilegios.e4PrivPodeImprimir, 0) Then
					Exit Sub
				End If
				DoEvents6()
		End Select
		
Trata_Saida: 
		Me.MousePointer = VBRUN.MousePointerConstants.vbDefault
		Exit Sub
		
Trata_Erro: 
		CR_s77ExibeMsg(Err, "Operação")
		Resume Trata_Saida
		Resume
		
	End Sub
	
	''' <summary>
	''' Loads the request for the stored requester and collaborator pair, takes its first item (Item
	''' is 1-based) and copies its fields into the controls and the three person pickers.
	''' </summary>
	Private Sub sCarregaObjeto()
		
		Dim I As Short

		On Error GoTo Trata_Erro
		
		Me.MousePointer = VBRUN.MousePointerConstants.vbHourglass
		' fLoading stays set until Trata_Saida, so the field assignments below do not change the
		' toolbar.
		fLoading = True
		
		With oCadSolic
			.BuscaSolicitacao(lCodPessoaRequisitante, lCodPessoaMovida)
			If Not .SolicAltSalariais Is Nothing Then
				If oCadSolic.SolicAltSalariais.Count > 0 Then
					oSolic = .Item(1)
					With oSolic
						
						'necessário para atualizar grid após salvar
						lCodPessoaRequisitante = .CodRequisitante
						CRMATR1.CR_SetPessoa(lCodPessoaRequisitante)
						
						'necessário para atualizar grid após salvar
						lCodPessoaMovida = .CodRequisitado
						CRMATR2.CR_SetPessoa(lCodPessoaMovida)
						
						'informações da segunda aba
						txObservacao.Text = .Observacao
						lCodPessoaAprovador = .CodAprovador
						CRMATR3.CR_SetPessoa(lCodPessoaAprovador)
						
                        txeDataAcaoAprovador.Text = .DataAprovacao
                        txObservacao.Text = .Observacao
						cbSituacao.ListIndex = .Situacao
						
						txeDataInclusao.Text = .DataRequisicao
						txCargo.Text = .CodCargo
                        lblCargo.Caption = CR77Lib.oModObj.CR_f76GetNomeCargo(P_EmpCargo, .CodCargo)
                        ' A positive level is matched against the number before the first "-" of
                        ' each cbNiveis entry. For level 3 and entries "1 - ...", "2 - ...", "3 -
                        ' ...", ListIndex becomes 2. If no entry matches, the combo selection is
                        ' left unchanged. Level 0 shows the stored salary formatted with thousands
                        ' separators and two decimals.
                        If .NroNivel > 0 Then
                            For I = 0 To cbNiveis.ListCount - 1
                                If InStr(cbNiveis.List(I), "-") > 0 Then
                                    If (CDbl(Trim(VB.Left(cbNiveis.List(I), InStr(cbNiveis.List(I), "-") - 1))) = .NroNivel) Then
                                        cbNiveis.ListIndex = I
                                        Exit For
                                    End If
                                End If
                            Next
                        Else
                            txSalario.Text = Format6(.Salario, "#,##0.00")
                        End If
                        txeDataProg.Text = .DataProgramada
                    End With
				End If
			End If
		End With
		
Trata_Saida: 
		fLoading = False
		Me.MousePointer = VBRUN.MousePointerConstants.vbDefault
		Exit Sub
		
Trata_Erro: 
		CR_s77ExibeMsg(Err, "Busca Dados")
		Resume Trata_Saida
		Resume
		
	End Sub
	
	''' <summary>
	''' Rebuilds the grid from the database with the current situation and date filters. Invalid or
	''' empty dates are sent as "", and each request becomes one row starting at row 1.
	''' </summary>
	Private Sub sCarregaGrade()
		
		Dim nRow As Short
        Dim iRow As Short

        On Error GoTo Trata_Erro
		
		Me.MousePointer = VBRUN.MousePointerConstants.vbHourglass
		
		fLoading = True
		
		'limpa as linhas do grid, mantendo a configuração de colunas
		With grGrid
			' Dropping to the header row clears old data but keeps the column setup. Resizing to
			' Height/200 then fills the visible area with blank rows, so a height of 3000 gives 15
			' rows.
			.Rows = 1
			.Rows = .Height / 200
		End With
		
		iRow = 0
		
		'pega registros do banco de dados e atribui ao grid
		With oCadSolic
			
			'Atribui valores dos filtros
			.SelSituacao = cbSelSituacao.ListIndex
			If IsDate6(mskDataIni(0).FormattedText) Then
                .DataIni = mskDataIni(0).FormattedText
            Else
                .DataIni = ""
            End If
            If IsDate6(mskDataFim(0).FormattedText) Then
                .DataFim = mskDataFim(0).FormattedText
            Else
                .DataFim = ""
            End If
			.Carrega((cbSelSituacao.ListIndex))
			For Each oSolic In .SolicAltSalariais
				
				iRow = iRow + 1
				
				' The grid grows one row at a time once the records outnumber the blank rows.
				If iRow > grGrid.Rows - 1 Then
					grGrid.Rows = iRow + 1
				End If
				
				grGrid.Row = iRow
				
				'Requisitante
				grGrid.Col = 0
				grGrid.CellAlignment = MSFlexGridLib.AlignmentSettings.flexAlignLeftBottom
				grGrid.Text = ""
				' The cell shows "registration-name" only when a name is found for the code.
				' Otherwise it stays blank, and a blank column 0 is what the click handlers treat
				' as an empty row.
				If oSolic.CodRequisitante <> 0 Then
					oModObj.CR_fGetNomePessoa(oSolic.CodRequisitante)
					If Trim(oModObj.CR_retNomePessoa) <> "" Then
						grGrid.Text = oModObj.CR_retMatricula & "-" & oModObj.CR_retNomePessoa
					End If
				End If
				
				'Colaborador
				grGrid.Col = 1
				grGrid.CellAlignment = MSFlexGridLib.AlignmentSettings.flexAlignLeftBottom
				grGrid.Text = ""
				If oSolic.CodRequisitado <> 0 Then
					oModObj.CR_fGetNomePessoa(oSolic.CodRequisitado)
					If Trim(oModObj.CR_retNomePessoa) <> "" Then
						grGrid.Text = oModObj.CR_retMatricula & "-" & oModObj.CR_retNomePessoa
					End If
				End If
				
				'Data Inclusão
				grGrid.Col = 2
				grGrid.CellAlignment = MSFlexGridLib.AlignmentSettings.flexAlignCenterCenter
				grGrid.Text = Format6(oSolic.DataRequisicao, "dd/mm/yyyy")
				
				'Situação
				grGrid.Col = 3
				grGrid.CellAlignment = MSFlexGridLib.AlignmentSettings.flexAlignCenterCenter
				' Situacao is used directly as an index into cbSituacao, so a value outside 0 to 2
				' raises an error, which Trata_Erro handles.
				grGrid.Text = cbSituacao.List(oSolic.Situacao)
				
				'Data Aprovação
				grGrid.Col = 4
				grGrid.CellAlignment = MSFlexGridLib.AlignmentSettings.flexAlignCenterCenter
				grGrid.Text = ""
				If IsDate6(oSolic.DataAprovacao) Then
					grGrid.Text = Format6(oSolic.DataAprovacao, "dd/mm/yyyy")
				End If
				
				' coluna oculta (codigo requisitante)
				grGrid.Col = 5
				grGrid.Text = CStr(oSolic.CodRequisitante)
				'coluna oculta (codigo do colaborador)
				grGrid.Col = 6
				grGrid.Text = CStr(oSolic.CodRequisitado)
				
				DoEvents6()
				
			Next oSolic
			
		End With
		
		'é feio mas é necessário mostrar a janela
		If iRow > 0 Then
			SSTab1.Enabled = True
			If fModoExibe And Val(txSalario.Text) > 0 Then
				sCarregaObjeto()
				grGrid.Row = nRow
				grGrid.Col = 0
                grGrid.ColSel = grGrid.Cols - 1
                CRTBAR1.CR_ClicaBotao(crBtnEXIBE)
				fModoExibe = False
			Else
				CRTBAR1.CR_SetBarra("1222220")
			End If
		
		Else
			CRTBAR1.CR_SetBarra("1222220")
		End If
		
Trata_Saida: 
		fLoading = False
		Me.MousePointer = VBRUN.MousePointerConstants.vbDefault
		Exit Sub
		
Trata_Erro: 
		CR_s77ExibeMsg(Err, "Carga da Tela")
		Resume Trata_Saida
		Resume
		
End Sub
	
	''' <summary>
	''' Returns the edit tab to its empty state and resets the three person pickers, with fLoading
	''' set so that no Change handler alters the toolbar.
	''' </summary>
	Private Sub sLimpaTela()
		
		On Error GoTo Trata_Erro
		
		Me.MousePointer = VBRUN.MousePointerConstants.vbHourglass
		fLoading = True
		
		' Each date mask is removed before its text is emptied. The GotFocus handlers put the
		' "##/##/####" mask back when the user enters the field.
		txeDataInclusao.Mask = ""
		txeDataInclusao.Text = ""
		txeDataProg.Mask = ""
		txeDataProg.Text = ""
		txeDataAcaoAprovador.Mask = ""
		txeDataAcaoAprovador.Text = ""
		txSalario.Text = ""
		cbNiveis.Clear()
		txGrupo.Text = ""
		txTabSal.Text = ""
		txClasse.Text = ""
		txCargo.Text = ""
		lblCargo.Caption = ""
		lblCodTabRef.Caption = ""
		lblTabRefVig.Caption = ""
		txObservacao.Text = ""
		' The salary box is shown and the level combo hidden until sBuscaDadosCargo finds levels
		' for a cargo.
		txSalario.Visible = True
		cbNiveis.Visible = False
		fraDados.Enabled = False
		CRMATR1.CR_Reset()
        CRMATR2.CR_Reset()
        CRMATR3.CR_Reset()
Trata_Saida:
		fLoading = False
		Me.MousePointer = VBRUN.MousePointerConstants.vbDefault
		Exit Sub
		
		
Trata_Erro: 
		CR_s77ExibeMsg(Err, "Limpeza da Tela")
		Resume Trata_Saida
		Resume
		
End Sub
	
	''' <summary>
	''' Binds every data object and the picklist to the session's database, reads the
	''' benefit-by-cargo option, sets the picker defaults before starting the three pickers, then
	''' builds and loads the grid.
	''' </summary>
	Private Sub Form_Load() Handles MyBase.Load
        
		setaHelpContextID(Me)
		Me.Icon = CType(FMDI, VBLibrary.VB6Form).Icon
        CR_s77SetLeftPos(Me, 0)

        CR_s77SetRPreviewDim(Report1, lblTitulo.Caption)
		'Inicia a tab
		SSTab1.Tab = 0
		SSTab1.TabCaption(1) = "..."
		SSTab1.TabEnabled(1) = False
		
		With oCadSolic
			.BDClasse = HSIS.BDClasse
			.BDConexao = HSIS.BDConexao
		End With
		
		P_tbsParGbl4 = Val(oModObj.CR_fGetParamGlobal(4))
		
		' The option manager is switched to module 2 to read its option 0, where "" or "0" means
		' off. It is then switched back to this session's module.
		With oOpcMgr
			.CR_NroModulo = 2
			I_sArgRet = .CR_GetValorOpcao(0)
			If I_sArgRet = "" Or I_sArgRet = "0" Then
				lfBenefPorCargo = False
			Else
				lfBenefPorCargo = True
			End If
			
			.CR_NroModulo = HSIS.NroModulo
			I_sArgRet = .CR_GetValorOpcao(0)
		End With
		
		With MATRIC
			.Cadastro = CRSelMat80.crEnumTipoCadastro.e0SoColaborador
			.Pessoa = CRSelMat80.crEnumTipoPessoa.e0Pessoa_Todas
			.Situacao = CRSelMat80.crEnumUltimaSituacao.e0ultsit_Todas
			.PermiteSelecao = True
			.Candidato = 0
		End With
		
		Dim iFRet As Boolean

        iFRet = CR_fStartMATRIC(CRMATR1)
        iFRet = CR_fStartMATRIC(CRMATR2)
        iFRet = CR_fStartMATRIC(CRMATR3)
		
		
		With oSalPes
			.BD = HSIS.BDConexao
			.TipoBanco = HSIS.BDClasse
		End With
		
		With oCargoClasse
			.BD = HSIS.BDConexao
			.TipoBanco = HSIS.BDClasse
		End With
		
		With oTabSal
			.BD = HSIS.BDConexao
			.TipoBanco = HSIS.BDClasse
		End With
		
		
		With oTabRef
			.BD = HSIS.BDConexao
			.TipoBanco = HSIS.BDClasse
		End With
		
		
		With PL1
			.DBClasse = HSIS.BDClasse
			.DBConexao = HSIS.BDConexao
		End With
		
		' The salary box starts hidden. sLimpaTela or sBuscaDadosCargo shows it when no level
		' combo applies.
		txSalario.Left = 960
		txSalario.Visible = False
		lblCodTabRef.Caption = ""
		lblTabRefVig.Caption = ""
		
		sMontaTela()
		sCarregaGrade()
		
    End Sub
	
	''' <summary>
	''' Errors are ignored so that saving the window position and releasing the objects cannot block
	''' closing the form.
	''' </summary>
	Private Sub Form_Unload(ByRef Cancel As Short) Handles MyBase.Unload
		
		On Error Resume Next
		
		Call CR_s77SetLeftPos(Me, 1)
		
		oCadSolic = Nothing
		oSolic = Nothing
		
	End Sub
	
	''' <summary>
	''' A click on a row with a blank first column is a filler row and resets the toolbar. Otherwise
	''' the requester and collaborator codes come from hidden columns 5 and 6, converted to Integer
	''' under Option Strict Off.
	''' </summary>
	Private Sub grGrid_Click() Handles grGrid.Click
		
		With grGrid
			.Row = grGrid.RowSel
			.Col = 0
			
			If .Text = "" Then
				CRTBAR1.CR_SetBarra("1222220")
				Exit Sub
			Else
				'codigo da pessoa requisitante
				.Col = 5
				lCodPessoaRequisitante = Trim(.Text)
				'Codigo do colaborador selecionado
				.Col = 6
				lCodPessoaMovida = Trim(.Text)
				' In selection mode only the first column stays selected. In normal mode the whole
				' row is highlighted.
				If fModoSelecao Then
					CRTBAR1.CR_SetBarra("2222210")
					.ColSel = 0
					Exit Sub
				Else
					CRTBAR1.CR_SetBarra("2112120")
				End If
			End If
			
			.Col = 0
			.ColSel = grGrid.Cols - 1
			
		End With
		
	End Sub
	
	''' <summary>
	''' A double-click on a filled row acts like the EXIBE button.
	''' </summary>
	Private Sub grGrid_DblClick() Handles grGrid.DblClick
		
		With grGrid
			.Col = 0
			
			If .Text = "" Then
				CRTBAR1.CR_SetBarra("1222220")
				Exit Sub
			Else
				CRTBAR1.CR_ClicaBotao(crBtnEXIBE)
				
				.Col = 0
				.Row = .RowSel
				
			End If
			
		End With
		
	End Sub
	
	''' <summary>
	''' The date filter masks are applied lazily: on change for the end date and on focus for the
	''' start date.
	''' </summary>
	Private Sub mskDataFim_Change(ByRef Index As Short)
		mskDataFim(0).Mask = "##/##/####"
	End Sub
	
	Private Sub mskDataIni_GotFocus(ByRef Index As Short)
		mskDataIni(0).Mask = "##/##/####"
	End Sub
	
	''' <summary>
	''' When a cargo is picked, CStr(Val(...)) normalizes its code, so "007" is checked as "7". When
	''' lfBenefPorCargo is on and the cargo has no general-benefit link for the collaborator, it is
	''' rejected and txCargo keeps its previous value. Because the test uses And, the link check
	''' runs even when the option is off.
	''' </summary>
	Private Sub PL1_Change(ByVal Indice As Short, ByVal Status As Boolean) Handles PL1.Change
		
		If Status Then
			Select Case Indice
				
				Case 0 'Cargo
					If Not oModObj.CR_f76GetBenefGeralVincCargo(P_EmpBenef, P_EmpCargo, CStr(Val(PL1.Retorno1)), lCodPessoaMovida) And lfBenefPorCargo Then
						oErr.CR_Msg(571, 16, "Crítica")
                        Me.MousePointer = VBRUN.MousePointerConstants.vbDefault
                        Exit Sub
                    End If
                    txCargo.Text = CStr(PL1.Retorno1)
                    P_crgCodCargo = txCargo.Text
                    lblCargo.Caption = CStr(PL1.Retorno2)
					P_crgDenominacao = lblCargo.Caption
			End Select
		End If
		
		Me.MousePointer = VBRUN.MousePointerConstants.vbDefault
		
	End Sub
	
	Private Sub PL1_TrapError(ByVal Tipo As Short, ByVal CodErro As Integer, ByVal Descricao As String, ByVal OndeOcorreu As String) Handles PL1.TrapError
		
		Dim bRet As Short = oErr.CR_ExibeErros(CodErro, Descricao, 16, "Picklist", Tipo)
		Me.MousePointer = VBRUN.MousePointerConstants.vbDefault
		
	End Sub
	
	''' <summary>
	''' Leaving the edit tab triggers a search, so the grid is refreshed and any unsaved edit is
	''' dropped.
	''' </summary>
	Private Sub SSTab1_Click(ByRef PreviousTab As Short) Handles SSTab1.Click
		If PreviousTab = 1 Then
            CRTBAR1.CR_ClicaBotao(crBtnBUSCA)
        End If
    End Sub
	
	''' <summary>
	''' Typing in the date or observation fields marks the record as changed, except while fLoading
	''' is set.
	''' </summary>
	Private Sub txeDataAcaoAprovador_Change() Handles txeDataAcaoAprovador.Change
		If Not fLoading Then
			CRTBAR1.CR_SetBarra("2221120")
		End If
	End Sub
	
	Private Sub txeDataAcaoAprovador_GotFocus() Handles txeDataAcaoAprovador.GotFocus
		txeDataAcaoAprovador.Mask = "##/##/####"
	End Sub
	
	Private Sub txeDataInclusao_Change() Handles txeDataInclusao.Change
		If Not fLoading Then
			CRTBAR1.CR_SetBarra("2221120")
		End If
	End Sub
	
	Private Sub txeDataInclusao_GotFocus() Handles txeDataInclusao.GotFocus
		txeDataInclusao.Mask = "##/##/####"
	End Sub
	
	Private Sub txeDataProg_GotFocus() Handles txeDataProg.GotFocus
		txeDataProg.Mask = "##/##/####"
	End Sub
	
	Private Sub txObservacao_Change() Handles txObservacao.Change
		If Not fLoading Then
			CRTBAR1.CR_SetBarra("2221120")
		End If
	End Sub
	
	''' <summary>
	''' Loads the collaborator's current salary record for P_EmpCargo into the cargo and salary
	''' controls. Retorno 1 shows a not-found message, and any other non-zero Retorno goes to the
	''' error display. It then passes the cargo and level to sBuscaDadosCargo.
	''' </summary>
	Public Sub sMostraTela()
		
		On Error Resume Next

        Dim iNivelSalarial As Short
		
		Me.MousePointer = VBRUN.MousePointerConstants.vbHourglass
		
		'Inicializa variáveis
		txGrupo.Text = ""
		txClasse.Text = ""
		
		'Busca Cargo da Pessoa
		With oSalPes
			.CodPessoa = lCodPessoaMovida
			.MontaSet(P_EmpCargo)
			If .Retorno = 1 Then
				Me.MousePointer = VBRUN.MousePointerConstants.vbDefault
				oErr.CR_Msg(183, 16, "Busca")
				GoTo Trata_Saida
			ElseIf .Retorno <> 0 Then 
				Me.MousePointer = VBRUN.MousePointerConstants.vbDefault
				GoTo Trata_Erro
			End If
			P_crgCodCargo = .CodCargo
			P_crgDenominacao = .CargoDenominacao
			txCargo.Text = CStr(.CodCargo)
			lblCargo.Caption = .CargoDenominacao
			iNivelSalarial = CShort(.NivelSalarial)
			' The record's salary-table code becomes P_crgCodGrupoCd, which sBuscaDadosCargo uses
			' to pick the group when multiple group links are enabled.
			P_crgCodGrupoCd = .CodTabSalarial
			txSalario.Text = Format6(.ValorSalario, "#,##0.00")
			
			sBuscaDadosCargo(.CodCargo, iNivelSalarial)
			
		End With
		
Trata_Saida: 
		Me.MousePointer = VBRUN.MousePointerConstants.vbDefault
		Exit Sub
		
Trata_Erro: 
        Dim iRet As Short = oErr.CR_ExibeErros(Err.Number, Err.Description, 16, "sMostraTela", 0)
        Resume Trata_Saida
		Resume
		
	End Sub
    ''' <summary>
    ''' Finds the cargo's group and class, then the group's salary table, fills cbNiveis with that
    ''' class's levels and finally looks up the reference table. When no level list is loaded, the
    ''' free salary box stays in use.
    ''' </summary>
    Private Sub sBuscaDadosCargo(ByVal pCodcargo As String, ByVal pNroNivel As Short)

        On Error GoTo Trata_Erro

        'Sempre que mudar de cargo  tem que verificar se pode ser removido do grupo/classe modificando
        'as colunas do grid de cargos

        Me.MousePointer = VBRUN.MousePointerConstants.vbHourglass

        'Inicializa variaveis
        sCodGrupo = ""
        sCodClasse = ""

        With oCargoClasse
            .CodEmpresa = P_EmpCargo
            .CodCargo = pCodcargo
            If C_Opcoes.VincMultplGrupoCargo And P_crgCodGrupoCd <> "" Then
                .CodGrupo = P_crgCodGrupoCd
            Else
                .CodGrupo = ""
            End If
            .LocalizaCargo()
            If .Retorno = 0 Then
                sCodGrupo = .CodGrupo
                sCodClasse = .CodClasse
                txClasse.Text = sCodClasse
                txGrupo.Text = sCodGrupo & "-" & .Denominacao
            ' Retorno 2 ends the lookup and leaves the group and class fields empty. Any other
            ' non-zero value continues with no group, so the code takes the branch for a cargo
            ' without a group.
            ElseIf .Retorno = 2 Then
                GoTo Trata_Saida
            End If
        End With

        'BUSCA DADOS DO CARGO
        cbNiveis.Visible = False
        txTabSal.Text = ""

        If sCodGrupo <> "" Then
            'Aqui temos que fazer de conta que Não está controlando mais histórico,
            'pois queremos o valor atual e vigente
            '20/2/2008 - Essa função agora precisa do Cod_Sind, que ainda não foi
            'considerado na Consulta da Alteração.
            If oModObj.CR_fGetTabSalVigente(0, sCodGrupo, sCodTabela, dDataVigencia, P_tbsParGbl4, lsCodSind) Then
                If sCodTabela = "" Then
                    txTabSal.Text = "Não há Tabela Salarial vigente para este Grupo"
                    sBuscaTbSalRef(pCodcargo, sCodClasse)
                    txSalario.Visible = True
                    GoTo Trata_Saida
                Else
                    txTabSal.Text = "Vigência: " & dDataVigencia
                    With oTabSal
                        .CodEmpresa = P_EmpCargo
                        .CodGrupo = sCodGrupo
                        .CodTabela = sCodTabela
                        .DataVigencia = CStr(dDataVigencia)
                        .TotalSet = False
                        .MontaSet(crEnumTBSModoMontaSet.e0tbsSemDatas)
                        If .Retorno = 0 Then
                            txTabSal.Text = sCodTabela & " - " & oTabSal.Denominacao
                            .CarregaNiveis(cbNiveis, sCodClasse)
                            If .Retorno = 1 Then
                                Dim iRetNiveis As Short = oErr.CR_ExibeErros(253,"",16,"Crítica", 1)
                            ElseIf .Retorno = 0 Then 
                                cbNiveis.Visible = True
                                txSalario.Visible = False
                                ' The level number is used directly as the combo index. Level 2
                                ' with five entries selects index 2, while level 0 or level 7 with
                                ' five entries falls back to index 0.
                                If pNroNivel > 0 And pNroNivel < cbNiveis.ListCount Then
                                    cbNiveis.ListIndex = pNroNivel
                                Else
                                    cbNiveis.ListIndex = 0
                                End If
                            End If
                        End If
                    End With
                End If
            End If
            ' The reference table is looked up in every case, including when the salary table was
            ' found.
            sBuscaTbSalRef(pCodcargo, sCodClasse)
        Else
            sBuscaTbSalRef(pCodcargo, sCodClasse)
            txSalario.Visible = True
            txGrupo.Text = "Este Cargo não está associado a um Grupo de Atividades"
        End If

Trata_Saida: 
        Me.MousePointer = VBRUN.MousePointerConstants.vbDefault
        Exit Sub

Trata_Erro: 
        Dim iRet As Short = oErr.CR_ExibeErros(Err.Number, Err.Description, 16, "Busca Dados do Cargo", 0)
        Resume Trata_Saida
    End Sub
    ''' <summary>
    ''' Shows the reference salary table for the group found by sBuscaDadosCargo, which it reads
    ''' through the sCodGrupo field. It does nothing when the cargo or class is empty, and in that
    ''' case it returns before Trata_Saida, leaving the cursor to the caller.
    ''' </summary>
    Private Sub sBuscaTbSalRef(ByVal pCodcargo As String, ByVal PCodClasse As String)
		
		On Error GoTo Trata_Erro

        Dim sCodTRef As String = ""
        Dim dDtVigTRef As Object = Nothing

        If pCodcargo = "" OrElse PCodClasse = "" Then
            Exit Sub
        End If

        ' Asks CR_fGetTabSalVigente with first argument 1, where the salary table lookup uses 0.
        ' An empty code returned means there is no reference table in force for the group.
        If oModObj.CR_fGetTabSalVigente(1, sCodGrupo, sCodTRef, dDtVigTRef, 0, "") Then
            If sCodTRef = "" Then
                lblCodTabRef.Caption = ""
                lblTabRefVig.Caption = "Não há Tabela Salarial de Referência vigente para este Grupo"
                GoTo Trata_Saida
            Else
                lblTabRefVig.Caption = "Vigência: " & dDtVigTRef
                With oTabRef
                    .CodEmpresa = P_EmpCargo
                    .CodGrupo = sCodGrupo
                    .CodTabela = sCodTRef
                    .DataVigencia = dDtVigTRef
                    .TotalSet = False
                    .MontaSet(crEnumTBRModoMontaSet.e0tbrSemDatas)
                    If .Retorno = 0 Then
                        lblCodTabRef.Caption = .CodTabela & " - " & oTabRef.Denominacao
                    End If
                End With
            End If
        End If

Trata_Saida: 
        Me.MousePointer = VBRUN.MousePointerConstants.vbDefault
        Exit Sub

Trata_Erro: 
        Dim iRet As Short = oErr.CR_ExibeErros(Err.Number, Err.Description, 16, "Busca Tabela Referência", 0)
        Resume Trata_Saida
    End Sub
End Class
