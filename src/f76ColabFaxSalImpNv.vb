' Lets the user choose the filters for a printed report and then starts printing from the toolbar.
' When the form loads it fills checked lists of situations, branches, lotações, job groups, jobs
' and person types from the database. Collaborators are added one at a time through the CRMATR1
' registration picker. The lotação structure and the rubric group and subgroups are chosen through
' the PL1 picklist, which cmdPlst_Click opens and PL1_Change answers; the chosen codes are kept in
' form fields such as vrCodGrupo and nroPrm. A group must be picked before either subgroup,
' because the subgroup query filters on vrCodGrupo and the subgroup buttons are enabled only once
' a group is chosen.
Partial Class f76ColabFaxSalImpNv
    Inherits VBLibrary.VB6Form


    ''' <summary>
    ''' Competence text as read from mskCompet when it loses focus; an empty string means no
    ''' competence was typed.
    ''' </summary>
    Dim lsDtCompet As String = ""
    ''' <summary>
    ''' Numeric form of the same competence; it is set to 0 when the box is blank.
    ''' </summary>
    Dim llCompetencia As Integer
    Dim sLotac As String = ""
    ''' <summary>
    ''' Sequence number of the lotação structure chosen in picklist 1; PL1_Change sets it back to 0
    ''' when that choice is cleared.
    ''' </summary>
    Dim nroPrm As Short
    ''' <summary>
    ''' Created here and created again in Form_Load before the preview dimensions are set on it.
    ''' </summary>
    Dim Report1 As New CRRelMgr80.CRGerenciadorRelatorios
    ''' <summary>
    ''' Form_Load gives this object the session's database connection and class.
    ''' </summary>
    Dim oFxRTG As New o76FaixasRTGNv
    Dim vIdxRTG() As Double
    ''' <summary>
    ''' Form_Load gives this object the session connection and database type through its own
    ''' property names.
    ''' </summary>
    Dim oTabRef As New o76TabSalRef
    ''' <summary>
    ''' Rubric group code chosen in picklist 2; 0 means no group is chosen. The subgroup picklists
    ''' filter their query by this value.
    ''' </summary>
    Dim vrCodGrupo As Short
    ''' <summary>
    ''' Code of the first rubric subgroup; it is reset to 0 whenever the group changes or is
    ''' cleared.
    ''' </summary>
    Dim vrCodSubgrupo1 As Short
    ''' <summary>
    ''' Code of the second rubric subgroup; it is reset in the same way as the first.
    ''' </summary>
    Dim vrCodSubgrupo2 As Short
    Dim vtSituacao() As String
    Dim vtFilial() As Short
    Dim vtLotacao() As String
    Dim vtGrpCargo() As String
    Dim vtCargo() As String
    Dim vtTpPess() As String
    Dim vtCodPessoa() As Integer

    ''' <summary>
    ''' Construction only builds the controls; the lists are filled later, in Form_Load.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()>
    Public Sub New()
        InitializeComponents()
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()>
    Protected Overrides Sub InitializeComponents()
        MyBase.ObjectIsInitializing = True
        InitializeComponent()
        opCompBusca = New VBLibrary.VB6ControlArray(Of VBLibrary.VB6OptionButton)(New VBLibrary.VB6OptionButton() {opCompBusca_001, opCompBusca_000})
        cmdPLst = New VBLibrary.VB6ControlArray(Of VBLibrary.VB6CommandButton)(New VBLibrary.VB6CommandButton() {cmdPLst_004, cmdPLst_003, cmdPLst_002, cmdPLst_001})
        cmdMarca = New VBLibrary.VB6ControlArray(Of VBLibrary.VB6CommandButton)(New VBLibrary.VB6CommandButton() {cmdMarca_001, cmdMarca_000, cmdMarca_002, cmdMarca_006, cmdMarca_003, cmdMarca_004, cmdMarca_005})
        cmdDesmarca = New VBLibrary.VB6ControlArray(Of VBLibrary.VB6CommandButton)(New VBLibrary.VB6CommandButton() {cmdDesmarca_001, cmdDesmarca_000, cmdDesmarca_002, cmdDesmarca_006, cmdDesmarca_003, cmdDesmarca_004, cmdDesmarca_005})
        opRes = New VBLibrary.VB6ControlArray(Of VBLibrary.VB6OptionButton)(New VBLibrary.VB6OptionButton() {opRes_000, opRes_001, opRes_002})
        opEstrLot = New VBLibrary.VB6ControlArray(Of VBLibrary.VB6OptionButton)(New VBLibrary.VB6OptionButton() {opEstrLot_000, opEstrLot_001})
        opOrdem = New VBLibrary.VB6ControlArray(Of VBLibrary.VB6OptionButton)(New VBLibrary.VB6OptionButton() {opOrdem_000, opOrdem_001})
        opTpRel = New VBLibrary.VB6ControlArray(Of VBLibrary.VB6OptionButton)(New VBLibrary.VB6OptionButton() {opTpRel_005, opTpRel_000, opTpRel_001, opTpRel_004, opTpRel_002})
        MyBase.ObjectIsInitializing = False
    End Sub

    ''' <summary>
    ''' Fills the list with the job groups of company P_EmpCargo, ordered by code. Single quotes in
    ''' the company value are doubled so they stay inside the SQL string literal.
    ''' </summary>
    Private Sub sCarregaGruposCargos(ByRef pLstGrupo As VBLibrary.VB6CheckedListBox)
        Dim iResp As Short

        On Error GoTo TrataErro

        Dim SQL As String = "SELECT * From CES_GRUPO_ATIVIDADE"
        SQL = SQL & " WHERE CodEmpresa = '" & Replace(CR77Lib.P_EmpCargo, "'", "''") & "'"
        SQL = SQL & " Order by CodGrupo ASC"

        Dim rsTemp As ADODB.Recordset = CR77LibLogin.HSIS.BDConexao.Execute(SQL)

        ' The list is cleared first, so a repeated call replaces the items instead of adding them
        ' twice.
        pLstGrupo.Clear()
        Do While Not rsTemp.EOF
            ' The code is padded with spaces and cut to exactly 8 characters so the names line up;
            ' for example "12" becomes "12      - Name". A code longer than 8 characters is
            ' truncated.
            pLstGrupo.AddItem(Strings.Left(Trim(rsTemp.Fields("CodGrupo").Value) & Space(8), 8) & " - " & rsTemp.Fields("Denominacao").Value)

            rsTemp.MoveNext()
        Loop
