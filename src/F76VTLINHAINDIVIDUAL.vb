#Region "Option, Imports"
Option Strict Off
Option Explicit On 
Imports VBLibrary
Imports CRToolBar80
Imports CRSegMgr80
#End Region

''' <summary>
''' Screen for one person's transport lines and fixed VT days. The selected person and the row being
''' edited travel through the VT_lid* globals, which the edit and print forms also read and write.
''' </summary>
Friend Class f76VTLinhaIndividual
    Inherits VB6Form

    Private oLinInd As New oVTLinhaIndividual
    Private oDFix As New oVTNroDiasFixos
    Private lfLoading As Boolean
    Private lsUsrPrivInd As String = ""

    ' Declarar a variável objeto
    Private oLinPrc As New oVTLinhaPreco ' Declarar a variável objeto

#Region "Rotinas de Apoio"
    '---------------------------------------------------------------------------------------
    ' Procedure : sTrataDiasFixo
    ' DateTime  : 12/02/2007 11:26
    ' Purpose   : Trata o número de dias fixos, de acordo com o Status da Pessoa selecionada.
    '             As possibilidades do Status são: 0 = Ativo ou -1 = Inativo (pois não dá
    '             para definir uma quantidade de dias de VT para um Inativo, mesmo housce
    '             um possível VTaer, pois ele não terá contagem de dias de VT para este Inativo).
    ' Inputs    : pModo - Indica o Modo que a rotina será executada, de acordo com o status do Inativo
    '---------------------------------------------------------------------------------------
    '
    Private Sub sTrataDiasFixo(ByVal pModo As Short)

        ' flag indicando o início do carregamento da tela (realmente, começou a 
        ' inicialização da tela
        lfLoading = True

        ' Mode 0 loads and shows the fixed days for VT_lidCodPessoa. Any other value disables the
        ' frame and clears the box. lfLoading is True during this, so setting the text does not
        ' enable Salva through txDVlTransp_Change.
        Select Case pModo
            Case 0  ' MOSTRA DADOS DO DIAS FIXOS

                ' Habilita o número fixo de dias de VT
                frDiasFixo.Enabled = True
                Label1.Enabled = True
                With oDFix
                    ' Informa a Pessoa selecionada
                    .CodPessoa = VT_lidCodPessoa
                    ' Sempre retorna uma Set 'vazio', ou com os dados do dias fixos
                    .MontaSet()
                    ' verifica o retorno
                    If .Retorno <> 0 Then
                        ' erro de acesso a dados
                        oErr.CR_MSG(548, 16, "Crítica")
                        lfLoading = False
                        Exit Sub
                    End If
                    ' mostra o dado obtido em tela
                    txDVlTransp.Text = .DiasVlTransp
                End With
                ' estabelece o foco em tela
                txDVlTransp.SetFocus()
            Case Else
                ' desabilita o número fixo de dias de VT
                frDiasFixo.Enabled = False
                ' Cleared while lfLoading is True, so cmdSalva stays disabled.
                txDVlTransp.Text = ""
                Label1.Enabled = False
        End Select

        ' flag indicando o fim do carregamento da tela (realmente, terminou a 
        ' inicialização da tela
        lfLoading = False
    End Sub
#End Region

