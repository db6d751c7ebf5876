Option Strict Off
Option Explicit On

Imports VB = Microsoft.VisualBasic
''' <summary>
''' Screen listing the classes of one activity group. The group code and name must be set through
''' CR_CodGrupo and CR_NomeGrupo before CR_Exibe is called.
''' </summary>
Friend Class f76GrupoClasses
	Inherits VBLibrary.VB6Form
	
	' Objeto
	Private oClasse As New o76Classes
	
	' Flag de Loading
	Private lfLoading As Boolean
	
	' Flag de Montagem da Grade
	Private lfMontandoGrade As Boolean
	
	' Modo de Edição
	Private liModoEdicao As Short
	
	' Usr Privilegiado
	Private lsUsrPrivInd As String = ""
	
	' Codigo
	Private sCodClasse As String = ""
	
	' codigo e Denominação do Grupo (passados por parâmetro de tela)
	Private mCodGrupo As String = ""
	Private mNomeGrupo As String = ""
	
    ''' <summary>
    ''' Must be set before CR_Exibe, because every query on this screen filters by mCodGrupo, which
    ''' stays empty until then.
    ''' </summary>
    Public WriteOnly Property CR_CodGrupo() As String
		Set(ByVal Value As String)
			mCodGrupo = Value
			stBar.Panels.Item(1).Text = mCodGrupo
		End Set
	End Property
	
    Public WriteOnly Property CR_NomeGrupo() As String
		Set(ByVal Value As String)
			mNomeGrupo = Value
			stBar.Panels.Item(2).Text = mNomeGrupo
		End Set
	End Property
	
	Public Sub CR_Exibe()
		' Exibe Grade
		Call sMostraGrid()
	End Sub
	
	' Exibição da Grade com as Classes
	Private Sub sMostraGrid()
        On Error GoTo L1

        ' Muda Mouse
        Me.MousePointer = VBLibrary.VBRUN.MousePointerConstants.vbHourglass
        lfMontandoGrade = True

        With grGrade

            ' Estabiliza GRADE
            .Rows = 1
            ' Setting Rows to 1 first discards the old data rows. The grid is then refilled with
            ' blank rows to fill its height, at 230 units per row.
            .Rows = grGrade.Height / 230

            ' Matriz de Codigo Numerico ?
            Dim lfNumero As Boolean
            lfNumero = oModObj.CR_f76CodClasseNumerica

            ' Monta Set
            With oClasse
                .CodEmpresa = P_EmpCargo
                .CodGrupo = mCodGrupo

                ' Neste caso traz todas as Empresas
                .TotalSet = True

                ' Define se Matriz = Numerica
                If lfNumero Then
                    .ClasseNumerica = 1
                Else
                    .ClasseNumerica = 0
                End If

                ' Monta Set Mesmo
                .MontaSet()

                If .Retorno = 0 Then

                    Dim i As Short
                    ' Data starts at row 1 because row 0 holds the headers written in Form_Load.
                    i = 1
                    ' The loop ends only when Retorno turns nonzero after LeProximo.
                    While .Retorno = 0

                        grGrade.Row = i

                        grGrade.Col = 0
                        grGrade.set_ColAlignment(0, 2)
                        grGrade.Text = .CodClasse

                        grGrade.Col = 1
                        grGrade.set_ColAlignment(1, 7)
                        grGrade.Text = .PontosInferior

                        grGrade.Col = 2
                        grGrade.set_ColAlignment(2, 7)
                        grGrade.Text = .PontosSuperior

                        i = i + 1

                        ' Grows the grid by one row once the next index passes the last row, so
                        ' row i always exists before it is written.
                        If i > (grGrade.Rows - 1) Then
                            grGrade.Rows = i + 1
                        End If

                        ' Le Proxima Linha
                        .LeProximo()
                        ' Lets other events run while the set is still being read. Edit and
                        ' delete clicks are ignored until the grid is filled.
                        VBLibrary.VB6Methods.DoEvents6()

                    End While

                End If

            End With

        End With

' Reached on success and through Resume L0 after an error, so the toolbar and cursor are always
' restored.
L0:
        lfMontandoGrade = False
        ' Habilita Botoes
        CRTBAR1.CR_SetBarra("10222")

        ' Volta Cursor
        Me.MousePointer = VBLibrary.VBRUN.MousePointerConstants.vbDefault
        Exit Sub
