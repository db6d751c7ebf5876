' Handles loading, pick lists and grid clicks for a salary and gratification history screen tied
' to one selected person and enrollment. Form_Load sets up layout, the history object, the pick
' list connection and the enrollment selector CRMATR1; if either of the last two fails to start,
' the form unloads. CRMATR1_Resposta stores the chosen person in form fields and refills the
' grids, or clears everything and restarts selection. Grid clicks copy key cells into edit fields
' and set the toolbar, and double clicks first check the alter privilege. cmdPlst_Click configures
' and opens the PL1 pick list for the button pressed.
Imports CRLgnMgr80.CRLgnMgr
Imports CRCnxMgr80.CRCnxMgr
Imports CRSelMat80.CRSelMat
Imports CRRelMgr80.CRRelMgr
Imports CRToolBar80.CRTBAR
Imports CRPLst80
Imports CRSelMat80
Imports VBLibrary

Partial Friend Class f77HistoricoSalarialNew
    Inherits VB6Form

    ''' <summary>
    ''' Sets up PL1 from the button index and then opens it. Tipo starts as PL_TABELA and only cases
    ''' 0 and 9 change it. An index with no case still reaches Ativa with whatever PL1 held before.
    ''' Properties a case does not assign, such as Campo3 or TituloCol3, are not reset here.
    ''' </summary>
    Private Sub cmdPlst_Click(ByRef Index As Short)
        ' Any error while building the filter or opening the list is skipped silently, so the user
        ' may simply see no list.
        On Error Resume Next

        Dim Filtro As String = ""

        PL1.Tipo = crEnumTipoPickList.PL_TABELA
        PL1.Indice = Index

        Select Case Index
            Case 0, 9
                PL1.Tipo = crEnumTipoPickList.PL_TABGERAL
                PL1.Titulo = "Motivos Alteração Salarial"
                PL1.Sql = "HSTSALAR"
            Case 1
                PL1.Titulo = "Cargos"
                PL1.Campo1 = "CodCargo"
                PL1.Campo2 = "Denominacao"
                ' The company comes from the library setting CR77Lib.P_EmpCargo, not from the
                ' form's company field, and only rows with Habilitado=0 are listed.
                Filtro = "CES_CARGO WHERE CodEmpresa='" + CR77Lib.P_EmpCargo + "' AND Habilitado=0"
                PL1.Sql = Filtro
                ' With numeric cargo codes the sort casts to a number, so "10" comes after "9"
                ' instead of between "1" and "2". Each database class needs its own syntax, and
                ' any unlisted class falls back to the TO_NUMBER form.
                If CR77Lib.oModObj.CR_f76CodCargoNumerico Then
                    Select Case HSIS.BDClasse
                        Case crEnumBDClasse.BD_ACCESS
                            PL1.SqlOrdCod = "ORDER BY Val(Codcargo) ASC"
                        Case crEnumBDClasse.BD_ORACLE
                            PL1.SqlOrdCod = "ORDER BY TO_NUMBER(Codcargo) ASC"
                        Case crEnumBDClasse.BD_MSSQL, crEnumBDClasse.BD_MYSQL, crEnumBDClasse.BD_DB2
                            PL1.SqlOrdCod = "ORDER BY Cast(Codcargo as int) ASC"
                        Case Else
                            PL1.SqlOrdCod = "ORDER BY TO_NUMBER(Codcargo) ASC"
                    End Select
                Else
                    PL1.SqlOrdCod = "ORDER BY Codcargo ASC"
                End If
                PL1.SqlOrdAlfa = "ORDER BY Denominacao ASC"
            Case 2
                PL1.Titulo = "Grupos de Atividades"
                PL1.Campo1 = "CodGrupo"
                PL1.Campo2 = "Denominacao"
                PL1.Sql = "CES_GRUPO_ATIVIDADE WHERE CodEmpresa='" + CR77Lib.P_EmpCargo + "'"
                PL1.SqlOrdCod = " ORDER BY CodGrupo ASC"
                PL1.SqlOrdAlfa = " ORDER BY Denominacao ASC"
            Case 3
                PL1.Titulo = "Tabelas Salariais"
                PL1.Campo1 = "TH.CodTabela"
                PL1.Campo2 = "TH.Denominacao"
                PL1.Campo3 = "TV.DataVigencia"
                PL1.TituloCol3 = "Vigência"
                ' The header and vigência tables are joined on company, group and table, so each
                ' salary table shows once per effective date. The list is limited to the group
                ' typed in txCodGrupo. Doubling single quotes keeps the literal valid, so O'X
                ' becomes O''X.
                Filtro = "CES_TABSAL_HEADER TH, CES_TABSAL_VIGENCIA TV"
                Filtro = Filtro + " WHERE TH.CodEmpresa=TV.CodEmpresa"
                Filtro = Filtro + " AND TH.CodGrupo=TV.CodGrupo "
                Filtro = Filtro + " AND TH.CodTabela=TV.CodTabela"
                Filtro = Filtro + " AND TH.CodEmpresa='" + CR77Lib.P_EmpCargo + "'"
                Filtro = Filtro + " AND TH.CodGrupo='" + Replace(txCodGrupo.Text, "'", "''") + "'"
                PL1.Sql = Filtro
                PL1.SqlOrdCod = " ORDER BY TH.CodTabela ASC"
                PL1.SqlOrdAlfa = " ORDER BY TH.Denominacao ASC"
            Case 4, 10
                PL1.Tipo = crEnumTipoPickList.PL_TABELA
                PL1.Titulo = "Empresas"
                PL1.Campo1 = "empCodEmpresa"
                PL1.Campo2 = "empRazaoSocial"
                PL1.Sql = "EMPRESA"
                PL1.SqlOrdCod = "ORDER BY empCodEmpresa ASC"
                PL1.SqlOrdAlfa = "ORDER BY empRazaoSocial ASC"
            Case 5, 11
                PL1.Tipo = crEnumTipoPickList.PL_TABELA
                PL1.Titulo = "Filiais"
                PL1.Campo1 = "filNroFilial"
                PL1.Campo2 = "filNomeFilial"
                ' Indexes 5 and 11 share this list but read the company from different fields: 5
                ' from txCodEmpresa, 11 from txHGCodEmpresa. Branches whose filHabilitado is Null
                ' or 0 are listed.
                PL1.Sql = "FILIAL WHERE filCodEmpresa='" + Replace(If(Index = 5, txCodEmpresa.Text, txHGCodEmpresa.Text), "'", "''") + "' AND (filHabilitado Is Null OR filHabilitado = 0)"
                PL1.SqlOrdCod = "ORDER BY filNroFilial ASC"
                PL1.SqlOrdAlfa = "ORDER BY filNomeFilial ASC"
            Case 6
                PL1.Titulo = "Classe do Grupo de Atividades"
                PL1.Campo1 = "CodGrupo"
                PL1.Campo2 = "CodClasse"
                Filtro = "CES_CLASSE WHERE CodEmpresa='" + CR77Lib.P_EmpCargo + "'"
                ' Classes are limited to the group typed in txCodGrupo, so an empty group field
                ' gives only rows whose CodGrupo is empty.
                Filtro = Filtro + " AND CodGrupo='" + Replace(txCodGrupo.Text, "'", "''") + "'"
                PL1.Sql = Filtro
                PL1.SqlOrdCod = " ORDER BY CodGrupo ASC"
                PL1.SqlOrdAlfa = " ORDER BY CodClasse ASC"
            Case 7
                PL1.Titulo = "Gratificações"
                PL1.Campo1 = "DISTINCT [gtfCodTabela]"
                PL1.Campo1 = "DISTINCT gtfCodTabela"
                PL1.Campo2 = "gtfDenominacao"
                PL1.Campo3 = "gtfDataVigencia"
                PL1.TituloCol3 = "Vigência"
                Filtro = "GRATIFICACAO"
                ' Gratification lists use CR77Lib.P_EmpTabSalar as the company, not P_EmpCargo.
                Filtro = Filtro + " WHERE gtfCodEmpresa='" + CR77Lib.P_EmpTabSalar + "'"
                PL1.Sql = Filtro
                ' Sorting by code and then date keeps every vigência of one table together, oldest
                ' first.
                PL1.SqlOrdCod = "ORDER BY gtfCodTabela ASC,gtfDataVigencia ASC"
                PL1.SqlOrdAlfa = "ORDER BY gtfDenominacao ASC,gtfDataVigencia ASC"
            Case 8
                PL1.Titulo = "Valores de Gratificações"
                PL1.Campo1 = "gvlCodGratificacao"
                PL1.Campo2 = "gvlDenominacao"
                PL1.Campo3 = "gvlValorGratificacao"
                PL1.TituloCol3 = "Valor"
                Filtro = "GRATIF_VALOR"
                Filtro = Filtro + " WHERE gvlCodEmpresa='" + CR77Lib.P_EmpTabSalar + "'"
                ' Depends on txHGCodTab, which grGrat_Click fills from column 6 of grGrat, and on
                ' txHGDataVigencia. CR_FormatData writes the date in the syntax of the current
                ' database class.
                Filtro = Filtro + " AND gvlCodTabela='" + Replace(txHGCodTab.Text, "'", "''") + "'"
                Filtro = Filtro + " AND gvlDataVigencia=" + CR77Lib.oLib.CR_FormatData(txHGDataVigencia.Text, HSIS.BDClasse)
                PL1.Sql = Filtro
                PL1.SqlOrdCod = "ORDER BY gvlCodGratificacao ASC"
                PL1.SqlOrdAlfa = "ORDER BY gvlDenominacao ASC"
            Case 12
                PL1.Titulo = "Tipos de Documento"
                PL1.Sql = "TPDOCUM"
        End Select

        ' Opens the list using every property set above.
        PL1.Ativa()

    End Sub

    ''' <summary>
    ''' Passes database errors raised by the enrollment selector to the common error display. The
    ''' answer is not used.
    ''' </summary>
    Private Sub CRMATR1_Erro(ByVal CodErro As Integer, ByVal Descricao As String, ByVal Onde As String, ByVal Tipo As Short) Handles CRMATR1.Erro

        'Chamada direta de erro no Banco
        Dim Resp As Short
        Resp = CR77Lib.oErr.CR_ExibeErros(CodErro, Descricao, MsgBoxStyle.Critical, Onde, Tipo)
    End Sub

    ''' <summary>
    ''' Status True means a person and enrollment were chosen. DoEvents lets pending window messages
    ''' run before the grids are rebuilt.
    ''' </summary>
    Private Sub CRMATR1_Resposta(ByVal Status As Boolean) Handles CRMATR1.Resposta
        Dim Valid As Boolean
        VB6Methods.DoEvents6()

        If Status Then
            sCodAgrupMatr = CRMATR1.CR_oCodAgrupMatr
            lCodPessoa = CRMATR1.CR_oCodPessoa
            lMatricula = CRMATR1.CR_oMatricula
            iNroFilial = CRMATR1.CR_oNroFilial

            ' Form_Load sets P_hslCodPessoa to -1, and it keeps that value until a person is
            ' chosen here.
            P_hslCodPessoa = lCodPessoa
            P_hslMatricula = lMatricula

            SSTab1.Enabled = True

            sMostraGridSL()
            sMostraGridGF()
            ' The extra grids are filled only for CST0007, the same condition under which
            ' Form_Load shows tabs 2 and 3.
            If HSIS.CustomID = "CST0007" Then
                sMostraGridRC()
                sMostraGridGR()
            End If
            ' This toolbar state differs from "2222202", which is used at load and when no person
            ' is selected.
            CRTBAR1.CR_SetBarra("1222201")
        Else
            Me.MousePointer = 11

            lCodPessoa = -1 'Para não ficar verde.
            lMatricula = -1

            iNroFilial = False
            SSTab1.Tab = 0

            ' Setting Rows to 1 removes every data row but the header. The second line adds blank
            ' rows to fill the grid at 235 twips each, so a height of 2350 gives 10 rows.
            With grCot
                .Rows = 1
                .Rows = .Height / 235
            End With

            With grGrat
                .Rows = 1
                .Rows = .Height / 235
            End With

            ' The tabs stay locked until a new selection returns Status True.
            SSTab1.Enabled = False

            CRTBAR1.CR_SetBarra("2222202")

            ' Restarts the selector so the user has to choose again. The hourglass stays on until
            ' it returns.
            MATRIC.Candidato = 0
            Valid = CR_fStartMATRIC(CRMATR1) '  Exibe a seleção de matrícula;
            Me.MousePointer = 0

        End If

    End Sub

    ''' <summary>
    ''' Order matters here: the history object and the pick list connection must be ready before the
    ''' enrollment selector starts, and the grids are built only if the selector starts.
    ''' </summary>
    Private Sub Form_Load() Handles MyBase.Load
        Dim IdDataAltOriginalSTR As String = ""

        CR77Lib.setaHelpContextID(Me)

        CRTBAR1.CR_MostraTitulo(HSIS.MostraTituloTBar)
        CRTBAR1.CR_SetBarra("2222202") 'navega,atualiza,deleta,reconforma

        ' Every double-click handler checks this privilege index before allowing changes.
        lsUsrPrivInd = I_PrivHistSal

        Me.Icon = FMDI.Icon

        Me.Left = 45
        Me.Top = 45
        Me.Width = 14310
        Me.Height = 8025
        frEdicaoHS.Width = 7485
        grCot.Width = 13995
        grCot.Cols = 13

        Me.lblTipoDocumento.Caption = ""

        ' CST0139 widens the form and edit frame and adds four document columns, 13 to 16.
        If HSIS.CustomID = "CST0139" Then
            Me.frEdicaoHS.Width = 18200
            Me.SSTab1.Width = 18000
            Me.grCot.Width = 17750
            Me.grCot.Cols = 17
        End If

        ' Overrides the width set above to fit the grid: 13995+550=14545 normally, or
        ' 17750+550=18300 for CST0139.
        Me.Width = grCot.Width + 550

        P_hslTabAtiva = 0
        Me.frEdicaoHS.Left = 820
        Me.frEdicaoHS.Top = 3000
        Me.frEdicaoHG.Left = 700
        Me.frEdicaoHG.Top = 3000
        Me.lblHGMotivo.Caption = ""
        Me.lblHSMotivo.Caption = ""
        P_hslCodPessoa = -1

        ' The history object gets the database class and connection before CR_Inicializa. If it
        ' fails, the form unloads at once.
        With oHistSal
            .CR_iBDClasse = HSIS.BDClasse
            .CR_iBDConexao = HSIS.BDConexao
            If Not .CR_Inicializa() Then
                GoTo DescarregaForm
            End If
        End With

        ' Module option 3,9 comes back as text. Empty or "0" turns the original-date feature off,
        ' and any other value turns it on. This decides both the field's visibility and the width
        ' of grid column 11.
        Call CR77Lib.oFAD.CR_fGetOpcaoModulo(3, 9, IdDataAltOriginalSTR)

        If IdDataAltOriginalSTR = "" Or IdDataAltOriginalSTR = "0" Then
            IdDataAltOriginal = False
        Else
            IdDataAltOriginal = True
        End If

        If Not IdDataAltOriginal Then

            Me.txeDataAltOriginal.Visible = False
            Me.lblDataAltOriginal.Visible = False

        End If

        If HSIS.CustomId = "CST0007" Then
            'Foi mantido, mas desconsiderado. DE 39, não será mais utilizado.
            'Adicionado apenas R.Compl e Grade
            oHistComp.BD = HSIS.BDConexao
            oHistComp.TipoBanco = HSIS.BDClasse
            oHistGrad.BD = HSIS.BDConexao
            oHistGrad.TipoBanco = HSIS.BDClasse
            Me.SSTab1.TabVisible(2) = True
            Me.SSTab1.TabVisible(3) = True
        Else
            Me.SSTab1.TabVisible(2) = False
            Me.SSTab1.TabVisible(3) = False
        End If

        'Inicializa a seleção de matr
        With PL1
            ' Gives PL1 the same database class and connection as the rest of the form, so its
            ' queries run against the same database.
            .DBClasse = HSIS.BDClasse
            Call SetaConexao(.DBConexao)
        End With

        ' lfLoading is set back to False only when the selector starts. On failure the form
        ' unloads with it still True.
        lfLoading = True

        ' These selector settings must be in place before CR_fStartMATRIC is called below.
        With MATRIC
            .Cadastro = crEnumTipoCadastro.CAD_MOV
            .Pessoa = crEnumTipoPessoa.PES_FISICA
            .Situacao = crEnumUltimaSituacao.SIT_ALL
            .PermiteSelecao = True
        End With

        If CR_fStartMATRIC(CRMATR1) Then 'Inicializa a seleção de matrícula

            Me.SSTab1.Enabled = False
            lfLoading = False

            With Me.grCot
                ' Fills the visible height with rows at 230 twips each, slightly tighter than the
                ' 235 used when the grids are cleared.
                .Rows = .Height / 230
                ' Every header cell gets the same fixed alignment code, 4.
                .set_FixedAlignment(0, 4)
                .set_FixedAlignment(1, 4)
                .set_FixedAlignment(2, 4)
                .set_FixedAlignment(3, 4)
                .set_FixedAlignment(4, 4)
                .set_FixedAlignment(5, 4)
                .set_FixedAlignment(6, 4)
                .set_FixedAlignment(7, 4)
                .set_FixedAlignment(8, 4)
                .set_FixedAlignment(9, 4)
                .set_FixedAlignment(10, 4)
                .set_FixedAlignment(11, 4)
                .set_FixedAlignment(12, 4)

                If HSIS.CustomId = "CST0139" Then
                    .set_FixedAlignment(13, 4)
                    .set_FixedAlignment(14, 4)
                    .set_FixedAlignment(15, 4)
                    .set_FixedAlignment(16, 4)
                End If

                .set_ColWidth(0, 1125)
                .set_ColWidth(1, 625)
                .set_ColWidth(2, 2150)
                .set_ColWidth(3, 1000)
                .set_ColWidth(4, 3000)
                .set_ColWidth(5, 750)
                .set_ColWidth(6, 750)
                .set_ColWidth(7, 500)
                .set_ColWidth(8, 750)
                .set_ColWidth(9, 1075)
                .set_ColWidth(10, 1125)

                ' When the option is off, column 11 is hidden by zero width, but its header is
                ' still written.
                If IdDataAltOriginal Then
                    .set_ColWidth(11, 1125)
                Else
                    .set_ColWidth(11, 0)
                End If

                .set_ColWidth(12, 750)

                If HSIS.CustomId = "CST0139" Then
                    .set_ColWidth(13, 2415)
                    .set_ColWidth(14, 1375)
                    ' Columns 15 and 16 get zero width, so the type and note of the document stay
                    ' hidden even though their headers are set.
                    .set_ColWidth(15, 0)
                    .set_ColWidth(16, 0)
                End If

                .Row = 0
                .Col = 0
                .Text = "Data"
                .Col = 1
                .Text = "Motivo"
                .Col = 2
                .Text = "Denominação"
                .Col = 3
                .Text = "Cargo"
                .Col = 4
                .Text = "Denominação"
                .Col = 5
                .Text = "Grupo"
                .Col = 6
                .Text = "Classe"
                .Col = 7
                .Text = "Nível"
                .Col = 8
                .Text = "Tabela"
                .Col = 9
                .Text = "Vigência"
                .Col = 10
                .Text = "Salário"
                .Col = 11
                .Text = "Data Original"
                .Col = 12
                .Text = "Var. %"

                If HSIS.CustomId = "CST0139" Then
                    .Col = 13
                    .Text = "Número Documento"
                    .Col = 14
                    .Text = "Data Documento"
                    .Col = 15
                    .Text = "Tipo Documento"
                    .Col = 16
                    .Text = "Observação Documento"
                End If
            End With

            ' grGrat_Click later reads columns 0, 1, 3 and 6, so this column order must stay as it
            ' is.
            With Me.grGrat
                .Cols = 9
                .Rows = .Height / 230
                .set_FixedAlignment(0, 4)
                .set_FixedAlignment(1, 4)
                .set_FixedAlignment(2, 4)
                .set_FixedAlignment(3, 4)
                .set_FixedAlignment(4, 4)
                .set_FixedAlignment(5, 4)
                .set_FixedAlignment(6, 4)
                .set_FixedAlignment(7, 4)
                .set_FixedAlignment(8, 4)

                .set_ColWidth(0, 1125)
                .set_ColWidth(1, 625)
                .set_ColWidth(2, 3000)
                .set_ColWidth(3, 750)
                .set_ColWidth(4, 3000)
                .set_ColWidth(5, 1125)
                .set_ColWidth(6, 750)
                .set_ColWidth(7, 1125)
                .set_ColWidth(8, 750)
                .Row = 0
                .Col = 0
                .Text = "Data"
                .Col = 1
                .Text = "Motivo"
                .Col = 2
                .Text = "Denominação"
                .Col = 3
                .Text = "Gratif."
                .Col = 4
                .Text = "Denominação"
                .Col = 5
                .Text = "Valor"
                .Col = 6
                .Text = "Tabela"
                .Col = 7
                .Text = "Vigência"
                .Col = 8
                .Text = "Var. %"
            End With

            ' grGrade and grRem are built even when CST0007 hides their tabs.
            With Me.grGrade
                .Cols = 3
                .Rows = .Height / 230
                .set_FixedAlignment(0, 4)
                .set_FixedAlignment(1, 4)
                .set_FixedAlignment(2, 4)
                .set_ColWidth(0, 1125)
                .set_ColWidth(1, 800)
                .set_ColWidth(2, 800)

                .Row = 0
                .Col = 0 : .Text = "Data"
                .Col = 1 : .Text = "Código"
                .Col = 2 : .Text = "Condição"

            End With

            With Me.grRem
                .Cols = 4
                .Rows = .Height / 230
                .set_FixedAlignment(0, 4)
                .set_FixedAlignment(1, 4)
                .set_FixedAlignment(2, 4)
                .set_FixedAlignment(3, 4)
                .set_ColWidth(0, 1125)
                .set_ColWidth(1, 700)
                .set_ColWidth(2, 2500)
                .set_ColWidth(3, 1000)

                .Row = 0
                .Col = 0 : .Text = "Data"
                .Col = 1 : .Text = "Código"
                .Col = 2 : .Text = "Denominação"
                .Col = 3 : .Text = "Valor"
            End With

        Else
            GoTo DescarregaForm
        End If

        ' Stops the success path from running into the unload label.
        Exit Sub

DescarregaForm:
        VB6Methods.Unload6(Me)

    End Sub

    ''' <summary>
    ''' If the cancel button is active, the user is asked to confirm. Answering Yes blocks the close
    ''' and presses cancel, so the user must close again. Answering No lets the form close.
    ''' </summary>
    Private Sub Form_QueryUnload(ByRef Cancel As Short, ByRef UnloadMode As Short) Handles Me.QueryUnload

        If CRTBAR1.CR_BotaoAtivo(CRToolBar80.crEnumTBBotoes.TB_CANCELA) Then
            If CR77Lib.oErr.CR_ExibeErros(1, "", MsgBoxStyle.YesNo Or MsgBoxStyle.Question, "Conformação", 1) = MsgBoxResult.Yes Then
                Cancel = True
                CRTBAR1.CR_ClicaBotao(CRToolBar80.crEnumTBBotoes.TB_CANCELA)
            End If
        End If

    End Sub

    ''' <summary>
    ''' Releases the history object. Errors during teardown are ignored.
    ''' </summary>
    Private Sub Form_Unload(ByRef Cancel As Short) Handles Me.Unload

        On Error Resume Next

        Me.MousePointer = 11

        oHistSal = Nothing

        Me.MousePointer = 0
    End Sub

    ''' <summary>
    ''' Column 0 holds the date. A blank filler row presses the delete button instead of loading a
    ''' row.
    ''' </summary>
    Private Sub grCot_Click() Handles grCot.Click
        Dim sCodigo As String

        grCot.Col = 0
        sCodigo = grCot.Text

        If Trim$(sCodigo) = "" Then
            CRTBAR1.CR_ClicaBotao(CRToolBar80.crEnumTBBotoes.TB_DELETA)
        Else
            ' The date and reason copied here are the keys shown in the salary edit fields.
            txeData.Text = grCot.Text
            grCot.Col = 1
            txMotivoAlter.Text = grCot.Text
            CRTBAR1.CR_SetBarra("2112101")

            ' Locks the selector so the person cannot change while a history row is selected.
            ' ColSel 11 highlights columns 0 to 11, which leaves out the CST0139 columns.
            CRMATR1.CR_iBloqueado = True
            grCot.Col = 0
            grCot.ColSel = 11
        End If
    End Sub

    ''' <summary>
    ''' Works like grCot_Click but requires the alter privilege; if it is refused, nothing happens.
    ''' A filled row presses the alter button instead of only setting the toolbar.
    ''' </summary>
    Private Sub grCot_DblClick() Handles grCot.DblClick
        Dim sCodigo As String
        On Error GoTo ERR1
        Me.MousePointer = 11
        If CR77Lib.CR_f76ChecaUsrPriv(lsUsrPrivInd, CRSegMgr80.crEnumPrivilegios.CR_ALTERA, 0) Then
            grCot.Col = 0
            sCodigo = grCot.Text
            If Trim$(sCodigo) = "" Then
                CRTBAR1.CR_ClicaBotao(CRToolBar80.crEnumTBBotoes.TB_DELETA)
            Else
                txeData.Text = grCot.Text
                grCot.Col = 1
                txMotivoAlter.Text = grCot.Text
                CRTBAR1.CR_ClicaBotao(CRToolBar80.crEnumTBBotoes.TB_ALTERA)
                grCot.Col = 0
                grCot.ColSel = 11
            End If
        End If
