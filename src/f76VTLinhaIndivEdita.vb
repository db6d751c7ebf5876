' Edits or adds one transport-voucher line for a person, exchanging data with the caller only
' through the shared VT_ variables. Form_Load either fills the fields from those variables
' (VT_ModoOperacao = 0) or clears them for a new entry. The line code comes from the PL1 picklist,
' from typing plus Enter, or from SALVA; each route looks up the name and fare through oModObj.
' SALVA validates the fields and sets lfCancela to 0 before unloading. Form_Unload then writes the
' fields back and sets VT_CodRetorno.
Imports VB = Microsoft.VisualBasic
Imports VBLibrary
Imports VBLibrary.VB6Methods
Imports CRLib80.CRBiblioteca
Partial Friend Class f76VTLinhaIndivEdita
	Inherits VBLibrary.VB6Form
	
    ''' <summary>
    ''' Holds 0 only when the dialog is left by SALVA, and -1 otherwise. Form_Unload copies the
    ''' fields back to the VT_ values only while it is 0.
    ''' </summary>
    Dim lfCancela As Short
	
	'----------------------------------------------------------------------------------------------------
	Private Sub cmdPlist_Click() Handles cmdPlist.Click
		
		'    Exemplo usando LINHA_PRECO onde a sql não começa com Where, e sim por ,
		
		Dim Sql As String = ""
		
		' The hourglass is not reset in this method; PL1_Change or PL1_TrapError restores the
		' pointer once the picklist reports back.
		Me.MousePointer = VBRUN.MousePointerConstants.vbHourglass ' Ampulheta
		
        PL1.DBClasse = CR77LibLogin.HSIS.BDClasse       ' Obrigatorio
        PL1.DBConexao = CR77LibLogin.HSIS.BDConexao     ' Obrigatorio
        PL1.Tipo = CRPLst80.crEnumTipoPickList.crTipoPickListConsulta ' Consulta

        PL1.Titulo = "Linhas de Vale Transporte"
        PL1.TituloCol3 = "Preço"
        PL1.TituloCol4 = "Prestador"

        PL1.Campo1 = "linCodLinha"
        PL1.Campo2 = "linDenominacao"
        ' The syntax for joining code and name depends on BDClasse: class 1 uses ||, classes 0 and
        ' 2 use +, and any other value shows only prsRazaoSocial.
        If CR77LibLogin.HSIS.BDClasse = 1 Then
            PL1.Campo3 = "lprValorPassagem"
            PL1.Campo4 = "prsCodPrestador || '-' ||  prsRazaoSocial"
        ElseIf CR77LibLogin.HSIS.BDClasse = 0 Then
            PL1.Campo3 = "lprValorPassagem"
            PL1.Campo4 = "prsCodPrestador + '-' +  prsRazaoSocial"
        ElseIf CR77LibLogin.HSIS.BDClasse = 2 Then
            PL1.Campo3 = "lprValorPassagem"
            PL1.Campo4 = "prsCodPrestador + '-' +  prsRazaoSocial"
        Else
            PL1.Campo3 = "lprValorPassagem"
            PL1.Campo4 = "prsRazaoSocial"

        End If
		
		
		' The text begins at the table list rather than at WHERE. Ordering is passed separately
		' through SqlOrdCod and SqlOrdAlfa, so no ORDER BY belongs here.
		Sql = "LINHA, PRESTADOR_BENEFICIO, LINHA_PRECO  "
		Sql = Sql & " WHERE linCodPrestador = prsCodPrestador"
		Sql = Sql & " AND linCodLinha = lprCodLinha"
        ' Quotes in P_EmpPrest are doubled to keep the value inside the literal, e.g. O'X becomes
        ' 'O''X'.
        Sql = Sql & " AND prsCodEmpresa = '" & Replace(CR77Lib.P_EmpPrest, "'", "''") & "'"
        ' Only enabled lines are offered, meaning linHabilitado is 0 or null, and only prices
        ' whose lprReserva is '1'.
        Sql = Sql & " AND (linHabilitado = 0 OR linHabilitado Is Null)"
        Sql = Sql & " AND lprReserva = '1'"

		PL1.Sql = Sql
		PL1.SqlOrdCod = "ORDER BY linCodLinha ASC"
		PL1.SqlOrdAlfa = "ORDER BY linDenominacao ASC"
		PL1.Ativa()
		
	End Sub
	
    Private Sub CRTBAR1_Clicado(ByVal Button As Object) Handles CRTBAR1.Clicado
        ' Any error jumps to L1, which shows it and resumes at L0 so the mouse pointer is always
        ' restored.
        On Error GoTo L1

        If Button.Key = "SAI" Then
            lfCancela = -1
            Unload6(Me)

        ElseIf Button.Key = "INCLUI" Then
            'Inclui não Permitido

        ElseIf Button.Key = "EDITA" Then
            'Edita não Permitido

        ElseIf Button.Key = "EXCLUI" Then
            'Exclusão não Permitida

        ElseIf Button.Key = "SALVA" Then

            ' Checks run in order: code, then name and fare, then pass count, then date. Any
            ' failure exits with lfCancela still -1, so closing the form later writes nothing.
            If Trim(txCodLinha.Text) = "" Then
                Call oErr.CR_Msg(24, 16, "Crítica")
                cmdPlist.SetFocus()
                Exit Sub
            End If


            ' The name is looked up again here because the code may have been typed without
            ' pressing Enter. An empty name means the line is missing or disabled.
            lblLinha.Caption = oModObj.CR_f77GetNomeLinha(txCodLinha.Text, 1)

            If lblLinha.Caption = "" Then
                MsgBox6("Código de Linha inexistente ou desabilitado!", _
                        vbInformation, "Crítica")
                IndValor.Text = ""
                txCodLinha.SetFocus()
                Exit Sub
            Else
                ' If the fare lookup fails, 0.00 is shown instead of leaving the old value.
                If oModObj.CR_fBuscaValorPassagem(txCodLinha.Text) Then
                    IndValor.Text = Format6(oModObj.CR_ValorPassagem, "#,##0.00")
                Else
                    IndValor.Text = Format6(0, "#,##0.00")
                End If

            End If

            If Not IsNumeric6(Trim(txNroPass.Text)) Then
                Call oErr.CR_Msg(24, 16, "Crítica")
                txNroPass.SetFocus()
                Exit Sub
            End If

            ' An empty date is accepted; only a non-empty date has to parse.
            If GetTextBoxValue(IndData) <> "" Then
                If Not IsDate6(IndData.FormattedText) Then
                    Call oErr.CR_Msg(22, 16, "Crítica")
                    IndData.SetFocus()
                    Exit Sub
                End If
            End If

            ' lfCancela is set to 0 here, so this unload writes the checked values back.
            lfCancela = 0
            Unload6(Me)

        ElseIf Button.Key = "CANCELA" Then
            lfCancela = -1
            Unload6(Me)

        End If

