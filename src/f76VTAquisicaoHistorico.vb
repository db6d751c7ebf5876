' Shows and maintains the acquisition history rows of one branch. The user picks a branch with the
' picklist PL1, whose Change event fills the branch fields and loads the grid from the data object
' oHstAVT through MontaSet and LeProximo. The toolbar adds, edits, deletes or prints rows. Add and
' edit pass values to the modal editor form through shared VT_ variables, then copy them back into
' oHstAVT and call Salva with 1 or 2. Form_Load must run first, because it gives oHstAVT its
' connection and sets the privilege indicator that every check uses; a click on CANCELA is the
' usual way to reset the toolbar.
Imports CRPLst80
Imports CRSegMgr80
Imports CRToolBar80
Imports VBLibrary

Friend Class f76VTAquisicaoHistorico

    ''' <summary>
    ''' The one data object used for listing, saving and deleting. Its key fields (CodLinha,
    ''' CodEmpresa, NroFilial and, where used, DtAquisicao) are assigned again before every call, so
    ''' one operation never reuses another's key.
    ''' </summary>
    Private oHstAVT As New oVTHistAquisicao
    ''' <summary>
    ''' Privilege indicator assigned in Form_Load and passed to every CR_f76ChecaUsrPriv call on
    ''' this form.
    ''' </summary>
    Private lsUsrPrivInd As Object

    <System.Diagnostics.DebuggerNonUserCode()> _
    Public Sub New()
        MyBase.New()
        InitializeComponents()
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub InitializeComponents()
        Me.ObjectIsInitializing = True
        InitializeComponent()
        Me.ObjectIsInitializing = False
    End Sub

    ''' <summary>
    ''' Only configures and opens the picklist; the choice arrives later in PL1_Change, and
    ''' PL1_Change or PL1_TrapError puts the hourglass back to the default pointer.
    ''' </summary>
    Private Sub cmdPlist_Click() _
            Handles cmdPlist.Click

        Me.MousePointer = VBRUN.MousePointerConstants.vbHourglass

        ' propriedades do picklist
        PL1.DBClasse = CR77LibLogin.HSIS.BDClasse
        PL1.DBConexao = CR77LibLogin.HSIS.BDConexao

        PL1.Tipo = crEnumTipoPickList.CRPLIST_PADRAO

        PL1.Titulo = "Filiais"
        PL1.Campo1 = "filNroFilial"
        PL1.Campo2 = "filNomeFilial"
        ' Single quotes in the company code are doubled so that they cannot close the SQL literal
        ' early. Only branches whose filHabilitado is null or 0 are listed.
        PL1.Sql = "FILIAL" & _
                    " WHERE filCodEmpresa='" & Replace(CR77LibLogin.HSIS.CodEmpresa, "'", "''") & "'" & _
                    " AND (filHabilitado Is Null OR filHabilitado = 0)"
        PL1.SqlOrdCod = "ORDER BY filNroFilial ASC"

        PL1.Ativa()
    End Sub

    ''' <summary>
    ''' Dispatches on Button.Key. Every case that reaches End Select falls through into TrataErro,
    ''' which restores the pointer; runtime errors go to Erros first and then resume there.
    ''' </summary>
    Private Sub CRTBAR1_Clicado(ByVal Button As Object) _
            Handles CRTBAR1.Clicado

        On Error GoTo Erros
        Select Case Button.Key

            Case "SAI"
                VB6Methods.Unload6(Me)
                Exit Sub

                '-----------------------------
                ' INCLUI NOVO REGISTRO
                '-----------------------------
            Case "INCLUI"

                ' Checa Privilegios do usuario
                If Not CR77Lib.CR_f76ChecaUsrPriv(lsUsrPrivInd, crEnumPrivilegios.CR_PRIV_INCLUI, 0) Then
                    Exit Sub
                End If

                ' Adding needs a chosen branch, because the new row is saved under the number in
                ' txNroFilial.
                If Trim(txNroFilial.Text) = "" Then
                    Exit Sub
                End If

                ' The include path sets mode 1, and both edit paths set mode 0 before the same
                ' editor form is shown.
                VT_ModoOperacao = 1

                Me.MousePointer = VBRUN.MousePointerConstants.vbHourglass

                ' Exibe tela de caracteristicas
                f76VTAquisicaoHistEdita.Show(1, Nothing)
                VB6Methods.DoEvents6()
                Me.Refresh()
                ' Show with 1 is modal, so this line runs only after the editor closes. A nonzero
                ' VT_CodRetorno is the only case in which the edited VT_aqv values are saved.
                If VT_CodRetorno <> 0 Then
                    ' atualiza
                    With oHstAVT

                        .CodLinha = VT_aqvCodLinha
                        .CodEmpresa = CR77LibLogin.HSIS.CodEmpresa
                        ' Val turns the blank branch text " " into 0; inclusion is refused above
                        ' while no branch is picked.
                        .NroFilial = Val(txNroFilial.Text)
                        .DtAquisicao = VT_aqvDtAquisicao
                        .EstqAnt = VT_aqvEstqAnt
                        .Aquisicao = VT_aqvAquisicao

                        ' Include saves with 1 and the edit paths save with 2, using the same
                        ' fields.
                        .Salva(1)

                        ' A Retorno above 2 is shown as a message. Retorno 0 reloads the grid.
                        ' Retorno 1 or 2 does neither, for example Retorno 3 shows the message and
                        ' 2 passes silently.
                        If Not .Retorno <= 2 Then
                            Dim lS As Short

                            lS = CR77Lib.oErr.CR_Msg(.Retorno, 16, "Salva")
                        Else
                            If .Retorno = 0 Then
                                sMostraGrid()
                            End If
                        End If

                    End With

                End If

                '------------------------------
                ' EDITA REGISTRO EXISTENTE
                '------------------------------
            Case "EDITA"

                '+----------------------------------+
                '| Edita registro somente se:       |
                '| - Existe ao menos 1 registro em |
                '|   exibição.                      |
                '+----------------------------------+
                With grCot
                    ' Column 0 holds the date of the current grid row. Rows beyond the data are
                    ' blank padding, so a blank date means no record is selected, and the toolbar
                    ' is reset through CANCELA.
                    .Col = 0
                    If Trim(.Text) = "" Then
                        CRTBAR1.CR_ClicaBotao(crEnumTBBotoes.CRTB_CANCELA)
                        Exit Sub
                    End If
                End With

                ' Checa Privilegios do usuario
                If Not CR77Lib.CR_f76ChecaUsrPriv(lsUsrPrivInd, crEnumPrivilegios.CR_PRIV_INCLUI, 0) Then
                    Exit Sub
                End If


                Me.MousePointer = VBRUN.MousePointerConstants.vbHourglass

                With grCot
                    ' Dt Mov.
                    VT_aqvDtAquisicao = .Text
                    ' Estq Anterior
                    .Col = 1
                    ' CDbl parses the "#,##0.00" text written by sMostraGrid using the current
                    ' culture, so the grouping and decimal separators must match that culture.
                    VT_aqvEstqAnt = CDbl(.Text)
                    '   Aquisição
                    .Col = 2
                    VT_aqvAquisicao = CDbl(.Text)
                End With

                ' Exibe tela de edição
                VT_ModoOperacao = 0
                f76VTAquisicaoHistEdita.Show(1, Nothing)
                VB6Methods.DoEvents6()
                Me.Refresh()
                If VT_CodRetorno <> 0 Then
                    ' atualiza
                    With oHstAVT

                        .CodLinha = VT_aqvCodLinha
                        .CodEmpresa = CR77LibLogin.HSIS.CodEmpresa
                        .NroFilial = Val(txNroFilial.Text)
                        .DtAquisicao = VT_aqvDtAquisicao
                        .EstqAnt = VT_aqvEstqAnt
                        .Aquisicao = VT_aqvAquisicao

                        .Salva(2)
                        If Not .Retorno <= 2 Then
                            Dim lS As Short

                            lS = CR77Lib.oErr.CR_Msg(.Retorno, 16, "Salva")
                        Else
                            If .Retorno = 0 Then
                                sMostraGrid()
                            End If
                        End If

                    End With

                End If
                ' The toolbar goes back to its idle state whether or not anything was saved.
                CRTBAR1.CR_ClicaBotao(crEnumTBBotoes.CRTB_CANCELA)

                '--------------------------  Exclusão de registro
            Case "EXCLUI"

                ' Checa Privilegios do usuario
                If Not CR77Lib.CR_f76ChecaUsrPriv(lsUsrPrivInd, crEnumPrivilegios.CR_PRIV_DELETA, 0) Then
                    Exit Sub
                End If

                ' Sets the toolbar to the idle layout before asking for confirmation, so it is
                ' reset even if the user answers no.
                CRTBAR1.CR_SetBotao(crEnumTBBotoes.CRTB_INCLUI, crEnumTBBotaoStatus.CRTB_STHABILITADO)
                CRTBAR1.CR_SetBotao(crEnumTBBotoes.CRTB_CANCELA, crEnumTBBotaoStatus.CRTB_STHABILITADO)
                CRTBAR1.CR_SetBotao(crEnumTBBotoes.CRTB_CONFIRMA, crEnumTBBotaoStatus.CRTB_STHABILITADO)
                CRTBAR1.CR_SetBotao(crEnumTBBotoes.CRTB_PRIMEIRO, crEnumTBBotaoStatus.CRTB_STDESABILITADO)
                CRTBAR1.CR_SetBotao(crEnumTBBotoes.CRTB_EXCLUI, crEnumTBBotaoStatus.CRTB_STDESABILITADO)

                ' pergunta se confirma exclusao
                If CR77Lib.oErr.CR_Msg(12, 292, "Exclusão") = 6 Then

                    ' exclui o registro
                    Me.MousePointer = VBRUN.MousePointerConstants.vbHourglass

                    ' The row is identified by its date in column 0 together with the line,
                    ' company and branch key fields set below.
                    With grCot
                        ' Dt Mov.
                        .Col = 0
                        VT_aqvDtAquisicao = .Text
                    End With

                    With oHstAVT
                        .CodLinha = VT_aqvCodLinha
                        .CodEmpresa = CR77LibLogin.HSIS.CodEmpresa
                        .NroFilial = Val(txNroFilial.Text)
                        .DtAquisicao = VT_aqvDtAquisicao

                        ' Only Retorno 0 reloads the grid. Other values give no message on this
                        ' path.
                        .Exclui()
                        If .Retorno = 0 Then
                            sMostraGrid()
                        End If

                        ' When the confirmation is declined, the pointer is restored by TrataErro
                        ' instead.
                        Me.MousePointer = VBRUN.MousePointerConstants.vbDefault

                    End With
                End If

                '--------------------------Confirmações
            Case "CANCELA"

                ' Idle toolbar state: include, cancel and confirm are enabled, and PRIMEIRO and
                ' EXCLUI are disabled. grCot_Click sets the opposite for a selected row.
                CRTBAR1.CR_SetBotao(crEnumTBBotoes.CRTB_INCLUI, crEnumTBBotaoStatus.CRTB_STHABILITADO)
                CRTBAR1.CR_SetBotao(crEnumTBBotoes.CRTB_CANCELA, crEnumTBBotaoStatus.CRTB_STHABILITADO)
                CRTBAR1.CR_SetBotao(crEnumTBBotoes.CRTB_PRIMEIRO, crEnumTBBotaoStatus.CRTB_STDESABILITADO)
                CRTBAR1.CR_SetBotao(crEnumTBBotoes.CRTB_EXCLUI, crEnumTBBotaoStatus.CRTB_STDESABILITADO)
                CRTBAR1.CR_SetBotao(crEnumTBBotoes.CRTB_CONFIRMA, crEnumTBBotaoStatus.CRTB_STHABILITADO)


                '---------------------------Imprime 
            Case "IMPRIME"

                ' Checa Privilegios do usuario
                If Not CR77Lib.CR_f76ChecaUsrPriv(lsUsrPrivInd, crEnumPrivilegios.CR_PRIV_IMPRIME, 0) Then
                    Exit Sub
                End If


                Me.MousePointer = VBRUN.MousePointerConstants.vbHourglass

                ' Chama tela de solicitacao de impressao
                f76VTAquisicaoHistImp.Show(0, Nothing)
                ' The print form is shown with 0, so it is not modal and execution continues
                ' straight away; the pointer is reset right after it opens.
                VB6Methods.DoEvents6()
                Me.Refresh()

                Me.MousePointer = VBRUN.MousePointerConstants.vbDefault

        End Select

' Reached both by falling through from End Select and by Resume from Erros.
TrataErro:
        Me.MousePointer = VBRUN.MousePointerConstants.vbDefault
        Exit Sub
Erros:
        '+---------------------------------------+

        Dim lErr As Short
        ' The error is displayed, and Resume TrataErro clears the error state before the pointer
        ' is restored.
        lErr = CR77Lib.oErr.CR_ExibeErros(Err.Number, Err.Description, 16, "Operação", 0)
        Resume TrataErro
    End Sub
    ''' <summary>
    ''' Runs before any grid load, because oHstAVT gets its connection and database class here.
    ''' </summary>
    Private Sub Form_Load() _
            Handles MyBase.Load

        ' definir o help contex
        CR77Lib.setaHelpContextID(Me)

        ' Obtem handle de icone da tela
        Icon = CR77LibView.FMDI.Icon

        '+----------------------------------------------+
        ' configura a classe de dados                  |
        oHstAVT.BD = CR77LibLogin.HSIS.BDConexao
        oHstAVT.TipoBanco = CR77LibLogin.HSIS.BDClasse

        ' Priv do usuario segundo 
        '              o item/opcao do menu
        lsUsrPrivInd = C_CES.C_Priv.VTAquis

        CR77LibView.CR_s76CenterForm(Me)

        ' alinha a Tool Bar Dinamica
        CRTBAR1.CR_MostraTitulo(CR77LibLogin.HSIS.MostraTituloTBar)
        CRTBAR1.CR_SetBarra("2222221")

        ' Seta no Flex Grid as larguras das colunas
        grCot.Cols = 3
        ' The row count comes from the grid height in units of 230, for example a height of 2300
        ' gives 10 rows including the header. sMostraGrid and txNroFilial_GotFocus divide by 235
        ' instead.
        grCot.Rows = CInt(grCot.Height / 230)

        grCot.FixedAlignment(0) = MSFlexGridLib.AlignmentSettings.flexAlignCenterBottom
        grCot.FixedAlignment(1) = MSFlexGridLib.AlignmentSettings.flexAlignCenterBottom
        grCot.FixedAlignment(2) = MSFlexGridLib.AlignmentSettings.flexAlignCenterBottom

        grCot.ColWidth(0) = 1250
        grCot.ColWidth(1) = 1875
        grCot.ColWidth(2) = 1875

        ' Label das colunas
        grCot.Row = 0
        grCot.Col = 0
        grCot.Text = "Data"

        grCot.Col = 1
        ' A VT_aqvTipoPassagem of 3 labels both data columns as values (Vlr.), and any other value
        ' labels them as quantities (Qtde.).
        If VT_aqvTipoPassagem = 3 Then
            grCot.Text = "Estoque Ant.(Vlr.)"
        Else
            grCot.Text = "Estoque Ant.(Qtde.)"
        End If

        grCot.Col = 2
        If VT_aqvTipoPassagem = 3 Then
            grCot.Text = "Aquisição (Vlr.)"
        Else
            grCot.Text = "Aquisição (Qtde.)"
        End If

    End Sub

    Private Sub Form_Unload(ByRef Cancel As Short) _
            Handles MyBase.Unload

        On Error Resume Next

        Me.MousePointer = VBRUN.MousePointerConstants.vbHourglass

        Me.MousePointer = VBRUN.MousePointerConstants.vbDefault
    End Sub

    ''' <summary>
    ''' A blank row resets the toolbar. A filled row switches it to the selected-row state, which
    ''' allows delete and PRIMEIRO and blocks include, cancel and confirm. Column 0 stays current
    ''' for EDITA and EXCLUI.
    ''' </summary>
    Private Sub grCot_Click() _
            Handles grCot.Click

        With grCot
            'Pega codigo
            .Col = 0
            If Trim(.Text) = "" Then
                CRTBAR1.CR_ClicaBotao(crEnumTBBotoes.CRTB_CANCELA)
                Exit Sub
            Else
                CRTBAR1.CR_SetBotao(crEnumTBBotoes.CRTB_INCLUI, crEnumTBBotaoStatus.CRTB_STDESABILITADO)
                CRTBAR1.CR_SetBotao(crEnumTBBotoes.CRTB_CANCELA, crEnumTBBotaoStatus.CRTB_STDESABILITADO)
                CRTBAR1.CR_SetBotao(crEnumTBBotoes.CRTB_PRIMEIRO, crEnumTBBotaoStatus.CRTB_STHABILITADO)
                CRTBAR1.CR_SetBotao(crEnumTBBotoes.CRTB_EXCLUI, crEnumTBBotaoStatus.CRTB_STHABILITADO)
                CRTBAR1.CR_SetBotao(crEnumTBBotoes.CRTB_CONFIRMA, crEnumTBBotaoStatus.CRTB_STDESABILITADO)

            End If
        End With

    End Sub

    ''' <summary>
    ''' Runs the same edit flow as the EDITA button. The error handler is installed only in the Else
    ''' branch, so the blank-row check runs without it.
    ''' </summary>
    Private Sub grCot_DblClick() _
            Handles grCot.DblClick
        Dim lS As Short

        'Pega codigo
        grCot.Col = 0
        If Trim(grCot.Text) = "" Then
            ' nenhum registro selecionado
        Else

            ' Checa Privilegios do usuario
            On Error GoTo Erros
            If Not CR77Lib.CR_f76ChecaUsrPriv(lsUsrPrivInd, crEnumPrivilegios.CR_PRIV_INCLUI, 0) Then
                Exit Sub
            End If

            Me.MousePointer = VBRUN.MousePointerConstants.vbHourglass

            With grCot
                ' Dt Mov.
                VT_aqvDtAquisicao = .Text
                '   Estq Anterior
                .Col = 1
                VT_aqvEstqAnt = CDbl(.Text)
                '   Aquisição
                .Col = 2
                VT_aqvAquisicao = CDbl(.Text)
            End With

            ' Exibe tela de edição
            VT_ModoOperacao = 0

            f76VTAquisicaoHistEdita.Show(1, Nothing)
            VB6Methods.DoEvents6()
            Me.Refresh()

            If VT_CodRetorno <> 0 Then
                ' atualiza
                With oHstAVT

                    .CodLinha = VT_aqvCodLinha
                    .CodEmpresa = CR77LibLogin.HSIS.CodEmpresa
                    .NroFilial = Val(txNroFilial.Text)
                    .DtAquisicao = VT_aqvDtAquisicao
                    .EstqAnt = VT_aqvEstqAnt
                    .Aquisicao = VT_aqvAquisicao

                    .Salva(2)
                    If Not .Retorno <= 2 Then
                        lS = CR77Lib.oErr.CR_Msg(.Retorno, 16, "Salva")
                    Else
                        If .Retorno = 0 Then
                            sMostraGrid()
                        End If
                    End If

                End With

            End If
        End If
        ' Also reached for a blank row, so a double-click on padding only resets the toolbar.
        CRTBAR1.CR_ClicaBotao(crEnumTBBotoes.CRTB_CANCELA)
        Me.MousePointer = VBRUN.MousePointerConstants.vbDefault
        Exit Sub

Erros:
        ' If CR_TrataErros returns 5, execution resumes at the statement after the one that
        ' failed. Otherwise the pointer is restored and the sub ends without the CANCELA reset.
        lS = CR77Lib.oErr.CR_TrataErros(Err.Number, ErrorToString(), 0, "Atualização")
        If lS = 5 Then
            Resume Next
        End If
        Me.MousePointer = VBRUN.MousePointerConstants.vbDefault
    End Sub

    ''' <summary>
    ''' Rebuilds the grid from the records for the current line, company and branch. MontaSet
    ''' positions on the first record, and LeProximo advances until Retorno becomes nonzero.
    ''' </summary>
    Private Sub sMostraGrid()

        On Error GoTo Erros
        Me.MousePointer = VBRUN.MousePointerConstants.vbHourglass

        Dim iLin As Short
        Dim lS As Short

        ' Limpa o Grid
        With grCot
            ' Shrinking to the header row discards every old data row, and the grid is then padded
            ' back to the height-based count, so no stale rows from a previous branch remain.
            .Rows = 1
            .Rows = CInt((.Height / 235))
        End With

        ' seta variaveis que identificam o objeto dado
        With oHstAVT
            .CodLinha = VT_aqvCodLinha
            .CodEmpresa = CR77LibLogin.HSIS.CodEmpresa

            .NroFilial = txNroFilial.Text

            .MontaSet()
        End With

        ' A nonzero Retorno right after MontaSet leaves the grid empty, whether the cause is no
        ' rows or an error.
        If Not oHstAVT.Retorno = 0 Then
            ' Se houve erro nao executa nada a mais
            Me.MousePointer = VBRUN.MousePointerConstants.vbDefault
            Exit Sub
        End If

        ' Monta todas as linhas do grid, a partir da primeira
        iLin = 1

        With oHstAVT
            Do While .Retorno = 0
                ' seta posicao de linha e coluna posicao no flex
                grCot.Row = iLin
                grCot.Col = 0
                grCot.ColAlignment(0) = MSFlexGridLib.AlignmentSettings.flexAlignCenterBottom

                ' seta o conteudo da celula
                grCot.Text = VB6Methods.Format6(.DtAquisicao, "dd/mm/yyyy", 0, 0)
                ' coloca estoque anterior no grid
                grCot.Col = 1
                grCot.ColAlignment(1) = MSFlexGridLib.AlignmentSettings.flexAlignRightBottom
                ' Both branches use the same mask; only the column headers set in Form_Load differ
                ' by VT_aqvTipoPassagem.
                If VT_aqvTipoPassagem = 3 Then
                    grCot.Text = VB6Methods.Format6(.EstqAnt, "#,##0.00", 0, 0)
                Else
                    grCot.Text = VB6Methods.Format6(.EstqAnt, "#,##0.00", 0, 0)
                End If
                ' coloca aquisicao no grid
                grCot.Col = 2
                grCot.ColAlignment(2) = MSFlexGridLib.AlignmentSettings.flexAlignRightBottom
                If VT_aqvTipoPassagem = 3 Then
                    grCot.Text = VB6Methods.Format6(.Aquisicao, "#,##0.00", 0, 0)
                Else
                    grCot.Text = VB6Methods.Format6(.Aquisicao, "#,##0.00", 0, 0)
                End If

                iLin = iLin + 1

                ' Se foi ultrapassado o limite de linhas do objeto, redimensiona
                If iLin > grCot.Rows - 1 Then
                    grCot.Rows = iLin + 1
                End If

                ' proximo registro
                .LeProximo()

            Loop
        End With


        ' Volta mouse ao normal
        Me.MousePointer = VBRUN.MousePointerConstants.vbDefault

        Exit Sub
Erros:
        ' A return of 5 resumes after the failing statement, so one bad record does not stop the
        ' rest of the load.
        lS = CR77Lib.oErr.CR_TrataErros(Err.Number, ErrorToString(), 0, "Exibição da tela")
        If lS = 5 Then
            Resume Next
        End If
        ' Volta mouse ao normal
        Me.MousePointer = VBRUN.MousePointerConstants.vbDefault
    End Sub

    ''' <summary>
    ''' Any operation in progress is cancelled first. A true Status copies the picklist's two
    ''' returned fields, the number and name configured as Campo1 and Campo2, and loads that branch.
    ''' </summary>
    Private Sub PL1_Change(ByVal Indice As Short, ByVal Status As Boolean) _
            Handles PL1.Change

        ' fecha operacao atual
        CRTBAR1.CR_ClicaBotao(crEnumTBBotoes.CRTB_CANCELA)
        If Status Then

            ' salva o retorno do picklist
            txNroFilial.Text = PL1.Retorno1
            txNomeFilial.Text = PL1.Retorno2

            'Monta o Grid com os Estoques
            sMostraGrid()

        Else
            ' se nao fez retorno, restaura o botao de consulta
            CRTBAR1.CR_SetBotao(crEnumTBBotoes.CRTB_PRIMEIRO, crEnumTBBotaoStatus.CRTB_STHABILITADO)
        End If
        ' Clears the hourglass set in cmdPlist_Click.
        Me.MousePointer = VBRUN.MousePointerConstants.vbDefault
    End Sub

    Private Sub PL1_TrapError(ByVal Tipo As Short, ByVal CodErro As Integer, ByVal Descricao As String, ByVal OndeOcorreu As String) _
            Handles PL1.TrapError
        Dim lS As Short

        ' Picklist errors are reported, and the pointer is reset because PL1_Change will not run.
        lS = CR77Lib.oErr.CR_TrataErros(CodErro, Descricao, 16, "Picklist")
        Me.MousePointer = VBRUN.MousePointerConstants.vbDefault
    End Sub


    ''' <summary>
    ''' Entering the branch field enables the toolbar buttons and clears the grid, so the rows shown
    ''' never belong to a branch that is about to change.
    ''' </summary>
    Private Sub txNroFilial_GotFocus() _
            Handles txNroFilial.GotFocus

        CRTBAR1.CR_SetBotao(crEnumTBBotoes.CRTB_PRIMEIRO, crEnumTBBotaoStatus.CRTB_STHABILITADO)
        CRTBAR1.CR_SetBotao(crEnumTBBotoes.CRTB_EXCLUI, crEnumTBBotaoStatus.CRTB_STHABILITADO)
        CRTBAR1.CR_SetBotao(crEnumTBBotoes.CRTB_INCLUI, crEnumTBBotaoStatus.CRTB_STHABILITADO)
        CRTBAR1.CR_SetBotao(crEnumTBBotoes.CRTB_CANCELA, crEnumTBBotaoStatus.CRTB_STHABILITADO)

        'Limpa o grid
        With grCot
            .Rows = 1
            .Rows = CInt((.Height / 235))
        End With
    End Sub

End Class
