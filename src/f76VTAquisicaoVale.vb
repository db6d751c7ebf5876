' Records an acquisition of transport passes for a line at a branch. Form_Load gives the three
' record objects the shared connection and fills grCot with each enabled line and its fare.
' Clicking a grid row loads that line into oLinha, puts its code in Text1 and unlocks the entry
' frame. The branch is chosen through the PL1 picklist, which fills txNroFilial. Confirming adds
' the entered amount to the stored stock and writes a history record, both in one transaction
' unless BDClasse is 2. TipoPassagem of the loaded line decides whether the amount is a value or a
' quantity.
Imports VB = Microsoft.VisualBasic
Imports VBLibrary
Imports CRLib80
Imports CRSql80
Imports ADODB
Imports CRSegMgr80
Imports CRSelMat80
Imports CRHstSal80
Imports CR_URLCheck
Partial Friend Class f76VTAquisicaoVale
	Inherits VB6Form
	''' <summary>
	''' Holds the line loaded by the last MontaSet; TipoPassagem is read by IndValor_LostFocus and
	''' cmdHistAqs_Click, so those assume a row was clicked first.
	''' </summary>
	Dim oLinha As New oVTLinha
	Dim oEstVlTr As New oVTEstoque
	Dim oHstAVT As New oVTHistAquisicao
	''' <summary>
	''' Set once in Form_Load, then used for the privilege check on confirm and handed to the
	''' history form.
	''' </summary>
	Dim lsUsrPrivInd As String = ""
	''' <summary>
	''' Resets the branch, date and amount fields and locks the entry controls; Text1 and Text2 keep
	''' the selected line.
	''' </summary>
	Private Sub cmdCancel_Click() Handles cmdCancel.Click
		txNroFilial.Text = ""
		txNomeFilial.Text = ""

		' Mask is emptied before Text so a blank value can be set; IndData_GotFocus restores the
		' mask.
		IndData.Mask = "" : IndData.Text = ""

		IndValor.Text = ""

		frAqs.Enabled = False
		cmdHistAqs.Enabled = False
		cmdCancel.Enabled = False
		cmdConfirma.Enabled = False
	End Sub
	
	Private Sub cmdConfirma_Click() Handles cmdConfirma.Click
		
		' Without the complement privilege the entry is cleared and nothing is saved.
		If Not CR_f76ChecaUsrPriv(lsUsrPrivInd, crEnumPrivilegios.enumComplementar, 0) Then
			Call cmdCancel_Click()
			Exit Sub
		End If
		
		Dim a As Short
		Dim lbTrans As Short = 0
		
		If Trim(txNroFilial.Text) = "" Then
			a = oErr.CR_Msg(24, vbInformation, "Crítica")
			cmdPlst.SetFocus()
		ElseIf Not VB6Methods.IsDate6(IndData.Text) Then
			a = oErr.CR_Msg(22, vbInformation, "Crítica")
			IndData.SetFocus()
		Else
			' A non-numeric amount becomes 0 and so hits the same message 24 used for a missing
			' branch.
			If Not VB6Methods.IsNumeric6(Trim(IndValor.Text)) Then
				IndValor.Text = 0
			End If
		
			If CDbl(IndValor.Text) = 0 Then
				a = oErr.CR_Msg(24, vbInformation, "Crítica")
				IndValor.SetFocus()
			
			Else
				Me.MousePointer = VBRUN.MousePointerConstants.vbHourglass
			
				On Error GoTo TrataErro
				' lbTrans = -1 marks an open transaction so PassaErro knows a rollback is due.
				If HSIS.BDClasse <> 2 Then _
				HSIS.BDConexao.BeginTrans()
				lbTrans = -1
			
				' The current stock is read before saving, e.g. stock 100 plus 25 entered gives
				' Estoque 125, while the history gets EstqAnt 100 and Aquisicao 25.
				Dim ldEstoque As Double = oModObj.CR_fGetEstqVlTrans(HSIS.CodEmpresa, Text1.Text, (txNroFilial.Text))

				With oEstVlTr
					.CodLinha = Text1.Text
					.CodEmpresa = HSIS.CodEmpresa
					.NroFilial = CShort(txNroFilial.Text)
					.Estoque = ldEstoque + CDbl(IndValor.Text)
					.Salva(-1)
					' A nonzero Retorno jumps straight to the rollback, showing no message from
					' this form.
					If .Retorno <> 0 Then GoTo PassaErro
				End With

				With oHstAVT
					.CodLinha = Text1.Text
					.CodEmpresa = HSIS.CodEmpresa
					.NroFilial = Val(txNroFilial.Text)
					.DtAquisicao = IndData.Text : IndData.Mask = ""
					.EstqAnt = ldEstoque
					.Aquisicao = CDbl(IndValor.Text)
					.Salva(-1)
					If .Retorno <> 0 Then GoTo PassaErro
				End With
			
				' After a commit the fields are cleared, but Text1, cmdCancel and cmdConfirma stay
				' as they were, unlike cmdCancel_Click.
				If HSIS.BDClasse <> 2 Then _
				HSIS.BDConexao.CommitTrans()
				lbTrans = 0

				txNroFilial.Text = ""
				txNomeFilial.Text = ""

				IndData.Mask = "" : IndData.Text = ""
				IndValor.Text = ""

				frAqs.Enabled = False
				cmdHistAqs.Enabled = False
				Me.MousePointer = VBRUN.MousePointerConstants.vbDefault
				Exit Sub
			
