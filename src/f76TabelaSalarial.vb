' Maintains salary tables for the activity group picked in the combo box. Each table is shown in a
' tree with one child node per effective date (vigência). Choosing a group fills the tree through
' sCarregaTabelas, and clicking a node stores the selected table, date and active flag in form
' fields. The toolbar handler reads those fields to include, edit, delete, save, cancel or print.
' Every change goes through the shared oTabSal object, which gets its connection in Form_Load and
' then takes key properties before each MontaSet, Salva, IncluiVigencia or SetaVigencia call;
' Retorno 0 means success.
Option Strict Off
Option Explicit On

Imports VB = Microsoft.VisualBasic
Imports VBLibrary
Imports CRToolBar80
Imports CRSegMgr80
Partial Friend Class f76TabelaSalarial
	Inherits VBLibrary.VB6Form
	'
   ' Cadastro de Tabelas Salariais
   '
   ' Parâmetros Gerais
   '   1: Tipo Step: Fixo
   '          Variável
   '   2: Base Salário: Mensal (máximo do cargo)
   '                    Hora (para cálculo de salário por hora)
   ' Parâmetros Setorial
   '   1: Tabela Salarial Independente
   '      Tabela Salarial Vinculada Sindicato
   '
   Private oTabSal As New o76TabelaSalarial
   'Local;
   Private lfLoading As Boolean
   ''' <summary>
   ''' Set to 1 by INCLUI and to 0 by CANCELA, then passed to oTabSal.Salva. EDITA leaves it
   ''' unchanged, so after a cancel an edit saves with 0 and is audited as "Edita".
   ''' </summary>
   Private liModoEdicao As Short
   Dim lsUsrPrivInd As String = ""
   ''' <summary>
   ''' The group code cut from the combo text. An empty value means no group is selected.
   ''' </summary>
   Dim sCodGrupo As String = ""
   ''' <summary>
   ''' The table code taken from the clicked tree node. SALVA overwrites it with the typed code.
   ''' </summary>
   Dim sCodTabela As String = ""
   ''' <summary>
   ''' Whether the selected effective date, or any date of the selected table, is labelled active in
   ''' the tree. EXCLUI refuses to delete while it is True.
   ''' </summary>
   Dim bAtiva As Boolean
   ''' <summary>
   ''' Holds the Tag of the clicked effective-date node, which is the DataVigencia value read from
   ''' the record set, or "" after a table node or a cancel.
   ''' </summary>
   Dim sDataVigencia As Object
   ''' <summary>
   ''' 0 when a table node was clicked and 1 when an effective-date node was clicked. EDITA enables
   ''' levels, chart and activation only in mode 1.
   ''' </summary>
   Dim iModoOperacao As Short
   Dim bExisteSteps As Boolean
   Private Sub cbGrupos_Click() Handles cbGrupos.Click
       ' Index 0 is the placeholder item added in Form_Load, and -1 means nothing is selected.
       ' Both clear the tree and cancel any edit.
       If cbGrupos.ListIndex = -1 Or cbGrupos.ListIndex = 0 Then
           tvTabSal.Nodes.Clear()
           tvTabSal.Enabled = False
           sCodGrupo = ""
           CRTBAR1.CR_ClicaBotao(crEnumTBBotoes.e7tbCancelar)
           CRTBAR1.CR_SetBarra("2022202")
       Else
           tvTabSal.Enabled = True
           ' Items are built as code & " - " & name, so the code is the text before the first
           ' hyphen. For "012 - Operários", InStr gives 5, Left takes "012 " and Trim leaves
           ' "012". The placeholder has no hyphen, which is why it is filtered out above.
           sCodGrupo = Trim(VB.Left(cbGrupos.Text, InStr(cbGrupos.Text, "-") - 1))
           sCarregaTabelas()
           CRTBAR1.CR_SetBarra("1022201")
       End If
   End Sub

   Private Sub cmdAtiva_Click() Handles cmdAtiva.Click
       On Error GoTo TrataErro
       If Not CR_f76ChecaUsrPriv(lsUsrPrivInd, crEnumPrivilegios.e2priPodeIncluir, 0) Then
           Exit Sub
       End If
       ' The activation date comes from the formatted date box and must parse as a date; otherwise
       ' focus returns to the box and nothing is sent.
       If Not oLib.CR_fIsDate(txeDtVigencia.FormattedText) Then
           txeDtVigencia.SetFocus()
           Exit Sub
       End If
       Me.MousePointer = VBLibrary.VBRUN.MousePointerConstants.vbHourglass
       With oTabSal
           .CodEmpresa = P_EmpTabSalar
           .CodGrupo = sCodGrupo
           ' The table code here is read from the edit box, while IncluiVigencia below uses
           ' sCodTabela from the tree.
           .CodTabela = txCodTabela.Text
           .DataVigencia = txeDtVigencia.FormattedText
           ' The global "table linked to union" parameter and the union code are passed so
           ' SetaVigencia receives the same linkage the form shows.
           .TabVincSind = P_tbsParGbl4
           .CodSindicato = txCodSind.Text
           .SetaVigencia()
           If .Retorno = 0 Then
               sCarregaTabelas()
               CRTBAR1.CR_ClicaBotao(crEnumTBBotoes.e7tbCancelar)
           End If
       End With
