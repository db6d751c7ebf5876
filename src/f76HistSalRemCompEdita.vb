' Captures a person's complementary salary-history entry (date, reason, denomination, value) and
' saves it through an o76HistoricoCompl object. Form_Load reads C_CES.P_ModoOperacao to choose
' between editing an existing entry and including a new one. The toolbar's SALVA button validates
' the fields, copies them into oHistComp and calls BuscaChave then Salva. C_CES.P_CodRetorno is
' reset to 0 on load and set to -1 after a successful save, which is how the caller learns the
' outcome.
#Region " Imports "

Imports VBLibrary
Imports CRToolBar80

#End Region

Partial Friend Class f76HistSalRemCompEdita
	Inherits VB6Form

	'===== VARIAVEIS LOCAIS
	Private liModoEdicao As Short
	''' <summary>
	''' True while Form_Load fills the text boxes, so their Change handlers do not enable the Save
	''' button.
	''' </summary>
	Private lfLoading As Boolean

	'===== OBJETO DE CONSULTA
	Private oHistComp As New o76HistoricoCompl


	Private Sub CRTBAR1_Clicado(ByVal Button As VBLibrary.VB6Button) Handles CRTBAR1.Clicado
		' Any runtime error jumps to L4, which shows the error and resumes at L3 to restore the
		' default mouse pointer.
		On Error GoTo L4

		Select Case Button.Key
			Case "SAI"
				VB6Methods.Unload6(Me)
				Exit Sub

			' These keys are accepted but take no action.
			Case "INCLUI", "EDITA", "EXCLUI"

			Case "SALVA"

				' Each failed check shows message 24, focuses the offending field and stops before
				' anything is saved.
				If Not VB6Methods.IsDate6(Trim(txeData.Text)) Then
					CR77Lib.oErr.CR_Msg(24, 16, "Crítica")
					txeData.SetFocus()
					Exit Sub
				End If

				If Trim(txDenom.Text) = "" Then
					CR77Lib.oErr.CR_Msg(24, 16, "Crítica")
					txDenom.SetFocus()
					Exit Sub
				End If

				If Not VB6Methods.IsNumeric6(txValor.Text) Then
					CR77Lib.oErr.CR_Msg(24, 16, "Crítica")
					txValor.SetFocus()
					Exit Sub
				End If

				If Trim(txMotivoAlter.Text) = "" Then
					CR77Lib.oErr.CR_Msg(24, 16, "Crítica")
					txMotivoAlter.SetFocus()
					Exit Sub
				End If

				With oHistComp

					.CodPessoa = C_CES.P_hslCodPessoa
					.DataAlteracao = txeData.Text
					.TipoAlteracao = txMotivoAlter.Text
					.Denominacao = txDenom.Text
					.Valor = txValor.Text

					' Salva receives liModoEdicao, which is 1 for inclusion and 0 for editing.
					Call .BuscaChave()
					Call .Salva(liModoEdicao)

					' A Retorno above 2 is shown as the message number. Only 0 counts as success,
					' so 1 or 2 leaves Save enabled with no message.
					If .Retorno > 2 Then
						CR77Lib.oErr.CR_Msg(.Retorno, 16, "Salva")
					Else
						If .Retorno = 0 Then
							CRTBAR1.CR_SetBotao(CRToolBar80.crEnumTBBotoes.crTBBotoesSALVA, CRToolBar80.crEnumTBBotaoStatus.crTBBotaoDisabled)
							CR77Lib.oAudit.CR_Registra("Histórico Salarial/" & If(liModoEdicao = 1, "Inclui", "Edita") & "/Rem. Compl./Matrícula: " & C_CES.P_hslMatricula)
							' After a successful save, the mode is set to 0, so a later save from
							' the same form goes out as an edit.
							C_CES.P_CodRetorno = -1
							liModoEdicao = 0
						End If
					End If

				End With

			Case "CANCELA"
				VB6Methods.Unload6(Me)
				Exit Sub

			Case Else

		End Select

L3:
		MousePointer = VBRUN.MousePointerConstants.vbDefault
		Exit Sub

