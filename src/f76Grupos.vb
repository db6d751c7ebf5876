' Lists every group record that the data object returns in a grid and lets the user add, edit,
' delete, save and print groups through toolbar buttons, all dispatched by CRTBAR1_Clicado.
' Clicking a grid row stores that row's code and name in sCodGrupo and sNomeGrupo. Edit, delete,
' print and the two child forms then work on that stored selection. Form_Load must configure
' oGrpCrg before the first grid load. sMostraGrid reloads the grid after each successful delete or
' save. lfLoading keeps the text boxes from enabling Save while a record is being copied into
' them.
Option Strict Off
Option Explicit On

Imports VB = Microsoft.VisualBasic
Friend Class f76Grupos
	Inherits VBLibrary.VB6Form
	
	''' <summary>
	''' Shared data object for every action; Form_Load sets its connection and database type before
	''' sMostraGrid first calls MontaSet.
	''' </summary>
	Dim oGrpCrg As New o76Grupos
	''' <summary>
	''' True only while EDITA copies a record into the text boxes, so txDenom_Change does not treat
	''' that fill as a user edit; the error handler also clears it.
	''' </summary>
	Dim lfLoading As Boolean
	Dim liModoEdicao As Short
	Dim lsUsrPrivInd As String = ""
    ''' <summary>
    ''' Code of the last clicked grid row, overwritten by SALVA with the typed code; EDITA, EXCLUI,
    ''' IMPRIME and both child forms use it as the key.
    ''' </summary>
    Dim sCodGrupo As String = ""
	Dim sNomeGrupo As String = ""
	
	''' <summary>
	''' Opens the child form for the selected group; the button is enabled only by a grid click and
	''' disabled again by INCLUI and CANCELA, so the stored code and name match a listed row.
	''' </summary>
	Private Sub cmdCargos_Click() Handles cmdCargos.Click
        VBLibrary.VB6Methods.Load6(My.Forms.f76GrupoCargos)

        With My.Forms.f76GrupoCargos
            .CR_CodGrupo = sCodGrupo
            .CR_NomeGrupo = sNomeGrupo
            .CR_Exibe()
            ' The first argument 1 shows the form modally, so this handler does not return until
            ' the child form closes.
            .Show(1, Nothing)
        End With
    End Sub

    Private Sub cmdClasses_Click() Handles cmdClasses.Click
        VBLibrary.VB6Methods.Load6(My.Forms.f76GrupoClasses)

        With My.Forms.f76GrupoClasses
            .CR_CodGrupo = sCodGrupo
            .CR_NomeGrupo = sNomeGrupo
            .CR_Exibe()
            .Show(1, Nothing)
        End With

    End Sub

    ''' <summary>
    ''' Runs the action for the toolbar button's Key; any runtime error in any branch jumps to
    ''' Erro_Clicado, leaving the form as it was when the error occurred.
    ''' </summary>
    Private Sub CRTBAR1_Clicado(ByVal Button As Object) Handles CRTBAR1.Clicado
        On Error GoTo Erro_Clicado
        Dim sSQL As String = ""

        Select Case Button.Key
            Case "SAI"
                VBLibrary.VB6Methods.Unload6(Me)
            Case "INCLUI"
                '--- Trata permissões de usuário ---
                If Not CR_f76ChecaUsrPriv(lsUsrPrivInd, crPrivInclui, 0) Then Exit Sub
                frEdicao.Enabled = True
                frEdicao.Caption = "Inclusão"
                txCodGrupo.Enabled = True
                txCodGrupo.Text = ""
                txDenom.Text = ""
                txCodGrupo.SetFocus()
                liModoEdicao = 1
                cmdCargos.Enabled = False
                cmdClasses.Enabled = False
                CRTBAR1.CR_SetBarra("2021102")
            ' Rereads the selected group by key instead of using the grid text; if Retorno is not
            ' 0, the edit frame is left unchanged with no message.
            Case "EDITA"
                With oGrpCrg
                    ' Raised before the text boxes are filled and lowered whether or not the
                    ' record was found.
                    lfLoading = True
                    .CodEmpresa = P_EmpCargo
                    .CodGrupo = sCodGrupo
                    .TotalSet = False
                    .MontaSet()
                    '--- Circula set na memória ---
                    If .Retorno = 0 Then
                        frEdicao.Enabled = True
                        frEdicao.Caption = "Edição"
                        liModoEdicao = 0
                        txCodGrupo.Enabled = False
                        txCodGrupo.Text = .CodGrupo
                        txDenom.Text = .Denominacao
                        CRTBAR1.CR_SetBotao(crTBExclui, crTBAtiva)
                    End If
                    lfLoading = False
                End With

            Case "EXCLUI"
                '--- Trata permissões de usuário ---
                If Not CR_f76ChecaUsrPriv(lsUsrPrivInd, crPrivExclui, 0) Then Exit Sub
                '--- Não deixa excluir se houver classes associadas ---
                sSQL = "SELECT * FROM CES_CLASSE_CARGO"
                ' Replace doubles each single quote so the value stays one SQL literal, e.g. O'B
                ' becomes O''B.
                sSQL = sSQL & " WHERE CodEmpresa='" & Replace(P_EmpCargo, "'", "''") & "'"
                sSQL = sSQL & " AND CodGrupo='" & Replace(sCodGrupo, "'", "''") & "'"
                ' A nonzero result stops the delete; both tables are checked, in order, before the
                ' user is asked to confirm.
                If oModObj.CR_fNaoPodeExcluir(sSQL, "Classes do Grupo") <> 0 Then Exit Sub
                sSQL = "SELECT * FROM CES_CLASSE"
                sSQL = sSQL & " WHERE CodEmpresa='" & Replace(P_EmpCargo, "'", "''") & "'"
                sSQL = sSQL & " AND CodGrupo='" & Replace(sCodGrupo, "'", "''") & "'"
                If oModObj.CR_fNaoPodeExcluir(sSQL, "Classes") <> 0 Then Exit Sub
                '--- Confirmação de exclusão ---
                If oErr.CR_ExibeErros(12, "", vbYesNo + vbQuestion + vbDefaultButton2, "Confirmação", 1) = MsgBoxResult.No Then Exit Sub
                With oGrpCrg
                    .CodEmpresa = P_EmpCargo
                    .CodGrupo = sCodGrupo
                    .Exclui()
                    '--- Limpa tela ---
                    If .Retorno = 0 Then
                        ' Clicking Cancel clears the edit frame and resets the toolbar, then the
                        ' audit entry is written and the grid reloads without the deleted row.
                        CRTBAR1.CR_ClicaBotao(crTBCancela)
                        oAudit.CR_Registra("Grupo de Cargos/Exclui/Grupo: " & sCodGrupo)
                        Call sMostraGrid()
                    End If
                End With
            ' Checks the insert privilege for new records and for edited ones alike.
            Case "SALVA"
                '--- Trata permissões de usuário ---
                If Not CR_f76ChecaUsrPriv(lsUsrPrivInd, crPrivInclui, 0) Then Exit Sub
                '--- Critica campos ---
                If Trim(txCodGrupo.Text) = "" Then
                    Call oErr.CR_ExibeErros(674, "", vbCritical, "Crítica", 1)
                    txCodGrupo.SetFocus()
                    Exit Sub
                End If
                If Trim(txDenom.Text) = "" Then
                    Call oErr.CR_ExibeErros(674, "", vbCritical, "Crítica", 1)
                    txDenom.SetFocus()
                    Exit Sub
                End If
                ' The typed code replaces the selection so the save and the audit text use the
                ' value on screen.
                sCodGrupo = txCodGrupo.Text
                With oGrpCrg
                    .CodEmpresa = P_EmpCargo
                    .CodGrupo = sCodGrupo
                    .Denominacao = txDenom.Text
                    Dim lBuscou As Short = .BuscaChave()
                    ' liModoEdicao is 1 only after INCLUI, and 0 otherwise, since EDITA resets
                    ' it; the audit text below calls anything but 1 an edit.
                    .Salva(liModoEdicao)
                    '--- Se deu erro na gravação ---
                    If .Retorno > 2 Then
                        oErr.CR_ExibeErros(.Retorno, "", vbCritical, "Salva", 1)
                        Exit Sub
                    End If
                    '--- Fim de Gravação com Sucesso ---
                    If .Retorno = 0 Then
                        '--- Limpa tela ---
                        oAudit.CR_Registra("Grupo de Cargos/" & If(liModoEdicao = 1, "Inclui", "Edita") & "/Grupo: " & sCodGrupo)
                        ' Cancel sets liModoEdicao back to 0, which is why the audit text is built
                        ' before this call.
                        CRTBAR1.CR_ClicaBotao(crTBCancela)
                        Call sMostraGrid()
                    End If
                End With
            ' Resets the edit area only; sCodGrupo and sNomeGrupo keep the last selection.
            Case "CANCELA"
                frEdicao.Enabled = False
                frEdicao.Caption = "<>"
                txCodGrupo.Text = ""
                txDenom.Text = ""
                liModoEdicao = 0
                cmdClasses.Enabled = False
                cmdCargos.Enabled = False

                CRTBAR1.CR_SetBarra("1022201")
            Case "IMPRIME"
                '--- Trata permissões de usuário ---
                If Not CR_f76ChecaUsrPriv(lsUsrPrivInd, crPrivImprime, 0) Then Exit Sub
                Me.MousePointer = VBLibrary.VBRUN.MousePointerConstants.vbHourglass
                VBLibrary.VB6Methods.Load6(My.Forms.f76GruposImprime)
                With My.Forms.f76GruposImprime
                    .CR_CodGrupo = sCodGrupo

                    .CR_Exibe()
                    ' Shown modelessly, so DoEvents and Refresh let it paint before the pointer is
                    ' restored.
                    .Show(0, Nothing)
                End With

                VBLibrary.VB6Methods.DoEvents6()
                Me.Refresh()
                Me.MousePointer = VBLibrary.VBRUN.MousePointerConstants.vbDefault
        End Select
        ' Keeps the normal path from falling into the error handler.
        Exit Sub