Sair:
       Me.MousePointer = VBLibrary.VBRUN.MousePointerConstants.vbDefault
       Exit Sub
TrataErro:
       oErr.CR_ExibeErros(Err.Number, Err.Description, MsgBoxStyle.Critical, "Ativação", 0)
       ' Resume Sair makes sure the hourglass pointer set above is reset even when the call raises
       ' an error.
       Resume Sair
   End Sub

   Private Sub cmdGrafico_Click() Handles cmdGrafico.Click

   End Sub

   Private Sub cmdIncluiVigencia_Click() Handles cmdIncluiVigencia.Click
       '
       On Error GoTo TrataErro
       If Not CR_f76ChecaUsrPriv(lsUsrPrivInd, crEnumPrivilegios.e2priPodeIncluir, 0) Then
           Exit Sub
       End If
       If Not oLib.CR_fIsDate(txeDtVigencia.FormattedText) Then
           txeDtVigencia.SetFocus()
           Exit Sub
       End If
       Me.MousePointer = VBLibrary.VBRUN.MousePointerConstants.vbHourglass
       With oTabSal
           .CodEmpresa = P_EmpTabSalar
           .CodGrupo = sCodGrupo
           .CodTabela = sCodTabela
           .DataVigencia = txeDtVigencia.FormattedText
           .IncluiVigencia()
           If .Retorno = 0 Then
               sCarregaTabelas()
           End If
           ' Unlike activation, the edit panel is cancelled whether or not IncluiVigencia
           ' succeeded. Only a success reloads the tree.
           CRTBAR1.CR_ClicaBotao(crEnumTBBotoes.e7tbCancelar)
       End With
Sair:
       Me.MousePointer = VBLibrary.VBRUN.MousePointerConstants.vbDefault
       Exit Sub
