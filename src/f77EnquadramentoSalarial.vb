' Assigns salary levels to employees by matching each employee's salary against the salary table
' of a chosen group of activities, then writes the level and class back to PESSOA_FIS_FUNC.
' Form_Load reads the system parameter and module option and fills the group combo and the filter
' lists. Picking a group loads that group's cargos through oNiveis into vCargosGrupo, rebuilds the
' cargo list from them, and queries the candidate employees into grGrade. Each filter-list click
' rebuilds its selection array and re-runs the employee query. The user ticks grid rows, and
' cmdEnquadrarTabela gathers them into vColabs and calls fEnquadraSalario for each one; employees
' that get no level go to a summary report. The methods share the Sql, EmpSel and bRestr fields
' and the selection arrays, whose element 0 is never filled.
Imports VBLibrary
Imports VB = Microsoft.VisualBasic

Partial Class f77EnquadramentoSalarial
  Inherits VB6Form

  ''' <summary>
  ''' Recordset shared by the sLista* loaders; each one closes it and sets it to Nothing at its Fim
  ''' label. sCarregaColaboradores and fEnquadraSalario declare a local of the same name that hides
  ''' this field.
  ''' </summary>
  Dim dsetaux As ADODB.Recordset

  Dim CodPessoa As Integer
  Dim P_CodAgrupMatr As String = ""
  Dim P_TipoPessoa As String = ""
  Dim P_PesFisJur, P_PesFisCadastro As Short
  '
  Dim sLotac As String = ""
  ''' <summary>
  ''' Company code spliced into the IN clauses of the list loaders. Each sLista* overwrites it, so
  ''' it holds whatever the last loader set.
  ''' </summary>
  Dim EmpSel As String = ""
  ''' <summary>
  ''' Flag used while building OR groups in the SQL: False makes the next matching item open " AND
  ''' (" and True makes it add " OR ". It is set back to False after the closing parenthesis.
  ''' </summary>
  Dim bRestr As Boolean
  '
  Dim oNiveis As o76TabSalNiveis
  ''' <summary>
  ''' Group code taken from the combo text before the first "-". It is empty while the placeholder
  ''' is selected, and it feeds the level lookup, the employee filter and the UPDATE.
  ''' </summary>
  Dim sCodGrupo As String = ""
  '
  '
  'Arrays
  Dim vTpPess() As Object
  ''' <summary>
  ''' The selection arrays are rebuilt by the fSel* functions with entries from index 1 upward.
  ''' UBound = 0 therefore means no specific item is selected, and the matching IN filter is left
  ''' out.
  ''' </summary>
  Dim vFilial() As Short
  Dim vCargo() As String
  Dim vCargosGrupo() As String
  Dim vLotacao() As String
  Dim vGPS() As String

  ''' <summary>
  ''' First index 0..3 holds person code, cargo, salary and the "matrícula - name" text. The second
  ''' index is the employee, because ReDim Preserve can only resize the last dimension. Employee 0
  ''' is never filled.
  ''' </summary>
  Dim vColabs(,) As String = New String(3, 0) {}

  ' Integers
  Dim iSelEmpresa As Short
  '
  Dim Sql As String = ""
  ''' <summary>
  ''' 0 means fixed step and 1 means variable step. The value is read from the module option in
  ''' Form_Load and passed to fEnquadraSalario.
  ''' </summary>
  Dim mTipoStep As Short = 0
  ''' <summary>
  ''' When this is 1 the UPDATE in cmdEnquadrarTabela also stores the group code in
  ''' pffCodTabSalarial. Form_Load sets it to 0 when VincMultplGrupoCargo is False.
  ''' </summary>
  Dim mMultiplosVinculos As Short = 0

  ''' <summary>
  ''' Summary report manager. A new one is created for each enquadramento run and disposed in that
  ''' run's Finally block.
  ''' </summary>
  Dim oResumo As CRResMgr80.CRGerenciadorResumos

  Private Sub cbGrupos_Click() Handles cbGrupos.Click

    ' Cleared first so that choosing the placeholder leaves no group code behind.
    sCodGrupo = ""
    ' Index 0 is the "<Selecione um Grupo de Atividades>" placeholder, which Form_Load adds before
    ' the groups are loaded.
    If cbGrupos.ListIndex > 0 Then

      SSTab1.Enabled = True

      ' When parameter 4 is 1 a union is required before employees can be listed. The grid is
      ' reduced to its header, message 346 is shown and focus moves to the picklist button.
      If P_tbsParGbl4 = 1 And Trim(txCodSind.Text) = "" Then
        SSTab1.Enabled = False
        grGrade.Rows = 1
        Call oErr.CR_ExibeErros(346, "", VB.vbCritical, "Crítica", 1)
        cmdPList.SetFocus()
        Exit Sub
      End If

      ' The group code is the text before the first "-" of the item, so "12 - Operacional" gives
      ' "12".
      sCodGrupo = Trim(VB.Left(cbGrupos.Text, InStr(cbGrupos.Text, "-") - 1))
      ' The order matters: vCargosGrupo must be filled before sListaCargo restricts the cargo
      ' list, and sCarregaColaboradores reads lstCargo to filter employees.
      Call sCarregaCargosGrupo()
      Call sListaCargo()
      Call sCarregaColaboradores()
    Else
      ' With the placeholder selected, the tabs are moved to tab 1 and disabled so no filters can
      ' be used.
      SSTab1.Tab = 1
      SSTab1.Enabled = False
    End If

  End Sub

  ''' <summary>
  ''' Opens the PL1 picklist of enabled unions (sinHabilitado Null or 0), sortable by code or by
  ''' name. The chosen row comes back through PL1_Change, which also restores the mouse pointer that
  ''' is set to hourglass here.
  ''' </summary>
  Private Sub cmdPlist_Click() Handles cmdPList.Click
    '--------------------------------------------
    'PL1 de Sindicato
    '--------------------------------------------
    Me.MousePointer = VBRUN.MousePointerConstants.vbHourglass

    PL1.DBClasse = HSIS.BDClasse
    PL1.DBConexao = HSIS.BDConexao

    PL1.Tipo = CRPLst80.crEnumTipoPickList.crPickList

    PL1.Titulo = "Sindicatos"

    PL1.Campo1 = "sinCodSindicato"
    PL1.Campo2 = "sinNomeSindicato"

    PL1.Sql = "SINDICATO WHERE (sinHabilitado Is Null or sinHabilitado = 0)"
    PL1.SqlOrdCod = "ORDER BY sinCodSindicato ASC"
    PL1.SqlOrdAlfa = "ORDER BY sinNomeSindicato ASC"

    PL1.Ativa()
    '--------------------------------------------
    'PL1 de Sindicato
    '--------------------------------------------
  End Sub


  ''' <summary>
  ''' Only the "SAI" key is handled, and it unloads the form. Any error is shown through oErr and
  ''' the sub leaves through Fim.
  ''' </summary>
  Private Sub CRTBAR1_Clicado(ByVal Button As Object) Handles CRTBAR1.Clicado
    '--------------------------------------------
    'Tratamento dos Botões da Barra Padrão
    '--------------------------------------------
    On Error GoTo TrataErro

    Select Case Button.Key

      Case "SAI"

        VB6Methods.Unload6(Me)

    End Select

Fim:
    Exit Sub

TrataErro:
    Dim lErro As Integer = oErr.CR_ExibeErros(Err.Number, Err.Description, VB.vbCritical, "Operação", 0)
    Resume Fim

  End Sub

  Private Sub Form_Load() Handles MyBase.Load
    Dim sValor As String

    'Help ON LINE
    setaHelpContextID(Me)

    ' From here on any failing step is skipped and loading continues with the next line.
    On Error Resume Next

    sValor = ""

    'Pega tamanho da janela principal.
    Me.Icon = CType(FMDI, VB6Form).Icon
    Me.Top = 45
    Me.Left = 45
    Me.Height = 7725
    Me.Width = 9540

    CRTBAR1.CR_SetBarra("0000002")

    '--------------------------------------------
    'Instancia o Objeto
    '--------------------------------------------
    oNiveis = New o76TabSalNiveis

    With oNiveis

      .BD = HSIS.BDConexao
      .TipoBanco = HSIS.BDClasse
      '-----------------------------------------------------------------------------
    End With

    lblSindicato.Caption = ""

    ' Tab 0 is hidden, so only the remaining tabs are reachable.
    SSTab1.TabVisible(0) = False

    ' Reads global parameter 4 into I_sArgRet. P_tbsParGbl4 is changed only when a non-empty value
    ' comes back, and a value of 1 enables the union frame and makes cbGrupos_Click require a
    ' union.
    Call oFAD.CR_fGetParametrosSistema(CRLibFAD80.crEnumFAD_TipoGEF.crTGEF_Vazio, "", 0, 4, I_sArgRet)

    If I_sArgRet <> "" Then P_tbsParGbl4 = Val(I_sArgRet)

    If P_tbsParGbl4 = 1 Then
      pnlParam4.Caption = "Tabela Salarial Vinculada a Sindicato"
      frSindicato.Enabled = True
    Else
      pnlParam4.Caption = "Tabela Salarial Independente"
      frSindicato.Enabled = False
    End If

    mTipoStep = 0
    lblTipoStep.Text = "Tipo de Step: Fixo"

    ' Only the exact value "1" (after trimming) selects variable step; any other value leaves
    ' mTipoStep at 0 (fixed).
    Call oFAD.CR_fGetOpcaoModulo(3, 10, sValor) 'Step Variável

    If sValor.Trim = "1" Then
      lblTipoStep.Text = "Tipo de Step: Variável"
      mTipoStep = 1
    End If

    ' Defaults to 1 and drops to 0 only when the VincMultplGrupoCargo option is False.
    mMultiplosVinculos = 1

    cbGrupos.Enabled = True
    SSTab1.Enabled = False

    If C_CES.C_Opcoes.VincMultplGrupoCargo = False Then
      mMultiplosVinculos = 0
    End If

    '-----------------------------------------------
    'Inicializa Arrays
    '-----------------------------------------------
    ReDim vTpPess(0)
    ' Each selection array starts with only the unused element 0, which means no filter until the
    ' user selects items.
    ReDim vFilial(0)
    ReDim vCargo(0)
    ReDim vCargosGrupo(0)
    ReDim vLotacao(0)
    ReDim vGPS(0)

    '-----------------------------------------------
    'Carrega grupos
    '-----------------------------------------------

    cbGrupos.AddItem("<Selecione um Grupo de Atividades>", -1)

    ' The placeholder is added first so that it is index 0. sCarregaGrupos sets ListIndex to 0 on
    ' its way out.
    Call sCarregaGrupos()
    '
    lstEmpresa.Clear()
    Call CR_sCarregaEmpresasLstBox(lstEmpresa, HSIS.UsrNome, HSIS.UsrNivel, HSIS.CodEmpresa)
    '
    Call sListaFilial()
    Call sListaLotacao()
    Call sListaGPS()
    Call sListaTpPess()

    With grGrade

      .ScrollBars = VBLibrary.MSFlexGridLib.ScrollBarsSettings.flexScrollVertical
      .AllowBigSelection = False
      .Cols = 8
      ' Thirty empty rows are shown before any employee is loaded. sCarregaColaboradores later
      ' resizes the grid.
      .Rows = 30

      'alinhamento das colunas do grid
      .FixedAlignment(0) = MSFlexGridLib.AlignmentSettings.flexAlignCenterCenter
      .FixedAlignment(1) = MSFlexGridLib.AlignmentSettings.flexAlignCenterCenter
      .FixedAlignment(2) = MSFlexGridLib.AlignmentSettings.flexAlignCenterCenter
      .FixedAlignment(3) = MSFlexGridLib.AlignmentSettings.flexAlignCenterCenter
      .FixedAlignment(4) = MSFlexGridLib.AlignmentSettings.flexAlignCenterCenter
      .FixedAlignment(5) = MSFlexGridLib.AlignmentSettings.flexAlignCenterCenter
      .FixedAlignment(6) = MSFlexGridLib.AlignmentSettings.flexAlignCenterCenter
      .FixedAlignment(7) = MSFlexGridLib.AlignmentSettings.flexAlignCenterCenter

      'detalhe do grid
      .ColWidth(0) = 600
      .ColWidth(1) = 1000
      .ColWidth(2) = 1000
      .ColWidth(3) = 1095
      .ColWidth(4) = 4680
      ' Columns 5, 6 and 7 are width 0 but hold person code, cargo and salary, which fSelColabs
      ' reads back for the enquadramento.
      .ColWidth(5) = 0
      .ColWidth(6) = 0
      .ColWidth(7) = 0

      .Row = 0
      .Col = 0
      .Text = "X"
      .Col = 1
      .Text = "Empresa"
      .Col = 2
      .Text = "Filial"
      .Col = 3
      .Text = "Tipo Pessoa"
      .Col = 4
      .Text = "Colaborador"
      .Col = 5
      .Text = ""

    End With

  End Sub

  ''' <summary>
  ''' Fills cbGrupos from the o76Grupos set for company P_EmpCargo, adding "code - denominação"
  ''' items while Retorno is 0. DoEvents runs after each row.
  ''' </summary>
  Private Sub sCarregaGrupos()

    On Error GoTo TrataErro

    '-------------------------------------------------------------
    Dim obGrupos As o76Grupos
    '---------------------------------------------------------------------------------
    obGrupos = New o76Grupos
    With obGrupos
      ' Propriedades _______________________________________________________________________
      .BD = CR77LibLogin.HSIS.BDConexao
      .TipoBanco = CR77LibLogin.HSIS.BDClasse
      .CodEmpresa = CR77Lib.P_EmpCargo
      .TotalSet = True
      ' Monta Coleção _____________________________________________________________________
      .MontaSet()
      '
      While .Retorno = 0
        cbGrupos.AddItem(.CodGrupo & " - " & .Denominacao, -1)
        .LeProximo()
        VB6Methods.DoEvents6()
      End While
    End With

Fim:
    ' Runs on success and after an error, so the combo always ends on the placeholder.
    cbGrupos.ListIndex = 0
    Exit Sub

TrataErro:
    Call oErr.CR_ExibeErros(Err.Number, Err.Description, VB.vbCritical, "Carrega Grupos", 0)
    Resume Fim

  End Sub

  ''' <summary>
  ''' Rebuilds vCargosGrupo with the cargo codes that appear in the group's salary ranges, for the
  ''' current union setting. Entries start at index 1, so a group with no levels leaves only element
  ''' 0 and sListaCargo then lists all enabled cargos.
  ''' </summary>
  Private Sub sCarregaCargosGrupo()
    Dim Contador As Short = 0
    Dim bMaiorNivel As Short
    Dim sCodCargo As String = ""

    On Error GoTo TrataErro

    ReDim vCargosGrupo(0)

    Me.MousePointer = VBRUN.MousePointerConstants.vbHourglass

    '-------------------------------------------------------------------------
    'Verifica maior nível do grupo
    '-------------------------------------------------------------------------
    With oNiveis
      .CodEmpresa = P_EmpCargo
      .CodGrupo = sCodGrupo
      .TabVincSind = P_tbsParGbl4
      .CodSindicato = txCodSind.Text
      ' A result of 0 means the group has no levels; the array stays with only element 0 and the
      ' method leaves through Fim.
      bMaiorNivel = .GetNroMaiorNivel

      If bMaiorNivel = 0 Then
        GoTo Fim
      End If

      sCodCargo = ""

      ' Monta Coleção _____________________________________________________________________
      .BuscaFaixasSalariais()

      ' Keeps the array at its single element 0 before the first cargo is appended.
      ReDim Preserve vCargosGrupo(Contador)

      While oNiveis.Retorno = 0

        '--------------------------------------------------------------------
        'Verifica se é o primeira vez que o cargo aparece
        '--------------------------------------------------------------------
        If sCodCargo <> oNiveis.CodCargo Then
          Contador = Contador + 1
          ReDim Preserve vCargosGrupo(Contador)
          vCargosGrupo(Contador) = oNiveis.CodCargo
          sCodCargo = oNiveis.CodCargo

          '--------------------------------------------------------------------
          'Le próximo enquanto não apresentar novo cargo
          '--------------------------------------------------------------------
          While sCodCargo = oNiveis.CodCargo
            If oNiveis.Retorno <> 0 Then
              Exit While
            Else
              oNiveis.LeProximaFaixa()
              VB6Methods.DoEvents6()
            End If
          End While

        Else
          oNiveis.LeProximaFaixa()
          VB6Methods.DoEvents6()
        End If

      End While

    End With

Fim:
    Me.MousePointer = VBRUN.MousePointerConstants.vbDefault
    Exit Sub

TrataErro:
    ' Contador is reused only to receive the message result before leaving through Fim.
    Contador = oErr.CR_ExibeErros(Err.Number, Err.Description, VB.vbCritical, "Monta Faixas Salariais", 0)
    Resume Fim
    Resume

  End Sub

  ''' <summary>
  ''' Releases the oNiveis object created in Form_Load. Errors during unload are ignored.
  ''' </summary>
  Private Sub Form_Unload(ByRef Cancel As Short) Handles MyBase.Unload
    'Fecha Conexão com Banco de Dados
    On Error Resume Next

    '-----------------------------------------------------------------------------
    'Destrói o Objeto
    '-----------------------------------------------------------------------------
    oNiveis = Nothing

  End Sub

  Private Sub PL1_Change(ByVal Indice As Short, ByVal Status As Boolean) Handles PL1.Change

    ' On a confirmed pick the code and name are stored, and cbGrupos_Click runs again so cargos
    ' and employees are reloaded for the new union. A cancel clears both fields without reloading.
    If Status = True Then
      txCodSind.Text = PL1.Retorno1
      lblSindicato.Caption = PL1.Retorno2
      Call cbGrupos_Click()
    Else
      txCodSind.Text = ""
      lblSindicato.Caption = ""
    End If

    Me.MousePointer = VBRUN.MousePointerConstants.vbDefault

  End Sub

  ''' <summary>
  ''' Picklist errors are shown through oErr with the picklist's Tipo, and the hourglass set by
  ''' cmdPlist_Click is cleared.
  ''' </summary>
  Private Sub PL1_TrapError(ByVal Tipo As Short, ByVal CodErro As Integer, ByVal Descricao As String, ByVal OndeOcorreu As String) Handles PL1.TrapError

    Dim lErro As Integer = oErr.CR_ExibeErros(CodErro, Descricao, VB.vbCritical, "Picklist", Tipo)

    Me.MousePointer = VBRUN.MousePointerConstants.vbDefault

  End Sub

  ''' <summary>
  ''' Index selects the target: 0 empresa, 1 filial, 2 lotação, 3 cargo, 4 GPS, 5 tipo pessoa, 6
  ''' grid. Each list case except empresa then calls its fSel* function, which rebuilds the
  ''' selection array and reloads the grid.
  ''' </summary>
  Private Sub cmdSelTodos_Click(ByRef Index As Short)

    Dim i As Short

    Select Case Index

      Case 0
        '-----------------------------
        'Empresa
        '-----------------------------
        For i = 0 To (lstEmpresa.ListCount - 1)
          lstEmpresa.Selected(i) = True
        Next i

      Case 1
        '-----------------------------
        'Filial
        '-----------------------------
        For i = 0 To (lstFilial.ListCount - 1)
          lstFilial.Selected(i) = True
        Next i
        Call fSelFilial()

      Case 2
        '-----------------------------
        'Lotação
        '-----------------------------
        For i = 0 To (lstLotac.ListCount - 1)
          lstLotac.Selected(i) = True
        Next i
        Call fSelLotacao()

      Case 3
        '------------------------
        'Cargo
        '------------------------
        For i = 0 To (lstCargo.ListCount - 1)
          lstCargo.Selected(i) = True
        Next i
        Call fSelCargo()

      Case 4
        '------------------------
        'GPS
        '------------------------
        For i = 0 To (lstGPS.ListCount - 1)
          lstGPS.Selected(i) = True
        Next i
        Call fSelGPS()

      Case 5
        '------------------------
        'Tipo Pessoa
        '------------------------
        For i = 0 To (lstTpPess.ListCount - 1)
          lstTpPess.Selected(i) = True
        Next i
        Call fSelTpPess()

      Case 6
        '------------------------
        'Colabs
        '------------------------
        With grGrade

          ' Only rows with a company code in column 1 are data rows. Column 0 of those rows gets
          ' the picOk picture, which marks them as ticked for fSelColabs.
          For i = 1 To (.Rows - 1)
            .Row = i
            .Col = 1

            If Trim(.Text) <> "" Then
              .Col = 0
              .CellPicture = picOk.Picture
            End If
          Next i

        End With

    End Select

  End Sub

  ''' <summary>
  ''' Mirror of cmdSelTodos_Click: the same Index values clear the selection and then rebuild the
  ''' arrays and grid.
  ''' </summary>
  Private Sub cmdDesmTodos_Click(ByRef Index As Short)

    Dim i As Short

    Select Case Index

      Case 0
        '-----------------------------
        'Empresa
        '-----------------------------
        For i = 0 To (lstEmpresa.ListCount - 1)
          lstEmpresa.Selected(i) = False
        Next i

      Case 1
        '-----------------------------
        'Filial
        '-----------------------------
        For i = 0 To (lstFilial.ListCount - 1)
          lstFilial.Selected(i) = False
        Next i
        Call fSelFilial()

      Case 2
        '-----------------------------
        'Lotação
        '-----------------------------
        For i = 0 To (lstLotac.ListCount - 1)
          lstLotac.Selected(i) = False
        Next i
        Call fSelLotacao()

      Case 3
        '-------------------------------
        'Cargo
        '-------------------------------
        For i = 0 To (lstCargo.ListCount - 1)
          lstCargo.Selected(i) = False
        Next i
        Call fSelCargo()

      Case 4
        '-------------------------------
        'GPS
        '-------------------------------
        For i = 0 To (lstGPS.ListCount - 1)
          lstGPS.Selected(i) = False
        Next i
        Call fSelGPS()

      Case 5
        '-------------------------------
        'Tipo Pessoa
        '-------------------------------
        For i = 0 To (lstTpPess.ListCount - 1)
          lstTpPess.Selected(i) = False
        Next i
        Call fSelTpPess()

      Case 6
        '------------------------
        'Colaboradores
        '------------------------
        With grGrade

          For i = 1 To (.Rows - 1)
            .Row = i
            .Col = 1

            If Trim(.Text) <> "" Then
              .Col = 0
              ' LoadPicture6 with no arguments gives an empty picture, so fSelColabs no longer
              ' sees the row as ticked.
              .CellPicture = VB6Methods.LoadPicture6(Nothing, Nothing, Nothing, Nothing, Nothing)
            End If
          Next i

        End With

    End Select

  End Sub

  ''' <summary>
  ''' Fills lstTpPess with every TIPO_PESSOA row as "code - denominação" in code order. fSelTpPess
  ''' later takes the text before the first "-" as the code.
  ''' </summary>
  Private Sub sListaTpPess()

    '------------------------------------
    'Monta a primeira lista do ListBox
    '------------------------------------
    Dim lErro As Integer

    On Error GoTo TrataErro

    '-----------------------------------------------------------
    'Montagem do SQL dinamico para seleção do banco de dados
    '-----------------------------------------------------------

    lstTpPess.Clear()

    Sql = "Select * from TIPO_PESSOA"
    Sql = Sql & " Order by tppCodTipoPessoa ASC"

    dsetaux = HSIS.BDConexao.Execute(Sql, , 0)

    '-----------------------------------------------------
    'Carrega os Tipos de Pessoa
    '-----------------------------------------------------
    While Not dsetaux.EOF

      Me.lstTpPess.AddItem(CStr(dsetaux.Fields("tppCodTipoPessoa").Value & " - " & dsetaux.Fields("tppDenominacao").Value), -1)

      dsetaux.MoveNext()

    End While

Fim:

    If Not dsetaux Is Nothing Then dsetaux.Close()
    dsetaux = Nothing

    Exit Sub

TrataErro:

    ' A CR_TrataErros result of 5 resumes at the statement after the failing one. Any other result
    ' goes to Fim, which closes the recordset.
    lErro = oErr.CR_TrataErros(Err.Number, ErrorToString(), 0, "Carrega Tipos de Pessoas")
    If lErro = 5 Then Resume Next
    Resume Fim

  End Sub

  ''' <summary>
  ''' Fills lstLotac with the enabled lotações of one company. The item layout depends on
  ''' P_EmpLotac, and sCarregaColaboradores and fSelLotacao parse that layout back.
  ''' </summary>
  Private Sub sListaLotacao()
    '--------------------------------------------
    'Montagem Dinamica do ListBox de Lotação
    '--------------------------------------------
    Dim lErro As Integer

    On Error GoTo TrataErro

    'Verifica a Permissão de Lotações para Empresa do Usuário
    If P_EmpLotac <> "000" Then
      EmpSel = HSIS.CodEmpresa
      LblLotacao.Caption = "Empresa - Código - Descrição"
    Else
      LblLotacao.Caption = "Código - Descrição"
      EmpSel = P_EmpLotac
    End If
    '
    'Inicializa ListBox
    lstLotac.Clear()
    '---------------------------------------------------------
    'Montagem do SQL dinâmico para seleção da Empresa
    '---------------------------------------------------------
    Sql = "SELECT lotCodEmpresa, lotCodlotacao, lotDenominacao"
    Sql = Sql & " FROM LOTACAO"
    Sql = Sql & " WHERE lotCodEmpresa IN (" & "'" & EmpSel & "')"
    Sql = Sql & " And (lotHabilitado = 0 or lotHabilitado is Null)"
    Sql = Sql & " ORDER BY lotCodEmpresa, lotCodLotacao ASC"
    '-----------------------------------------------------
    'Seleciona Lotações
    '-----------------------------------------------------
    dsetaux = HSIS.BDConexao.Execute(Sql, , 0)

    While Not dsetaux.EOF

      '------------------------------------------------
      'Carrega as Lotações Existentes
      '------------------------------------------------
      If P_EmpLotac <> "000" Then
        ' The lotação code is trimmed and padded or cut to 17 characters so descriptions line up;
        ' "A1" becomes "A1" plus 15 spaces. The company prefix lets sCarregaColaboradores split
        ' company and lotação at the first two "-".
        lstLotac.AddItem(dsetaux.Fields("lotCodEmpresa").Value & " - " & VB.Left(Trim(dsetaux.Fields("lotCodlotacao").Value) & Space(17), 17) & " - " & dsetaux.Fields("lotDenominacao").Value, -1)
      Else
        ' Without the prefix the text before the first "-" is the lotação code, which is what
        ' fSelLotacao stores in vLotacao.
        lstLotac.AddItem(VB.Left(Trim(dsetaux.Fields("lotCodlotacao").Value) & Space(17), 17) & " - " & dsetaux.Fields("lotDenominacao").Value, -1)
      End If

      dsetaux.MoveNext()
    End While

Fim:

    If Not dsetaux Is Nothing Then dsetaux.Close()
    dsetaux = Nothing

    Exit Sub

TrataErro:

    lErro = oErr.CR_TrataErros(Err.Number, ErrorToString(), 0, "Carrega Lotações")
    If lErro = 5 Then Resume Next
    Resume Fim

  End Sub

  ''' <summary>
  ''' Fills lstCargo like sListaLotacao, with a P_EmpCargo switch for the company prefix and codes
  ''' padded to 8 characters, and limits it to the cargos in vCargosGrupo.
  ''' </summary>
  Private Sub sListaCargo()
    '--------------------------------------------
    'Montagem Dinamica do ListBox de Cargos
    '--------------------------------------------
    Dim lErro As Integer
    Dim i As Short

    On Error GoTo TrataErro

    'Verifica a permissão de cargos para empresa do usuário
    If P_EmpCargo <> "000" Then
      EmpSel = HSIS.CodEmpresa
      LblCargos.Caption = "Empresa - Código - Descrição"
    Else
      LblCargos.Caption = "Código - Descrição"
      EmpSel = P_EmpCargo
    End If
    '
    'Inicializa ListBox 
    lstCargo.Clear()
    '-----------------------------------------------------------
    'Montagem do SQL Dinamico para selecao do Codigo do Cargo
    '-----------------------------------------------------------
    Sql = "Select CodEmpresa, CodCargo, Denominacao From CES_CARGO"
    Sql = Sql & " Where CodEmpresa in ('" & EmpSel & "') "
    Sql = Sql & " AND (Habilitado = 0 or Habilitado is Null)"

    ' Builds an IN list from elements 1 onward; vCargosGrupo = {"", "C1", "C2"} gives " AND
    ' CodCargo in ('C1', 'C2')". With UBound 0 the loop does not run and no cargo restriction is
    ' added.
    For i = 1 To UBound(vCargosGrupo)

      If i = 1 Then
        Sql = Sql & " AND CodCargo in ('" & Trim(vCargosGrupo(i)) & "'"
      Else
        Sql = Sql & ", '" & Trim(vCargosGrupo(i)) & "'"
      End If

    Next

    If UBound(vCargosGrupo) > 0 Then
      Sql = Sql & ")"
    End If

    Sql = Sql & " Order by CodEmpresa, CodCargo ASC"

    '-----------------------------------------------------
    'Seleciona Cargos
    '-----------------------------------------------------
    dsetaux = HSIS.BDConexao.Execute(Sql, , 0)

    While Not dsetaux.EOF
      '-------------------------------
      'Carrega a lista de Cargo
      '-------------------------------
      If P_EmpCargo <> "000" Then
        lstCargo.AddItem(dsetaux.Fields("CodEmpresa").Value & " - " & VB.Left(Trim(dsetaux.Fields("CodCargo").Value) & Space(8), 8) & " - " & dsetaux.Fields("Denominacao").Value, -1)
      Else
        lstCargo.AddItem(VB.Left(Trim(dsetaux.Fields("CodCargo").Value) & Space(8), 8) & " - " & dsetaux.Fields("Denominacao").Value, -1)
      End If

      dsetaux.MoveNext()
    End While

Fim:

    If Not dsetaux Is Nothing Then dsetaux.Close()
    dsetaux = Nothing

    Exit Sub

TrataErro:

    lErro = oErr.CR_TrataErros(Err.Number, ErrorToString(), 0, "Carrega Cargos")
    If lErro = 5 Then Resume Next
    Resume Fim

  End Sub

  ''' <summary>
  ''' Fills lstFilial with the enabled branches of the user's company as "empresa - NNNN - nome".
  ''' </summary>
  Private Sub sListaFilial()
    '--------------------------------------------
    'Montagem Dinamica do ListBox de Filial
    '--------------------------------------------
    Dim lErro As Integer

    On Error GoTo TrataErro

    'Filiais da Empresa do Usuário
    EmpSel = HSIS.CodEmpresa
    'Inicializa ListBox 
    lstFilial.Clear()
    '-----------------------------------------------------------
    'Montagem do SQL Dinamico para seleção do código dos Filiais
    '-----------------------------------------------------------
    Sql = "SELECT DISTINCT F.filCodEmpresa,F.filNroFilial,F.filNomeFilial "

    ' For users with UsrNivel above 0 under restriction type 2 or more, only branches linked to
    ' one of the user's profiles are listed. The user name is upper-cased and its quotes are
    ' doubled.
    If HSIS.UsrNivel > 0 And oModObj.CR_TipoRestricao > 1 Then
      Sql = Sql & " FROM FILIAL F,SIS_PERFIL_FILIAL PF"
      Sql = Sql & " WHERE F.filCodEmpresa = PF.CodEmpresa"
      Sql = Sql & " AND F.filNroFilial = PF.NroFilial"
      Sql = Sql & " AND F.filCodEmpresa  in (" & "'" & EmpSel & "')"
      Sql = Sql & " AND (F.filHabilitado = 0 OR F.filHabilitado Is Null) "
      Sql = Sql & " AND PF.CodPerfil IN "
      Sql = Sql & " (SELECT UP.CodPerfil FROM SIS_USUARIO_PERFIL UP"
      Sql = Sql & " WHERE UP.CodUsuario=" & "'" & Replace(UCase(HSIS.UsrNome), "'", "''") & "')"
    Else
      Sql = Sql & " FROM FILIAL F"
      Sql = Sql & " WHERE F.filCodEmpresa  in (" & "'" & EmpSel & "')"
      Sql = Sql & " AND (F.filHabilitado = 0 OR F.filHabilitado Is Null) "
    End If

    Sql = Sql & " ORDER BY F.filCodEmpresa, F.filNroFilial ASC"
    '
    'Seleciona Filiais
    dsetaux = HSIS.BDConexao.Execute(Sql, , 0)

    While Not dsetaux.EOF
      '-------------------------------
      'Carrega a lista de Filiais
      '-------------------------------
      lstFilial.AddItem(CStr(dsetaux.Fields("filCodEmpresa").Value & " - " & CStr(VB.Right("0000" & dsetaux.Fields("filNroFilial").Value, 4)) & " - " & dsetaux.Fields("filNomeFilial").Value), -1)

      dsetaux.MoveNext()
    End While

Fim:

    If Not dsetaux Is Nothing Then dsetaux.Close()
    dsetaux = Nothing

    Exit Sub

TrataErro:

    lErro = oErr.CR_TrataErros(Err.Number, ErrorToString(), 0, "Carrega Filiais")
    If lErro = 5 Then Resume Next
    Resume Fim
    Resume

  End Sub

  ''' <summary>
  ''' Fills lstGPS with the enabled GPRS rows of the user's company. The first separator has no
  ''' spaces, and sCarregaColaboradores takes the code from between the first two "-" with Val;
  ''' "001-12 - Geral" gives 12.
  ''' </summary>
  Public Sub sListaGPS()
    '--------------------------------------------
    'Montagem Dinamica do ListBox de GPS
    '--------------------------------------------
    Dim lErro As Integer

    On Error GoTo TrataErro

    'Verifica a permissão de GRPS para empresa do usuário
    EmpSel = HSIS.CodEmpresa
    'Inicializa ListBox 
    lstGPS.Clear()

    '--------------------------------------------------------
    'Montagem do SQL Dinamico para seleçao do codigo de GRPS
    '---------------------------------------------------------
    Sql = "Select * from GPRS "
    Sql = Sql & " Where (grpHabilitado = 0 or grpHabilitado is Null)"
    Sql = Sql & " AND grpCodEmpresa  in (" & "'" & EmpSel & "')"
    Sql = Sql & " Order by grpCodEmpresa, grpCodGRPS ASC"
    '-----------------------------------------------------
    'Seleciona GPS da empresa do usuario
    '------------------------------------------------------
    dsetaux = HSIS.BDConexao.Execute(Sql, , 0)

    While Not dsetaux.EOF
      '-------------------------------
      'Carrega a lista de GPS
      '-------------------------------
      lstGPS.AddItem(CStr(dsetaux.Fields("grpCodEmpresa").Value & "-" & dsetaux.Fields("GrpCodGRPS").Value & " - " & dsetaux.Fields("grpDenominacao").Value), -1)
      dsetaux.MoveNext()
    End While

Fim:

    If Not dsetaux Is Nothing Then dsetaux.Close()
    dsetaux = Nothing

    Exit Sub

TrataErro:

    lErro = oErr.CR_TrataErros(Err.Number, ErrorToString(), 0, "Carrega GPS")
    If lErro = 5 Then Resume Next
    Resume Fim

  End Sub

  ''' <summary>
  ''' Builds one query for the user's company's non-candidate employees whose last situation is not
  ''' '3'. They must have no salary level yet and a salary table that is empty or equal to the
  ''' current group. Each filter list then adds a clause, and the result replaces the grid contents.
  ''' </summary>
  Private Sub sCarregaColaboradores()
    Dim dsetaux As ADODB.Recordset
    Dim Contador As Short = 0
    Dim i As Short

    Sql = "SELECT mteCodEmpresa, mteNroFilial, mteNroMatrExterno, mteCodPessoa, mteNomeExtenso, pesTipoPessoa, pffValorSalario, pffCodCargo"
    Sql = Sql & " FROM ((("

    Sql = Sql & " MATRICULA_EXTERNA INNER JOIN PESSOA_FUNC ON "
    Sql = Sql & " mteCodPessoa = pfuCodPessoa) "

    Sql = Sql & " INNER JOIN PESSOA_FIS_FUNC ON"
    Sql = Sql & " pfuCodPessoa = pffCodPessoa)"

    Sql = Sql & " INNER JOIN PESSOA_PESS ON"
    Sql = Sql & " pffCodPessoa = pesCodPessoa)"

    Sql = Sql & " WHERE mteUltSituacao <> '3'"
    Sql = Sql & " AND (pffNivelSalarial IS NULL OR pffNivelSalarial = 0)"
    Sql = Sql & " AND (pffCodTabSalarial IS NULL OR pffCodTabSalarial = ''"
    ' Employees already tied to the current group stay listed, so the group can be applied again
    ' to those who still have no level.
    Sql = Sql & " OR pffCodTabSalarial = '" & Replace(sCodGrupo, "'", "''") & "')"


    Sql = Sql & " AND MATRICULA_EXTERNA.mteCodEmpresa = '" & HSIS.CodEmpresa & "'"

    ' The union filter is added only when a union code is present.
    If txCodSind.Text.Trim() <> "" Then
      Sql = Sql & " AND PESSOA_FIS_FUNC.pffCodSindicato = '" & Replace(txCodSind.Text, "'", "''") & "'"
    End If

    Sql = Sql & " AND MATRICULA_EXTERNA.mteCandidato = 0"

    '-------------------------------
    'Verifica Filiais selecionadas
    '--------------------------------
    bRestr = False

    ' Each selected branch adds an "(empresa AND filial)" pair joined by OR. Under restriction
    ' type 2 or more with nothing selected, every listed branch is added. "001 - 0007 - Centro"
    ' gives empresa "001" and filial 7.
    For Contador = 0 To (lstFilial.ListCount - 1)
      If lstFilial.Selected(Contador) Or (oModObj.CR_TipoRestricao >= 2 And lstFilial.SelCount = 0) Then
        If bRestr = False Then
          bRestr = True
          Sql = Sql & " AND ("
        Else
          Sql = Sql & " OR "
        End If
        Sql = Sql & "(MATRICULA_EXTERNA.mteCodEmpresa = '" & Trim(Mid(lstFilial.List(Contador), 1, InStr(lstFilial.List(Contador), "-") - 1)) & "'"
        Sql = Sql & " AND MATRICULA_EXTERNA.mteNroFilial = " & Val(Mid(lstFilial.List(Contador), InStr(lstFilial.List(Contador), "-") + 1, InStr(InStr(lstFilial.List(Contador), "-") + 1, lstFilial.List(Contador), "-") - (InStr(lstFilial.List(Contador), "-") + 1))) & ")"
      End If
    Next Contador
    ''---------------------------------------------------

    If bRestr = True Then
      Sql = Sql & ")"
      bRestr = False
    End If
    '--------------------------------
    'Verifica Lotações selecionadas
    '--------------------------------
    If P_EmpLotac = "000" Then

      ' Under the shared "000" layout the lotação codes collected in vLotacao become one IN list
      ' on pfuCodLotacao. With no selection no lotação filter is added.
      For Contador = 1 To UBound(vLotacao)

        If Contador = 1 Then
          Sql = Sql & " AND PESSOA_FUNC.pfuCodLotacao in ('" & Trim(vLotacao(Contador)) & "'"
        Else
          Sql = Sql & ", '" & Trim(vLotacao(Contador)) & "'"
        End If
      Next Contador

      If UBound(vLotacao) > 0 Then
        Sql = Sql & ")"
      End If

    Else

      ' With the company-prefixed layout each selected item adds an "(empresa AND lotação)" pair
      ' joined by OR. The lotação is the trimmed text between the first two "-".
      bRestr = False

      For Contador = 0 To (lstLotac.ListCount - 1)
        If lstLotac.Selected(Contador) Then
          If bRestr = False Then
            bRestr = True
            Sql = Sql & " AND ("
          Else
            Sql = Sql & " OR "
          End If
          Sql = Sql & "(MATRICULA_EXTERNA.mteCodEmpresa = '" & Trim(Mid(lstLotac.List(Contador), 1, InStr(lstLotac.List(Contador), "-") - 1)) & "'"
          Sql = Sql & " AND PESSOA_FUNC.pfuCodLotacao = '" & Trim(Mid(lstLotac.List(Contador), InStr(lstLotac.List(Contador), "-") + 1, InStr(InStr(lstLotac.List(Contador), "-") + 1, lstLotac.List(Contador), "-") - (InStr(lstLotac.List(Contador), "-") + 1))) & "')"
        End If
      Next Contador
      '
      If bRestr = True Then
        Sql = Sql & ")"
        bRestr = False
      End If

    End If
    '--------------------------
    'Verifica Cargos marcados
    '--------------------------
    If P_EmpCargo = "000" Then

      ' Under "000" with no cargo selected, every item in lstCargo goes into the IN list. That
      ' list was already narrowed to the group's cargos, so employees are limited to those cargos;
      ' an empty lstCargo adds no filter.
      If UBound(vCargo) = 0 Then
        '-------------------------------------
        'Se tiver marcado qualquer cargo da
        'grade principal
        '-------------------------------------
        For Contador = 0 To (lstCargo.ListCount - 1)
          '----------------------------
          'Filtra Cargo
          '----------------------------
          If Contador = 0 Then
            Sql = Sql & " AND PESSOA_FIS_FUNC.pffCodCargo in ('" & Trim(Mid(lstCargo.List(Contador), 1, InStr(lstCargo.List(Contador), "-") - 1)) & "'"
          Else
            Sql = Sql & ", '" & Trim(Mid(lstCargo.List(Contador), 1, InStr(lstCargo.List(Contador), "-") - 1)) & "'"
          End If
        Next Contador

        If lstCargo.ListCount > 0 Then
          Sql = Sql & ")"
        End If

      Else

        ' When cargos are selected, only the codes in vCargo from index 1 onward form the IN list.
        For i = 1 To UBound(vCargo)
          '-----------------------------------------------------
          'Refaz a lista p/ considerar somente os cargos
          'selecionados e não todos que estão na grade
          'principal
          '-----------------------------------------------------
          If i = 1 Then
            Sql = Sql & " AND PESSOA_FIS_FUNC.pffCodCargo in ('" & Trim(vCargo(i)) & "'"
          Else
            Sql = Sql & ", '" & Trim(vCargo(i)) & "'"
          End If

        Next

        If UBound(vCargo) > 0 Then
          Sql = Sql & ")"
        End If

      End If

    Else

      '-------------------------------------------------
      'Lista restrita de cargos vindo do permissionario
      '-------------------------------------------------
      bRestr = False

      ' With the company-prefixed layout each selected item, or every item when none is selected,
      ' adds an "(empresa AND cargo)" pair joined by OR.
      For Contador = 0 To (lstCargo.ListCount - 1)

        If lstCargo.Selected(Contador) Or lstCargo.SelectedItems.Count = 0 Then
          '----------------------------
          'Filtra Cargo
          '----------------------------
          If bRestr = False Then
            bRestr = True
            Sql = Sql & " AND ("
          Else
            Sql = Sql & " OR "
          End If
          Sql = Sql & "(MATRICULA_EXTERNA.mteCodEmpresa = '" & Trim(Mid(lstCargo.List(Contador), 1, InStr(lstCargo.List(Contador), "-") - 1)) & "'"
          Sql = Sql & " AND PESSOA_FIS_FUNC.pffCodCargo = '" & Trim(Mid(lstCargo.List(Contador), InStr(lstCargo.List(Contador), "-") + 1, InStr(InStr(lstCargo.List(Contador), "-") + 1, lstCargo.List(Contador), "-") - (InStr(lstCargo.List(Contador), "-") + 1))) & "')"
        End If
      Next Contador

      If bRestr = True Then
        Sql = Sql & ")"
        bRestr = False
      End If

    End If

    ' Selected person types from vTpPess become an IN list; with UBound 0 no person-type filter is
    ' added.
    For i = 1 To UBound(vTpPess)

      If i = 1 Then
        Sql = Sql & " AND PESSOA_PESS.pesTipoPessoa in ('" & Trim(vTpPess(i)) & "'"
      Else
        Sql = Sql & ", '" & Trim(vTpPess(i)) & "'"
      End If

    Next

    If UBound(vTpPess) > 0 Then

      Sql = Sql & ")"

    End If

    bRestr = False

    ' Only selected GPS items add "(empresa AND pfuCodGRPS)" pairs; with none selected there is no
    ' GPS filter.
    For Contador = 0 To (lstGPS.ListCount - 1)
      If lstGPS.Selected(Contador) Then
        If bRestr = False Then
          bRestr = True
          Sql = Sql & " AND ("
        Else
          Sql = Sql & " OR "
        End If
        Sql = Sql & "(MATRICULA_EXTERNA.mteCodEmpresa = '" & Trim(Mid(lstGPS.List(Contador), 1, InStr(lstGPS.List(Contador), "-") - 1)) & "'"
        Sql = Sql & " AND PESSOA_FUNC.pfuCodGRPS = " & Val(Mid(lstGPS.List(Contador), InStr(lstGPS.List(Contador), "-") + 1, InStr(InStr(lstGPS.List(Contador), "-") + 1, lstGPS.List(Contador), "-") - (InStr(lstGPS.List(Contador), "-") + 1))) & ")"
      End If
    Next Contador

    If bRestr = True Then
      Sql = Sql & ")"
      bRestr = False
    End If

    dsetaux = HSIS.BDConexao.Execute(Sql, , 0)

    Contador = 0
    ' Dropping to the header row also removes every tick from the previous load.
    grGrade.Rows = 1

    While Not dsetaux.EOF

      Contador = Contador + 1
      ' The grid is kept 30 rows longer than the data at every step. For 3 employees Rows ends at
      ' 33, with data in rows 1-3 and blank rows after them; with no result only the header
      ' remains.
      grGrade.Rows = Contador + 30
      grGrade.Row = Contador

      grGrade.Col = 1
      ' Prefixing "" turns a Null field into an empty string before it reaches the cell.
      grGrade.Text = "" & dsetaux.Fields("mteCodEmpresa").Value
      grGrade.Col = 2
      grGrade.Text = "" & dsetaux.Fields("mteNroFilial").Value
      grGrade.Col = 3
      grGrade.Text = "" & dsetaux.Fields("pesTipoPessoa").Value
      grGrade.Col = 4
      grGrade.Text = "" & dsetaux.Fields("mteNroMatrExterno").Value & " - " & dsetaux.Fields("mteNomeExtenso").Value
      grGrade.Col = 5
      grGrade.Text = "" & dsetaux.Fields("mteCodPessoa").Value
      grGrade.Col = 6
      grGrade.Text = "" & dsetaux.Fields("pffCodCargo").Value
      grGrade.Col = 7
      grGrade.Text = "" & dsetaux.Fields("pffValorSalario").Value

      dsetaux.MoveNext()
    End While

    dsetaux.Close()
    dsetaux = Nothing

  End Sub

  ''' <summary>
  ''' Rebuilds vColabs from the grid. Reading stops at the first row with a blank column 1, which is
  ''' the first of the blank rows that follow the data. Any failure is shown in a message box.
  ''' </summary>
  Private Function fSelColabs()

    Try

      Dim Contador As Short = 0
      Dim i As Short

      ' Resets to a single unused entry, so UBound(vColabs, 2) equals the number of ticked rows.
      ReDim vColabs(3, Contador)

      With grGrade

        For i = 1 To (.Rows - 1)

          .Row = i
          .Col = 1

          If IsNothing(.Text) OrElse .Text.Trim = "" Then Exit For

          .Col = 0

          ' A row counts as ticked only when its cell holds the same picOk picture object that
          ' grGrade_Click and cmdSelTodos_Click assign.
          If CObj(.CellPicture) Is CObj(picOk.Picture) Then

            ' The hidden columns supply person code (5), cargo (6) and salary (7), and column 4
            ' supplies the text used in the summary.
            .Col = 5
            Contador = Contador + 1

            ReDim Preserve vColabs(3, Contador)

            vColabs(0, Contador) = .Text & ""

            .Col = 6
            vColabs(1, Contador) = .Text & ""

            .Col = 7
            vColabs(2, Contador) = .Text & ""

            .Col = 4
            vColabs(3, Contador) = .Text & ""

          End If

        Next

      End With

    Catch ex As Exception

      MessageBox.Show(ex.Message, "Aviso", MessageBoxButtons.OK, MessageBoxIcon.Error)
    End Try

  End Function

  ''' <summary>
  ''' Rebuilds vTpPess from the selected person types and then reloads the grid. With nothing
  ''' selected the array shrinks to element 0 and the person-type filter is dropped.
  ''' </summary>
  Private Function fSelTpPess()

    Dim Contador As Short = 0
    Dim i As Short

    'Inicializa sem Elementos
    ReDim Preserve vTpPess(Contador)

    'Tipo(s) de pessoa específico(s) selecionado(s)
    If lstTpPess.SelCount > 0 Then

      For i = 0 To (lstTpPess.ListCount - 1)
        If lstTpPess.Selected(i) Then
          Contador = Contador + 1
          ReDim Preserve vTpPess(Contador)
          vTpPess(Contador) = Trim(Mid(lstTpPess.List(i), 1, InStr(lstTpPess.List(i), "-") - 1))
        End If
      Next i

    End If

    Call sCarregaColaboradores()

  End Function

  ''' <summary>
  ''' Rebuilds vLotacao from the text before the first "-" of each selected item, which is the
  ''' lotação code under the "000" layout, then reloads the grid.
  ''' </summary>
  Private Function fSelLotacao()

    Dim Contador As Short = 0
    Dim i As Short

    'Inicializa sem Elementos
    ReDim Preserve vLotacao(Contador)

    'Lotações específica(s) selecionada(s)
    If lstLotac.SelCount > 0 Then

      For i = 0 To (lstLotac.ListCount - 1)
        If lstLotac.Selected(i) Then
          Contador = Contador + 1
          ReDim Preserve vLotacao(Contador)
          vLotacao(Contador) = Trim(Mid(lstLotac.List(i), 1, InStr(lstLotac.List(i), "-") - 1))
        End If
      Next i

    End If

    Call sCarregaColaboradores()

  End Function

  ''' <summary>
  ''' Rebuilds vCargo from the text before the first "-" of each selected item and reloads the grid.
  ''' An empty vCargo makes the "000" case fall back to every listed cargo.
  ''' </summary>
  Private Function fSelCargo()

    Dim Contador As Short = 0
    Dim i As Short

    'Inicializa sem Elementos
    ReDim Preserve vCargo(Contador)

    'Cargos específico(s) selecionado(s)
    If lstCargo.SelCount > 0 Then

      For i = 0 To (lstCargo.ListCount - 1)
        If lstCargo.Selected(i) Then
          Contador = Contador + 1
          ReDim Preserve vCargo(Contador)
          vCargo(Contador) = Trim(Mid(lstCargo.List(i), 1, InStr(lstCargo.List(i), "-") - 1))
        End If
      Next i

    End If

    Call sCarregaColaboradores()

  End Function

  ''' <summary>
  ''' Rebuilds vFilial, converting the text before the first "-" to Short. Under restriction type 2
  ''' or more with nothing selected every item is included, the same rule sCarregaColaboradores
  ''' applies.
  ''' </summary>
  Private Function fSelFilial()

    Dim Contador As Short = 0
    Dim i As Short

    'Inicializa sem Elementos
    ReDim Preserve vFilial(Contador)

    'Filial específica(s) selecionada(s)
    If lstFilial.SelCount > 0 Then

      For i = 0 To (lstFilial.ListCount - 1)

        If lstFilial.Selected(i) Then
          Contador = Contador + 1
          ReDim Preserve vFilial(Contador)
          vFilial(Contador) = CShort(Mid(lstFilial.List(i), 1, InStr(lstFilial.List(i), "-") - 1))
        End If

      Next i

    ElseIf oModObj.CR_TipoRestricao >= 2 Then

      For i = 0 To (lstFilial.ListCount - 1)

        Contador = Contador + 1
        ReDim Preserve vFilial(Contador)
        vFilial(Contador) = CShort(Mid(lstFilial.List(i), 1, InStr(lstFilial.List(i), "-") - 1))

      Next i

    End If

    Call sCarregaColaboradores()

  End Function

  ''' <summary>
  ''' Rebuilds vGPS from the selected items and reloads the grid; an empty selection leaves only
  ''' element 0.
  ''' </summary>
  Public Function fSelGPS()

    Dim Contador As Short = 0
    Dim i As Short

    'Inicializa sem Elementos
    ReDim Preserve vGPS(Contador)

    'GPS específico(s) selecionado(s)
    If lstGPS.SelCount > 0 Then

      For i = 0 To (lstGPS.ListCount - 1)
        If lstGPS.Selected(i) Then
          Contador = Contador + 1
          ReDim Preserve vGPS(Contador)
          vGPS(Contador) = Trim(Mid(lstGPS.List(i), 1, InStr(lstGPS.List(i), "-") - 1))
        End If
      Next i
    End If

    Call sCarregaColaboradores()

  End Function

  ''' <summary>
  ''' Only raises a flag; the lists are rebuilt the next time a tab is clicked.
  ''' </summary>
  Private Sub lstEmpresa_Click() Handles lstEmpresa.Click

    iSelEmpresa = 1

  End Sub

  ''' <summary>
  ''' When the company list was clicked, the filial, lotação, cargo and GPS lists are reloaded once
  ''' and the flag is cleared. The loaders take the company from HSIS.CodEmpresa, not from the list
  ''' selection.
  ''' </summary>
  Private Sub SSTab1_Click(ByRef PreviousTab As Short) Handles SSTab1.Click

    '--------------------------------------------
    'Montagem Dinamica do ListBox de Restrições
    '--------------------------------------------
    If iSelEmpresa = 1 Then
      Call sListaFilial()
      Call sListaLotacao()
      Call sListaCargo()
      Call sListaGPS()
      '------------------------------

      iSelEmpresa = 0
    End If

  End Sub


  ''' <summary>
  ''' Toggles the tick in column 0 of the clicked row. Blank rows after the data (empty column 1)
  ''' are ignored.
  ''' </summary>
  Private Sub grGrade_Click() Handles grGrade.Click

    With grGrade

      .Col = 1
      If Trim(.Text) = "" Then Exit Sub

      .Col = 0

      If .CellPicture IsNot picOk.Picture Then
        .CellPicture = picOk.Picture
      Else
        .CellPicture = VB6Methods.LoadPicture6(Nothing, Nothing, Nothing, Nothing, Nothing)
      End If

    End With

  End Sub

  Private Sub lstCargo_Click() Handles lstCargo.Click

    Call fSelCargo()

  End Sub

  Private Sub lstFilial_Click() Handles lstFilial.Click

    Call fSelFilial()

  End Sub

  Private Sub lstGPS_Click() Handles lstGPS.Click

    Call fSelGPS()

  End Sub

  Private Sub lstLotac_Click() Handles lstLotac.Click

    Call fSelLotacao()

  End Sub

  Private Sub lstTpPess_Click() Handles lstTpPess.Click

    Call fSelTpPess()

  End Sub

  ''' <summary>
  ''' Opens a summary file and collects the ticked employees. For each one it looks up the salary
  ''' level, writes it to PESSOA_FIS_FUNC when one is found, or logs the employee to the summary
  ''' when none is.
  ''' </summary>
  Private Sub cmdEnquadrarTabela_Click() Handles cmdEnquadrarTabela.Click
    Dim bExibirResumo As Boolean

    Try

      '-------------------------------------------
      'Arquivo temporário de impressão
      '-------------------------------------------
      oResumo = Nothing
      ' Any earlier summary object is dropped and a new one is configured in the temp directory
      ' with the workstation number.
      oResumo = New CRResMgr80.CRGerenciadorResumos

      With oResumo
        .CR_DirTemp = HSIS.DiretorioTemp
        .CR_NomeArquivo = "EnquadramentoSalarial"
        .CR_Formato = CRResMgr80.crEnumRESNomeArquivo.crRes_SoComputador
        .CR_NroEstacao = HSIS.NroEstacao
        .CR_Titulo = "Relação de colaboradores com salários não enquadrados devido salário estar fora do intervalo de níveis."
        '
        .CR_GravaTexto(HSIS.CodEmpresa & " - " & HSIS.NomeEmpresa)
        .CR_GravaTexto("Data Corrente: " & Today)
        .CR_GravaTexto("Hora Corrente: " & TimeOfDay)
        '
        .CR_GravaTexto("Arquivo: " & HSIS.DiretorioTemp & _
        "EnquadramentoSalarial_" & VB.Right("0000" & HSIS.NroEstacao, 4) & ".txt")
        .CR_GravaTexto("----------------------------------------------------------------------------------------------------------------------------------------------------")
        .CR_GravaTexto(" ")
        '-------------------------------------------
      End With

      '------------------------------------------------
      'Carrega array com colaboradores selecionados
      '------------------------------------------------
      Dim Contador As Short = 0
      ' Fills vColabs from the grid ticks; this must run before the loop reads vColabs.
      Call fSelColabs()

      Dim lCodPessoa As Long = 0
      Dim iCont As Short = 0
      Dim sFaixaEncontrada As String = ""
      Dim sClasse As String = ""

      Dim dSalario As Double = 0
      Dim sCargo As String = ""

      For iCont = 1 To UBound(vColabs, 2)

        ' Column 5 of the grid gives the person code, which keys the UPDATE.
        lCodPessoa = Trim(vColabs(0, iCont))
        sCargo = Trim(vColabs(1, iCont)) & ""
        ' An empty or non-numeric salary makes CDbl throw. The Catch block then shows the message
        ' and ends the run, and rows already updated stay updated.
        dSalario = CDbl(Trim(vColabs(2, iCont)))
        ' sClasse receives the "matrícula - name" text from grid column 4, which is what gets
        ' written to the summary.
        sClasse = Trim(vColabs(3, iCont))

        ' sFaixaEncontrada is passed ByRef and is not cleared between employees. fEnquadraSalario
        ' starts its counters at the same values either way, so the carried value does not change
        ' the result.
        Contador = fEnquadraSalario(sCodGrupo, txCodSind.Text, mTipoStep, sCargo, dSalario, sFaixaEncontrada)

        If Contador > 0 Then

          ' A non-zero result is the level number, and the class found comes back in
          ' sFaixaEncontrada.
          Sql = "UPDATE PESSOA_FIS_FUNC" & _
          " SET pffNivelSalarial = " & Contador

          Sql = Sql & ", pffCodClasse='" & Replace(sFaixaEncontrada, "'", "''") & "'"

          ' The salary table is written only when multiple links are allowed (mMultiplosVinculos =
          ' 1).
          If mMultiplosVinculos = 1 Then
            Sql = Sql & ", pffCodTabSalarial='" & Replace(sCodGrupo, "'", "''") & "'"
          End If

          Sql = Sql & " WHERE pffCodPessoa = " & lCodPessoa

          HSIS.BDConexao.Execute(Sql, , -1)
        Else
          ' A zero result means no level fits, so the employee's text goes to the summary and the
          ' summary is shown at the end.
          bExibirResumo = True
          oResumo.CR_GravaTexto(sClasse)
        End If

      Next iCont

      ' Reloading drops the updated employees from the grid, because the query keeps only rows
      ' with no salary level.
      Call sCarregaColaboradores()

      If bExibirResumo Then
        oResumo.CR_ExibeResumo(True)
      End If

    Catch ex As Exception
      MessageBox.Show(ex.Message, "cmdEnquadrarTabela", MessageBoxButtons.OK, MessageBoxIcon.Error)
    Finally
      ' Runs on success and on failure, so each run releases its own summary object.
      oResumo.Dispose()
      oResumo = Nothing
    End Try

  End Sub


  ''' <summary>
  ''' Returns the level for one salary among the active tables of company P_EmpCargo, filtered by
  ''' cargo, optionally by group and by union (skipped when blank or "0"). It sets pCodClasse to the
  ''' class of the match, or to "" when the result is 0. Rows are read in class, cargo and level
  ''' order.
  ''' </summary>
  Public Function fEnquadraSalario(pCodGrupo As String, pCodSind As String,
                                    pTipoStep As Short, pCodCargo As String,
                                    pSalario As Double, ByRef pCodClasse As String) As Short

    ' -----------------------------------------------------------------------------
    ' Retorna o Número ( Sequência ) do Nivel para o grupo parametrizado do Colab
    ' -----------------------------------------------------------------------------

    On Error GoTo TrataErro

    Dim dsetaux As ADODB.Recordset
    Dim sSql As String
    Dim iNroNivel As Short = 0
    Dim iNioveis As Short = 0
    Dim dValorNivel As Double = 0


    sSql = "SELECT TN.CodClasse, C.CodCargo, TN.CodGrupo, TN.NroNivel, TN.ValorNivel"
    sSql = sSql & " FROM  CES_TABSAL_VIGENCIA TV, CES_TABSAL_NIVEL TN, CES_CLASSE_CARGO CC, CES_CARGO C, CES_TABSAL_HEADER TH"
    sSql = sSql & " WHERE TV.CodEmpresa = TN.CodEmpresa"
    sSql = sSql & " AND TV.CodGrupo= TN.CodGrupo"
    sSql = sSql & " AND TV.CodTabela= TN.CodTabela"
    sSql = sSql & " AND TV.DataVigencia= TN.DataVigencia"

    sSql = sSql & " AND CC.CodClasse=TN.CodClasse"
    sSql = sSql & " AND CC.CodEmpresa= TN.CodEmpresa"
    sSql = sSql & " AND CC.CodGrupo= TN.CodGrupo"
    sSql = sSql & " AND CC.CodCargo=C.CodCargo"

    sSql = sSql & " AND C.CodEmpresa=CC.CodEmpresa"

    sSql = sSql & " AND TV.CodEmpresa=TH.CodEmpresa"
    sSql = sSql & " AND TV.CodGrupo=TH.CodGrupo"
    sSql = sSql & " AND TV.CodTabela=TH.CodTabela"

    sSql = sSql & " AND TV.CodEmpresa='" & P_EmpCargo & "'"

    If pCodGrupo.Trim <> "" Then
      sSql = sSql & " AND TV.CodGrupo='" & Replace(pCodGrupo, "'", "''") & "'"
    End If

    sSql = sSql & " AND TV.Ativa=1"

    If pCodSind.Trim <> "" AndAlso pCodSind.Trim <> "0" Then
      sSql = sSql & " AND TH.CodSindicato='" & Replace(pCodSind, "'", "''") & "'"
    End If
    sSql = sSql & " AND C.CodCargo = '" & Replace(pCodCargo, "'", "''") & "'"
    sSql = sSql & " ORDER BY TN.CodClasse, C.CodCargo, TN.NroNivel"

    ' With no rows the loop does not run and dValorNivel stays 0, so any positive salary gives 0
    ' and an empty class.
    dsetaux = HSIS.BDConexao.Execute(sSql, , 0)

    iNroNivel = 0
    ' iNioveis counts the rows read so far within the current class, and restarts when the class
    ' changes. The variable-step result is this count, not the NroNivel column.
    iNioveis = 1

    While Not dsetaux.EOF

      ' A new class restarts the position count, so levels are counted again from 1 within each
      ' class.
      If pCodClasse <> "" & dsetaux.Fields("CodClasse").Value Then
        iNioveis = 1
        iNroNivel = 0
      End If
      pCodClasse = "" & dsetaux.Fields("CodClasse").Value
      dValorNivel = dsetaux.Fields("ValorNivel").Value

      ' An exact match returns the row's NroNivel column for either step type and stops the
      ' search. For example, a salary of 1100 on a level valued 1100 returns that level's
      ' NroNivel.
      If pSalario = IsDBNullToDouble(dsetaux.Fields("ValorNivel").Value) Then
        iNroNivel = IsDBNullToDouble(dsetaux.Fields("NroNivel").Value)
        Exit While
      Else

        ' Variable step: the first level above the salary stops the loop, leaving the position of
        ' the last level not above it. For levels 1000, 1100 and 1200 with salary 1150, the result
        ' is 2. With salary 900 the first row stops the loop and the result is 0. Fixed step
        ' assigns a level only on an exact match.
        If pTipoStep = 1 Then 'Step Variável
          If pSalario < IsDBNullToDouble(dsetaux.Fields("ValorNivel").Value) Then
            If iNioveis <> 0 Then
              Exit While
            Else
              iNroNivel = 0
              Exit While
            End If
          Else
            iNroNivel = iNioveis
          End If
        End If

      End If
      '--------
      iNioveis += 1

      dsetaux.MoveNext()

    End While

    ' Compared with the value of the last row read. With salary 1300 against 1000, 1100 and 1200
    ' every row sets a position, the loop ends, and 1300 > 1200 turns the result into 0.
    If pSalario > dValorNivel Then
      iNroNivel = 0
    End If

    ' Any zero result also clears the class, so the caller writes nothing and logs the employee
    ' instead.
    If iNroNivel = 0 Then
      pCodClasse = ""
    End If

Fim:
    If Not dsetaux Is Nothing Then dsetaux.Close()
    dsetaux = Nothing
    fEnquadraSalario = iNroNivel
    Exit Function

TrataErro:
    ' On error the message is shown, and the function returns whatever level it had reached before
    ' the failure.
    Call oErr.CR_ExibeErros(Err.Number, Err.Description, VB.vbCritical, "fEnquadraGrupoNivelColab", 0)
    Resume Fim


  End Function

End Class