L0:
        Me.MousePointer = VBRUN.MousePointerConstants.vbDefault ' Normal
        Exit Sub

L1:
        oErr.CR_ExibeErros(Err().Number, Err().Description, 16, "Operação")
        Resume L0
    End Sub

    '----------------------------------------------------------------------------------------------------
	Private Sub Form_Load() Handles MyBase.Load
	    CR77Lib.setaHelpContextID(Me) : CR77LibView.CR_s76CenterForm(Me)
		
		lblLinha.Caption = ""
		
		CRTBAR1.CR_MostraTitulo(CR77LibLogin.HSIS.MostraTituloTBar)
		CRTBAR1.CR_SetBarra("0001100")
		
		
		' Mode 0 edits an existing entry, so the picklist is disabled. VT_lidReserva "F" selects
		' opVal(1), and any other value selects opVal(0).
		If VT_ModoOperacao = 0 Then
			Me.Caption = "Edita Linhas por Pessoa"
			cmdPlist.Enabled = False
			txCodLinha.Text = VT_lidCodLinha
			lblLinha.Caption = VT_lidDenominacao
			txNroPass.Text = CStr(VT_lidNroPassDia)
			If VT_lidReserva = "F" Then
                opVal(1).Value = True
            Else
                opVal(0).Value = True
            End If
			IndData.Text = CStr(VT_lidDataCompet)

            If oModObj.CR_fBuscaValorPassagem(txCodLinha.Text) Then
                IndValor.Text = Format6(oModObj.CR_ValorPassagem, "#,##0.00")
            Else
                IndValor.Text = Format6(0, "#,##0.00")
            End If


        Else
            ' Any mode other than 0 starts a new entry with blank fields.
            Me.Caption = "Inclui Linhas por Pessoa"
            cmdPlist.Enabled = True
            txCodLinha.Text = ""
            txNroPass.Text = ""
            IndData.Text = ""
            txCodLinha.Enabled = True
        End If
		
		' This is set last, so any close other than SALVA after loading saves nothing.
		lfCancela = -1
		
	End Sub
	
	'----------------------------------------------------------------------------------------------------
    Private Sub Form_Unload(ByRef Cancel As Short) Handles MyBase.Unload

        ' Values are copied back only after a successful SALVA; every other close leaves the VT_
        ' variables untouched.
        If lfCancela = 0 Then

            VT_lidCodLinha = Me.txCodLinha.Text

            VT_lidNroPassDia = CShort(Me.txNroPass.Text)

            ' With no date, both date and reserva are cleared. Otherwise opVal(0) maps to "I" and
            ' opVal(1) to "F", the reverse of the mapping in Form_Load.
            If GetTextBoxValue(IndData) = "" Then
                VT_lidDataCompet = ""
                VT_lidReserva = ""
            Else
                VT_lidDataCompet = IndData.FormattedText
                If opVal(0).Value Then
                    VT_lidReserva = "I"
                Else
                    VT_lidReserva = "F"
                End If
            End If

            ' The caller reads -1 as saved and 0 as cancelled.
            VT_CodRetorno = -1
        Else
            VT_CodRetorno = 0
        End If

    End Sub

    '----------------------------------------------------------------------------------------------------
    Private Sub PL1_Change(ByVal Indice As Short, ByVal Status As Boolean) Handles PL1.Change
        ' Fields change only when Status is True, taking the code from Retorno1 and the name from
        ' Retorno2. The pointer is reset either way.
        If Status Then
            txCodLinha.Text = PL1.Retorno1
            lblLinha.Caption = PL1.Retorno2

            If oModObj.CR_fBuscaValorPassagem(txCodLinha.Text) Then
                IndValor.Text = Format6(oModObj.CR_ValorPassagem, "#,##0.00")
            Else
                IndValor.Text = Format6(0, "#,##0.00")
            End If
        End If

        Me.MousePointer = VBRUN.MousePointerConstants.vbDefault ' Normal
    End Sub
	
	
	'----------------------------------------------------------------------------------------------------
    Private Sub PL1_TrapError(ByVal Tipo As Short, ByVal CodErro As Integer, ByVal Descricao As String, ByVal OndeOcorreu As String) Handles PL1.TrapError
        ' This restores the pointer that cmdPlist_Click left as an hourglass.
        oErr.CR_TrataErros(CodErro, Descricao, 16, "Picklist")
        Me.MousePointer = VBRUN.MousePointerConstants.vbDefault ' Normal
    End Sub

    Private Sub txCodLinha_KeyPress(ByRef KeyAscii As Short) Handles txCodLinha.KeyPress

        ' Enter runs the same code check as SALVA and moves focus to the pass count on success. An
        ' empty code does nothing.
        If KeyAscii = 13 Then 'Return. Tratamento igual ao clique de botão
            ' Setting KeyAscii to 0 discards the Enter so the text box does not receive it.
            KeyAscii = 0
            If Trim(txCodLinha.Text) = "" Then
                Exit Sub
            End If

            lblLinha.Caption = oModObj.CR_f77GetNomeLinha(txCodLinha.Text, 1)

            If lblLinha.Caption = "" Then
                MsgBox6("Código de Linha inexistente ou desabilitado!", _
                      vbInformation, "Crítica")
                IndValor.Text = ""
                txCodLinha.SetFocus()
                Exit Sub
            Else
                If oModObj.CR_fBuscaValorPassagem(txCodLinha.Text) Then
                    IndValor.Text = Format6(oModObj.CR_ValorPassagem, "#,##0.00")
                Else
                    IndValor.Text = Format6(0, "#,##0.00")
                End If
            End If

            txNroPass.SetFocus()

        End If
    End Sub

	Private Sub txNroPass_KeyPress(ByRef KeyAscii As Short) Handles txNroPass.KeyPress

        On Error Resume Next

        If KeyAscii = 13 Then 'Return. Tratamento igual ao clique de botão
            KeyAscii = 0
            ' Enter in the pass count clicks the toolbar through CR_ClicaBotao with crCommand. Any
            ' error from this is ignored because of On Error Resume Next.
            CRTBAR1.CR_ClicaBotao(crCommand)
        End If

    End Sub

	
End Class