TrataErro:
       oErr.CR_ExibeErros(Err.Number, Err.Description, MsgBoxStyle.Critical, "Atualização", 0)
       Resume Sair
   End Sub

   Private Sub cmdNiveis_Click() Handles cmdNiveis.Click
       ' The levels form is loaded and then given the current selection before Exibe. BaseValor
       ' maps the first option button to 0 and any other choice to 1, the same mapping SALVA uses.
       VB6Methods.Load6(My.Forms.f76TabSalNiveis)
       With My.Forms.f76TabSalNiveis
           .CodigoGrupo = sCodGrupo
           .CodigoTabela = sCodTabela
           .Denominacao = txDenominacao.Text
           .DataVigencia = sDataVigencia
           .BaseValor = If(optValor(0).Value = True, 0, 1)
           .Ativa = bAtiva
           .Exibe()
       End With
   End Sub

   Private Sub cmdPList_Click() Handles cmdPList.Click
       ' The hourglass stays on after Ativa. PL1_Change or PL1_TrapError restores the pointer when
       ' the picklist returns.
       Me.MousePointer = VBLibrary.VBRUN.MousePointerConstants.vbHourglass
       PL1.DBClasse = HSIS.BDClasse
       PL1.DBConexao = HSIS.BDConexao
       PL1.Tipo = CRPLst80.crEnumTipoPickList.e0PL_Normal
       PL1.Titulo = "Sindicatos"
       PL1.Campo1 = "sinCodSindicato"
       PL1.Campo2 = "sinNomeSindicato"
       ' Lists only unions whose sinHabilitado is null or 0. The chosen code and name come back
       ' through PL1_Change as Retorno1 and Retorno2.
       PL1.Sql = "SINDICATO WHERE (sinHabilitado Is Null or sinHabilitado = 0)"
       PL1.SqlOrdCod = "ORDER BY sinCodSindicato ASC"
       PL1.SqlOrdAlfa = "ORDER BY sinNomeSindicato ASC"
       PL1.Ativa()
   End Sub

   Private Sub Form_Load() Handles MyBase.Load
       setaHelpContextID(Me)
       ' Posição padrão da tela
       On Error Resume Next
       Me.Icon = FMDI.Icon
       Me.Top = 45
       Me.Left = 45
       lsUsrPrivInd = C_CES.C_Priv.TabSal
       CRTBAR1.CR_SetBarra("1022201")
       lblSindicato.Caption = ""
       Dim bFl As Boolean
       Dim ArgRetLocal As String = ""

       lblTipoStep.Text = "Tipo Step: Fixo"
       ' Module option 3/10 decides only the step-type label: "1" shows Variável and any other
       ' value keeps Fixo.
       oFad.CR_fGetOpcaoModulo(3, 10, ArgRetLocal)
       If Trim(ArgRetLocal) = "1" Then lblTipoStep.Text = "Tipo Step: Variável"

       With oTabSal
           ' The connection is given to oTabSal once here. Later calls in this form set only key
           ' fields, so they depend on this having run first.
           .BD = HSIS.BDConexao
           .TipoBanco = HSIS.BDClasse
       End With
       bFl = oFad.CR_fGetParametrosSistema(CRLibFAD80.crEnumFAD_TipoGEF.Nulo, "", 0, 4, I_sArgRet)
       ' An empty result leaves P_tbsParGbl4 as it was. The value 1 means tables are linked to a
       ' union, which enables the union frame in INCLUI and makes the union mandatory in SALVA.
       If I_sArgRet <> "" Then
           P_tbsParGbl4 = Val(I_sArgRet)
       End If

       If P_tbsParGbl4 = 1 Then
           pnlParam4.Caption = "Tabela Salarial Vinculada a Sindicato"
       Else
           pnlParam4.Caption = "Tabela Salarial Independente"
       End If
       ' The placeholder goes in first so it takes index 0, which cbGrupos_Click treats as "no
       ' group".
       cbGrupos.AddItem("<Selecione um Grupo de Atividades>", -1)
       sCarregaGrupos()
   End Sub

   Private Sub sCarregaGrupos()
       On Error GoTo TrataErro
       Dim oGrp = New o76Grupos
       With oGrp
           .BD = HSIS.BDConexao
           .TipoBanco = HSIS.BDClasse
           .CodEmpresa = P_EmpCargo
           .TotalSet = True
           ' MontaSet opens the full set and each LeProximo moves to the next record. The loop
           ' ends when Retorno becomes non-zero, so an empty set adds no groups.
           .MontaSet()
           Do While .Retorno = 0
               cbGrupos.AddItem(.CodGrupo & " - " & .Denominacao, -1)
               .LeProximo()
               VB6Methods.DoEvents6()
           Loop
       End With
       ' Selects the placeholder so the form starts with no group chosen.
       cbGrupos.ListIndex = 0
Sair:
       Exit Sub
