' Provides a report-filter form that, on load, fills checked lists of branches, lotações, cargos
' and person types from database queries that skip disabled rows, and adds a team list only when a
' package flag and a module option both allow it. The mark and unmark buttons select or clear a
' whole list by index, and the toolbar either unloads the form or hands off to sImprime. Form_Load
' raises the shared counter I_ProcGeracaoAtivo and Form_Unload lowers it, so each load must be
' paired with one unload. The loaders share one error pattern: a retry code from the error handler
' resumes at the next statement, and any other result jumps to cleanup.
Option Strict Off
Option Explicit On

Imports VB = Microsoft.VisualBasic

Partial Friend Class f77HeadCountNvHist
  'VARIÁVEIS GLOBAIS

  Dim lsDtCompet As String = ""
  Dim llCompetencia As Integer
  Dim sLotac As String = ""
  Dim nroPrm As Short
  ''' <summary>
  ''' Created here and then replaced in Form_Load before CR_s77SetRPreviewDim configures it with the
  ''' form caption.
  ''' </summary>
  Dim Report1 As New CRRelMgr80.CRGerenciadorRelatorios

  Dim vtFilial() As Short
  Dim vtLotacao() As String
  Dim vtCargo() As String
  Dim vtTpPess() As String
  Dim vtTime() As String
  Dim o77HeadCount As New o77HeadCount

  Dim iQuebra As Short
  Dim iSubDivisao As Short
  Dim iAgrupLotac As Short

  <System.Diagnostics.DebuggerNonUserCode()> _
  Public Sub New()
    InitializeComponents()
  End Sub

  <System.Diagnostics.DebuggerNonUserCode()> _
  Protected Overrides Sub InitializeComponents()
    Me.ObjectIsInitializing = True
    InitializeComponent()
    txeCompet = New VBLibrary.VB6ControlArray(Of VBLibrary.VB6MaskEdBox)(New VBLibrary.VB6MaskEdBox() {txeCompet_000, txeCompet_001})
    opTpRel = New VBLibrary.VB6ControlArray(Of VBLibrary.VB6OptionButton)(New VBLibrary.VB6OptionButton() {opTpRel_001, opTpRel_000})
    cmdDesmarca = New VBLibrary.VB6ControlArray(Of VBLibrary.VB6CommandButton)(New VBLibrary.VB6CommandButton() {cmdDesmarca_006, cmdDesmarca_002, cmdDesmarca_003, cmdDesmarca_004})
    cmdMarca = New VBLibrary.VB6ControlArray(Of VBLibrary.VB6CommandButton)(New VBLibrary.VB6CommandButton() {cmdMarca_006, cmdMarca_002, cmdMarca_003, cmdMarca_004})
    opQbrLT = New VBLibrary.VB6ControlArray(Of VBLibrary.VB6OptionButton)(New VBLibrary.VB6OptionButton() {opQbrLT_000, opQbrLT_001})
    Me.ObjectIsInitializing = False
  End Sub

  ''' <summary>
  ''' Lists the enabled cargos (Habilitado=0) of company P_EmpCargo as the code trimmed, padded or
  ''' cut to 8 characters, then " - " and the name, e.g. "A1" gives "A1      - Name".
  ''' </summary>
  Private Sub sCarregaCargos(ByRef pLstCargo As VBLibrary.VB6CheckedListBox)
    On Error GoTo TrataErro

    Dim adoCargos As ADODB.Recordset
    Dim sSql As String
    Dim lErro As Short

    sSql = "SELECT CodCargo, Denominacao From CES_CARGO"
    ' Single quotes are doubled so the company code cannot end the SQL literal early.
    sSql = sSql & " WHERE CodEmpresa = '" & Replace(P_EmpCargo, "'", "''") & "' AND Habilitado=0"
    sSql = sSql & " Order by CodCargo ASC"

    adoCargos = HSIS.BDConexao.Execute(sSql)

    pLstCargo.Clear()
    ' The list stays hidden while items are added, and TrataSaida shows it again on both the
    ' normal and the error path.
    pLstCargo.Visible = False

    While adoCargos.EOF = False
      pLstCargo.AddItem(VB.Left(Trim(adoCargos.Fields("CodCargo").Value) & _
                                    Space(8), 8) & " - " & _
                        adoCargos.Fields("Denominacao").Value)
      adoCargos.MoveNext()
    End While

TrataSaida:
    pLstCargo.Visible = True
    ' The recordset is tested for Nothing because a failure before Execute leaves it unassigned.
    If Not adoCargos Is Nothing Then
      adoCargos.Close()
    End If
    adoCargos = Nothing
    Exit Sub