' This is the shared exit for success and failure: the recordset is closed if it was opened.
Sair:
        If Not rsTemp Is Nothing Then rsTemp.Close()
        rsTemp = Nothing
        Exit Sub
' If the error routine returns 5, execution resumes at the statement after the one that failed.
' Any other answer leaves through Sair.
TrataErro:
        iResp = CR77Lib.oErr.CR_TrataErros(Err.Number, ErrorToString(), 0, "Carrega Grupos")
        If iResp = 5 Then
            Resume Next
        End If
        Resume Sair
    End Sub

    ''' <summary>
    ''' Loads every situation with no company filter, formatted as "code-name".
    ''' </summary>
    Private Sub sCarregaSituacao(ByRef pLstSit As VBLibrary.VB6CheckedListBox)
        Dim SQL As String = ""
        Dim iResp As Short
        On Error GoTo TrataErro
        SQL = "SELECT cadCodDetAssunto, cadDenominacao"
        SQL = SQL & " FROM"
        SQL = SQL & " SITUACAO"
        SQL = SQL & " ORDER BY cadCodDetAssunto ASC"

        Dim rsTemp As ADODB.Recordset = CR77LibLogin.HSIS.BDConexao.Execute(SQL)

        pLstSit.Clear()
        Do While Not rsTemp.EOF
            pLstSit.AddItem(rsTemp.Fields("cadCodDetAssunto").Value & "-" & rsTemp.Fields("cadDenominacao").Value)
            rsTemp.MoveNext()
        Loop
Sair:
        If Not rsTemp Is Nothing Then rsTemp.Close()
        rsTemp = Nothing
        SQL = ""
        Exit Sub
TrataErro:
        iResp = CR77Lib.oErr.CR_TrataErros(Err.Number, ErrorToString(), 0, "Carrega Situações")
        If iResp = 5 Then
            Resume Next
        End If
        Resume Sair
    End Sub

    ''' <summary>
    ''' Loads only the jobs of company P_EmpCargo that have Habilitado = 0. Each code is padded to 8
    ''' characters, as in the group list.
    ''' </summary>
    Private Sub sCarregaCargos(ByRef pLstCargo As VBLibrary.VB6CheckedListBox)
        Dim iResp As Short

        On Error GoTo TrataErro

        Dim SQL As String = "SELECT CodCargo, Denominacao From CES_CARGO"
        SQL = SQL & " WHERE CodEmpresa = '" & Replace(CR77Lib.P_EmpCargo, "'", "''") & "' AND Habilitado=0"
        SQL = SQL & " Order by CodCargo ASC"

        Dim rsTemp As ADODB.Recordset = CR77LibLogin.HSIS.BDConexao.Execute(SQL)

        pLstCargo.Clear()
        ' The list is hidden while it is being filled and shown again at Sair, so it is visible
        ' again on the error path as well.
        pLstCargo.Visible = False

        Do While Not rsTemp.EOF
            pLstCargo.AddItem(Strings.Left(Trim(rsTemp.Fields("CodCargo").Value) & Space(8), 8) & " - " & rsTemp.Fields("Denominacao").Value)

            rsTemp.MoveNext()
        Loop
Sair:
        pLstCargo.Visible = True
        If Not rsTemp Is Nothing Then rsTemp.Close()
        rsTemp = Nothing
        Exit Sub
TrataErro:
        iResp = CR77Lib.oErr.CR_TrataErros(Err.Number, ErrorToString(), 0, "Carrega Cargos")
        If iResp = 5 Then
            Resume Next
        End If
        Resume Sair
    End Sub

    ''' <summary>
    ''' Filters by the session company (HSIS.CodEmpresa), not P_EmpCargo, and keeps branches whose
    ''' filHabilitado is 0 or NULL.
    ''' </summary>
    Private Sub sCarregaFiliais(ByRef pLstFilial As VBLibrary.VB6CheckedListBox)
        Dim SQL As String = ""
        Dim iResp As Short

        On Error GoTo TrataErro
        SQL = "SELECT filNroFilial, filNomeFilial FROM FILIAL"
        SQL = SQL & " WHERE filCodEmpresa = '" & Replace(CR77LibLogin.HSIS.CodEmpresa, "'", "''") & "'"
        SQL = SQL & " AND (filHabilitado = 0 OR filHabilitado Is Null) "
        SQL = SQL & " ORDER BY filNroFilial ASC"

        Dim rsTemp As ADODB.Recordset
        rsTemp = CR77LibLogin.HSIS.BDConexao.Execute(SQL)

        pLstFilial.Clear()
        pLstFilial.Visible = False
        Do While Not rsTemp.EOF
            ' The branch number is passed through CR_fAjustaDireita with width 4 before it is
            ' joined to the name with "-".
            pLstFilial.AddItem(CR77Lib.oLib.CR_fAjustaDireita(CStr(rsTemp.Fields("filNroFilial").Value), 4, "") & "-" & rsTemp.Fields("filNomeFilial").Value)
            rsTemp.MoveNext()
        Loop
Sair:
        pLstFilial.Visible = True
        If Not rsTemp Is Nothing Then rsTemp.Close()
        rsTemp = Nothing
        SQL = ""
        Exit Sub
TrataErro:
        iResp = CR77Lib.oErr.CR_TrataErros(Err.Number, ErrorToString(), 0, "Carrega Filiais")
        If iResp = 5 Then
            Resume Next
        End If
        Resume Sair
    End Sub

    ''' <summary>
    ''' Loads the enabled lotações of company P_EmpLotac. Codes are padded or cut to 10 characters
    ''' and joined to the name with "-" and no spaces.
    ''' </summary>
    Private Sub sCarregaLotacoes(ByRef pLstLotac As VBLibrary.VB6CheckedListBox)
        Dim SQL As String = ""
        Dim iResp As Short

        On Error GoTo TrataErro
        SQL = "SELECT lotCodLotacao, lotDenominacao FROM LOTACAO"
        SQL = SQL & " WHERE lotCodEmpresa = '" & Replace(CR77Lib.P_EmpLotac, "'", "''") & "'"
        SQL = SQL & " AND lotHabilitado=0"
        SQL = SQL & " ORDER BY lotCodLotacao ASC"

        Dim rsTemp As ADODB.Recordset
        rsTemp = CR77LibLogin.HSIS.BDConexao.Execute(SQL)

        pLstLotac.Clear()
        pLstLotac.Visible = False
        Do While Not rsTemp.EOF
            pLstLotac.AddItem(Strings.Left(Trim(rsTemp.Fields("lotCodlotacao").Value) & Space(10), 10) & "-" & rsTemp.Fields("lotDenominacao").Value)
            rsTemp.MoveNext()
        Loop
Sair:
        pLstLotac.Visible = True
        If Not rsTemp Is Nothing Then rsTemp.Close()
        rsTemp = Nothing
        SQL = ""
        Exit Sub
TrataErro:
        iResp = CR77Lib.oErr.CR_TrataErros(Err.Number, ErrorToString(), 0, "Carrega Lotações")
        If iResp = 5 Then
            Resume Next
        End If
        Resume Sair
    End Sub

    ''' <summary>
    ''' Loads only the person types whose tppPesFisCadastro is 1, formatted as "code-name".
    ''' </summary>
    Private Sub sCarregaTpPess(ByRef pLstTpPess As VBLibrary.VB6CheckedListBox)
        Dim SQL As String = ""
        Dim iResp As Short

        On Error GoTo TrataErro
        SQL = "SELECT * FROM TIPO_PESSOA"
        SQL = SQL & " WHERE tppPesFisCadastro=1"
        SQL = SQL & " ORDER BY tppCodTipoPessoa ASC"

        Dim rsTemp As ADODB.Recordset
        rsTemp = CR77LibLogin.HSIS.BDConexao.Execute(SQL)

        pLstTpPess.Clear()
        Do While Not rsTemp.EOF
            pLstTpPess.AddItem(rsTemp.Fields("tppCodTipoPessoa").Value & "-" & rsTemp.Fields("tppDenominacao").Value)
            rsTemp.MoveNext()
        Loop