TrataErro:
       oErr.CR_ExibeErros(Err.Number, Err.Description, MsgBoxStyle.Critical, "Carrega Grupos", 0)
       Resume Sair
   End Sub

   Private Sub sCarregaTabelas()
       On Error GoTo TrataErro
       Dim oNode As VB6Node
       Dim sTab As String = ""
       Dim sTipo As String = ""
       Me.MousePointer = VBLibrary.VBRUN.MousePointerConstants.vbHourglass
       With tvTabSal
           .Nodes.Clear()
           .Indentation = 2
           .Style = VBLibrary.MSComctlLib.TreeStyleConstants.tvwTreelinesPlusMinusPictureText
           .ImageList = CObj(FMDI).ImageList1
           .LabelEdit = VBLibrary.MSComctlLib.LabelEditConstants.tvwManual
           ' A root node has no parent, which tvTabSal_NodeClick uses to tell it apart from table
           ' and date nodes.
           oNode = .Nodes.Add(Nothing, 2, "Root", "Tabelas Salariais do Grupo " & sCodGrupo, 0, 0)
           oNode.Image = 6
           oNode.Expanded = True
       End With
       sTab = ""
       With oTabSal
           .CodEmpresa = P_EmpCargo
           .CodGrupo = sCodGrupo
           .TotalSet = True
           .MontaSet(crEnumTBSModoMontaSet.e1tbsComDatas)
           Do While .Retorno = 0
               ' A table node is created only when the table code changes from the previous
               ' record. This relies on records for the same table arriving one after another;
               ' otherwise a second node with the same "TAB" key would be added and the error
               ' handler would run.
               If .CodTabela <> sTab Then
                   sTab = .CodTabela
                   oNode = tvTabSal.Nodes.Add("Root", 4, "TAB" & .CodTabela, .CodTabela & " - " & .Denominacao, 0, 0)
                   oNode.Tag = .CodTabela
                   oNode.Image = 9
                   oNode.Expanded = True
               End If
               ' The " - ATIVA" suffix is more than display text. tvTabSal_NodeClick and
               ' sVerificaFilhotesAtivos find active dates by searching node text for "ATIVA".
               If .Ativa = 1 Then sTipo = " - ATIVA" Else sTipo = ""
               ' The key joins table code and date, so each date node is unique within its table.
               ' The Tag keeps the raw date for later reads into sDataVigencia.
               oNode = tvTabSal.Nodes.Add("TAB" & .CodTabela, 4,
                                          "VIG" & .CodTabela & .DataVigencia,
                                          "Vigência a partir de " &
                                          VB6Methods.Format6(.DataVigencia, "dd/mm/yyyy", 0, 0) & sTipo, 0, 0)
               oNode.Tag = .DataVigencia
               If .Ativa = 1 Then oNode.Image = 14 Else oNode.Image = 15
               oNode.Expanded = True
               ' LeProximo gets the same with-dates mode as MontaSet so the cursor keeps returning
               ' one record per effective date.
               .LeProximo(crEnumTBSModoMontaSet.e1tbsComDatas)
               VB6Methods.DoEvents6()
           Loop
       End With
       tvTabSal.Refresh()
Sair:
       Me.MousePointer = VBLibrary.VBRUN.MousePointerConstants.vbDefault
       Exit Sub