L1:
        Call oErr.CR_ExibeErros(Err.Number, Err.Description, 16, "Exibição da Tela", 0)
        Resume L0
    End Sub
    
	' Form Load
	Private Sub Form_Load() Handles MyBase.Load
		
        ' Manipula Help do Formulário
        setaHelpContextID(Me)

		' Centraliza Formulario
		CR_s76CenterForm(Me)
		
		' Ajuste Barra de Status
		stBar_Control.Width = Me.Width / 15 - 1
		
		' Botoes
		CRTBAR1.CR_SetBarra("20222")
		
		' Privilegiado
		lsUsrPrivInd = C_CES.C_Priv.GrupoAtiv
		
		' Monta Set
		With oClasse
			' The connection must be assigned here, before any MontaSet, Exclui or Salva call.
			.BD = HSIS.BDConexao
			.TipoBanco = HSIS.BDClasse
		End With
		
		' Ajusta Grade
		With grGrade
			
			.Cols = 3
			.Rows = grGrade.Height / 230
			
			.set_FixedAlignment(0, 4)
			.set_FixedAlignment(1, 4)
			.set_FixedAlignment(2, 4)
			
			.set_ColWidth(0, 1095)
			.set_ColWidth(1, 1095)
			.set_ColWidth(2, 1095)
			
			' Cabecalho
			.Row = 0
			
			.Col = 0
			.Text = "Classe"
			
			.Col = 1
			.Text = "Pts. Inf."
			
			.Col = 2
			.Text = "Pts. Sup."
			
		End With
		
	End Sub
	
    Private Sub Form_QueryUnload(ByRef Cancel As Short, ByRef UnloadMode As Short) Handles MyBase.QueryUnload
        On Error Resume Next

        ' An enabled OK button means an insert or edit is pending. Answering yes cancels the close
        ' and runs the save instead.
        If CRTBAR1.CR_BotaoAtivo(CRToolBar80.crEnumTBBotoes.crTBOK) = True Then
            If oErr.CR_ExibeErros(1, "", 36, "Confirmação", 1) = vbYes Then
                Cancel = True
                CRTBAR1.CR_ClicaBotao(CRToolBar80.crEnumTBBotoes.crTBOK)
            End If
        End If

    End Sub
	
	' Unload do Form
	Private Sub Form_Unload(ByRef Cancel As Short) Handles MyBase.Unload
        On Error Resume Next
        ' Destroy Objeto
        oClasse = Nothing
	End Sub
	
	' Click na Grade de Dados
	Private Sub grGrade_Click() Handles grGrade.Click
		
		With grGrade
			
			.Col = 0
			
			' Clicking an empty row keeps the previous sCodClasse.
			If .Text = "" Then
				Call CRTBAR1.CR_ClicaBotao(7)
				Exit Sub
			Else
				' EDITA and EXCLUI both act on this code, not on the current text box.
				sCodClasse = .Text
			End If
			
			' Habilita Botão de Excluir
			Call CRTBAR1.CR_ClicaBotao(4)
			
			' Seleciona Toda a Linha
			.ColSel = 2
			
		End With
		
	End Sub
	
	' Evento de Click da Barra de Botoes
    Private Sub CRTBAR1_Clicado(ByVal Button As VBLibrary.VB6Button) Handles CRTBAR1.Clicado
        ' Errors are shown and the handler ends. The toolbar state is not restored.
        On Error GoTo L0

        If lfMontandoGrade And (Button.Key = "EDITA" Or Button.Key = "EXCLUI") Then Exit Sub

        Dim sSQL As String = ""

        Dim mvarBotao As String = Button.Key

        Select Case mvarBotao

            ' Botao Sair
            Case "SAI"
                VBLibrary.VB6Methods.Unload6(Me)

                ' Botao Incluir
            Case "INCLUI"

                ' Check Privilegio
                If Not CR_f76ChecaUsrPriv(lsUsrPrivInd, CRSegMgr80.crEnumPrivilegios.crPrivIncluir, 0) Then Exit Sub

                ' Incluindo
                frEdicao.Enabled = True
                frEdicao.Caption = "Inclusão"

                ' Limpa Caixas de Texto
                txCodClasse.Enabled = True
                txCodClasse.Text = ""
                ' With Option Strict Off, the numeric 0 becomes the text "0".
                txNroPtsInf.Text = 0
                txNroPtsSup.Text = 0

                txCodClasse.SetFocus()

                ' Modo de Edição
                liModoEdicao = 1

                ' Botoes
                CRTBAR1.CR_SetBarra("20211")

                ' Botao de Edição
            Case "EDITA"

                ' Flag de Loading
                lfLoading = True

                ' Monta Set
                With oClasse
                    .CodEmpresa = P_EmpCargo
                    .CodGrupo = mCodGrupo
                    .CodClasse = sCodClasse
                    ' With TotalSet False, only the single key in CodClasse is read. The fields
                    ' load only if it is found.
                    .TotalSet = False
                    .MontaSet()

                    If .Retorno = 0 Then

                        ' Editando
                        frEdicao.Enabled = True
                        frEdicao.Caption = "Edição"

                        ' Carrega Campos
                        txCodClasse.Text = .CodClasse
                        txNroPtsInf.Text = .PontosInferior
                        txNroPtsSup.Text = .PontosSuperior

                        ' Botões
                        CRTBAR1.CR_SetBarra("20121")

                        ' Modo de Edição
                        liModoEdicao = 2

                    End If

                End With

                ' Retira Flag de Loading
                lfLoading = False

                ' Botão de Exclusão
            Case "EXCLUI"

                ' Check Privilegio
                If Not CR_f76ChecaUsrPriv(lsUsrPrivInd, CRSegMgr80.crEnumPrivilegios.crPrivExcluir, 0) Then Exit Sub

                ' Monta SQL de Busca
                sSQL = "SELECT * FROM CES_CLASSE_CARGO"
                ' Single quotes are doubled so a code containing an apostrophe stays inside the
                ' SQL literal. This query filters by company, group and class.
                sSQL = sSQL & " WHERE CodEmpresa='" & Replace(P_EmpCargo, "'", "''") & "'"
                sSQL = sSQL & " AND CodGrupo='" & Replace(mCodGrupo, "'", "''") & "'"
                sSQL = sSQL & " AND CodClasse='" & Replace(sCodClasse, "'", "''") & "'"

                ' Verifica Existencia de Dependencias
                If oModObj.CR_fNaoPodeExcluir(sSQL, "Classes do Grupo") Then Exit Sub

                ' Confirmacao
                If oErr.CR_ExibeErros(12, "", 292, "Confirmação", 1) = vbNo Then Exit Sub

                ' Exclusao propriamente dita ...
                With oClasse
                    .CodEmpresa = P_EmpCargo
                    .CodGrupo = mCodGrupo
                    .CodClasse = sCodClasse
                    .Exclui()

                    ' Verifica Retorno
                    If .Retorno = 0 Then
                        ' Desabilita Botao Excluir
                        CRTBAR1.CR_ClicaBotao(7)
                        ' Audit
                        oAudit.CR_Registra("Classes/Exclui/Classe: " & sCodClasse)
                        ' Refresh na Tela
                        sMostraGrid()
                    End If

                End With

                ' Botao de Salvar
            Case "SALVA"

                ' Critica Privilegio
                If Not CR_f76ChecaUsrPriv(lsUsrPrivInd, CRSegMgr80.crEnumPrivilegios.crPrivIncluir, 0) Then Exit Sub

                ' Crítica do Codigo
                If Trim(txCodClasse.Text) = "" Then
                    ' Checks run in order: code, lower points, upper points. Focus goes to the
                    ' first field that fails.
                    Call oErr.CR_ExibeErros(675, "", 16, "Crítica", 1)
                    txCodClasse.SetFocus()
                    Exit Sub
                End If

                ' Crítica de Numerico
                If Not VBLibrary.VB6Methods.IsNumeric6(txNroPtsInf.Text) Then
                    Call oErr.CR_ExibeErros(168, "", 16, "Crítica", 1)
                    txNroPtsInf.SetFocus()
                    Exit Sub
                End If

                If Not VBLibrary.VB6Methods.IsNumeric6(txNroPtsSup.Text) Then
                    Call oErr.CR_ExibeErros(168, "", 16, "Crítica", 1)
                    txNroPtsSup.SetFocus()
                    Exit Sub
                End If

                ' Pega o Codigo
                sCodClasse = txCodClasse.Text

                ' Monta SQL
                With oClasse
                    .CodEmpresa = P_EmpCargo
                    .CodGrupo = mCodGrupo
                    .CodClasse = sCodClasse
                    ' Both texts passed IsNumeric6 above, so the implicit conversion does not fail
                    ' on letters.
                    .PontosInferior = txNroPtsInf.Text
                    .PontosSuperior = txNroPtsSup.Text

                    ' Verifica Unicidade do Codigo
                    .BuscaChave()

                    ' Salva dados no banco ...
                    .Salva(liModoEdicao)

                    ' Se erro diferente de null é um erro 8n de banco de dados
                    If .Retorno > 2 Then
                        ' Only Retorno values above 2 are shown here. The values 1 and 2 end
                        ' silently. In both cases there is no audit and no grid refresh.
                        Call oErr.CR_ExibeErros(.Retorno, "", 16, "Salva", 1)
                        Exit Sub
                    ElseIf .Retorno <> 0 Then
                        Exit Sub
                    End If

                End With

                ' Registra Auditoria
                oAudit.CR_Registra("Classes/" & If(liModoEdicao = 1, "Inclui", "Edita") & "/Classe: " & sCodClasse)

                ' Botoes
                CRTBAR1.CR_ClicaBotao(7)

                ' Recarrega Grade
                sMostraGrid()

                ' Botao Cancela
            Case "CANCELA"

                ' Nao ta mais incluindo nem editando ...
                frEdicao.Enabled = False
                frEdicao.Caption = "<>"

                ' Limpa Caixas de Texto
                txCodClasse.Text = ""
                ' After Cancel the point fields are empty, not "0". An insert sets them back to 0.
                txNroPtsInf.Text = ""
                txNroPtsSup.Text = ""

                ' Zera Flag de modo de Edição
                liModoEdicao = 0

                ' Botoes
                CRTBAR1.CR_SetBarra("10222")

            Case "IMPRIME"
                ' Critica Privilegio
                If Not CR_f76ChecaUsrPriv(lsUsrPrivInd, CRSegMgr80.crEnumPrivilegios.crPrivImprimir, 0) Then Exit Sub

        End Select

        Exit Sub