Erro_Clicado:
        lfLoading = False
        Call oErr.CR_ExibeErros(Err.Number, Err.Description, vbCritical, "Operação", 0)
    End Sub

    Private Sub Form_Load() Handles MyBase.Load
        Call setaHelpContextID(Me)
        Me.Icon = FMDI.Icon
        Me.Top = 45
        Me.Left = 45
        '--- Trata permissões de usuário ---
        lsUsrPrivInd = C_CES.C_Priv.GrupoAtiv
        '--- Seta Objeto ---
        With oGrpCrg
            .BD = HSIS.BDConexao
            .TipoBanco = HSIS.BDClasse
        End With
        '--- Configura grid ---
        With grGrade
            .Cols = 2
            ' The starting row count comes from the grid height, e.g. a height of 4600 gives 20
            ' rows.
            .Rows = CInt(grGrade.Height / 230)
            .FixedAlignment(crColCodigo) = VBLibrary.MSFlexGridLib.AlignmentSettings.flexAlignCenterCenter
            .FixedAlignment(crColDenominacao) = VBLibrary.MSFlexGridLib.AlignmentSettings.flexAlignCenterCenter
            .ColWidth(crColCodigo) = 1095
            ' The description column takes the grid width minus 1400, with the code column fixed
            ' at 1095.
            .ColWidth(crColDenominacao) = CInt(.Width - 1400)
            .Row = 0
            .Col = crColCodigo : .Text = "Código"
            .Col = crColDenominacao : .Text = "Denominação"
        End With
        Call sMostraGrid()
    End Sub
    Private Sub sMostraGrid()
        On Error GoTo Erro_sMostraGrid
        Me.MousePointer = VBLibrary.VBRUN.MousePointerConstants.vbHourglass
        With grGrade
            ' Dropping to one row discards every data row from the previous load while keeping the
            ' header; the second assignment re-adds empty rows from the height.
            .Rows = 1
            .Rows = CInt(grGrade.Height / 235)
        End With
        '--- Carrega grid com grupos ---
        With oGrpCrg
            .CodEmpresa = P_EmpCargo
            .TotalSet = True
            .MontaSet()
            '--- Circula set na memória ---
            If .Retorno = 0 Then
                ' Data rows start at 1 because row 0 holds the headers; the loop stops at the
                ' first nonzero Retorno from LeProximo.
                Dim k As Short = 1
                Do While .Retorno = 0
                    grGrade.Row = k
                    grGrade.Col = crColCodigo : grGrade.ColAlignment(crColCodigo) = VBLibrary.MSFlexGridLib.AlignmentSettings.flexAlignLeftBottom : grGrade.Text = .CodGrupo
                    grGrade.Col = crColDenominacao : grGrade.ColAlignment(crColDenominacao) = VBLibrary.MSFlexGridLib.AlignmentSettings.flexAlignLeftBottom : grGrade.Text = .Denominacao
                    k += 1
                    ' Grows the grid one row ahead, e.g. with 20 rows, writing row 19 makes k 20,
                    ' so Rows becomes 21 and the next record has a row.
                    If k > grGrade.Rows - 1 Then grGrade.Rows = k + 1
                    .LeProximo()
                    ' Keeps the form responsive while a long set is read.
                    VBLibrary.VB6Methods.DoEvents6()
                Loop
            End If
        End With
