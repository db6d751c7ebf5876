''' <summary>
''' Edits one transport line for f76VTLinhasTransp: takes and returns the line in CRVTLib's
''' VT_lin* values; VT_CodRetorno 1 when confirmed, 0 when cancelled. VT_ModoOperacao 1 is a new line.
''' </summary>
Friend Class f76VTLinhaEdita
	Inherits VBLibrary.VB6Form

	''' <summary>
	''' The return code starts at 0, so closing the form any way other than OK reports a cancel to
	''' the caller.
	''' </summary>
	Private Sub Form_Load() Handles MyBase.Load
		CR77Lib.setaHelpContextID(Me)
		Me.Icon = CR77LibView.FMDI.Icon
		VT_CodRetorno = 0
		cbTipoPassagem.Clear()
		' Item order matters: the type number is always the list index plus one, both when loading
		' and when saving.
		cbTipoPassagem.AddItem("1 - Simples", -1)
		cbTipoPassagem.AddItem("2 - Composto", -1)
		cbTipoPassagem.AddItem("3 - Facial", -1)
		If VT_ModoOperacao = 1 Then
			Me.Text = "Linha de Transporte - Inclusão"
			txCodLinha.Text = ""
			txDenominacao.Text = ""
			txCodPrestador.Text = ""
			txCodIndicEconomico.Text = ""
			cbTipoPassagem.ListIndex = 0
			chkHabilitado.Value = 0
			txCodLinha.Enabled = True
		Else
			Me.Text = "Linha de Transporte - Edição"
			txCodLinha.Text = VT_linCodLinha
			txDenominacao.Text = VT_linDenominacao
			txCodPrestador.Text = VT_linCodPrestador
			txCodIndicEconomico.Text = VT_linCodIndicEconomico
			' Stored types 1 to 3 select index 0 to 2, so type 3 selects "3 - Facial". Any other
			' value falls back to index 0, so saving it writes type 1.
			cbTipoPassagem.ListIndex = If(VT_linTipoPassagem >= 1 And VT_linTipoPassagem <= 3, VT_linTipoPassagem - 1, 0)
			' Any stored value other than 1 shows unticked and is saved back as 0.
			chkHabilitado.Value = If(VT_linHabilitado = 1, 1, 0)
			' The line code can be typed only for a new line.
			txCodLinha.Enabled = False
		End If
		lblPrestador.Caption = fNomePrestador(txCodPrestador.Text)
	End Sub

	''' <summary>Name of provider pCodigo of the company (P_EmpPrest), "" when there is none.</summary>
	Private Function fNomePrestador(ByVal pCodigo As String) As String
		' A blank code returns "" without querying the database.
		If Trim(pCodigo) = "" Then Return ""
		Dim rs As ADODB.Recordset = CES_fExecSql(CR77LibLogin.HSIS.BDConexao,
			"SELECT prsRazaoSocial FROM PRESTADOR_BENEFICIO WHERE prsCodEmpresa = ? AND prsCodPrestador = ?", CR77Lib.P_EmpPrest, Trim(pCodigo))
		' An unknown provider gives "", the same as a blank code, and cmdOk rejects both.
		If rs.EOF Then Return ""
		Return "" & rs.Fields("prsRazaoSocial").Value
	End Function

	Private Sub txCodPrestador_Leave(ByVal sender As Object, ByVal e As EventArgs) Handles txCodPrestador.Leave
		lblPrestador.Caption = fNomePrestador(txCodPrestador.Text)
	End Sub

	Private Sub cmdOk_Click() Handles cmdOk.Click
		If Trim(txCodLinha.Text) = "" Then
			CR77Lib.oErr.CR_ExibeErros(13, "", 16, "Crítica", 1)
			txCodLinha.Focus()
			Exit Sub
		End If
		If Trim(txDenominacao.Text) = "" Then
			CR77Lib.oErr.CR_ExibeErros(14, "", 16, "Crítica", 1)
			txDenominacao.Focus()
			Exit Sub
		End If
		' The name is looked up again from the code now typed, so the check does not depend on the
		' label still matching the text box.
		lblPrestador.Caption = fNomePrestador(txCodPrestador.Text)
		If lblPrestador.Caption = "" Then
			VBLibrary.VB6Methods.MsgBox6("Informe um prestador da empresa!", MsgBoxStyle.Critical, "Crítica")
			txCodPrestador.Focus()
			Exit Sub
		End If
		VT_linCodLinha = Trim(txCodLinha.Text)
		VT_linDenominacao = Trim(txDenominacao.Text)
		VT_linCodPrestador = Trim(txCodPrestador.Text)
		VT_linNomePrestador = lblPrestador.Caption
		VT_linTipoPassagem = cbTipoPassagem.ListIndex + 1
		VT_linCodIndicEconomico = Trim(txCodIndicEconomico.Text)
		VT_linHabilitado = If(chkHabilitado.Value = 1, 1, 0)
		' This is set only after every VT_lin value is written, so a caller that sees 1 reads a
		' complete line.
		VT_CodRetorno = 1
		VBLibrary.VB6Methods.Unload6(Me)
	End Sub

	Private Sub cmdCancela_Click() Handles cmdCancela.Click
		VT_CodRetorno = 0
		VBLibrary.VB6Methods.Unload6(Me)
	End Sub
End Class