TrataErro:
    ' A return value of 5 resumes after the failing statement, so the loop can continue past a bad
    ' row; any other value goes straight to cleanup.
    lErro = oErr.CR_TrataErros(Err.Number, Err.Description, 0, _
                               "Carrega Cargos")
    If lErro = 5 Then
      Resume Next
    End If
    Resume TrataSaida

  End Sub
  ''' <summary>
  ''' Lists the branches of HSIS.CodEmpresa that are enabled, where a null filHabilitado also counts
  ''' as enabled, and passes each number through oLib.CR_fAjustaDireita with width 4 before adding
  ''' "-" and the name.
  ''' </summary>
  Private Sub sCarregaFiliais(ByRef pLstFilial As VBLibrary.VB6CheckedListBox)

    Dim sSql As String = ""
    Dim lErro As Short
    On Error GoTo TrataErro

    sSql = "SELECT filNroFilial, filNomeFilial FROM FILIAL"
    sSql = sSql & " WHERE filCodEmpresa = '" & Replace(HSIS.CodEmpresa, "'", "''") & "'"
    sSql = sSql & " AND (filHabilitado = 0 OR filHabilitado Is Null) "
    sSql = sSql & " ORDER BY filNroFilial ASC"

    Dim adoFiliais As ADODB.Recordset

    adoFiliais = HSIS.BDConexao.Execute(sSql)
    pLstFilial.Clear()
    pLstFilial.Visible = False

    While Not adoFiliais.EOF
      pLstFilial.AddItem(oLib.CR_fAjustaDireita(adoFiliais.Fields("FilNroFilial").Value, 4, "") & "-" & adoFiliais.Fields("filNomeFilial").Value)
      adoFiliais.MoveNext()
    End While

TrataSaida:
    pLstFilial.Visible = True
    If Not adoFiliais Is Nothing Then
      adoFiliais.Close()
    End If
    adoFiliais = Nothing

    ' Clearing sSql happens only on the normal path and on the retry path; Resume TrataSaida after
    ' an error also reaches it, because TrataSaida sits above it.
    sSql = ""

    Exit Sub

TrataErro:
    lErro = oErr.CR_TrataErros(Err.Number, Err.Description, 0, _
                               "Carrega Filiais")
    If lErro = 5 Then
      Resume Next
    End If
    Resume TrataSaida

  End Sub
  ''' <summary>
  ''' Same pattern for lotações of company P_EmpLotac, with the code fitted to 10 characters and a
  ''' bare "-", e.g. "L12" gives "L12       -Name".
  ''' </summary>
  Private Sub sCarregaLotacoes(ByRef pLstLotac As VBLibrary.VB6CheckedListBox)

    Dim sSql As String = ""
    Dim lErro As Short
    On Error GoTo TrataErro

    sSql = "SELECT lotCodLotacao, lotDenominacao FROM LOTACAO"
    sSql = sSql & " WHERE lotCodEmpresa = '" & Replace(P_EmpLotac, "'", "''") & "'"
    sSql = sSql & " AND lotHabilitado=0"
    sSql = sSql & " ORDER BY lotCodLotacao ASC"

    Dim adoLotacao As ADODB.Recordset

    adoLotacao = HSIS.BDConexao.Execute(sSql)
    pLstLotac.Clear()
    pLstLotac.Visible = False

    While Not adoLotacao.EOF
      pLstLotac.AddItem(VB.Left(Trim(adoLotacao.Fields("lotCodlotacao").Value) & Space(10), 10) & "-" & adoLotacao.Fields("lotDenominacao").Value)
      adoLotacao.MoveNext()
    End While
TrataSaida:
    pLstLotac.Visible = True
    If Not adoLotacao Is Nothing Then
      adoLotacao.Close()
    End If
    adoLotacao = Nothing

    sSql = ""

    Exit Sub

TrataErro:
    lErro = oErr.CR_TrataErros(Err.Number, Err.Description, 0, _
                               "Carrega Lotações")
    If lErro = 5 Then
      Resume Next
    End If
    Resume TrataSaida

  End Sub
  ''' <summary>
  ''' Unlike the other loaders, this one has no company filter and does not hide the list while
  ''' filling it; it selects all columns but reads only CodTime and Denominacao.
  ''' </summary>
  Private Sub sCarregaTime(ByRef pCboTime As VBLibrary.VB6CheckedListBox)
    On Error GoTo TrataErro
    Dim lErro As Short
    Dim sSql As String = ""
    Dim adoTime As ADODB.Recordset
    pCboTime.Clear()

    sSql = "Select * From PROJETO_TIME WHERE (Habilitado = 0 OR Habilitado Is Null)"
    sSql = sSql & " Order by codTime ASC"

    adoTime = HSIS.BDConexao.Execute(sSql)

    While Not adoTime.EOF
      pCboTime.AddItem(adoTime.Fields("CodTime").Value & " - " & _
                                                   adoTime.Fields("Denominacao").Value)
      adoTime.MoveNext()
    End While

TrataSaida:
    If Not adoTime Is Nothing Then
      adoTime.Close()
    End If
    adoTime = Nothing

    Exit Sub

TrataErro:
    lErro = oErr.CR_TrataErros(Err.Number, Err.Description, 0, "Carrega Time")
    If lErro = 5 Then
      Resume Next
    End If
    Resume TrataSaida

  End Sub
  ''' <summary>
  ''' Lists only person types flagged tppPesFisCadastro=1, as code, "-" and denomination, in code
  ''' order.
  ''' </summary>
  Private Sub sCarregaTpPess(ByRef pLstTpPess As VBLibrary.VB6CheckedListBox)

    Dim sSql As String = ""
    Dim lErro As Short
    On Error GoTo TrataErro

    sSql = "SELECT * FROM TIPO_PESSOA"
    sSql = sSql & " WHERE tppPesFisCadastro=1"
    sSql = sSql & " ORDER BY tppCodTipoPessoa ASC"

    Dim adoTpPess As ADODB.Recordset

    adoTpPess = HSIS.BDConexao.Execute(sSql)
    pLstTpPess.Clear()

    While Not adoTpPess.EOF
      pLstTpPess.AddItem(adoTpPess.Fields("tppCodTipoPessoa").Value & "-" & adoTpPess.Fields("tppDenominacao").Value)
      adoTpPess.MoveNext()
    End While

TrataSaida:
    If Not adoTpPess Is Nothing Then
      adoTpPess.Close()
    End If
    adoTpPess = Nothing

    sSql = ""

    Exit Sub

TrataErro:
    lErro = oErr.CR_TrataErros(Err.Number, Err.Description, 0, _
                               "Carrega Tipos de Pessoa")
    If lErro = 5 Then
      Resume Next
    End If
    Resume TrataSaida
  End Sub
  ''' <summary>
  ''' Index picks the list: 6 person type, 4 branch, 3 lotação, 2 cargo, 7 team. Each item is
  ''' deselected while the list is hidden, then ListIndex returns to the first row.
  ''' </summary>
  Private Sub cmdDesmarca_Click(ByRef Index As Short)
    Dim Cont As Short

    Select Case Index
      Case 6 'Pessoa
        Me.LstTpPes.Visible = False
        For Cont = 0 To LstTpPes.ListCount - 1
          LstTpPes.set_Selected(Cont, False)
        Next
        Me.LstTpPes.Visible = True
        LstTpPes.ListIndex = 0
      Case 4 'Filial
        Me.LstFilial.Visible = False
        For Cont = 0 To LstFilial.ListCount - 1
          LstFilial.set_Selected(Cont, False)
        Next
        Me.LstFilial.Visible = True
        LstFilial.ListIndex = 0
      Case 3 'Lotacao
        Me.LstLotacao.Visible = False
        For Cont = 0 To LstLotacao.ListCount - 1
          LstLotacao.set_Selected(Cont, False)
        Next
        Me.LstLotacao.Visible = True
        LstLotacao.ListIndex = 0
      Case 2 'Cargo
        Me.LstCargo.Visible = False
        For Cont = 0 To LstCargo.ListCount - 1
          LstCargo.set_Selected(Cont, False)
        Next
        Me.LstCargo.Visible = True
        LstCargo.ListIndex = 0
      Case 7 'Time
        Me.lstTime.Visible = False
        For Cont = 0 To lstTime.ListCount - 1
          lstTime.set_Selected(Cont, False)
        Next
        Me.lstTime.Visible = True
        lstTime.ListIndex = 0
    End Select
  End Sub
  ''' <summary>
  ''' Mirror of cmdDesmarca_Click with the same index mapping, selecting every item instead of
  ''' clearing it.
  ''' </summary>
  Private Sub cmdMarca_Click(ByRef Index As Short)
    Dim Cont As Short

    Select Case Index
      Case 6 'Pessoa
        Me.LstTpPes.Visible = False
        For Cont = 0 To LstTpPes.ListCount - 1
          LstTpPes.set_Selected(Cont, True)
        Next
        Me.LstTpPes.Visible = True
        LstTpPes.ListIndex = 0
      Case 4 'Filial
        Me.LstFilial.Visible = False
        For Cont = 0 To LstFilial.ListCount - 1
          LstFilial.set_Selected(Cont, True)
        Next
        Me.LstFilial.Visible = True
        LstFilial.ListIndex = 0
      Case 3 'Lotacao
        Me.LstLotacao.Visible = False
        For Cont = 0 To LstLotacao.ListCount - 1
          LstLotacao.set_Selected(Cont, True)
        Next
        Me.LstLotacao.Visible = True
        LstLotacao.ListIndex = 0
      Case 2 'Cargo
        Me.LstCargo.Visible = False
        For Cont = 0 To LstCargo.ListCount - 1
          LstCargo.set_Selected(Cont, True)
        Next
        Me.LstCargo.Visible = True
        LstCargo.ListIndex = 0
      Case 7 'Time
        Me.lstTime.Visible = False
        For Cont = 0 To lstTime.ListCount - 1
          lstTime.set_Selected(Cont, True)
        Next
        Me.lstTime.Visible = True
        lstTime.ListIndex = 0
    End Select
  End Sub
  Private Sub CRTBAR1_Clicado(ByVal Button As VBLibrary.VB6Button) Handles CRTBAR1.Clicado
    On Error GoTo TrataErro
    Dim lErro As Short

    Select Case Button.Key
      Case "SAI"
        VBLibrary.VB6Methods.Unload6(Me)
      Case "IMPRIME"
        sImprime()
    End Select

    Exit Sub

TrataErro:
    ' Errors here are only displayed, with style 16, and are never retried.
    lErro = oErr.CR_ExibeErros(Err.Number, Err.Description, 16, "Operação", 0)
  End Sub
  Private Sub Form_Load() Handles MyBase.Load
    Dim sInf As String
    Dim iInf As Short

    setaHelpContextID(Me)

    Me.Icon = FMDI.Icon

    CR_s76CenterForm(Me)

    Me.CRTBAR1.CR_MostraTitulo(HSIS.MostraTituloTBar)
    Me.CRTBAR1.CR_SetBarra("0000001")
    ' The general option is offered only when the security manager reports no restriction
    ' (CR_Restricao = 0).
    If oSegMgr.CR_Restricao = 0 Then
      Me.chkGeral.Enabled = True
    Else
      Me.chkGeral.Enabled = False
    End If

    ' The report object gets its own connection and the session's database class before anything
    ' else uses it.
    SetaConexao(o77HeadCount.BDConexao)
    o77HeadCount.BDClasse = HSIS.BDClasse

    Call sCarregaFiliais(LstFilial)
    Call sCarregaLotacoes(LstLotacao)
    Call sCarregaCargos(LstCargo)
    Call sCarregaTpPess(LstTpPes)

    ' Module option (6, 13) decides the team break: the trimmed text "1" or "2" gives 1 or 2, and
    ' anything else, including blank, gives 0.
    Call oFAD.CR_fGetOpcaoModulo(6, 13, sInf)
    If Trim(sInf) = "1" Then
      iInf = 1
    ElseIf Trim(sInf) = "2" Then
      iInf = 2
    Else
      iInf = 0
    End If

    ' The team frame appears, and the team list is loaded, only when I_PacRelTime is nonzero and
    ' the option is 1 or 2; otherwise lstTime stays empty.
    If I_PacRelTime = 0 Or iInf = 0 Then
      Me.frQbrLT.Visible = False
    Else
      Me.frQbrLT.Visible = True
      Call sCarregaTime(Me.lstTime)
    End If

    Report1 = New CRRelMgr80.CRGerenciadorRelatorios
    Call CR_s77SetRPreviewDim(Report1, Me.Caption)

    ' Counted up per open instance; Form_Unload counts it back down.
    I_ProcGeracaoAtivo = I_ProcGeracaoAtivo + 1

  End Sub
  Private Sub Form_Unload(ByRef Cancel As Short) Handles MyBase.Unload

    ' Errors are ignored so that the decrement can never stop the form from unloading.
    On Error Resume Next
    I_ProcGeracaoAtivo = I_ProcGeracaoAtivo - 1

  End Sub
  ''' <summary>
  ''' Index 0 enables the active-only frame. Any other index first unchecks chkAtivos and then
  ''' disables the frame, so no active-only filter is left set once the frame is out of reach.
  ''' </summary>
  Private Sub opTpRel_Click(ByRef Index As Short)
    If Index = 0 Then
      Me.frAtivos.Enabled = True
    Else
      Me.chkAtivos.Value = VBLibrary.VBRUN.CheckBoxConstants.vbUnchecked
      Me.frAtivos.Enabled = False
    End If

  End Sub
  Private Sub txeCompet_GotFocus(ByRef Index As Short)
    ' The mask is set on focus: four digits, a literal slash (escaped with the backslash), then
    ' two digits.
    Me.txeCompet(Index).Mask = "####\/##"
  End Sub
End Class
