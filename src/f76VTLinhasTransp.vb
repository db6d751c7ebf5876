' Keeps the list of transport lines in grid grCot. sMostraGrid counts the matching lines with a
' SQL query, sizes the grid to fit, then walks the oLinha record set one row at a time. Toolbar
' buttons, grid clicks and the command buttons pass the selected row to other forms through shared
' VT_ variables. Include and edit open f76VTLinhaEdita modally, copy the returned VT_lin values
' into oLinha, save them and reload the grid on success. Deletion first checks three dependent
' tables. The price-definition button marks current prices for each distinct line, and sMostraGrid
' will not list lines while DefPrecoAtual is still 1.
Imports ADODB
Imports VBLibrary

Partial Friend Class f76VTLinhasTransp
    Inherits VB6Form
    ''' <summary>
    ''' Line record object. sMostraGrid reads the grid's record set through it, and the toolbar and
    ''' double-click handlers use it to save or delete one line. Form_Load gives it the shared
    ''' connection.
    ''' </summary>
    Dim oLinha As New oVTLinha
    ''' <summary>
    ''' Privilege indicator for this screen, filled from C_Priv.VTLinhas in Form_Load. It is passed
    ''' to every CR_f76ChecaUsrPriv call and copied to VT_UsrPrivInd before child forms open.
    ''' </summary>
    Dim lsUsrPrivInd As String = ""
    ''' <summary>
    ''' Form_Load replaces this report manager with a new instance and sets up its preview with the
    ''' form caption.
    ''' </summary>
    Dim Report1 As New CRRelMgr80.CRGerenciadorRelatorios
    ''' <summary>
    ''' Price object whose distinct set drives cmdDefPrecos_Click. Form_Load gives it the shared
    ''' connection.
    ''' </summary>
    Dim oLinPrc As New oVTLinhaPreco

    ''' <summary>
    ''' sMostraGrid reads chkSomenteAtivos.Value itself, so toggling the box is enough to reload
    ''' with the new filter.
    ''' </summary>
    Private Sub chkSomenteAtivos_Click() Handles chkSomenteAtivos.Click
        sMostraGrid()
    End Sub


    ''' <summary>
    ''' Walks the distinct price set twice. The first pass only counts records so the progress step
    ''' is known; the second calls fMarcaPrecoAtual for each CodLinha. With 4 lines, percentual is
    ''' 25 and the bar moves to 25, 50, 75 and 100.
    ''' </summary>
    Private Sub cmdDefPrecos_Click() Handles cmdDefPrecos.Click
        On Error GoTo TrataErro
        Dim cont, registros As Integer
        Dim percentual As Single

        Me.MousePointer = 11

        With oLinPrc
            .MontaSetDistinct()
            ' A nonzero Retorno on the first read means there is nothing to walk. The handler
            ' leaves before the progress window is configured, so no CR_Termina call is needed
            ' here.
            If .Retorno <> 0 Then
                Me.MousePointer = 0
                Exit Sub
            End If
            registros = 0
            Do While .Retorno = 0
                registros = registros + 1
                .LeProximoDistinct()
            Loop

            If registros > 0 Then
                ' registros is above zero here, so the division is safe.
                percentual = 100 / registros
            Else
                Me.MousePointer = 0
                Exit Sub
            End If
            With oProgresso
                .CR_iAtivaGlobal = False
                .CR_iPermiteInterromper = False
                .CR_iTituloJanela = "Rotina de Definição dos Preços Ativos"
                .CR_iTituloProcesso = "Inicializando..."
                Call .CR_SetProgresso("", 0)
            End With
            ' The set is opened again because the counting loop has already read it to the end.
            .MontaSetDistinct()
            cont = 1
            Do While .Retorno = 0
                .fMarcaPrecoAtual(.CodLinha)
                Call oProgresso.CR_SetProgresso("Rotina de Definição dos Preços Ativos..", (cont * percentual))
                cont = cont + 1
                .LeProximoDistinct()
                ' DoEvents lets the progress window repaint between lines during a long run.
                VB6Methods.DoEvents6()
            Loop
        End With
        ' Reloads so the grid reflects the newly marked prices.
        Call sMostraGrid()

' Normal completion falls through into this label as well, so the progress window is closed after
' both success and error.
Trata_Erros:
        Call oProgresso.CR_Termina()
        Me.MousePointer = 0
        Exit Sub

