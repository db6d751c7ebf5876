' Form that lists the dated fare values of one line within a date range and lets the user add,
' edit, delete and print them. The caller sets CodLinha and DenLinha before the form loads,
' because Form_Load copies them into Text1 and Text2 and all later queries read Text1. Form_Load
' fills the header and default dates, then calls cmdMostra_Click, which validates the dates and
' calls sMostraGrid to fill grid rows from oLinPrc. Adding and editing pass values to a modal edit
' form through shared VT_ variables, save through oLinPrc, and reload the grid. Changing a date
' field clears and disables the grid until Mostra is pressed again.
Partial Friend Class f76VTPassagem
	Inherits VBLibrary.VB6Form

	''' <summary>
	''' One data object is reused for listing, saving and deleting; its connection is set in
	''' Form_Load, and its Retorno is read after every call.
	''' </summary>
	Dim oLinPrc As New oVTLinhaPreco

	''' <summary>
	''' Privilege key loaded in Form_Load and passed to each privilege check before include, edit,
	''' delete or print.
	''' </summary>
	Dim lsUsrPrivInd As String = ""
	Dim sCodLinha As String = ""
	Dim sDenLinha As String = ""

	Public Property CodLinha() As String
		Get
			Return sCodLinha
		End Get
		Set(ByVal Value As String)
			sCodLinha = Value
		End Set
	End Property

	Public Property DenLinha() As String
		Get
			Return sDenLinha
		End Get
		Set(ByVal Value As String)
			sDenLinha = Value
		End Set
	End Property

	Private Sub cmdMostra_Click() Handles cmdMostra.Click

		'Verifica datas

		If Not VBLibrary.VB6Methods.IsDate6(txeDataInicio.Text) Then
			VBLibrary.VB6Methods.MsgBox6("Data inválida!", MsgBoxStyle.Information, "Crítica")
			txeDataInicio.SetFocus()
			Exit Sub
		End If

		If Not VBLibrary.VB6Methods.IsDate6(txeDataFinal.Text) Then
			VBLibrary.VB6Methods.MsgBox6("Data inválida!", MsgBoxStyle.Information, "Crítica")
			txeDataFinal.SetFocus()
			Exit Sub
		End If

		' Include and the grid are re-enabled only after both dates pass, undoing what the date
		' Change handlers disabled.
		CRTBAR1.CR_SetBotao(CRToolBar80.crEnumTBBotoes.CR_TBINCLUI, CRToolBar80.crEnumTBBotaoStatus.CR_TBBOTAO_ATIVADO)
		grCot.Enabled = True

		sMostraGrid()

	End Sub

	Private Sub CRTBAR1_Clicado(ByVal Button As Object) Handles CRTBAR1.Clicado

		Dim bErro As Short

		On Error GoTo TrataErro

		Select Case Button.Key

			Case "SAI"
				VBLibrary.VB6Methods.Unload6(Me)
				Exit Sub

			Case "INCLUI"

				' A failed check exits before the hourglass is set, so skipping TrataSaida leaves
				' the pointer unchanged.
				If Not CR77Lib.CR_f76ChecaUsrPriv(lsUsrPrivInd, CRSegMgr80.crEnumPrivilegios.CR_PRIV_INCLUI, 0) Then Exit Sub

				' Mode 1 marks a new record for the edit form, which returns its result through
				' VT_CodRetorno, VT_linDataPreco and VT_linValorPassagem.
				VT_ModoOperacao = 1

				MousePointer = VBLibrary.VBRUN.MousePointerConstants.vbHourglass

				' Show(1) is modal, so the lines below run only after the edit form closes.
				f76VTPassagemEdita.Show(1, Nothing)

				VBLibrary.VB6Methods.DoEvents6()
				Refresh()

				If VT_CodRetorno Then

					With oLinPrc
						.CodLinha = Text1.Text
						.DataPreco = VT_linDataPreco
						.ValorPassagem = VT_linValorPassagem
						' Salva(1) inserts and Salva(2) updates. Retorno above 2 shows a message,
						' 0 reloads the grid, and 1 or 2 does neither. I_PrecoVTAlterado is set
						' whatever the outcome.
						.Salva(1)
						If .Retorno > 2 Then
							bErro = CR77Lib.oErr.CR_Msg(.Retorno, 16, "Salva")
						ElseIf .Retorno = 0 Then
							sMostraGrid()
						End If
						I_PrecoVTAlterado = True
					End With

				End If

			Case "EDITA"

				' Column 0 of the current row holds the date. A blank cell means no record row is
				' selected, so the toolbar falls back to the Cancel state.
				grCot.Col = 0
				If Trim(grCot.Text) = "" Then

					CRTBAR1.CR_ClicaBotao(CRToolBar80.crEnumTBBotoes.CR_TBCANCELA)
					Exit Sub

				End If

				' Editing is guarded by the include privilege, the same as adding.
				If Not CR77Lib.CR_f76ChecaUsrPriv(lsUsrPrivInd, CRSegMgr80.crEnumPrivilegios.CR_PRIV_INCLUI, 0) Then Exit Sub

				MousePointer = VBLibrary.VBRUN.MousePointerConstants.vbHourglass

				' The date and value are read back from the grid text that sMostraGrid formatted,
				' so the edit form starts from the displayed values.
				VT_linDataPreco = grCot.Text

				grCot.Col = 1
				VT_linValorPassagem = CDbl(grCot.Text)

				VT_ModoOperacao = 0

				f76VTPassagemEdita.Show(1, Nothing)
				VBLibrary.VB6Methods.DoEvents6()
				Refresh()

				If VT_CodRetorno Then
					With oLinPrc
						.CodLinha = Text1.Text
						.DataPreco = VT_linDataPreco
						.ValorPassagem = VT_linValorPassagem
						.Salva(2)
						If .Retorno > 2 Then
							bErro = CR77Lib.oErr.CR_Msg(.Retorno, 16, "Salva")
						ElseIf .Retorno = 0 Then
							sMostraGrid()
						End If
						I_PrecoVTAlterado = True
					End With

				End If

				MousePointer = VBLibrary.VBRUN.MousePointerConstants.vbDefault

				' Cancel is clicked after editing to return the toolbar to its Include-only state.
				CRTBAR1.CR_ClicaBotao(CRToolBar80.crEnumTBBotoes.CR_TBCANCELA)

			Case "EXCLUI"

				If Not CR77Lib.CR_f76ChecaUsrPriv(lsUsrPrivInd, CRSegMgr80.crEnumPrivilegios.CR_PRIV_EXCLUI, 0) Then Exit Sub

				' These buttons are disabled before the prompt and stay disabled after it. Include
				' is not re-enabled here, so the user must click a row or Cancel to continue.
				CRTBAR1.CR_SetBotao(CRToolBar80.crEnumTBBotoes.CR_TBEDITA, CRToolBar80.crEnumTBBotaoStatus.CR_TBBOTAO_DESATIVADO)
				CRTBAR1.CR_SetBotao(CRToolBar80.crEnumTBBotoes.CR_TBEXCLUI, CRToolBar80.crEnumTBBotaoStatus.CR_TBBOTAO_DESATIVADO)
				CRTBAR1.CR_SetBotao(CRToolBar80.crEnumTBBotoes.CR_TBCANCELA, CRToolBar80.crEnumTBBotaoStatus.CR_TBBOTAO_DESATIVADO)

				' Only a Yes answer deletes. The record is chosen by Text1's line code and the
				' date in column 0 of the current grid row.
				If CR77Lib.oErr.CR_Msg(12, 292, "Exclusão") = vbYes Then

					MousePointer = VBLibrary.VBRUN.MousePointerConstants.vbHourglass

					grCot.Col = 0
					VT_linDataPreco = grCot.Text

					With oLinPrc
						.CodLinha = Text1.Text
						.DataPreco = VT_linDataPreco
						.Exclui()
						If .Retorno = 0 Then
							sMostraGrid()
						End If
						I_PrecoVTAlterado = True
					End With

					MousePointer = VBLibrary.VBRUN.MousePointerConstants.vbDefault

				End If

			Case "CANCELA"

				' After Cancel, Include is the only enabled button among these four.
				CRTBAR1.CR_SetBotao(CRToolBar80.crEnumTBBotoes.CR_TBEDITA, CRToolBar80.crEnumTBBotaoStatus.CR_TBBOTAO_DESATIVADO)
				CRTBAR1.CR_SetBotao(CRToolBar80.crEnumTBBotoes.CR_TBCANCELA, CRToolBar80.crEnumTBBotaoStatus.CR_TBBOTAO_DESATIVADO)
				CRTBAR1.CR_SetBotao(CRToolBar80.crEnumTBBotoes.CR_TBINCLUI, CRToolBar80.crEnumTBBotaoStatus.CR_TBBOTAO_ATIVADO)
				CRTBAR1.CR_SetBotao(CRToolBar80.crEnumTBBotoes.CR_TBEXCLUI, CRToolBar80.crEnumTBBotaoStatus.CR_TBBOTAO_DESATIVADO)

			Case "IMPRIME"

				If Not CR77Lib.CR_f76ChecaUsrPriv(lsUsrPrivInd, CRSegMgr80.crEnumPrivilegios.CR_PRIV_IMPRESSAO, 0) Then Exit Sub

				MousePointer = VBLibrary.VBRUN.MousePointerConstants.vbHourglass

				' Show(0) is modeless, so the pointer is restored right away.
				f76VTPassagemPrecoImprime.Show(0, Nothing)
				VBLibrary.VB6Methods.DoEvents6()
				Refresh()

				MousePointer = VBLibrary.VBRUN.MousePointerConstants.vbDefault

		End Select