TrataErro:
       oErr.CR_ExibeErros(Err.Number, Err.Description, MsgBoxStyle.Critical, "Carrega Tabelas", 0)
       Resume Sair
   End Sub

   Private Sub Form_QueryUnload(ByRef Cancel As Short, ByRef UnloadMode As Short) Handles MyBase.QueryUnload
       On Error Resume Next
       ' A Save button that is still enabled means there are pending changes. Answering Yes
       ' cancels the close and runs Save instead. Answering No lets the form close and drops the
       ' changes.
       If CRTBAR1.CR_BotaoAtivo(crEnumTBBotoes.e6tbSalvar) Then
           If oErr.CR_ExibeErros(1, "", MsgBoxStyle.YesNo + MsgBoxStyle.Question, "Confirmação", 1) = MsgBoxResult.Yes Then
               Cancel = -1
               CRTBAR1.CR_ClicaBotao(crEnumTBBotoes.e6tbSalvar)
           End If
       End If
   End Sub

   Private Sub optValor_Click(ByRef Index As Short)
       ' lfLoading is True while EDITA fills the fields, so programmatic changes do not enable
       ' Save and Cancel as if the user had edited.
       If Not lfLoading Then
           CRTBAR1.CR_SetBotao(crEnumTBBotoes.e6tbSalvar, 1)
           CRTBAR1.CR_SetBotao(crEnumTBBotoes.e7tbCancelar, 1)
       End If
   End Sub
   Private Sub optStep_Click(ByRef Index As Short)
       If Not lfLoading Then
           CRTBAR1.CR_SetBotao(crEnumTBBotoes.e6tbSalvar, 1)
           CRTBAR1.CR_SetBotao(crEnumTBBotoes.e7tbCancelar, 1)
       End If
   End Sub

   Private Sub PL1_Change(ByVal Indice As Short, ByVal Status As Boolean) Handles PL1.Change

       ' A Status of False means the picklist was closed without a choice, so the union fields
       ' keep their values.
       If Status = True Then
           txCodSind.Text = PL1.Retorno1
           lblSindicato.Caption = PL1.Retorno2
       End If
       Me.MousePointer = VBLibrary.VBRUN.MousePointerConstants.vbDefault

   End Sub

   Private Sub PL1_TrapError(ByVal Tipo As Short, ByVal CodErro As Integer, ByVal Descricao As String, ByVal OndeOcorreu As String) Handles PL1.TrapError
       oErr.CR_ExibeErros(CodErro, Descricao, MsgBoxStyle.Critical, "Picklist", Tipo)
       Me.MousePointer = VBLibrary.VBRUN.MousePointerConstants.vbDefault
   End Sub

   Private Sub CRTBAR1_Clicado(ByVal Button As VBLibrary.VB6Button) Handles CRTBAR1.Clicado
       On Error GoTo TrataFClicado

       Dim Botao As String = Button.Key

       Select Case Botao
           '
       Case Is = "SAI"
           VB6Methods.Unload6(Me)
           '
       Case Is = "INCLUI"
           ' Inclusion needs the include privilege. The fields are cleared, the code box is
           ' unlocked, and the first base option is selected as the default.
           If Not CR_f76ChecaUsrPriv(lsUsrPrivInd, crEnumPrivilegios.e2priPodeIncluir, 0) Then
               Exit Sub
           End If
           frEdicao.Enabled = True
           frEdicao.Caption = "Inclusão"
           txCodTabela.Enabled = True
           txCodTabela.Text = ""
           txDenominacao.Text = ""
           txCodSind.Text = ""
           txeDtVigencia.Text = ""
           lblSindicato.Caption = ""
           optValor(0).Value = True
           txCodTabela.SetFocus()
           ' The union frame and picklist are enabled only when tables are linked to unions. This
           ' matches the extra check in SALVA.
           If P_tbsParGbl4 = 1 Then
               frSindicato.Enabled = True
               cmdPList.Enabled = True
           Else
               frSindicato.Enabled = False
               cmdPList.Enabled = False
           End If

           liModoEdicao = 1
           cmdIncluiVigencia.Enabled = False
           cmdNiveis.Enabled = False
           CRTBAR1.CR_SetBarra("2021102")
           '
       Case Is = "EDITA"
           ' Blocks the change handlers while fields are filled from the record. TrataFClicado
           ' also resets it so an error here does not leave them blocked.
           lfLoading = True
           cmdNiveis.Enabled = False
           cmdGrafico.Enabled = False
           cmdAtiva.Enabled = False
           With oTabSal
               .CodEmpresa = P_EmpCargo
               .CodGrupo = sCodGrupo
               .CodTabela = sCodTabela
               ' TotalSet False together with the without-dates mode reads only the selected
               ' table's own record. Editing therefore changes table data, not a particular
               ' effective date.
               .TotalSet = False
               .MontaSet(crEnumTBSModoMontaSet.e0tbsSemDatas)
               If .Retorno = 0 Then
                   frEdicao.Enabled = True
                   frEdicao.Caption = "Edição"
                   txCodTabela.Text = .CodTabela
                   txCodTabela.Enabled = False
                   txDenominacao.Text = .Denominacao
                   txCodSind.Text = .CodSindicato
                   ' BaseValor indexes the option-button array directly, so it must be 0 or 1.
                   optValor(.BaseValor).Value = True
                   lblSindicato.Caption = oModObj.CR_fGetNomeSindicato(.CodSindicato)
                   CRTBAR1.CR_SetBarra("2012101")
                   ' Levels, chart and activation are enabled only when an effective-date node was
                   ' clicked and a date is present.
                   If iModoOperacao = 1 Then
                       txeDtVigencia.Text = sDataVigencia
                       If sDataVigencia <> "" Then
                           cmdNiveis.Enabled = True
                           cmdGrafico.Enabled = True
                           cmdAtiva.Enabled = True
                       End If
                   End If
               End If
           End With
           lfLoading = False
           '
       Case Is = "EXCLUI"
           If Not CR_f76ChecaUsrPriv(lsUsrPrivInd, crEnumPrivilegios.e3priPodeExcluir, 0) Then
               Exit Sub
           Else
               ' bAtiva comes from the last node click. For a table node it is True if any of its
               ' dates is active.
               If bAtiva Then
                   MessageBox.Show("Não é possível excluir o registro por ter conteúdo ativo em uso!", "Crítica", MessageBoxButtons.OK, MessageBoxIcon.Information)
                   Exit Sub
               Else
                   VB6Methods.Load6(My.Forms.f76TabSalExclui)
                   With My.Forms.f76TabSalExclui
                       .CodigoGrupo = sCodGrupo
                       .CodigoTabela = sCodTabela
                       .Denominacao = txDenominacao.Text
                       .DataVigencia = sDataVigencia
                       .Exibe()
                       ' C_CES.P_CodRetorno is read after the delete form's Exibe returns. Only 0
                       ' leads to cancel, audit and a tree reload.
                       If C_CES.P_CodRetorno = 0 Then
                           CRTBAR1.CR_ClicaBotao(crEnumTBBotoes.e7tbCancelar)
                           oAudit.CR_Registra("Tabela Salarial/Exclui/Tabela: " & sCodTabela)
                           sCarregaTabelas()
                       End If
                   End With
               End If
           End If
           '
           '
       Case Is = "SALVA"
           If Not CR_f76ChecaUsrPriv(lsUsrPrivInd, crEnumPrivilegios.e2priPodeIncluir, 0) Then
               Exit Sub
           Else
               ' Checks run in order: code, then name, then union when tables are linked. The
               ' first failure shows its message number, focuses the field and stops.
               If Trim(txCodTabela.Text) = "" Then
                   oErr.CR_ExibeErros(13, "", MsgBoxStyle.Critical, "Crítica", 1)
                   txCodTabela.SetFocus()
                   Exit Sub
               End If
               If Trim(txDenominacao.Text) = "" Then
                   oErr.CR_ExibeErros(14, "", MsgBoxStyle.Critical, "Crítica", 1)
                   txDenominacao.SetFocus()
                   Exit Sub
               End If
               If P_tbsParGbl4 = 1 Then
                   If Trim(txCodSind.Text) = "" Then
                       oErr.CR_ExibeErros(346, "", MsgBoxStyle.Critical, "Crítica", 1)
                       cmdPList.SetFocus()
                       Exit Sub
                   End If
               End If
               ' sCodTabela is updated before saving so the audit text and later node operations
               ' use the typed code.
               sCodTabela = txCodTabela.Text
               With oTabSal
                   .CodEmpresa = P_EmpCargo
                   .CodGrupo = sCodGrupo
                   .CodTabela = sCodTabela
                   .Denominacao = txDenominacao.Text
                   .CodSindicato = txCodSind.Text
                   .BaseValor = If(optValor(0).Value = True, 0, 1)
                   ' BuscaChave is called on the filled key before Salva.
                   Dim bl As Boolean = .BuscaChave()
                   .Salva(liModoEdicao)

                   ' Codes above 2 are shown as error messages. 0 writes the audit entry, cancels
                   ' editing and reloads the tree. Retorno values 1 and 2 do neither.
                   If .Retorno > 2 Then
                       oErr.CR_ExibeErros(.Retorno, "", MsgBoxStyle.Critical, "Salva", 1)
                   ElseIf .Retorno = 0 Then
                       oAudit.CR_Registra("Tabelas Salariais/" &
                           If(liModoEdicao = 1, "Inclui", "Edita") & "/Tabela: " & sCodTabela)
                       CRTBAR1.CR_ClicaBotao(crEnumTBBotoes.e7tbCancelar)
                       sCarregaTabelas()
                   End If
               End With
           End If