TrataErro:
				' A result of 5 resumes after the failing statement; any other result falls
				' through to the rollback.
				a = oErr.CR_TrataErros(Err.Number, ErrorToString(), 0, "Atualização")
				If a = 5 Then Resume Next
			
PassaErro:
				If lbTrans Then
					If HSIS.BDClasse <> 2 Then _
					HSIS.BDConexao.RollbackTrans()
				End If
				lbTrans = 0
				Me.MousePointer = VBRUN.MousePointerConstants.vbDefault
			End If
		End If
	End Sub
	
	Private Sub cmdHistAqs_Click() Handles cmdHistAqs.Click
		
		' The line type and code go to the history form through the shared VT_ variables, which
		' must be set before Show.
		Call cmdCancel_Click()
		
		VT_aqvTipoPassagem = CShort(oLinha.TipoPassagem)
		VT_aqvCodLinha = Text1.Text
		
		Me.MousePointer = VBRUN.MousePointerConstants.vbHourglass
		VT_UsrPrivInd = lsUsrPrivInd
		f76VTAquisicaoHistorico.Show(0, Nothing)
		VB6Methods.DoEvents6()
		Me.Refresh()
		Me.MousePointer = VBRUN.MousePointerConstants.vbDefault
	End Sub
	
	Private Sub cmdOK_Click()

		VB6Methods.Unload6(Me)
	End Sub

	Private Sub cmdPlst_Click() Handles cmdPlst.Click
		Me.MousePointer = VBRUN.MousePointerConstants.vbHourglass

		PL1.DBClasse = HSIS.BDClasse
		PL1.DBConexao = HSIS.BDConexao
		PL1.Tipo = CRPLst80.crEnumTipoPickList.fPKLST
		PL1.Titulo = "Filiais"
		PL1.Campo1 = "filNroFilial"
		PL1.Campo2 = "filNomeFilial"
		' Quotes in the company code are doubled before going into the filter; only branches with
		' filHabilitado null or 0 are listed, and the choice returns through PL1_Change.
		PL1.Sql = "FILIAL WHERE filCodEmpresa='" & Replace(HSIS.CodEmpresa, "'", "''") & "' AND (filHabilitado Is Null OR filHabilitado = 0)"
		PL1.SqlOrdCod = "ORDER BY filNroFilial ASC"
		PL1.Ativa()

	End Sub

	Private Sub CRTBAR1_Clicado(ByVal Button As Object) Handles CRTBAR1.Clicado

		On Error GoTo TrataErro

		Select Case Button.Key
			Case "SAI"
				VB6Methods.Unload6(Me)
			Case "INCLUI" ' Inclui
			Case "EDITA" ' Altera
			Case "EXCLUI" ' Exclui
			Case "SALVA" ' Salva (inclusão e alteração)
			Case "CANCELA" ' Cancela
			Case "IMPRIME" ' Imprime
		End Select