TrataErro:
        Call oErr.CR_ExibeErros(Err.Number, Err.Description, 16, "Operação", 0)
        Resume Trata_Erros

    End Sub


    ''' <summary>
    ''' Resets the toolbar to the same states CANCELA uses and disables both row buttons. It then
    ''' copies the selected row's code and name, plus a facial flag, into VT_ globals and opens
    ''' f76VTEstoque modeless. grCot's current row is still the one picked in grCot_Click.
    ''' </summary>
    Private Sub cmdEstoque_Click() Handles cmdEstoque.Click
        CRTBAR1.CR_SetBotao(crNovo, 2)
        CRTBAR1.CR_SetBotao(crLimpaGrid, 2)
        CRTBAR1.CR_SetBotao(crLocaliza, 2)
        CRTBAR1.CR_SetBotao(crChama, 1)
        CRTBAR1.CR_SetBotao(crProximos, 1)
        cmdPrecos.Enabled = False
        cmdEstoque.Enabled = False
        With grCot
            .Col = 0
            VT_linCodLinha = .Text
            .Col = 1
            VT_linDenominacao = .Text
            .Col = 5
            ' VT_linTpFacial is 1 only when column 5 reads "Facial", which sMostraGrid writes for
            ' any TipoPassagem other than 1 or 2.
            If .Text = "Facial" Then
                VT_linTpFacial = 1
            Else
                VT_linTpFacial = 0
            End If
        End With
        Me.MousePointer = 11
        VT_UsrPrivInd = lsUsrPrivInd
        f76VTEstoque.Show(0, Nothing)
        VB6Methods.DoEvents6()
        Me.Refresh()
        Me.MousePointer = 0


    End Sub


    ''' <summary>
    ''' Sends the selected code and name to f76VTPassagem through its properties, shows it modeless,
    ''' then stays in this handler until a global flag is raised.
    ''' </summary>
    Private Sub cmdPrecos_Click() Handles cmdPrecos.Click
        CRTBAR1.CR_SetBotao(crNovo, 2)
        CRTBAR1.CR_SetBotao(crLimpaGrid, 2)
        CRTBAR1.CR_SetBotao(crLocaliza, 2)
        CRTBAR1.CR_SetBotao(crChama, 1)
        CRTBAR1.CR_SetBotao(crProximos, 1)
        cmdPrecos.Enabled = False
        cmdEstoque.Enabled = False
        With grCot
            .Col = 0
            f76VTPassagem.CodLinha = .Text
            .Col = 1
            f76VTPassagem.DenLinha = .Text
        End With
        Me.MousePointer = 11
        VT_UsrPrivInd = lsUsrPrivInd
        ' Both flags are cleared before the form opens. The loop below waits for
        ' I_VarContrlTabPrecosVT to become True, and I_PrecoVTAlterado then decides whether the
        ' grid is reloaded.
        I_VarContrlTabPrecosVT = False
        I_PrecoVTAlterado = False
        f76VTPassagem.Show(0, Nothing)
        VB6Methods.DoEvents6()
        Me.Refresh()

        ' This loop pumps events so the other form stays usable. The handler does not return until
        ' I_VarContrlTabPrecosVT is True.
        Do While Not I_VarContrlTabPrecosVT
            VB6Methods.DoEvents6()
        Loop
        If I_PrecoVTAlterado Then
            Call sMostraGrid()

        End If

        Me.MousePointer = 0

    End Sub


    ''' <summary>
    ''' Dispatches on Button.Key. vDenLinha only receives the return values of message calls. Any
    ''' runtime error is shown and ends at Sair, which resets the pointer.
    ''' </summary>
    Private Sub CRTBAR1_Clicado(ByVal Button As Object) Handles CRTBAR1.Clicado
        On Error GoTo ErrorHandler
        Dim vDenLinha As Short
        Dim vComando As String
        vComando = ""

        Select Case Button.Key

            Case "SAI"
                VB6Methods.Unload6(Me)
                Exit Sub

            Case "INCLUI"
                ' Include and edit call CR_f76ChecaUsrPriv with 2, delete with 3 and print with 4;
                ' a False result ends the handler silently.
                If CR_f76ChecaUsrPriv(lsUsrPrivInd, 2, 0) = False Then
                    Exit Sub
                End If

                ' VT_ModoOperacao is 1 here and 0 in the edit paths. f76VTLinhaEdita is shown with
                ' style 1, so the code after it runs only once that form closes.
                VT_ModoOperacao = 1
                Me.MousePointer = 11

                f76VTLinhaEdita.Show(1, Nothing)
                VB6Methods.DoEvents6()
                Me.Refresh()

                ' A nonzero VT_CodRetorno is taken as confirmation, and the VT_lin globals then
                ' hold the entered values. Salva(1) is used for include and Salva(2) for update. A
                ' Retorno above 2 shows a message, 0 reloads the grid, and 1 or 2 leave everything
                ' as is.
                If VT_CodRetorno <> 0 Then
                    With oLinha
                        .CodLinha = VT_linCodLinha
                        .Denominacao = VT_linDenominacao
                        .CodPrestador = VT_linCodPrestador
                        ' TipoPassagem receives the numeric code converted to text.
                        .TipoPassagem = CStr(VT_linTipoPassagem)
                        .CodIndicEconomico = VT_linCodIndicEconomico
                        .Habilitado = VT_linHabilitado
                        Call .Salva(1)
                        If .Retorno > 2 Then
                            vDenLinha = oErr.CR_Msg(.Retorno, 16, "Salva")
                        ElseIf .Retorno = 0 Then
                            Call sMostraGrid()
                        End If
                    End With
                End If

            Case "EDITA"
                With grCot
                    .Col = 0
                    ' A blank code in column 0 marks an empty grid row. Clicking crLimpaGrid
                    ' resets the toolbar instead of editing.
                    If Trim(.Text) = "" Then
                        Call CRTBAR1.CR_ClicaBotao(crLimpaGrid)
                        Exit Sub
                    End If
                End With
                If CR_f76ChecaUsrPriv(lsUsrPrivInd, 2, 0) = False Then
                    Exit Sub
                End If
                Me.MousePointer = 11

                With grCot
                    ' Column 0 is still current from the check above, so this reads the line code.
                    VT_linCodLinha = .Text
                    .Col = 1
                    VT_linDenominacao = .Text
                    .Col = 3
                    VT_linCodPrestador = .Text
                    .Col = 4
                    VT_linNomePrestador = .Text
                    .Col = 5
                    ' Reverses the mapping in sMostraGrid: "Simples" becomes 1, "Composto" becomes
                    ' 2, and anything else ("Facial") becomes 3.
                    If .Text = "Simples" Then
                        VT_linTipoPassagem = 1
                    ElseIf .Text = "Composto" Then
                        VT_linTipoPassagem = 2
                    Else
                        VT_linTipoPassagem = 3
                    End If
                    .Col = 6
                    VT_linCodIndicEconomico = .Text
                    .Col = 7
                    ' sMostraGrid writes "Sim" in column 7 when Habilitado is 1 and leaves it
                    ' blank otherwise, so any non-blank text maps back to 1.
                    If Trim(.Text) = "" Then
                        VT_linHabilitado = 0
                    Else
                        VT_linHabilitado = 1
                    End If
                End With
                VT_ModoOperacao = 0
                f76VTLinhaEdita.Show(1, Nothing)
                VB6Methods.DoEvents6()
                Me.Refresh()

                If VT_CodRetorno <> 0 Then
                    With oLinha
                        .CodLinha = VT_linCodLinha
                        .Denominacao = VT_linDenominacao
                        .CodPrestador = VT_linCodPrestador
                        .TipoPassagem = CStr(VT_linTipoPassagem)
                        .CodIndicEconomico = VT_linCodIndicEconomico
                        .Habilitado = VT_linHabilitado
                        Call .Salva(2)
                        If .Retorno > 2 Then
                            vDenLinha = oErr.CR_Msg(.Retorno, 16, "Salva")
                        ElseIf .Retorno = 0 Then
                            Call sMostraGrid()
                        End If
                    End With
                End If
                ' The toolbar is reset after editing whether or not anything was saved.
                Call CRTBAR1.CR_ClicaBotao(crLimpaGrid)

            ' Restores the toolbar and buttons to the states used when no row is selected.
            Case "CANCELA"
                CRTBAR1.CR_SetBotao(crNovo, 2)
                CRTBAR1.CR_SetBotao(crLimpaGrid, 2)
                CRTBAR1.CR_SetBotao(crLocaliza, 2)
                CRTBAR1.CR_SetBotao(crChama, 1)
                CRTBAR1.CR_SetBotao(crProximos, 1)
                cmdPrecos.Enabled = False
                cmdEstoque.Enabled = False

            Case "EXCLUI"
                If CR_f76ChecaUsrPriv(lsUsrPrivInd, 3, 0) = False Then
                    Exit Sub
                End If
                CRTBAR1.CR_SetBotao(crNovo, 2)
                CRTBAR1.CR_SetBotao(crLocaliza, 2)
                CRTBAR1.CR_SetBotao(crLimpaGrid, 2)
                CRTBAR1.CR_SetBotao(crChama, 1)
                CRTBAR1.CR_SetBotao(crProximos, 1)
                cmdPrecos.Enabled = False
                cmdEstoque.Enabled = False
                With grCot
                    .Col = 0
                    VT_linCodLinha = .Text
                    ' Each query looks for rows in a dependent table that reference this line.
                    ' Single quotes are doubled so a code containing an apostrophe stays inside
                    ' the literal. A nonzero result from CR_fNaoPodeExcluir stops the deletion,
                    ' and the label names the kind of dependent record.
                    vComando = "SELECT lidCodLinha FROM LINHA_INDIV_DATA WHERE"
                    vComando = vComando & " lidCodLinha='" & Replace(VT_linCodLinha, "'", "''") & "'"
                    If oModObj.CR_fNaoPodeExcluir(vComando, "Linha por Colaborador") <> 0 Then
                        Exit Sub
                    End If
                    vComando = "SELECT lprCodLinha FROM LINHA_PRECO WHERE"
                    vComando = vComando & " lprCodLinha='" & Replace(VT_linCodLinha, "'", "''") & "'"
                    If oModObj.CR_fNaoPodeExcluir(vComando, "Preço da Linha") <> 0 Then
                        Exit Sub
                    End If
                    vComando = "SELECT evlCodLinha FROM ESTQ_VALE_TRANSP WHERE"
                    vComando = vComando & " evlCodLinha='" & Replace(VT_linCodLinha, "'", "''") & "'"
                    If oModObj.CR_fNaoPodeExcluir(vComando, "Estoque de Vale Transporte") <> 0 Then
                        Exit Sub
                    End If
                    ' Asks for confirmation; 6 is the Yes result of a Windows message box.
                    If oErr.CR_Msg(12, 292, "Exclusão") = 6 Then
                        Me.MousePointer = 11
                        With oLinha
                            .CodLinha = VT_linCodLinha
                            Call .Exclui()
                            ' The grid is reloaded only when Exclui reports Retorno 0.
                            If .Retorno = 0 Then
                                Call sMostraGrid()
                            End If
                        End With
                        Me.MousePointer = 0

                    End If
                End With

            Case "IMPRIME"
                If CR_f76ChecaUsrPriv(lsUsrPrivInd, 4, 0) = False Then
                    Exit Sub
                End If
                Me.MousePointer = 11
                ' The print form opens modeless, so this handler returns at once.
                f76VTLinhasImp.Show(0, Nothing)
                VB6Methods.DoEvents6()
                Me.Refresh()

                Me.MousePointer = 0
        End Select

Sair:
        Me.MousePointer = 0
        Exit Sub

ErrorHandler:
        vDenLinha = oErr.CR_ExibeErros(Err.Number, Err.Description, 16, "Operação", 0)
        Resume Sair

    End Sub


    ''' <summary>
    ''' Connects both data objects to the shared connection, builds the headers of the two identical
    ''' grids, then loads the data. The connection must be set before sMostraGrid runs at the end.
    ''' </summary>
    Private Sub Form_Load() Handles MyBase.Load
        setaHelpContextID(Me)
        Me.Icon = CType(FMDI, VB6Form).Icon
        lsUsrPrivInd = C_Priv.VTLinhas
        With oLinha
            .BD = HSIS.BDConexao
            .TipoBanco = HSIS.BDClasse
        End With
        With oLinPrc
            .BD = HSIS.BDConexao
            .TipoBanco = HSIS.BDClasse
        End With
        With CRTBAR1
            Call .CR_MostraTitulo(HSIS.MostraTituloTBar)
            Call .CR_SetBarra("1222201")
        End With
        lblAviso.Text = ""
        Me.Left = 45
        Me.Top = 45
        With grCot
            .Cols = 8
            ' Visible row count is taken from the grid height; for example, a height of 4600 gives
            ' 20 rows.
            .Rows = (.Height / 230)
            .set_FixedAlignment(0, 5)
            .set_FixedAlignment(1, 5)
            .set_FixedAlignment(2, 5)
            .set_FixedAlignment(3, 5)
            .set_FixedAlignment(4, 5)
            .set_FixedAlignment(5, 5)
            .set_FixedAlignment(6, 5)
            .set_FixedAlignment(7, 5)
            .set_ColWidth(0, 900)
            .set_ColWidth(1, 3800)
            .set_ColWidth(2, 1200)
            .set_ColWidth(3, 1000)
            .set_ColWidth(4, 3800)
            .set_ColWidth(5, 900)
            .set_ColWidth(6, 1000)
            .set_ColWidth(7, 1000)
            .Row = 0
            .Col = 0
            .Text = "Código"
            .Col = 1
            .Text = "Denominação"
            .Col = 2
            .Text = "Valor"
            .Col = 3
            .Text = "Fornecedor"
            .Col = 4
            .Text = "Nome Fornecedor"
            .Col = 5
            .Text = "Tipo"
            .Col = 6
            .Text = "Id. Econ."
            .Col = 7
            .Text = "Desabilitado"

        End With

        ' grCotAux copies grCot's layout and size. sMostraGrid shows it in place of grCot while
        ' grCot is being filled.
        With grCotAux
            .Cols = 8
            .Rows = (grCot.Height / 230)
            .set_FixedAlignment(0, 5)
            .set_FixedAlignment(1, 5)
            .set_FixedAlignment(2, 5)
            .set_FixedAlignment(3, 5)
            .set_FixedAlignment(4, 5)
            .set_FixedAlignment(5, 5)
            .set_FixedAlignment(6, 5)
            .set_FixedAlignment(7, 5)
            .set_ColWidth(0, 900)
            .set_ColWidth(1, 3800)
            .set_ColWidth(2, 1200)
            .set_ColWidth(3, 1000)
            .set_ColWidth(4, 3800)
            .set_ColWidth(5, 900)
            .set_ColWidth(6, 1000)
            .set_ColWidth(7, 1000)
            .Row = 0
            .Col = 0
            .Text = "Código"
            .Col = 1
            .Text = "Denominação"
            .Col = 2
            .Text = "Valor"
            .Col = 3
            .Text = "Fornecedor"
            .Col = 4
            .Text = "Nome Fornecedor"
            .Col = 5
            .Text = "Tipo"
            .Col = 6
            .Text = "Id. Econ."
            .Col = 7
            .Text = "Desabilitado"
        End With

        Call sMostraGrid()
        Report1 = New CRRelMgr80.CRGerenciadorRelatorios
        Call CR_s77SetRPreviewDim(Report1, Me.Caption)

    End Sub


    Private Sub Form_Unload(ByRef Cancel As Short) Handles MyBase.Unload
        On Error Resume Next
        Me.MousePointer = 11
        Me.MousePointer = 0


    End Sub


    ''' <summary>
    ''' When the clicked row is not blank, the toolbar switches to states opposite those set by
    ''' CANCELA, the price and stock buttons are enabled, and ColSel highlights the whole row. A
    ''' blank row resets the toolbar instead.
    ''' </summary>
    Private Sub grCot_Click() Handles grCot.Click
        With grCot
            .Col = 0
            If Trim(.Text) = "" Then
                Call CRTBAR1.CR_ClicaBotao(crLimpaGrid)
                Exit Sub
            End If
            CRTBAR1.CR_SetBotao(crNovo, 1)
            CRTBAR1.CR_SetBotao(crLocaliza, 1)
            CRTBAR1.CR_SetBotao(crChama, 2)
            CRTBAR1.CR_SetBotao(crLimpaGrid, 1)
            Call CRTBAR1.CR_SetBotao(crProximos, 2)
            cmdPrecos.Enabled = True
            cmdEstoque.Enabled = True
            .Col = 0
            .ColSel = .Cols - 1
        End With

    End Sub

    ''' <summary>
    ''' Does the same as the EDITA toolbar case. A blank row jumps straight to diWhere, skipping the
    ''' privilege check and only resetting the toolbar.
    ''' </summary>
    Private Sub grCot_DblClick() Handles grCot.DblClick
        With grCot
            .Col = 0
            If Trim(.Text) = "" Then
                GoTo diWhere
            End If
        End With

        ' The error handler is enabled only after the blank-row check.
        On Error GoTo TrataErro

        Dim vDenLinha As Short
        If Not CR_f76ChecaUsrPriv(lsUsrPrivInd, 2, 0) Then
            Exit Sub
        End If

        Me.MousePointer = 11
        With grCot
            VT_linCodLinha = .Text
            .Col = 1
            VT_linDenominacao = .Text
            .Col = 3
            VT_linCodPrestador = .Text
            .Col = 4
            VT_linNomePrestador = .Text
            .Col = 5
            If .Text = "Simples" Then
                VT_linTipoPassagem = 1
            ElseIf .Text = "Composto" Then
                VT_linTipoPassagem = 2
            Else
                VT_linTipoPassagem = 3
            End If
            .Col = 6
            VT_linCodIndicEconomico = .Text
            .Col = 7
            If Trim(.Text) = "" Then
                VT_linHabilitado = 0
            Else
                VT_linHabilitado = 1
            End If
        End With
        VT_ModoOperacao = 0

        f76VTLinhaEdita.Show(1, Nothing)
        VB6Methods.DoEvents6()
        Me.Refresh()

        If VT_CodRetorno <> 0 Then
            With oLinha
                .CodLinha = VT_linCodLinha
                .Denominacao = VT_linDenominacao
                .CodPrestador = VT_linCodPrestador
                .TipoPassagem = CStr(VT_linTipoPassagem)
                .CodIndicEconomico = VT_linCodIndicEconomico
                .Habilitado = VT_linHabilitado
                Call .Salva(2)
                ' Same rule as the toolbar paths: a Retorno above 2 shows a message, 0 reloads the
                ' grid, and 1 or 2 change nothing.
                If .Retorno > 2 Then
                    vDenLinha = oErr.CR_Msg(.Retorno, 16, "Salva")
                ElseIf .Retorno = 0 Then
                    Call sMostraGrid()
                End If
            End With
        End If