' Paths that leave the Select normally, and the error handler, pass through here to restore the
' pointer. Exit Sub inside a case skips it.
TrataSaida:

		MousePointer = VBLibrary.VBRUN.MousePointerConstants.vbDefault

		Exit Sub

TrataErro:

		' The error is shown, then control resumes at TrataSaida.
		bErro = CR77Lib.oErr.CR_ExibeErros(Err.Number, Err.Description, 16, "Operação", 0)
		Resume TrataSaida
	End Sub

	Private Sub Form_Load() Handles MyBase.Load
		CR77Lib.setaHelpContextID(Me)

		Icon = CR77LibView.FMDI.Icon

		oLinPrc.BD = CR77LibLogin.HSIS.BDConexao
		oLinPrc.TipoBanco = CR77LibLogin.HSIS.BDClasse

		' Privilege key used for every check in this form.
		lsUsrPrivInd = C_CES.C_Priv.VTLinhas

		CR77LibView.CR_s76CenterForm(Me)

		CRTBAR1.CR_MostraTitulo((CR77LibLogin.HSIS.MostraTituloTBar))
		CRTBAR1.CR_SetBarra("0000001")

		Text1.Text = sCodLinha
		Text2.Text = sDenLinha

		' The row count is approximated from the grid's height so that the empty grid fills the
		' visible area.
		grCot.Rows = CInt(grCot.Height / 230)

		grCot.set_FixedAlignment(0, VBLibrary.MSFlexGridLib.AlignmentSettings.flexAlignCenterBottom)

		grCot.set_FixedAlignment(1, VBLibrary.MSFlexGridLib.AlignmentSettings.flexAlignCenterBottom)

		grCot.set_ColWidth(0, 1280)
		grCot.set_ColWidth(1, 1930)

		grCot.Row = 0
		grCot.Col = 0
		grCot.Text = "Data"

		grCot.Col = 1
		grCot.Text = "Valor Passagem"

		' The default range runs from a fixed early start to the last day of the current year. It
		' is loaded immediately through cmdMostra_Click, which also re-enables the grid.
		txeDataInicio.Text = "01/01/1901"
		txeDataFinal.Text = VBLibrary.VB6Methods.Format6("31/12/" & Year(Today), "dd/mm/yyyy", 0, 0)

		cmdMostra_Click()

	End Sub

	Private Sub Form_Unload(ByRef Cancel As Short) Handles MyBase.Unload

		' Errors are ignored so unloading always sets I_VarContrlTabPrecosVT.
		On Error Resume Next

		MousePointer = VBLibrary.VBRUN.MousePointerConstants.vbHourglass

		I_VarContrlTabPrecosVT = True

		MousePointer = VBLibrary.VBRUN.MousePointerConstants.vbDefault

	End Sub

	Private Sub grCot_Click() Handles grCot.Click

		' A row with data enables Edit, Delete and Cancel and disables Include. A blank row acts
		' like Cancel.
		grCot.Col = 0
		If Trim(grCot.Text) = "" Then

			CRTBAR1.CR_ClicaBotao(CRToolBar80.crEnumTBBotoes.CR_TBCANCELA)
			Exit Sub

		End If

		CRTBAR1.CR_SetBotao(CRToolBar80.crEnumTBBotoes.CR_TBEDITA, CRToolBar80.crEnumTBBotaoStatus.CR_TBBOTAO_ATIVADO)
		CRTBAR1.CR_SetBotao(CRToolBar80.crEnumTBBotoes.CR_TBINCLUI, CRToolBar80.crEnumTBBotaoStatus.CR_TBBOTAO_DESATIVADO)
		CRTBAR1.CR_SetBotao(CRToolBar80.crEnumTBBotoes.CR_TBCANCELA, CRToolBar80.crEnumTBBotaoStatus.CR_TBBOTAO_ATIVADO)
		CRTBAR1.CR_SetBotao(CRToolBar80.crEnumTBBotoes.CR_TBEXCLUI, CRToolBar80.crEnumTBBotaoStatus.CR_TBBOTAO_ATIVADO)

	End Sub

	Private Sub grCot_DblClick() Handles grCot.DblClick

		Dim lbErro As Short

		' Does the same as the EDITA case but does not click Cancel afterwards. A blank row jumps
		' to TrataSaida before the error handler is armed.
		grCot.Col = 0
		If Trim(grCot.Text) = "" Then

			GoTo TrataSaida

		End If

		On Error GoTo TrataErro

		If Not CR77Lib.CR_f76ChecaUsrPriv(lsUsrPrivInd, CRSegMgr80.crEnumPrivilegios.CR_PRIV_INCLUI, 0) Then Exit Sub

		MousePointer = VBLibrary.VBRUN.MousePointerConstants.vbHourglass

		VT_linDataPreco = grCot.Text

		grCot.Col = 1
		VT_linValorPassagem = CDbl(grCot.Text)

		VT_ModoOperacao = 0

		f76VTPassagemEdita.Show(1, Nothing)
		VBLibrary.VB6Methods.DoEvents6()
		Refresh()

		If VT_CodRetorno Then
			With oLinPrc
				.CodLinha = Text1.Text
				.DataPreco = VT_linDataPreco
				.ValorPassagem = VT_linValorPassagem
				.Salva(2)
				If .Retorno > 2 Then
					lbErro = CR77Lib.oErr.CR_Msg(.Retorno, 16, "Salva")
				ElseIf .Retorno = 0 Then
					sMostraGrid()
				End If
				I_PrecoVTAlterado = True
			End With

		End If