#Region "Eventos Click e ButtonClick"

    ''' <summary>
    ''' With Resume Next, a failing step is skipped and the steps after it still run.
    ''' </summary>
    Private Sub cmdSalva_Click() Handles cmdSalva.Click
        On Error Resume Next

        ' para segurança, testa privilegio
        If Not CR_f76ChecaUsrPriv(lsUsrPrivInd, crEnumPrivilegios.crAlterar, 0) Then
            Exit Sub
        End If

        ' critica o dia 13.09
        If Trim(txDVlTransp.Text) <> "" And _
          Not VB6Methods.IsNumeric6(Trim(txDVlTransp.Text)) Then
            ' apresenta crítica
            oErr.CR_MSG(24, 16, "Crítica")
            ' traz o foco para o objeto
            txDVlTransp.SetFocus()
            Exit Sub
        End If

        ' At most two characters reach here (MaxLength = 2). An empty box passes the numeric check
        ' above and is handed to Salva as an empty string.
        With oDFix
            ' Código de Pessoa de acordo com a opção do Status
            .CodPessoa = VT_lidCodPessoa

            ' passa o dado de dias de VT como Trim
            .DiasVlTransp = Trim(txDVlTransp.Text)

            ' Alterar o Dias de VT ou Excluir o Dias de VT
            .Salva()
            If .Retorno > 2 Then
                oErr.CR_MSG(.Retorno, 16, "Salva")
            End If
            If .Retorno <> 0 Then
                Exit Sub
            End If
        End With
        ' Logs the matrícula and the trimmed number of days as typed.
        oAudit.CR_Registra("EdiçãoDiasVT/Matrícula/Dias: " & VT_lidMatricula & "/" & Trim(txDVlTransp.Text))

        ' desabilita o botão salvar
        CRTBAR1.CR_SetBotao((crEnumTBBotoes.crBtSalvar), crEnumTBBotaoStatus.crDesabilitado)
        ' inicializa o componente
        CRMATR1.CR_Reset()
        ' coloca o foco no componente
        CRMATR1.SetFocus()
    End Sub
#End Region

#Region "Eventos - CRMATR1"
    Private Sub CRMATR1_Erro(ByVal CodErro As Integer, ByVal Descricao As String, ByVal Onde As String, ByVal Tipo As Short) Handles CRMATR1.Erro
        Call oErr.CR_ExibeErros(CodErro, Descricao, 16, Onde, Tipo)
    End Sub

#End Region

#Region "Eventos  - CRMATR1"
    ''' <summary>
    ''' Status True means CRMATR1 found a person. VT_lidCodPessoa must be stored before sMostraGrid
    ''' and sTrataDiasFixo(0), because both query by it.
    ''' </summary>
    Private Sub CRMATR1_Resposta(ByVal Status As Boolean) Handles CRMATR1.Resposta

        ' permite entrada de dados do usuário
        VB6Methods.DoEvents6()

        ' verifica se encontrou o inativo
        If Status Then
            ' armazena valores recuperados
            VT_lidCodPessoa = CRMATR1.CR_oCodPessoa
            VT_lidCodAgrupMatr = CRMATR1.CR_oCodAgrupMatr
            VT_lidNroFilial = CRMATR1.CR_oNroFilial
            VT_lidMatricula = CRMATR1.CR_oMatricula
            ' realiza montagem da grid
            Call sMostraGrid()
            ' habilita os botões imprimir e incluir
            CRTBAR1.CR_SetBotao((crEnumTBBotoes.crBtImprimir), crEnumTBBotaoStatus.crHabilitado)
            CRTBAR1.CR_SetBotao(crEnumTBBotoes.CRTB_INCLUI, crEnumTBBotaoStatus.crHabilitado)

            '  Tratar o Dias de VT
            Call sTrataDiasFixo(0)

            ' não encontrou
        Else
            ' flag de tratamento
            Me.MousePointer = VBRUN.MousePointerConstants.vbHourglass
            ' reinicializa variáveis
            VT_lidCodPessoa = -1
            ' -1 marks "no person selected", the same value Form_Load uses.
            VT_lidNroFilial = 0
            ' coloca número de linhas da grid como zero
            With grCot
                ' Shrinking to 1 row drops all old data rows. The second assignment refills the
                ' grid with blank rows to its visible height, for example a height of 2350 gives
                ' 10 rows.
                .Rows = 1
                .Rows = grCot.Height / 235
            End With

            '  Tratar o Dias de VT
            Call sTrataDiasFixo(1)

            Me.MousePointer = VBRUN.MousePointerConstants.vbDefault
            ' desabilita os botões imprimir e incluir
            CRTBAR1.CR_SetBotao((crEnumTBBotoes.crBtImprimir), crEnumTBBotaoStatus.crDesabilitado)
            CRTBAR1.CR_SetBotao(crEnumTBBotoes.CRTB_INCLUI, crEnumTBBotaoStatus.crDesabilitado)
        End If
    End Sub
#End Region

#Region "Evento CRTBAR1_Clicado"
    ''' <summary>
    ''' Button is late-bound (Option Strict Off). Dispatch is on its Key string.
    ''' </summary>
    Private Sub CRTBAR1_Clicado(ByVal Button As Object) Handles CRTBAR1.Clicado
        On Error GoTo TrataErro

        Select Case Button.Key

            ' Exit Sub skips TrataFim, since the form is being unloaded.
            Case "SAI"
                VB6Methods.Unload6(Me)
                Exit Sub

                ' operação de inclusão de cota
            Case "INCLUI"
                ' verifica o privilégio
                If Not CR_f76ChecaUsrPriv(lsUsrPrivInd, crEnumPrivilegios.crAlterar, 0) Then
                    ' se não tem privilégio, cai fora
                    Exit Sub
                End If

                ' flag indicando que é uma inclusão
                VT_ModoOperacao = 1
                ' muda o cursor do mouse
                Me.MousePointer = VBRUN.MousePointerConstants.vbHourglass
                ' Chama a tela de alteração de cota
                My.Forms.f76VTLinhaIndivEdita.Show(1, Nothing)
                ' permite entrada de dados do usuário
                VB6Methods.DoEvents6()
                ' refresh na tela
                Refresh()

                ' verifica se não confirmou inclusão
                If VT_CodRetorno = 0 Then
                    ' cai fora sem faturar nada
                Else
                    ' efetua inclusão da Cota por Pessoa
                    With oLinInd
                        ' informa o Código da pessoa
                        .CodPessoa = VT_lidCodPessoa
                        ' informa o Código da linha
                        .CodLinha = VT_lidCodLinha
                        ' informa o Nro de Passagens por dia
                        .NroPassagDia = VT_lidNroPassDia
                        ' informa a data de referência
                        .DataCompet = VT_lidDataCompet
                        ' informa observações
                        .Reserva = VT_lidReserva

                        ' salva os dados
                        .Salva(1)

                        ' trata o retorno
                        If .Retorno > 2 Then
                            ' inclusão não realizada
                            oErr.CR_MSG(.Retorno, 16, "Salva")
                        Else
                            ' Only 0 logs and redraws the grid. A Retorno of 1 or 2 shows no
                            ' message and leaves the grid as it was.
                            If .Retorno = 0 Then
                                ' Registra no Log de Atividades
                                oAudit.CR_Registra("InclusãoLinhaVT/Matrícula/Linha: " & VT_lidMatricula & "/" & VT_lidCodLinha)
                                ' re-mostra a grid
                                Call sMostraGrid()
                            End If
                        End If
                    End With
                End If

                ' operação de edição das cotas
            Case "EDITA"
                ' Column 0 holds the line code. An empty code means a blank filler row, so the
                ' toolbar is reset instead of editing.
                grCot.Col = 0
                If Trim(grCot.Text) = "" Then
                    CRTBAR1.CR_ClicaBotao(crEnumTBBotoes.crBtCancelar)
                    Exit Sub
                End If
                ' verifica o privilégio
                If Not CR_f76ChecaUsrPriv(lsUsrPrivInd, crEnumPrivilegios.crAlterar, 0) Then
                    ' se não tem privilégio, cai fora
                    Exit Sub
                End If

                ' muda o cursor do mouse
                Me.MousePointer = VBRUN.MousePointerConstants.vbHourglass

                ' recolhendo os campos da linha apontada para
                ' as variáveis globais que serão utilizadas
                ' na tela sem necessidade de novo acesso
                VT_lidCodLinha = grCot.Text
                ' Each Col assignment picks the cell that the next Text read returns, so the order
                ' matters. Column 2 (Valor) is skipped because sMostraGrid fills it from the line
                ' price, not from the record.
                grCot.Col = 1
                VT_lidDenominacao = grCot.Text
                grCot.Col = 3
                VT_lidNroPassDia = grCot.Text
                grCot.Col = 4
                ' This reads back the "dd/mm/yyyy" text written by sMostraGrid, not the stored
                ' value.
                VT_lidDataCompet = grCot.Text
                grCot.Col = 5
                VT_lidReserva = grCot.Text

                ' flag indicando que é uma edição de cotas
                VT_ModoOperacao = 0
                ' Chama a tela de alteração de cota
                My.Forms.f76VTLinhaIndivEdita.Show(1, Nothing)
                ' permite entrada de dados do usuário
                VB6Methods.DoEvents6()
                ' refresh na tela
                Refresh()

                ' verifica se não confirmou alteração
                If VT_CodRetorno = 0 Then
                    'passagem sem alterar nada
                Else
                    ' efetua alteração da cota por pessoa
                    With oLinInd

                        ' efetuando alterações da cota
                        .CodPessoa = VT_lidCodPessoa  ' passando a pessoa
                        .CodLinha = VT_lidCodLinha    ' passando o código da linha
                        .NroPassagDia = VT_lidNroPassDia
                        .DataCompet = VT_lidDataCompet
                        .Reserva = VT_lidReserva

                        ' salva as alterações
                        .Salva(2)

                        ' trata o retorno
                        If .Retorno > 2 Then
                            ' alteração não realizada
                            oErr.CR_MSG(.Retorno, 16, "Salva")
                        Else
                            If .Retorno = 0 Then
                                ' Registra no Log de Atividades
                                oAudit.CR_Registra("EdiçãoLinhaVT/Matrícula/Linha: " & VT_lidMatricula & "/" & VT_lidCodLinha)
                                ' re-mostra a grid
                                Call sMostraGrid()
                            End If
                        End If
                    End With
                End If
                ' Clicking Cancelar restores the toolbar to its no-row-selected state and unblocks
                ' CRMATR1, whatever the outcome above.
                CRTBAR1.CR_ClicaBotao(crEnumTBBotoes.crBtCancelar)

                ' Operação de exclusão de cota
            Case "EXCLUI"
                ' verifica o privilégio
                If Not CR_f76ChecaUsrPriv(lsUsrPrivInd, crEnumPrivilegios.crExcluir, 0) Then
                    ' se não tem privilégio, cai fora
                    Exit Sub
                End If

                ' confirma a exclusão
                If oErr.CR_MSG(12, 292, "Exclusão") = vbYes Then
                    ' From here on this replaces TrataErro, so errors in the delete are skipped
                    ' rather than reported.
                    On Error Resume Next
                    ' muda o cursor do mouse
                    Me.MousePointer = VBRUN.MousePointerConstants.vbHourglass

                    ' recolhendo os campos da linha apontada para
                    ' as variáveis globais que serão utilizadas
                    ' na tela sem necessidade de novo acesso
                    grCot.Col = 0
                    ' Person plus line code are all that Exclui receives.
                    VT_lidCodLinha = grCot.Text

                    ' efetua exclusão da cota
                    With oLinInd
                        ' efetuando a exclusão do grupo
                        .CodPessoa = VT_lidCodPessoa
                        .CodLinha = VT_lidCodLinha
                        ' exclui
                        .Exclui()
                        ' verificar retorno
                        If .Retorno = 0 Then
                            ' Registra no Log de Atividades
                            oAudit.CR_Registra("ExclusãoLinhaVT/Matrícula/Linha: " & VT_lidMatricula & "/" & VT_lidCodLinha)
                            ' re-mostra os dados restantes
                            Call sMostraGrid()
                        End If
                    End With
                    CRTBAR1.CR_ClicaBotao(crEnumTBBotoes.crBtCancelar)
                    ' retorna cursor do mouse
                    Me.MousePointer = VBRUN.MousePointerConstants.vbDefault
                End If

            ' Undoes what grCot_Click sets: edit and delete off, print on, include on while a person
            ' is chosen, and person selection unblocked.
            Case "CANCELA"
                ' inicializando botões
                CRTBAR1.CR_SetBotao(crEnumTBBotoes.crBtImprimir, crEnumTBBotaoStatus.crHabilitado)
                CRTBAR1.CR_SetBotao(crEnumTBBotoes.CRTB_INCLUI, IIf(VT_lidCodPessoa = -1, crEnumTBBotaoStatus.crDesabilitado, crEnumTBBotaoStatus.crHabilitado))
                CRTBAR1.CR_SetBotao(crEnumTBBotoes.crBtExcluir, crEnumTBBotaoStatus.crDesabilitado)
                CRTBAR1.CR_SetBotao(crEnumTBBotoes.crBtCancelar, crEnumTBBotaoStatus.crDesabilitado)
                CRTBAR1.CR_SetBotao(crEnumTBBotoes.crBtEditar, crEnumTBBotaoStatus.crDesabilitado)
                CRMATR1.CR_iBloqueado = False

            ' Show(0) is modeless, so this routine continues at once instead of waiting for the
            ' print form.
            Case "IMPRIME"
                ' verifica o privilégio
                If Not CR_f76ChecaUsrPriv(lsUsrPrivInd, crEnumPrivilegios.crImprimir, 0) Then
                    ' se não tem privilégio, cai fora
                    Exit Sub
                End If
                ' flag de tratamento
                Me.MousePointer = VBRUN.MousePointerConstants.vbHourglass
                ' Chama a tela de imprimir este registro
                My.Forms.f76VTLinhaIndivImp.Show(0, Nothing)
                ' permite entrada de dados do usuário
                VB6Methods.DoEvents6()
                ' refresh na tela
                Refresh()
        End Select