'
       Case Is = "CANCELA"
           frEdicao.Enabled = False
           frEdicao.Caption = "<>"
           txCodTabela.Text = ""
           txDenominacao.Text = ""
           txCodSind.Text = ""
           txeDtVigencia.Text = ""
           ' Clears the stored effective date but keeps sCodTabela and bAtiva from the last node
           ' click.
           sDataVigencia = ""
           lblSindicato.Caption = ""
           txeDtVigencia.Enabled = False
           cmdPList.Enabled = False
           liModoEdicao = 0
           cmdIncluiVigencia.Enabled = False
           cmdNiveis.Enabled = False
           CRTBAR1.CR_SetBarra("1022201")
           '
       Case Is = "IMPRIME"
           If Not CR_f76ChecaUsrPriv(lsUsrPrivInd, crEnumPrivilegios.e4priPodeImpressao, 0) Then
               Exit Sub
           Else
               Me.MousePointer = VBLibrary.VBRUN.MousePointerConstants.vbHourglass
               ' The print form gets its selection through C_CES fields, so they must be set
               ' before Show.
               C_CES.P_tbsCodAtiv = sCodGrupo
               C_CES.P_tbsCodTabSal = txCodTabela.Text
               C_CES.P_tbsDtCompetencia = sDataVigencia
               My.Forms.f76TabelaSalarialImp.Show(0, Nothing)
               VB6Methods.DoEvents6()
               Refresh()
               Me.MousePointer = VBLibrary.VBRUN.MousePointerConstants.vbDefault
           End If

       End Select