Bye:
        Me.MousePointer = 0
        Exit Sub
ERR1:
        Dim Resp As Short
        ' Any error is shown as fatal, and Resume Bye still turns the hourglass off.
        Resp = CR77Lib.oErr.CR_ExibeErros(Err.Number, Err.Description, MsgBoxStyle.Critical, "Operação", crEnumTipoErro.ERR_FATAL)
        Resume Bye
    End Sub

    ''' <summary>
    ''' Grade rows store their date and code in P_hslData and p_hslMotivo, not in text boxes. The
    ''' toolbar state "2212101" differs from the "2112101" used by the other grids.
    ''' </summary>
    Private Sub grGrade_Click() Handles grGrade.Click
        Dim sCodigo As String

        grGrade.Col = 0
        sCodigo = grGrade.Text

        If Trim$(sCodigo) = "" Then
            CRTBAR1.CR_ClicaBotao(CRToolBar80.crEnumTBBotoes.TB_DELETA)
        Else
            P_hslData = grGrade.Text
            grGrade.Col = 1
            p_hslMotivo = grGrade.Text
            CRTBAR1.CR_SetBarra("2212101")

            CRMATR1.CR_iBloqueado = True
            grGrade.Col = 0
            grGrade.ColSel = 1
        End If

    End Sub

    ''' <summary>
    ''' After the privilege check, opens f76HistSalGradeEdita modally in alter mode with the stored
    ''' date and code. The grade grid is refilled unless P_CodRetorno comes back as RET_CANCEL, and
    ''' delete is pressed in both cases.
    ''' </summary>
    Private Sub grGrade_DblClick() Handles grGrade.DblClick

        On Error GoTo ERR1
        Me.MousePointer = 11

        If CR77Lib.CR_f76ChecaUsrPriv(lsUsrPrivInd, CRSegMgr80.crEnumPrivilegios.CR_ALTERA, 0) Then
            grGrade.Col = 0
            Dim sCodigo As String = grGrade.Text
            If Trim$(sCodigo) = "" Then
                CRTBAR1.CR_ClicaBotao(CRToolBar80.crEnumTBBotoes.TB_DELETA)
            Else
                P_hslData = grGrade.Text
                grGrade.Col = 1
                p_hslMotivo = grGrade.Text
                P_ModoOperacao = crModoAcesso.MODOP_ALTERA
                f76HistSalGradeEdita.Show(crFormShowModal.vbModal, Nothing)
                VB6Methods.DoEvents6()

                If P_CodRetorno <> crEnumRetorno.RET_CANCEL Then
                    Call sMostraGridGR()
                End If

                CRTBAR1.CR_ClicaBotao(CRToolBar80.crEnumTBBotoes.TB_DELETA)
            End If
        End If
Bye:
        Me.MousePointer = 0
        Exit Sub
ERR1:
        Dim Resp As Short
        Resp = CR77Lib.oErr.CR_ExibeErros(Err.Number, Err.Description, MsgBoxStyle.Critical, "Operação", crEnumTipoErro.ERR_FATAL)
        Resume Bye
    End Sub

    ''' <summary>
    ''' Copies the date, the reason, the gratification code from column 3 and the table code from
    ''' column 6. The table code feeds the filter that pick list 8 builds.
    ''' </summary>
    Private Sub grGrat_Click() Handles grGrat.Click
        Dim sCodigo As String

        grGrat.Col = 0

        sCodigo = grGrat.Text

        If Trim$(sCodigo) = "" Then
            CRTBAR1.CR_ClicaBotao(CRToolBar80.crEnumTBBotoes.TB_DELETA)
        Else
            txeHGData.Text = grGrat.Text
            grGrat.Col = 1
            txHGCodMotivo.Text = grGrat.Text

            grGrat.Col = 3
            txHGCodGratif.Text = grGrat.Text

            grGrat.Col = 6
            txHGCodTab.Text = grGrat.Text

            CRTBAR1.CR_SetBarra("2112101")

            ' Locks the selector while a gratification row is selected. ColSel 7 highlights
            ' columns 0 to 7.
            CRMATR1.CR_iBloqueado = True

            grGrat.Col = 0
            grGrat.ColSel = 7
        End If

    End Sub

    ''' <summary>
    ''' Unlike the single click, this copies only the date and the reason before pressing alter, so
    ''' the gratification and table fields keep their earlier values.
    ''' </summary>
    Private Sub grGrat_DblClick() Handles grGrat.DblClick
        Dim sCodigo As String

        On Error GoTo ERR1
        Me.MousePointer = 11

        If CR77Lib.CR_f76ChecaUsrPriv(lsUsrPrivInd, CRSegMgr80.crEnumPrivilegios.CR_ALTERA, 0) Then

            grGrat.Col = 0

            sCodigo = grGrat.Text

            If Trim$(sCodigo) = "" Then
                CRTBAR1.CR_ClicaBotao(CRToolBar80.crEnumTBBotoes.TB_DELETA)
            Else
                txeHGData.Text = grGrat.Text
                grGrat.Col = 1
                txHGCodMotivo.Text = grGrat.Text

                CRTBAR1.CR_ClicaBotao(CRToolBar80.crEnumTBBotoes.TB_ALTERA)

                grGrat.Col = 0
                grGrat.ColSel = 7
            End If
        End If
Bye:
        Me.MousePointer = 0
        Exit Sub

ERR1:
        Dim Resp As Short
        ' Errors are shown as fatal, and the pointer is reset at Bye.
        Resp = CR77Lib.oErr.CR_ExibeErros(Err.Number, Err.Description, MsgBoxStyle.Critical, "Operação", crEnumTipoErro.ERR_FATAL)
        Resume Bye
    End Sub
End Class