L4:
		Call CR77Lib.oErr.CR_ExibeErros(Err.Number, Err.Description, 16, "Operação", 0)
		Resume L3
	End Sub
	Private Sub Form_Load() Handles MyBase.Load
		Call CR77Lib.setaHelpContextID(Me)

		Me.Icon = CType(CR77LibView.FMDI, VB6Form).Icon

		Call CR77LibView.CR_s76CenterForm(Me)

		CRTBAR1.CR_MostraTitulo(CR77LibLogin.HSIS.MostraTituloTBar)
		Call CRTBAR1.CR_SetBarra("0000200")

		oHistComp.BD = CR77LibLogin.HSIS.BDConexao
		oHistComp.TipoBanco = CR77LibLogin.HSIS.BDClasse

		lfLoading = True
		C_CES.P_CodRetorno = 0

		' Mode 0 loads the existing entry by person, date and reason. Date and reason are key
		' fields, so they are locked.
		If C_CES.P_ModoOperacao = 0 Then

			liModoEdicao = 0
			Me.Caption = "Edita Histórico Salarial Complementar"

			txeData.Enabled = False
			txMotivoAlter.Enabled = False

			With oHistComp
				.CodPessoa = C_CES.P_hslCodPessoa
				.DataAlteracao = C_CES.P_hslData
				.TipoAlteracao = C_CES.p_hslMotivo
				.TotalSet = False
				.MontaSet()

				If .Retorno = 0 Then
					txeData.Text = CStr(.DataAlteracao)
					txMotivoAlter.Text = .TipoAlteracao
					txDenom.Text = .Denominacao
					' A stored value of 1234.5 is displayed as "1,234.50".
					txValor.Text = VB6Methods.Format6(.Valor, "#,##0.00", 0, 0)
				End If

			End With

		Else

			Me.Caption = "Inclui Histórico Salarial Complementar"
			liModoEdicao = 1
			txeData.Enabled = True
			txeData.Text = ""
			txValor.Text = ""
			txMotivoAlter.Text = ""
			txDenom.Text = ""

		End If

		lfLoading = False

	End Sub
	Private Sub Form_QueryUnload(ByRef Cancel As Short, ByRef UnloadMode As Short) Handles MyBase.QueryUnload

		' Runs only while Save is still enabled, meaning there are unsaved changes. An answer of 6
		' cancels the unload and clicks Save.
		If CRTBAR1.CR_BotaoAtivo(CRToolBar80.crEnumTBBotoes.crTBBotoesSALVA) Then
			If CR77Lib.oErr.CR_Msg(1, 36, "Saída") = 6 Then
				Cancel = -1
				CRTBAR1.CR_ClicaBotao(CRToolBar80.crEnumTBBotoes.crTBBotoesSALVA)
			Else
				' Declining to save keeps the result of any earlier save on this form for the caller.
				If C_CES.P_CodRetorno <> -1 Then C_CES.P_CodRetorno = 0
			End If
		End If

	End Sub
	Private Sub Form_Unload(ByRef Cancel As Short) Handles MyBase.Unload
	End Sub
	Private Sub txDenom_Change() Handles txDenom.Change
		If Not lfLoading Then Call CRTBAR1.CR_SetBotao(CRToolBar80.crEnumTBBotoes.crTBBotoesSALVA, CRToolBar80.crEnumTBBotaoStatus.crTBBotaoEnabled)
	End Sub
	Private Sub txeData_GotFocus() Handles txeData.GotFocus
		txeData.Mask = "##/##/####"
	End Sub
	Private Sub txMotivoAlter_Change() Handles txMotivoAlter.Change
		If Not lfLoading Then CRTBAR1.CR_SetBotao(CRToolBar80.crEnumTBBotoes.crTBBotoesSALVA, CRToolBar80.crEnumTBBotaoStatus.crTBBotaoEnabled)
	End Sub
	Private Sub txValor_Change() Handles txValor.Change
		If Not lfLoading Then Call CRTBAR1.CR_SetBotao(CRToolBar80.crEnumTBBotoes.crTBBotoesSALVA, CRToolBar80.crEnumTBBotaoStatus.crTBBotaoEnabled)
	End Sub
	Private Sub txValor_KeyPress(ByRef KeyAscii As Short) Handles txValor.KeyPress
		' ASCII 46 is '.', and it is replaced with 44, ','.
		If KeyAscii = 46 Then KeyAscii = 44
	End Sub
	Private Sub txValor_LostFocus() Handles txValor.LostFocus
		' Reformats whatever was typed, e.g. "1500" becomes "1,500.00".
		txValor.Text = VB6Methods.Format6(txValor.Text, "###,###,###,##0.00", 0, 0)
	End Sub
End Class