Sair:
       Exit Sub

TrataFClicado:
       lfLoading = False
       oErr.CR_ExibeErros(Err.Number, Err.Description, MsgBoxStyle.Critical, "Operação", 0)
       Resume Sair

   End Sub

   Private Sub tvTabSal_NodeClick(Node1 As VB6Node) Handles tvTabSal.NodeClick
       '
       On Error GoTo TrataErro
       ' The root node has no parent, and clicking it simply cancels any edit.
       If Node1.Parent Is Nothing Then
           'Root
           CRTBAR1.CR_ClicaBotao(crEnumTBBotoes.e7tbCancelar)
       Else
           ' Reset before each branch because sVerificaFilhotesAtivos only ever sets it to True.
           bAtiva = False
           If VB.Left(Node1.Key, 3) = "TAB" Then
               'Nivel 1
               iModoOperacao = 0
               sCodTabela = Node1.Tag
               'Verifica qualquer vigencia da tabela ativa
               Call sVerificaFilhotesAtivos(Node1, bAtiva)
               txeDtVigencia.Text = ""
               sDataVigencia = ""
               ' With a table node selected there is no date, so the date box is cleared and
               ' locked. This also keeps the include and activate buttons off.
               txeDtVigencia.Enabled = False
           Else
               'Nivel 2-Vigencia
               iModoOperacao = 1
               sCodTabela = Node1.Parent.Tag
               ' A date node is active when its label has the " - ATIVA" suffix added by
               ' sCarregaTabelas.
               bAtiva = IIf(Node1.Text.IndexOf("ATIVA") > -1, True, False)
               sDataVigencia = Node1.Tag
               txeDtVigencia.Enabled = True
           End If
           ' Fires the toolbar's record button after the selection fields above are set, so later
           ' toolbar actions read them.
           CRTBAR1.CR_ClicaBotao(crEnumTBBotoes.e4tbRegistro)
       End If
Sair:
       Exit Sub
TrataErro:
       oErr.CR_ExibeErros(Err.Number, Err.Description, MsgBoxStyle.Critical, "Seleção", 0)
       Resume Sair
   End Sub
   ''' <summary>
   ''' Walks the children of pNode from the first one using Next and stops at the first label
   ''' containing "ATIVA". pRet is only raised, never lowered, so the caller must clear it first.
   ''' With no children it keeps its value.
   ''' </summary>
   Private Sub sVerificaFilhotesAtivos(pNode As VB6Node, ByRef pRet As Boolean)
       Dim nFilhos As Short = 0
       Dim oNo As VB6Node
       oNo = tvTabSal.Nodes(pNode.Index)
       nFilhos = oNo.Children
       If nFilhos <> 0 Then
           oNo = oNo.Child.FirstSibling
           For i As Integer = 1 To nFilhos
               If Not pRet Then
                   pRet = IIf(oNo.Text.IndexOf("ATIVA") > -1, True, False)
               End If
               If pRet Then
                   Exit For
               End If
               oNo = oNo.Next
           Next
       End If

   End Sub
   Private Sub txCodSind_Change() Handles txCodSind.Change

       If Not lfLoading Then
           CRTBAR1.CR_SetBotao(crEnumTBBotoes.e6tbSalvar, 1)
           CRTBAR1.CR_SetBotao(crEnumTBBotoes.e7tbCancelar, 1)
       End If

   End Sub

   Private Sub txDenominacao_Change() Handles txDenominacao.Change
       If Not lfLoading Then
           CRTBAR1.CR_SetBotao(crEnumTBBotoes.e6tbSalvar, 1)
           CRTBAR1.CR_SetBotao(crEnumTBBotoes.e7tbCancelar, 1)
       End If
   End Sub

   Private Sub txeDtVigencia_Change() Handles txeDtVigencia.Change

       If Not lfLoading Then
           ' An empty date disables both include-date and activate. A filled date enables only
           ' include-date, because activation is enabled by EDITA once a date node was selected.
           If CRLib80.CRBiblioteca.GetTextBoxValue(txeDtVigencia) = "" Then
               cmdIncluiVigencia.Enabled = False
               cmdAtiva.Enabled = False
           Else
               cmdIncluiVigencia.Enabled = True
           End If
       End If

   End Sub
End Class