' Every path that does not exit early ends here, so the cursor is always restored.
TrataFim:
        Me.MousePointer = VBRUN.MousePointerConstants.vbDefault
        Exit Sub

' Any runtime error in the toolbar handler is shown and then leads to TrataFim.
TrataErro:
        oErr.CR_ExibeErros(Err.Number, Err.Description, 16, "Operação", 0)
        Resume TrataFim
    End Sub
#End Region

#Region "Grid eventos"
    ''' <summary>
    ''' The three data objects get their connection before anything calls MontaSet.
    ''' </summary>
    Private Sub Form_Load() Handles MyBase.Load

        ' seta o HelpContextID do formulário
        Call setaHelpContextID(Me)

        ' seta o ícone
        Me.Icon = CR77LibView.FMDI.Icon

        ' seta o privilégio a ser verificado
        lsUsrPrivInd = C_CES.C_Priv.VTLinIndiv
        ' Abre o Banco de Dados
        With oLinInd
            .BD = CR77LibLogin.HSIS.BDConexao()
            .TipoBanco = CR77LibLogin.HSIS.BDClasse
        End With
        ' Abre o Banco de Dados
        With oDFix
            .BD = CR77LibLogin.HSIS.BDConexao()
            .TipoBanco = CR77LibLogin.HSIS.BDClasse
        End With
        ' Abre o Banco de Dados
        With oLinPrc
            .BD = CR77LibLogin.HSIS.BDConexao()
            .TipoBanco = CR77LibLogin.HSIS.BDClasse
        End With

        ' mostra ou não o título da barra
        CRTBAR1.CR_MostraTitulo(CR77LibLogin.HSIS.MostraTituloTBar)
        ' seta a Barra de Botões de acordo com o privilégio
        CRTBAR1.CR_SetBarra("2222221")

        ' Reposicionar a tela em 0,0
        Me.Left = 45
        Me.Top = 45

        ' Setando o número de Colunas
        grCot.Cols = 6
        ' Setando o número de Linhas
        grCot.Rows = grCot.Height / 230

        ' setando o alinhamento do título das colunas
        grCot.FixedAlignment(0) = MSFlexGridLib.AlignmentSettings.flexAlignCenterCenter
        grCot.FixedAlignment(1) = MSFlexGridLib.AlignmentSettings.flexAlignCenterCenter
        grCot.FixedAlignment(2) = MSFlexGridLib.AlignmentSettings.flexAlignCenterCenter
        grCot.FixedAlignment(3) = MSFlexGridLib.AlignmentSettings.flexAlignCenterCenter
        grCot.FixedAlignment(4) = MSFlexGridLib.AlignmentSettings.flexAlignCenterCenter
        grCot.FixedAlignment(5) = MSFlexGridLib.AlignmentSettings.flexAlignCenterCenter

        ' setando o tamanho das colunas
        grCot.ColWidth(0) = 1110
        grCot.ColWidth(1) = 5500
        grCot.ColWidth(2) = 1300
        grCot.ColWidth(3) = 1000
        grCot.ColWidth(4) = 1125
        grCot.ColWidth(5) = 500

        ' colocando o título das colunas
        grCot.Row = 0
        grCot.Col = 0
        grCot.Text = "Cód. Linha"
        grCot.Col = 1
        grCot.Text = "Denominação"
        grCot.Col = 2
        grCot.Text = "Valor"
        grCot.Col = 3
        grCot.Text = "Nro. Pass."
        grCot.Col = 4
        grCot.Text = "Validade"
        grCot.Col = 5
        grCot.Text = "Sit."

        ' Tratar o Dias de VT
        Call sTrataDiasFixo(1)

        ' flag indicando que não é carga de dados
        lfLoading = True

        ' não permite trabalhar com o inativo ainda
        VT_lidCodPessoa = -1

        ' inicializa a rotina de controle de Seleção de Matrícula
        With MATRIC
            ' informa que tipo de cadastro será buscado (Ativo, Afastado, 
            ' Dispensado, Aposentado, Ativo/Afastado, Todos (exceto Aposentados e Falecidos e TODOS)
            .Cadastro = CRSelMat80.crEnumTipoCadastro.crTodos
            ' informa se vai buscar uma (.Pessoa = crFisica), 
            ' outra (.Pessoa = crJuridica)
            ' ou qualquer (.Pessoa = crTodos)
            .Pessoa = CRSelMat80.crEnumTipoPessoa.crTodos
            ' informa a última situação, se ela vai ser considerada na busca
            .Situacao = CRSelMat80.crEnumUltimaSituacao.crTodas
            ' limpa possível seleção anterior
            .PermiteSelecao = True
        End With
        'iniciando o motor
        If Not CR_fStartMATRIC(CRMATR1) Then
            ' erro crítico do motor, aborta tela
            VB6Methods.Unload6(Me)
        Else
            ' flag indicando o fim do carregamento da tela
            lfLoading = False
        End If
    End Sub

    Private Sub Form_Unload(ByRef Cancel As Short) Handles MyBase.Unload
        On Error Resume Next

        Me.MousePointer = VBRUN.MousePointerConstants.vbHourglass

        Me.MousePointer = VBRUN.MousePointerConstants.vbDefault
    End Sub

    ''' <summary>
    ''' A blank row cancels. Otherwise edit and delete are enabled, and CRMATR1 stays blocked until
    ''' Cancelar, so the person cannot change while one of their rows is selected.
    ''' </summary>
    Private Sub grCot_Click() Handles grCot.Click
        grCot.Col = 0
        If Trim(grCot.Text) = "" Then
            CRTBAR1.CR_ClicaBotao(crEnumTBBotoes.crBtCancelar)
            Exit Sub
        End If

        ' inicializando botões
        CRTBAR1.CR_SetBotao(crEnumTBBotoes.crBtExcluir, crEnumTBBotaoStatus.crHabilitado)
        CRTBAR1.CR_SetBotao(crEnumTBBotoes.crBtEditar, crEnumTBBotaoStatus.crHabilitado)
        CRTBAR1.CR_SetBotao(crEnumTBBotoes.crBtImprimir, crEnumTBBotaoStatus.crDesabilitado)
        CRTBAR1.CR_SetBotao(crEnumTBBotoes.crBtCancelar, crEnumTBBotaoStatus.crHabilitado)
        CRMATR1.CR_iBloqueado = True
        ' Extends the selection to the last column so the whole row is highlighted.
        grCot.ColSel = grCot.Cols - 1
    End Sub

    ''' <summary>
    ''' Repeats the EDITA branch of CRTBAR1_Clicado. A change to one should be mirrored in the
    ''' other.
    ''' </summary>
    Private Sub grCot_DblClick() Handles grCot.DblClick

        Dim lRetBD As Short

        grCot.Col = 0
        ' A blank row does nothing here and falls through to Cancelar below.
        If Trim(grCot.Text) = "" Then
        Else

            On Error GoTo Trata_Erro
            ' verifica o privilégio
            If Not CR_f76ChecaUsrPriv(lsUsrPrivInd, crEnumPrivilegios.crAlterar, 0) Then
                ' se não tem privilégio, cai fora
                Exit Sub
            End If

            ' muda o cursor do mouse
            Me.MousePointer = VBRUN.MousePointerConstants.vbHourglass

            ' recolhendo os campos da linha apontada para
            ' as variáveis globais que serão utilizadas
            ' na tela sem necessidade de novo acesso
            VT_lidCodLinha = grCot.Text
            grCot.Col = 1
            VT_lidDenominacao = grCot.Text
            grCot.Col = 3
            VT_lidNroPassDia = grCot.Text
            grCot.Col = 4
            VT_lidDataCompet = grCot.Text
            grCot.Col = 5
            VT_lidReserva = grCot.Text

            ' flag indicando que é uma edição de cotas
            VT_ModoOperacao = 0
            ' Chama a tela de alteração de cota
            My.Forms.f76VTLinhaIndivEdita.Show(1, Nothing)
            ' permite entrada de dados do usuário
            VB6Methods.DoEvents6()
            ' refresh na tela
            Refresh()

            ' verifica se não confirmou alteração
            If VT_CodRetorno = 0 Then
                'passagem sem alterar nada
            Else
                ' efetua alteração da cota por pessoa
                With oLinInd

                    ' efetuando alterações da cota
                    .CodPessoa = VT_lidCodPessoa  ' passando a pessoa
                    .CodLinha = VT_lidCodLinha    ' passando o código da linha
                    .NroPassagDia = VT_lidNroPassDia
                    .DataCompet = VT_lidDataCompet
                    .Reserva = VT_lidReserva
                    ' salva as alterações
                    .Salva(2)
                    ' trata o retorno
                    If .Retorno > 2 Then
                        ' alteração não realizada
                        lRetBD = oErr.CR_MSG(.Retorno, 16, "Salva")
                    Else
                        If .Retorno = 0 Then
                            ' Registra no Log de Atividades
                            oAudit.CR_Registra("EdiçãoLinhaVT/Matrícula/Linha: " & VT_lidMatricula & "/" & VT_lidCodLinha)
                            ' re-mostra a grid
                            Call sMostraGrid()
                        End If
                    End If
                End With
            End If
        End If
        CRTBAR1.CR_ClicaBotao(crEnumTBBotoes.crBtCancelar)
TrataFim:
        ' retorna cursor do mouse
        Me.MousePointer = VBRUN.MousePointerConstants.vbDefault
        Exit Sub

Trata_Erro:
        lRetBD = oErr.CR_TrataErros(Err.Number, ErrorToString, 0, "Atualização")
        ' A result of 5 resumes at the statement after the error. Any other result ends the
        ' routine with the default cursor.
        If lRetBD = 5 Then
            Resume Next
        End If

        ' retorna cursor do mouse
        Me.MousePointer = VBRUN.MousePointerConstants.vbDefault
    End Sub
    '---------------------------------------------------------------------------------------
    ' ROTINA  - : sMostraGrid
    ' DateTime  : 07/03/2006 11:26
    ' Purpose   : Monta os itens do grid
    '---------------------------------------------------------------------------------------
    Private Sub sMostraGrid()
        ' Counters are Short, so the row count is limited to 32767.
        Dim liLinhaMAX As Short
        Dim liLinha As Short

        On Error GoTo TrataErro

        ' muda o cursor do mouse
        Me.MousePointer = VBRUN.MousePointerConstants.vbHourglass

        ' redesenho da tela nulo
        With grCot
            ' Repainting is off while the cells are filled and is turned back on after the loop.
            .Redraw = False
            ' resetando o número de linhas
            .Rows = 1
            ' calculando o número de linhas
            .Rows = grCot.Height / 235
        End With

        With oLinInd
            .CodPessoa = VT_lidCodPessoa
            ' monta um grupo
            .MontaSet()
        End With
        ' não retornou ok
        If oLinInd.Retorno Then
            grCot.Redraw = True
            ' retorna cursor do mouse
            Me.MousePointer = VBRUN.MousePointerConstants.vbDefault
            ' cai fora sem dado
            Exit Sub
        End If
        ' liLinhaMAX starts at the last pre-sized blank row. With 12 rows (0 to 11), 11 records
        ' fit. The 11th makes liLinha 12, which exceeds 11, so Rows becomes 13 and one spare blank
        ' row remains.
        liLinha = 1
        liLinhaMAX = grCot.Rows - 1
        With oLinInd

            ' listando todos
            Do While .Retorno = 0

                ' ajuste da coordenada da grid
                grCot.Row = liLinha

                ' ajustando o comprimento do código
                grCot.Col = 0
                grCot.ColAlignment(0) = MSFlexGridLib.AlignmentSettings.flexAlignCenterBottom
                grCot.Text = .CodLinha

                ' descrição
                grCot.Col = 1
                grCot.ColAlignment(1) = MSFlexGridLib.AlignmentSettings.flexAlignLeftBottom
                grCot.Text = .Denominacao

                ' valor
                grCot.Col = 2
                grCot.ColAlignment(2) = MSFlexGridLib.AlignmentSettings.flexAlignRightBottom

                ' The price is looked up per line. A line with no price shows 0,00 instead of an
                ' empty cell.
                If oModObj.CR_fBuscaValorPassagem(.CodLinha) Then
                    grCot.Text = VB6Methods.Format6(oModObj.CR_ValorPassagem, "#,##0.00", 0, 0)
                Else
                    grCot.Text = VB6Methods.Format6(0, "#,##0.00", 0, 0)
                End If

                ' número de passagens por dias
                grCot.Col = 3
                grCot.ColAlignment(3) = MSFlexGridLib.AlignmentSettings.flexAlignCenterBottom
                grCot.Text = .NroPassagDia

                ' validade
                grCot.Col = 4
                grCot.ColAlignment(4) = MSFlexGridLib.AlignmentSettings.flexAlignCenterBottom
                ' EDITA and grCot_DblClick read this formatted text back into VT_lidDataCompet.
                grCot.Text = VB6Methods.Format6(.DataCompet, "dd/mm/yyyy", 0, 0)

                ' situação
                grCot.Col = 5
                grCot.ColAlignment(5) = MSFlexGridLib.AlignmentSettings.flexAlignCenterBottom
                grCot.Text = .Reserva

                ' atualiza a linha
                liLinha = liLinha + 1
                ' modifica o número máximo, se necessário
                If liLinha > liLinhaMAX Then
                    liLinhaMAX = liLinha
                    ' acrescenta 1 novamente no tamanho da linha
                    grCot.Rows = liLinhaMAX + 1

                End If
                ' lê o próximo da lista
                .LeProximo()
            Loop
        End With
        grCot.Redraw = True
        ' retorna cursor do mouse
        Me.MousePointer = VBRUN.MousePointerConstants.vbDefault
        Exit Sub

TrataErro:
        Dim liMSG As Short
        liMSG = oErr.CR_TrataErros(Err.Number, ErrorToString, 0, "Exibição da tela")
        ' A result of 5 resumes at the statement after the error.
        If liMSG = 5 Then
            Resume Next

        End If
        ' Turns repainting back on, since it was switched off before the loop.
        grCot.Redraw = True

        ' retorna cursor do mouse
        Me.MousePointer = VBRUN.MousePointerConstants.vbDefault
    End Sub
#End Region

#Region "Evento da txNroPassDiah"

    ''' <summary>
    ''' Only typing by the user enables Salva. Text set by code while lfLoading is True leaves it
    ''' unchanged.
    ''' </summary>
    Private Sub txDVlTransp_Change() Handles txDVlTransp.Change
        ' qualquer entrada torna o botão salvar ativo
        If Not lfLoading Then
            cmdSalva.Enabled = True
        End If
    End Sub
    ''' <summary>
    ''' Selects the whole content so typing replaces the old value.
    ''' </summary>
    Private Sub txDVlTransp_GotFocus() Handles txDVlTransp.GotFocus
        txDVlTransp.SelStart = 0
        txDVlTransp.SelLength = VB6Methods.Len6(txDVlTransp.Text)
    End Sub
    Private Sub txDVlTransp_KeyPress(ByRef KeyAscii As Short) Handles txDVlTransp.KeyPress
        ' Keys.Enter is 13, the same as the carriage-return KeyAscii. Saving by Enter happens only
        ' after a user edit has enabled Salva.
        If KeyAscii = System.Windows.Forms.Keys.Enter Then
            If cmdSalva.Enabled Then
                cmdSalva_Click()
            End If
        End If
    End Sub
#End Region
End Class