SaiTrataErro:

		Me.MousePointer = VBRUN.MousePointerConstants.vbDefault
		Exit Sub
TrataErro:
		' After showing the error it resumes at SaiTrataErro so the pointer is restored.
		Dim a As Short = oErr.CR_ExibeErros(Err.Number, Err.Description, 16, "Operação", 0)
		Resume SaiTrataErro

	End Sub
	
	Private Sub Form_Load() Handles MyBase.Load
		
		CR77Lib.setaHelpContextID(Me)

		Me.Icon = FMDI.Icon

		lsUsrPrivInd = C_CES.C_Priv.VTAquis

		CRTBAR1.CR_MostraTitulo(HSIS.MostraTituloTBar)

		CRTBAR1.CR_SetBarra("0000000")

		'Linha 
		With oLinha
			' Each object gets the same connection and database type; sMostraGrid's MontaSet
			' relies on this having run.
			.BD = HSIS.BDConexao
			.TipoBanco = CShort(HSIS.BDClasse)
		End With

		With oEstVlTr
			.BD = HSIS.BDConexao
			.TipoBanco = CShort(HSIS.BDClasse)
		End With

		With oHstAVT
			.BD = HSIS.BDConexao
			.TipoBanco = CShort(HSIS.BDClasse)
		End With

		Me.Left = 100
		Me.Top = 100

		'Carga do Grid...
		With grCot
			.Cols = 3
			' Row count comes from the grid height, e.g. height 2300 gives 10 rows.
			.Rows = (grCot.Height / 230)
			.set_FixedAlignment(0, MSFlexGridLib.AlignmentSettings.flexAlignCenterBottom)
			.set_FixedAlignment(1, MSFlexGridLib.AlignmentSettings.flexAlignCenterBottom)
			.set_FixedAlignment(2, MSFlexGridLib.AlignmentSettings.flexAlignCenterBottom)
			.set_ColWidth(0, 1000)
			.set_ColWidth(1, 5500)
			.set_ColWidth(2, 1200)
			.Row = 0
			.Col = 0 : .Text = "Código"
			.Col = 1 : .Text = "Denominação"
			.Col = 2 : .Text = "Valor"

		End With

		sMostraGrid()

	End Sub

	Private Sub Form_Unload(ByRef Cancel As Short) Handles MyBase.Unload
		On Error Resume Next

		Me.MousePointer = VBRUN.MousePointerConstants.vbHourglass

		Me.MousePointer = VBRUN.MousePointerConstants.vbDefault
	End Sub

	Private Sub grCot_Click() Handles grCot.Click

		' Only column 0 is tested, so clicking an empty filler row resets the entry.
		grCot.Col = 0
		If Trim(grCot.Text) = "" Then
			cmdCancel_Click()
			Exit Sub
		End If

		'Verifica Condição da Linha 
		oLinha.TpAcesso = 1
		oLinha.CodLinha = (grCot.Text)
		oLinha.MontaSet()
		' If the clicked code cannot be loaded, the entry controls stay locked.
		If oLinha.Retorno Then
			Me.MousePointer = VBRUN.MousePointerConstants.vbDefault
			Exit Sub
		End If

		frAqs.Enabled = True
		cmdHistAqs.Enabled = True
		cmdCancel.Enabled = True
		cmdConfirma.Enabled = True

		Text1.Text = (grCot.Text)
		' Column 1 is selected so Text2 receives the description.
		grCot.Col = 1 : txNroFilial.Text = "" : txNomeFilial.Text = ""
		IndData.Mask = "" : IndData.Text = ""
		IndValor.Text = ""

		Text2.Text = grCot.Text

		' Type 3 is labelled as a value, others as a quantity; IndValor_LostFocus makes the same
		' test, e.g. 1234.25 shows "1,234.25" for type 3 and "1,234" otherwise.
		If CDbl((oLinha.TipoPassagem)) = 3 Then
			Label7.Caption = "Aquisição (Valor)"
		Else
			Label7.Caption = "Aquisição (Qtde)"
		End If

		cmdPlst.SetFocus()

	End Sub

	Private Sub IndData_GotFocus() Handles IndData.GotFocus
		IndData.Mask = "##/##/####"
	End Sub

	Private Sub IndValor_LostFocus() Handles IndValor.LostFocus
		If CDbl((oLinha.TipoPassagem)) = 3 Then
			IndValor.Text = VB6Methods.Format6(IndValor.Text, "###,###,###,##0.00", 0, 0)
		Else
			IndValor.Text = VB6Methods.Format6(IndValor.Text, "###,###,###,##0", 0, 0)
		End If
	End Sub
	
	Private Sub sMostraGrid()
		
		On Error GoTo TrataErro
		
		Dim lIndLinha As Short
		Dim lIndLinhaMax As Short
		Me.MousePointer = VBRUN.MousePointerConstants.vbHourglass
		
		With grCot
			.Rows = 1
			' Setting Rows to 1 first drops the old rows before sizing again from the height.
			.Rows = (.Height / 235)
		End With
		
		oLinha.TpAcesso = 0
		oLinha.MontaSet()
		If oLinha.Retorno Then
			Me.MousePointer = VBRUN.MousePointerConstants.vbDefault
			Exit Sub
		End If
		
		grCot.Redraw = False
		lIndLinha = 1
		lIndLinhaMax = CShort(grCot.Rows - 1)
		' Reads until Retorno becomes nonzero, showing only records with Habilitado 0; with 10
		' rows lIndLinhaMax is 9, and writing row 9 makes lIndLinha 10, so Rows grows to 11.
		Do While oLinha.Retorno = 0
			If oLinha.Habilitado = 0 Then
				grCot.Row = lIndLinha
				grCot.Col = 0
				grCot.set_ColAlignment(0, MSFlexGridLib.AlignmentSettings.flexAlignCenterBottom)
				grCot.Text = (oLinha.CodLinha)
				grCot.Col = 1
				grCot.set_ColAlignment(1, MSFlexGridLib.AlignmentSettings.flexAlignLeftBottom)
				grCot.Text = (oLinha.Denominacao)
				grCot.Col = 2
				grCot.set_ColAlignment(2, MSFlexGridLib.AlignmentSettings.flexAlignLeftCenter)
				' If no fare is found the cell shows 0.00.
				If oModObj.CR_fBuscaValorPassagem((oLinha.CodLinha)) Then
					grCot.Text = VB6Methods.Format6(oModObj.CR_ValorPassagem, "#,##0.00", 0, 0)
				Else
					grCot.Text = VB6Methods.Format6(0, "#,##0.00", 0, 0)
				End If
				lIndLinha = lIndLinha + 1
				If lIndLinha > lIndLinhaMax Then
					lIndLinhaMax = lIndLinha
					grCot.Rows = lIndLinhaMax + 1
				End If
			End If
			oLinha.LeProximo()
		Loop
		grCot.Redraw = True
		Me.MousePointer = VBRUN.MousePointerConstants.vbDefault
		Exit Sub
		