L0:
        Call oErr.CR_ExibeErros(Err.Number, Err.Description, 16, "Operação", 0)
    End Sub
	
	' Evento de Change do Numero Inferior
	Private Sub txNroPtsInf_Change() Handles txNroPtsInf.Change
		' lfLoading is True while EDITA fills the fields, so loading a record does not enable OK
		' and Cancel.
		If lfLoading = False Then
			CRTBAR1.CR_SetBotao(CRToolBar80.crEnumTBBotoes.crTBOK, CRToolBar80.crEnumTBBotaoStatus.crTBHabilitado)
			CRTBAR1.CR_SetBotao(CRToolBar80.crEnumTBBotoes.crTBCancela, CRToolBar80.crEnumTBBotaoStatus.crTBHabilitado)
		End If
	End Sub
	
	' Evento de KeyPress do Numero Inferior
	Private Sub txNroPtsInf_KeyPress(ByRef KeyAscii As Short) Handles txNroPtsInf.KeyPress
		
		' Enter is blocked because the box is multiline and would store a line break. Period and
		' comma are blocked so only whole numbers are typed. With MaxLength 4 the largest value is
		' 9999.
		If KeyAscii = 13 Then KeyAscii = 0
		If KeyAscii = Asc(".") Then KeyAscii = 0
		If KeyAscii = Asc(",") Then KeyAscii = 0
		
	End Sub
	
	' Evento de Change do Numero Superior
	Private Sub txNroPtsSup_Change() Handles txNroPtsSup.Change
		If lfLoading = False Then
			CRTBAR1.CR_SetBotao(CRToolBar80.crEnumTBBotoes.crTBOK, CRToolBar80.crEnumTBBotaoStatus.crTBHabilitado)
			CRTBAR1.CR_SetBotao(CRToolBar80.crEnumTBBotoes.crTBCancela, CRToolBar80.crEnumTBBotaoStatus.crTBHabilitado)
		End If
	End Sub
	
	' Evento de KeyPress do Numero Superior
	Private Sub txNroPtsSup_KeyPress(ByRef KeyAscii As Short) Handles txNroPtsSup.KeyPress
		
		' Same rules as the lower field: no line break and no decimal separator, so the limit is
		' four characters, for example 9999.
		If KeyAscii = 13 Then KeyAscii = 0
		If KeyAscii = Asc(".") Then KeyAscii = 0
		If KeyAscii = Asc(",") Then KeyAscii = 0
		
	End Sub
	
End Class