Sai_sMostraGrid:
        CRTBAR1.CR_SetBarra("1022201")
        Me.MousePointer = VBLibrary.VBRUN.MousePointerConstants.vbDefault
        Exit Sub
Erro_sMostraGrid:
        Call oErr.CR_ExibeErros(Err.Number, Err.Description, vbCritical, "Exibição da Tela", 0)
        ' Resuming at Sai_sMostraGrid restores the toolbar and the pointer even after an error.
        Resume Sai_sMostraGrid
    End Sub

    ''' <summary>
    ''' An active Save button means there are unsaved edits; Yes cancels the close and clicks Save,
    ''' while No lets the form close without saving.
    ''' </summary>
    Private Sub Form_QueryUnload(ByRef Cancel As Short, ByRef UnloadMode As Short) Handles MyBase.QueryUnload
        If CRTBAR1.CR_BotaoAtivo(crTBSalva) Then
            If oErr.CR_ExibeErros(1, "", vbYesNo + vbQuestion, "Conformação", 1) = MsgBoxResult.Yes Then
                Cancel = True
                CRTBAR1.CR_ClicaBotao(crTBSalva)
            End If
        End If
    End Sub

    Private Sub Form_Unload(ByRef Cancel As Short) Handles MyBase.Unload
        On Error Resume Next
        oGrpCrg = Nothing
    End Sub

    ''' <summary>
    ''' Clicking a row with an empty code cancels any edit; otherwise the code is stored before Edit
    ''' is clicked, because EDITA reads sCodGrupo.
    ''' </summary>
    Private Sub grGrade_Click() Handles grGrade.Click

        With grGrade
            .Col = crColCodigo
            If .Text = "" Then
                CRTBAR1.CR_ClicaBotao(crTBCancela)
            Else
                sCodGrupo = .Text
                .Col = crColDenominacao
                sNomeGrupo = .Text
                CRTBAR1.CR_SetBarra("2012101")
                CRTBAR1.CR_ClicaBotao(crTBEdita)
                cmdClasses.Enabled = True
                cmdCargos.Enabled = True
                ' Sets Col back to the code column and ColSel to the description column so both
                ' cells of the clicked row show as selected.
                .Col = crColCodigo
                .ColSel = crColDenominacao
            End If
        End With
    End Sub

    ''' <summary>
    ''' Enabling Save here is what later makes Form_QueryUnload ask about saving.
    ''' </summary>
    Private Sub txDenom_Change() Handles txDenom.Change
        '--- Se não estiver carregando registro ---
        If Not lfLoading Then
            '--- Habilita botão SALVA ---
            CRTBAR1.CR_SetBotao(crTBSalva, crTBAtiva)
            CRTBAR1.CR_SetBotao(crTBCancela, crTBAtiva)
        End If
    End Sub
End Class