TrataErro:
		Dim lTrataExibe As Short = oErr.CR_TrataErros(Err.Number, ErrorToString(), 0, "Exibição da Tela")
		If lTrataExibe = 5 Then Resume Next
		Me.MousePointer = VBRUN.MousePointerConstants.vbDefault
	End Sub
	
	Private Sub PL1_Change(ByVal Indice As Short, ByVal Status As Boolean) Handles PL1.Change
		
		' A false Status leaves the branch fields unchanged; the pointer is reset either way after
		' cmdPlst_Click set the hourglass.
		If Status Then
			txNroFilial.Text = CStr(PL1.Retorno1)
			txNomeFilial.Text = CStr(PL1.Retorno2)
		End If
		
		Me.MousePointer = VBRUN.MousePointerConstants.vbDefault
		
	End Sub
	
	Private Sub PL1_TrapError(ByVal Tipo As Short, ByVal CodErro As Integer, ByVal Descricao As String, ByVal OndeOcorreu As String) Handles PL1.TrapError
		
		' Picklist errors go through the shared handler with code 16, like the toolbar errors.
		oErr.CR_TrataErros(CodErro, Descricao, 16, "Picklist")
		Me.MousePointer = VBRUN.MousePointerConstants.vbDefault
		
	End Sub
End Class