Sair:
        If Not rsTemp Is Nothing Then rsTemp.Close()
        rsTemp = Nothing
        SQL = ""
        Exit Sub
TrataErro:
        iResp = CR77Lib.oErr.CR_TrataErros(Err.Number, ErrorToString(), 0, "Carrega Tipos de Pessoa")
        If iResp = 5 Then
            Resume Next
        End If
        Resume Sair
    End Sub

    ''' <summary>
    ''' Unchecking clears the hours box and disables its frame. Checking enables the frame and
    ''' proposes 220 as the starting value.
    ''' </summary>
    Private Sub chkAjuste_Click() Handles chkAjuste.Click
        If chkAjuste.Value = 0 Then
            txQHAjuste.Text = ""
            frAjuste.Enabled = False
        Else
            txQHAjuste.Text = 220
            frAjuste.Enabled = True
        End If
    End Sub

    ''' <summary>
    ''' Clears every selection in one list. The index maps 0 to groups, 1 to collaborators, 2 to
    ''' jobs, 3 to lotações, 4 to branches, 5 to situations and 6 to person types. The list is
    ''' hidden during the loop and the cursor returns to the first item.
    ''' </summary>
    Private Sub cmdDesmarca_Click(ByRef Index As Short)
        Dim i As Short

        Select Case Index
            Case 6 ' Tipos de Pessoa
                LstTpPes.Visible = False
                For i = 0 To LstTpPes.ListCount - 1
                    LstTpPes.Selected(i) = False
                Next i
                LstTpPes.Visible = True
                LstTpPes.ListIndex = 0
            Case 5 ' Situações
                LstSituacao.Visible = False
                For i = 0 To LstSituacao.ListCount - 1
                    LstSituacao.Selected(i) = False
                Next i
                LstSituacao.Visible = True
                LstSituacao.ListIndex = 0
            Case 4 'Filial
                LstFilial.Visible = False
                For i = 0 To LstFilial.ListCount - 1
                    LstFilial.Selected(i) = False
                Next i
                LstFilial.Visible = True
                LstFilial.ListIndex = 0
            Case 3 'Lotação
                LstLotacao.Visible = False
                For i = 0 To LstLotacao.ListCount - 1
                    LstLotacao.Selected(i) = False
                Next i
                LstLotacao.Visible = True
                LstLotacao.ListIndex = 0
            Case 2 'Lst Cargo
                LstCargo.Visible = False
                For i = 0 To LstCargo.ListCount - 1
                    LstCargo.Selected(i) = False
                Next i
                LstCargo.Visible = True
                LstCargo.ListIndex = 0
            Case 1 'colaboradores
                LstColab.Visible = False
                For i = 0 To LstColab.ListCount - 1
                    LstColab.Selected(i) = False
                Next i
                LstColab.Visible = True
                ' The collaborator list is cleared at load and fills only through the picker, so
                ' it can be empty; its ListIndex is set only when it has items.
                If LstColab.ListCount > 0 Then LstColab.ListIndex = 0
            Case 0 'Grupos de Cargos
                LstGrupos.Visible = False
                For i = 0 To LstGrupos.ListCount - 1
                    LstGrupos.Selected(i) = False
                Next i
                LstGrupos.Visible = True
                LstGrupos.ListIndex = 0
        End Select

    End Sub

    ''' <summary>
    ''' Marks every item in one list, using the same index mapping as cmdDesmarca_Click.
    ''' </summary>
    Private Sub cmdMarca_Click(ByRef Index As Short)
        Dim i As Short
        Select Case Index
            Case 6   'tipo pessoa
                LstTpPes.Visible = False
                For i = 0 To LstTpPes.ListCount - 1
                    LstTpPes.Selected(i) = True
                Next i
                LstTpPes.Visible = True
                LstTpPes.ListIndex = 0
            Case 5 ' situação
                LstSituacao.Visible = False
                For i = 0 To LstSituacao.ListCount - 1
                    LstSituacao.Selected(i) = True
                Next i
                LstSituacao.Visible = True
                LstSituacao.ListIndex = 0
            Case 4 'filial
                LstFilial.Visible = False
                For i = 0 To LstFilial.ListCount - 1
                    LstFilial.Selected(i) = True
                Next i
                LstFilial.Visible = True
                LstFilial.ListIndex = 0
            Case 3 ' lotação
                LstLotacao.Visible = False
                For i = 0 To LstLotacao.ListCount - 1
                    LstLotacao.Selected(i) = True
                Next i
                LstLotacao.Visible = True
                LstLotacao.ListIndex = 0
            Case 2 ' cargo
                LstCargo.Visible = False
                For i = 0 To LstCargo.ListCount - 1
                    LstCargo.Selected(i) = True
                Next i
                LstCargo.Visible = True
                LstCargo.ListIndex = 0
            Case 1 ' colaboradores
                LstColab.Visible = False
                For i = 0 To LstColab.ListCount - 1
                    LstColab.Selected(i) = True
                Next i
                LstColab.Visible = True
                If LstColab.ListCount > 0 Then LstColab.ListIndex = 0
            Case 0 'grupo de cargos
                LstGrupos.Visible = False
                For i = 0 To LstGrupos.ListCount - 1
                    LstGrupos.Selected(i) = True
                Next i
                LstGrupos.Visible = True
                LstGrupos.ListIndex = 0
        End Select
    End Sub

    ''' <summary>
    ''' Opens the PL1 picklist for the button index. The hourglass set here is restored by
    ''' PL1_Change or PL1_TrapError.
    ''' </summary>
    Private Sub cmdPlst_Click(ByRef Index As Short)
        Me.MousePointer = VBLibrary.VBRUN.MousePointerConstants.vbHourglass
        With PL1
            .DBClasse = CR77LibLogin.HSIS.BDClasse
            .DBConexao = CR77LibLogin.HSIS.BDConexao
            .Tipo = CRPLst80.crEnumTipoPickList.crLstSimplePickList
            .Indice = Index

            Select Case Index
                Case 1  'Est Lot
                    .Titulo = "Estrutura Lotação"
                    .Campo1 = "eslLotacaoNroSeql"
                    .Campo2 = "eslLotacaoDenominacao"
                    ' .Sql holds only the table name, optionally followed by a WHERE clause; the
                    ' ordering goes in SqlOrdCod or SqlOrdAlfa, for sorting by code or by name.
                    .Sql = "ESTRUTURA_LOTACAO"
                    .SqlOrdCod = "ORDER BY eslLotacaoNroSeql ASC"
                    .SqlOrdAlfa = "ORDER BY eslLotacaoDenominacao ASC"

                Case 2  'grupo Rubrica
                    .Titulo = "Grupos de Rubricas"
                    .Campo1 = "grpCodGrupo"
                    .Campo2 = "grpDenominacao"
                    .Sql = "GRUPO"
                    .SqlOrdCod = "ORDER BY grpCodGrupo ASC"
                    .SqlOrdAlfa = "ORDER BY grpDenominacao ASC"

                ' Buttons 3 and 4 use the same subgroup list; only the index passed back in
                ' PL1_Change decides which subgroup field is filled.
                Case 3, 4 'subgrupo rubrica
                    .Titulo = "Subgrupos de Rubricas"
                    .Campo1 = "gsgCodSubGrupo"
                    .Campo2 = "gsgDenomGrupamento"
                    ' vrCodGrupo is numeric and is concatenated without quotes. If no group is
                    ' chosen the filter becomes gsgCodGrupo = 0.
                    .Sql = "GRUPAMENTO WHERE gsgCodGrupo = " & vrCodGrupo
                    .SqlOrdCod = "ORDER BY gsgCodSubGrupo ASC"
                    .SqlOrdAlfa = "ORDER BY gsgDenomGrupamento ASC"

            End Select
            .Ativa()
        End With
    End Sub

    ''' <summary>
    ''' Passes errors raised by the registration picker on to the shared error display.
    ''' </summary>
    Private Sub CRMATR1_Erro(ByVal CodErro As Integer, ByVal Descricao As String, ByVal Onde As String, ByVal Tipo As Short) Handles CRMATR1.Erro
        CR77Lib.oErr.CR_ExibeErros(CodErro, Descricao, 16, "Seleção de Matrícula", Tipo)
    End Sub

    ''' <summary>
    ''' On a confirmed pick, adds one collaborator line. The person code is formatted to width 10
    ''' and placed after 200 spaces, so it sits at the end of the item text, beyond the visible
    ''' part.
    ''' </summary>
    Private Sub CRMATR1_Resposta(ByVal Status As Boolean) Handles CRMATR1.Resposta
        ' DoEvents lets pending UI messages run before the list is changed.
        VBLibrary.VB6Methods.DoEvents6()

        If Status = True Then
            With CRMATR1
                LstColab.AddItem(CStr(.CR_oMatricula) & "  -  " & .CR_oNomePessoa & "  (Filial: " & CStr(.CR_oNroFilial) & ")" & Space(200) & CR77Lib.oLib.CR_fAjustaDireita(CStr(.CR_oCodPessoa), 10, ""))
            End With
        End If
    End Sub

    ''' <summary>
    ''' The SAI key closes the form and IMPRIME calls sImprime. Any error from either one is shown
    ''' instead of being passed up.
    ''' </summary>
    Private Sub CRTBAR1_Clicado(ByVal Button As Object) Handles CRTBAR1.Clicado

        On Error GoTo TrataErro

        Select Case Button.Key
            Case "SAI"
                VBLibrary.VB6Methods.Unload6(Me)

                ' ------- IMPRIME -------
            Case "IMPRIME"
                sImprime()

        End Select
        Exit Sub