TrataSaida:

		MousePointer = VBLibrary.VBRUN.MousePointerConstants.vbDefault

		Exit Sub

TrataErro:

		' A vbIgnore answer resumes at the next statement. Any other answer restores the pointer
		' and ends the procedure.
		lbErro = CR77Lib.oErr.CR_TrataErros(Err.Number, ErrorToString(), 0, "Atualização")
		If lbErro = vbIgnore Then Resume Next
		MousePointer = VBLibrary.VBRUN.MousePointerConstants.vbDefault

	End Sub

	Private Sub sMostraGrid()

		Dim liRow As Short
		Dim lbErro As Short

		On Error GoTo TrataErro

		MousePointer = VBLibrary.VBRUN.MousePointerConstants.vbHourglass

		With grCot
			' Setting Rows to 1 drops all data rows but keeps header row 0. Resizing then gives
			' empty rows.
			.Rows = 1
			.Rows = CInt(.Height / 235)
		End With

		With oLinPrc
			.CodLinha = Text1.Text
			.dtInicio = txeDataInicio.Text
			.DtFInal = txeDataFinal.Text
			.MontaSet()
		End With

		' A nonzero Retorno from MontaSet leaves the grid blank.
		If oLinPrc.Retorno Then
			MousePointer = VBLibrary.VBRUN.MousePointerConstants.vbDefault
			Exit Sub
		End If

		' Data starts under the header. The loop runs until LeProximo makes Retorno nonzero. With
		' 10 rows (0 to 9), after writing row 9 liRow becomes 10, which is greater than 9, so Rows
		' grows to 11 and keeps a blank row at the end.
		liRow = 1

		With oLinPrc
			Do While .Retorno = 0
				grCot.Row = liRow
				grCot.Col = 0
				grCot.set_ColAlignment(0, VBLibrary.MSFlexGridLib.AlignmentSettings.flexAlignCenterBottom)
				grCot.Text = VBLibrary.VB6Methods.Format6(.DataPreco, "dd/mm/yyyy", 0, 0)
				grCot.Col = 1
				grCot.set_ColAlignment(1, VBLibrary.MSFlexGridLib.AlignmentSettings.flexAlignRightBottom)
				grCot.Text = VBLibrary.VB6Methods.Format6(.ValorPassagem, "#,##0.00", 0, 0)

				liRow = liRow + 1
				If liRow > grCot.Rows - 1 Then grCot.Rows = liRow + 1
				.LeProximo()
			Loop
		End With