' Reached both by the blank-row jump and by normal completion.
diWhere:
        Call CRTBAR1.CR_ClicaBotao(crLimpaGrid)
        Me.MousePointer = 0

        Exit Sub

        Dim lErro As Short
TrataErro:
        lErro = oErr.CR_TrataErros(Err.Number, ErrorToString(), 0, "Atualização")
        ' If CR_TrataErros returns 5, execution resumes at the next statement. Any other value
        ' ends the handler with only the pointer reset.
        If lErro = 5 Then
            Resume Next
        End If
        Me.MousePointer = 0

    End Sub

    ''' <summary>
    ''' Rebuilds grCot from scratch. It counts the matching records to size the grid, then copies
    ''' each record of oLinha's set into one row, starting at row 1 below the header.
    ''' </summary>
    Private Sub sMostraGrid()
        Dim diWhere, vLin As Short
        Dim vTotLinha As Integer
        Dim vComando As String
        diWhere = 0
        vTotLinha = 0
        vComando = ""
        ' grCot is hidden with redraw off while it is filled, and grCotAux stands in for it until
        ' Trata_Erro swaps them back.
        grCot.Visible = False
        grCot.Redraw = False
        grCotAux.Visible = True
        With grCot
            .Rows = 1
            .Rows = (.Height / 235)
        End With
        On Error GoTo TrataErro
        Me.MousePointer = 11
        lblAviso.Text = "Aguarde! Gerando..."

        'Total de registros!!!!!!!!
        vComando = "SELECT Count(*) as TotReg "
        ' The count joins LINHA and PRESTADOR_BENEFICIO on the provider code and filters by
        ' P_EmpPrest. It adds the exact-code filter when the text box is filled and prsHabilitado
        ' <> 1 when the box is checked. MontaSetEspNew receives the same filter text and flag.
        vComando = vComando & " FROM LINHA, PRESTADOR_BENEFICIO "
        vComando = vComando & " WHERE linCodPrestador = prsCodPrestador"
        vComando = vComando & " AND  prsCodEmpresa = '" & Replace(P_EmpPrest, "'", "''") & "'"
        If Trim(txFiltraCodPerfil.Text) <> "" Then
            vComando = vComando & " AND  linCodLinha = '" & Replace(txFiltraCodPerfil.Text, "'", "''") & "'"
        End If
        If chkSomenteAtivos.Value = 1 Then
            vComando = vComando & " AND  prsHabilitado <> 1"
        End If

        With HSIS.BDConexao.Execute(vComando, , 0)
            vTotLinha = .Fields("TotReg").Value
            .Close()
        End With
        With grCot
            If vTotLinha = 0 Then
                .Rows = 1
                .Rows = (.Height / 235)
            Else
                .Rows = 1
                ' Adds 21 spare rows beyond the records. For example, 30 lines give 51 rows: row 0
                ' is the header and rows 1 to 30 hold data. With no records, the grid falls back
                ' to its height divided by 235.
                .Rows = vTotLinha + 21
            End If
        End With
        With oLinha
            .TpAcesso = 0
            Call .MontaSetEspNew(txFiltraCodPerfil.Text, IIf(chkSomenteAtivos.Value = 1, True, False))
            ' A nonzero Retorno means no set was opened. The grids are restored here and the jump
            ' skips the loop.
            If .Retorno <> 0 Then
                Me.MousePointer = 0
                CRTBAR1.CR_SetBotao(crProximos, 2)
                grCotAux.Visible = False
                grCot.Visible = True
                grCot.Redraw = True
                GoTo Trata_Erro
            End If
            CRTBAR1.CR_SetBotao(crProximos, 1)
            vLin = 1
            diWhere = grCot.Rows - 1
            Do While .Retorno = 0
                    ' Any line with DefPrecoAtual equal to 1 stops the listing. Rows already
                    ' written are dropped by resetting Rows to 1, and the user is told to run the
                    ' price definition routine behind cmdDefPrecos.
                    If .DefPrecoAtual = 1 Then
                        VB6Methods.MsgBox6("Execute a rotina de definição dos preços ativos!", MsgBoxStyle.Critical, "Crítica")
                        With grCot
                            .Rows = 1
                            .Rows = (.Height / 235)
                        End With
                        Exit Do
                    End If

                    grCot.set_TextMatrix(vLin, 0, .CodLinha)
                    grCot.set_TextMatrix(vLin, 1, .Denominacao)
                    ' Value uses the pattern #,##0.00; for example, 1234.5 shows as 1,234.50 where
                    ' the locale groups with commas.
                    grCot.set_TextMatrix(vLin, 2, VB6Methods.Format6(.ValorPassagem, "#,##0.00", 0, 0))
                    grCot.set_TextMatrix(vLin, 3, .CodPrestador)
                    grCot.set_TextMatrix(vLin, 4, .RazaoSocial)
                    If .TipoPassagem = 1 Then
                        grCot.set_TextMatrix(vLin, 5, "Simples")
                    ElseIf .TipoPassagem = 2 Then
                        grCot.set_TextMatrix(vLin, 5, "Composto")
                    Else
                        grCot.set_TextMatrix(vLin, 5, "Facial")
                    End If
                    grCot.set_TextMatrix(vLin, 6, .CodIndicEconomico)
                    ' Column 7 is headed "Desabilitado" and shows "Sim" when Habilitado is 1.
                    If .Habilitado = 1 Then
                        grCot.set_TextMatrix(vLin, 7, "Sim")
                    Else
                        grCot.set_TextMatrix(vLin, 7, "")
                    End If
                    vLin = vLin + 1
                    .LeProximoEsp()
                Loop
        End With
' Reached on success, on an empty set and on errors that are not resumed. It always makes grCot
' visible again and clears the waiting notice.
Trata_Erro:
        grCotAux.Visible = False
        grCot.Visible = True
        grCot.Redraw = True
        lblAviso.Text = ""
        Me.MousePointer = 0
        Exit Sub

        Dim lErro As Short
TrataErro:
        ' If CR_TrataErros returns 5, execution resumes at the next statement; any other value
        ' goes to Trata_Erro for cleanup.
        lErro = oErr.CR_TrataErros(Err.Number, ErrorToString(), 0, "Exibição da tela")
        If lErro = 5 Then
            Resume Next
        Else
            Resume Trata_Erro
        End If
        Resume

    End Sub


    ''' <summary>
    ''' Pressing Enter in the filter box reloads the grid, using its text as an exact line-code
    ''' filter; a blank box lists every line.
    ''' </summary>
    Private Sub txFiltraCodPerfil_KeyUp(ByRef KeyCode As Short, ByRef Shift As Short) Handles txFiltraCodPerfil.KeyUp
        If KeyCode = Keys.Return Then
            sMostraGrid()
        End If

    End Sub

End Class