TrataErro:
        CR77Lib.oErr.CR_ExibeErros(Err.Number, Err.Description, 16, "Operação", 0)

    End Sub

    ''' <summary>
    ''' Load order: give the helper objects their connections, fill the six checked lists, set up
    ''' the registration picker, prepare the report manager, and finally increase the active-process
    ''' counter.
    ''' </summary>
    Private Sub Form_Load() Handles MyBase.Load

        Call CR77Lib.setaHelpContextID(Me)

        Me.Icon = CR77LibView.FMDI.Icon
        Me.Top = 100
        Me.Left = 100
        CRTBAR1.CR_MostraTitulo(CR77LibLogin.HSIS.MostraTituloTBar)
        CRTBAR1.CR_SetBarra("0000001")

        With oFxRTG
            .BDConexao = CR77LibLogin.HSIS.BDConexao
            .BDClasse = CR77LibLogin.HSIS.BDClasse
        End With

        With oTabRef
            .BD = CR77LibLogin.HSIS.BDConexao
            .TipoBanco = CR77LibLogin.HSIS.BDClasse
        End With

        sCarregaSituacao(LstSituacao)

        sCarregaFiliais(LstFilial)

        sCarregaLotacoes(LstLotacao)

        sCarregaGruposCargos(LstGrupos)

        sCarregaCargos(LstCargo)

        sCarregaTpPess(LstTpPes)

        LstColab.Clear()

        ' The picker is set to allow every registration type, person kind and last situation, and
        ' to allow selection.
        With CRLibMatric.MATRIC
            .Cadastro = CRSelMat80.crEnumTipoCadastro.crCadastroTodos
            .Pessoa = CRSelMat80.crEnumTipoPessoa.CRRESSELPESTodos
            .Situacao = CRSelMat80.crEnumUltimaSituacao.crTodas
            .PermiteSelecao = True
            .TituloQuadro = "Emissão Individual"
            CRLibMatric.CR_fStartMATRIC(CRMATR1)
        End With

        '--- configurações dos relatórios ---
        Report1 = New CRRelMgr80.CRGerenciadorRelatorios


        '--- Seta Dimensões standards dos relatórios Preview ---
        '--- s77SetRPreviewDim(pRelMgr, pTitulo) ---
        CR77LibRelats.CR_s77SetRPreviewDim(Report1, Me.Caption)

        ' Increases a shared counter of open generation screens; Form_Unload decreases it again,
        ' so the two must stay paired.
        CR77Lib.I_ProcGeracaoAtivo = CR77Lib.I_ProcGeracaoAtivo + 1
    End Sub

    ''' <summary>
    ''' On Error Resume Next lets the unload finish even if the decrement fails.
    ''' </summary>
    Private Sub Form_Unload(ByRef Cancel As Short) Handles MyBase.Unload
        On Error Resume Next
        CR77Lib.I_ProcGeracaoAtivo = CR77Lib.I_ProcGeracaoAtivo - 1
    End Sub


    ''' <summary>
    ''' The mask is applied only when the box gets focus, so the box shows no mask until the user
    ''' enters it.
    ''' </summary>
    Private Sub mskCompet_GotFocus() Handles mskCompet.GotFocus
        mskCompet.Mask = "####\/##"
    End Sub

    ''' <summary>
    ''' Keeps the typed competence both as a number and as text. A blank box resets both, to 0 and
    ''' "".
    ''' </summary>
    Private Sub mskCompet_LostFocus() Handles mskCompet.LostFocus
        If CRLib80.CRBiblioteca.GetTextBoxValue(mskCompet) <> "" Then
            llCompetencia = CRLib80.CRBiblioteca.GetTextBoxValue(mskCompet)
            lsDtCompet = CRLib80.CRBiblioteca.GetTextBoxValue(mskCompet)
        Else
            llCompetencia = 0
            lsDtCompet = ""
        End If
    End Sub

    ''' <summary>
    ''' Only report type 5 enables the salary-table break and the ordering options, and it selects
    ''' ordering 0 by default. Every other type unchecks and disables them.
    ''' </summary>
    Private Sub opTpRel_Click(ByRef Index As Short)
        If Index = 5 Then
            chkQbrTabSal.Enabled = True
            frOrdem.Enabled = True
            opOrdem(0).Enabled = True
            opOrdem(1).Enabled = True
            opOrdem(0).Value = True
        Else
            chkQbrTabSal.Value = 0
            chkQbrTabSal.Enabled = False
            opOrdem(0).Value = False
            opOrdem(1).Value = False
            opOrdem(0).Enabled = False
            opOrdem(1).Enabled = False
            frOrdem.Enabled = False
        End If
    End Sub

    ''' <summary>
    ''' When Status is False the selection was cleared and the matching fields are reset. When it is
    ''' True, Retorno1 gives the code and Retorno2 the name.
    ''' </summary>
    Private Sub PL1_Change(ByVal Indice As Short, ByVal Status As Boolean) Handles PL1.Change
        If Status = False Then
            Select Case Indice
                Case 1  'Est Lot
                    nroPrm = 0
                    txSubDvLot.Text = ""
                    ' With no lotação structure chosen, option 0 is forced and option 1 is
                    ' disabled, because option 1 needs nroPrm.
                    opEstrLot(0).Value = True
                    opEstrLot(1).Enabled = False
                Case 2 'Grupo de Rubrica
                    ' Clearing the group also clears both subgroups and disables their buttons,
                    ' because subgroups belong to a group.
                    vrCodGrupo = 0
                    txDenomGrupo.Text = ""
                    vrCodSubgrupo1 = 0
                    txDenomSubgrupo1.Text = ""
                    vrCodSubgrupo2 = 0
                    txDenomSubgrupo2.Text = ""
                    cmdPLst(3).Enabled = False
                    cmdPLst(4).Enabled = False
                Case 3 'Subgrupo de Rubrica 1
                    vrCodSubgrupo1 = 0
                    txDenomSubgrupo1.Text = ""
                Case 4 'Subgrupo de Rubrica 2
                    vrCodSubgrupo2 = 0
                    txDenomSubgrupo2.Text = ""
            End Select
        Else
            Select Case Indice
                Case 1  'Est Lot
                    nroPrm = PL1.Retorno1
                    txSubDvLot.Text = PL1.Retorno2
                    opEstrLot(1).Enabled = True
                Case 2 'Grupo Rubrica
                    vrCodGrupo = PL1.Retorno1
                    txDenomGrupo.Text = PL1.Retorno2
                    ' A newly chosen group resets both subgroups, so a subgroup from the previous
                    ' group cannot stay selected.
                    vrCodSubgrupo1 = 0
                    txDenomSubgrupo1.Text = ""
                    vrCodSubgrupo2 = 0
                    txDenomSubgrupo2.Text = ""
                    cmdPLst(3).Enabled = True
                    cmdPLst(4).Enabled = True
                Case 3 'Subgrupo de Rubrica 1
                    vrCodSubgrupo1 = PL1.Retorno1
                    txDenomSubgrupo1.Text = PL1.Retorno2
                Case 4 'Subgrupo de Rubrica 2
                    vrCodSubgrupo2 = PL1.Retorno1
                    txDenomSubgrupo2.Text = PL1.Retorno2
            End Select
        End If
        ' Restores the pointer that cmdPlst_Click set to the hourglass.
        Me.MousePointer = VBLibrary.VBRUN.MousePointerConstants.vbDefault
    End Sub

    ''' <summary>
    ''' Shows the picklist error and restores the pointer; otherwise the hourglass would stay on
    ''' after a failed picklist.
    ''' </summary>
    Private Sub PL1_TrapError(ByVal Tipo As Short, ByVal CodErro As Integer, ByVal Descricao As String, ByVal OndeOcorreu As String) Handles PL1.TrapError
        CR77Lib.oErr.CR_TrataErros(CodErro, Descricao, 16, "Picklist")
        Me.MousePointer = VBLibrary.VBRUN.MousePointerConstants.vbDefault
    End Sub

End Class