TrataSaida:

		MousePointer = VBLibrary.VBRUN.MousePointerConstants.vbDefault

		Exit Sub

TrataErro:

		lbErro = CR77Lib.oErr.CR_TrataErros(Err.Number, ErrorToString(), 0, "Exibição da tela")
		If lbErro = vbIgnore Then Resume Next
		MousePointer = VBLibrary.VBRUN.MousePointerConstants.vbDefault

	End Sub

	Private Sub txeDataFinal_Change() Handles txeDataFinal.Change

		' Any date edit disables all four buttons and clears the grid, so rows from an old range
		' are never acted on under a new one.
		CRTBAR1.CR_SetBotao(CRToolBar80.crEnumTBBotoes.CR_TBINCLUI, CRToolBar80.crEnumTBBotaoStatus.CR_TBBOTAO_DESATIVADO)
		CRTBAR1.CR_SetBotao(CRToolBar80.crEnumTBBotoes.CR_TBEXCLUI, CRToolBar80.crEnumTBBotaoStatus.CR_TBBOTAO_DESATIVADO)
		CRTBAR1.CR_SetBotao(CRToolBar80.crEnumTBBotoes.CR_TBEDITA, CRToolBar80.crEnumTBBotaoStatus.CR_TBBOTAO_DESATIVADO)
		CRTBAR1.CR_SetBotao(CRToolBar80.crEnumTBBotoes.CR_TBCANCELA, CRToolBar80.crEnumTBBotaoStatus.CR_TBBOTAO_DESATIVADO)

		With grCot
			.Rows = 1
			.Rows = CInt(.Height / 235)
		End With

		grCot.Enabled = False

	End Sub

	Private Sub txeDataFinal_GotFocus() Handles txeDataFinal.GotFocus

		' The input mask is applied only when the field gets focus.
		txeDataFinal.Mask = "##/##/####"

	End Sub

	Private Sub txeDataInicio_Change() Handles txeDataInicio.Change

		CRTBAR1.CR_SetBotao(CRToolBar80.crEnumTBBotoes.CR_TBINCLUI, CRToolBar80.crEnumTBBotaoStatus.CR_TBBOTAO_DESATIVADO)
		CRTBAR1.CR_SetBotao(CRToolBar80.crEnumTBBotoes.CR_TBEXCLUI, CRToolBar80.crEnumTBBotaoStatus.CR_TBBOTAO_DESATIVADO)
		CRTBAR1.CR_SetBotao(CRToolBar80.crEnumTBBotoes.CR_TBEDITA, CRToolBar80.crEnumTBBotaoStatus.CR_TBBOTAO_DESATIVADO)
		CRTBAR1.CR_SetBotao(CRToolBar80.crEnumTBBotoes.CR_TBCANCELA, CRToolBar80.crEnumTBBotaoStatus.CR_TBBOTAO_DESATIVADO)

		With grCot
			.Rows = 1
			.Rows = CInt(.Height / 235)
		End With

		grCot.Enabled = False

	End Sub

	Private Sub txeDataInicio_GotFocus() Handles txeDataInicio.GotFocus

		' Same mask as the final date field, applied on focus.
		txeDataInicio.Mask = "##/##/####"

	End Sub
End Class
