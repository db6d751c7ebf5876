' Maintains the salary reference tables of an activity group and the effective dates (vigências)
' of each table. Choosing a group in the combo fills a tree with the group's tables and, under
' each table, its dates. Clicking a node stores the chosen table, date and mode in form fields and
' then triggers a toolbar button. The toolbar handler runs include, edit, save, delete, cancel and
' print through one shared o76TabSalRef object, which each call sets up through its properties and
' which reports success as Retorno = 0. The flags lfLoading and lfFilling stop change events and
' edits from acting while fields or the tree are being filled.
Imports VB = Microsoft.VisualBasic

Friend Class f76TabReferencia
    Inherits VBLibrary.VB6Form
    ''' <summary>
    ''' Single data object reused by every operation; Form_Load gives it the connection and bank
    ''' type, so Form_Load must run before any other call on it.
    ''' </summary>
    Dim oTabSal As New o76TabSalRef
    ''' <summary>
    ''' True while EDITA copies a record into the text boxes, so the Change handlers do not alter
    ''' the toolbar buttons during that copy.
    ''' </summary>
    Dim lfLoading As Boolean
    ''' <summary>
    ''' True while sCarregaTabelas rebuilds the tree; EDITA returns at once while it is set.
    ''' </summary>
    Dim lfFilling As Boolean
    ''' <summary>
    ''' 1 while a new table is being included, 0 when editing; passed to Salva and used to word the
    ''' audit entry.
    ''' </summary>
    Dim liModoEdicao As Short
    Dim lsUsrPrivInd As String = ""
    ''' <summary>
    ''' Code of the selected group, taken from the combo text; empty while the placeholder is
    ''' selected.
    ''' </summary>
    Dim sCodGrupo As String = ""
    ''' <summary>
    ''' Code of the table whose node was clicked, or of the table just saved.
    ''' </summary>
    Dim sCodTabela As String = ""
    ''' <summary>
    ''' Tag of the clicked effective-date node, or an empty string after a table node is clicked or
    ''' after cancel.
    ''' </summary>
    Dim sDataVigencia As Object
    ''' <summary>
    ''' 0 when a table node is selected, 1 when an effective-date node is; decides what EXCLUI sends
    ''' to Exclui and whether EDITA shows the date.
    ''' </summary>
    Dim iModoOperacao As Short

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

    Private Sub cbGrupos_Click() Handles cbGrupos.Click

        ' Index 0 is the placeholder added in Form_Load, so it is treated the same as having no
        ' selection.
        If cbGrupos.ListIndex = -1 Or cbGrupos.ListIndex = 0 Then
            tvTabSal.Nodes.Clear()
            tvTabSal.Enabled = False
            sCodGrupo = ""
            CRTBAR1.CR_ClicaBotao(CRToolBar80.crEnumTBBotoes.crTBBotaoCANCELAR)
            CRTBAR1.CR_SetBarra("2022202")
        Else
            tvTabSal.Enabled = True
            ' The group code is the trimmed text before the first hyphen, so an item "A1 - Name"
            ' gives "A1"; every item after the placeholder is built with " - " in sCarregaGrupos.
            sCodGrupo = VB.Trim(VB.Left(cbGrupos.Text, VB.InStr(cbGrupos.Text, "-") - 1))
            sCarregaTabelas()
            CRTBAR1.CR_SetBarra("1022201")
        End If

    End Sub

    Private Sub cmdAtiva_Click() Handles cmdAtiva.Click
        Dim BuscaErro As Short
        On Error GoTo Trata_Erro

        ' An invalid or empty date returns without any message.
        If Not (oLib.CR_fIsDate(txeDtVigencia.FormattedText)) Then
            Exit Sub
        End If

        Me.MousePointer = VBLibrary.VBRUN.MousePointerConstants.vbHourglass

        With oTabSal
            .CodEmpresa = P_EmpTabSalar
            .CodGrupo = sCodGrupo
            .CodTabela = txCodTabela.Text
            .DataVigencia = txeDtVigencia.FormattedText
            .SetaVigencia()
            ' On success the tree is rebuilt so the " - ATIVA" suffix and the icons match the new
            ' state.
            If .Retorno = 0 Then

                sCarregaTabelas()

            End If
        End With

Trata_Fim:

        Me.MousePointer = VBLibrary.VBRUN.MousePointerConstants.vbDefault
        Exit Sub

Trata_Erro:
        BuscaErro = oErr.CR_ExibeErros(Err.Number, Err.Description, vbCritical, "Ativação", 0)
        Resume Trata_Fim

    End Sub

    Private Sub cmdIncluiVigencia_Click() Handles cmdIncluiVigencia.Click
        Dim BuscaErro As Short
        On Error GoTo Trata_Erro

        ' Requires the editing privilege for the indicator loaded in Form_Load.
        If Not (CR_f76ChecaUsrPriv(lsUsrPrivInd, CRSegMgr80.crEnumPrivilegios.crPRIVEDICAO, 0)) Then
            Exit Sub
        End If

        ' Unlike activation, an invalid date sends focus back to the date box.
        If Not (oLib.CR_fIsDate(txeDtVigencia.FormattedText)) Then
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
        End With

Trata_Fim:
        Me.MousePointer = VBLibrary.VBRUN.MousePointerConstants.vbDefault
        Exit Sub

Trata_Erro:
        BuscaErro = oErr.CR_ExibeErros(Err.Number, Err.Description, vbCritical, "Atualização", 0)
        Resume Trata_Fim

    End Sub

    Private Sub cmdNiveis_Click() Handles cmdNiveis.Click

        ' The child form is loaded first and then given its inputs; CR_Exibe is called only after
        ' all of them are set.
        VBLibrary.VB6Methods.Load6(f76TabRefNiveisNv)
        With f76TabRefNiveisNv
            .CR_CodigoGrupo = sCodGrupo
            .CR_CodigoTabela = sCodTabela
            .CR_Denominacao = txDenominacao.Text
            .CR_DataVigencia = sDataVigencia
            .CR_NroNiveis = txNroNiveis.Text
            .CR_Exibe()
        End With

    End Sub

    Private Sub Form_Load() Handles MyBase.Load

        setaHelpContextID(Me)
        Me.Icon = CType(CR77LibView.FMDI, VBLibrary.VB6Form).Icon
        Me.Top = 45
        Me.Left = 45
        CRTBAR1.CR_SetBarra("1022201")
        ' Privilege indicator checked by every CR_f76ChecaUsrPriv call in this form.
        lsUsrPrivInd = C_CES.C_Priv.TabSalRef

        With oTabSal
            .BD = CR77LibLogin.HSIS.BDConexao
            .TipoBanco = CR77LibLogin.HSIS.BDClasse
        End With

        ' The placeholder is added before the groups so that it stays at index 0.
        cbGrupos.AddItem("<Selecione um Grupo de Atividades>", -1)

        sCarregaGrupos()

    End Sub

    Private Sub sCarregaGrupos()
        Dim BuscaErro As Short
        On Error GoTo Trata_Erro

        ' Local reader: MontaSet opens the set and LeProximo moves to the next row until Retorno
        ' is no longer 0.
        Dim oGrupos As New o76Grupos

        With oGrupos
            .BD = CR77LibLogin.HSIS.BDConexao
            .TipoBanco = CR77LibLogin.HSIS.BDClasse
            .CodEmpresa = P_EmpCargo
            .TotalSet = True
            .MontaSet()
            ' When no group exists, Retorno is nonzero at once and only the placeholder remains in
            ' the list.
            Do While .Retorno = 0
                cbGrupos.AddItem(.CodGrupo & " - " & .Denominacao, -1)
                .LeProximo()
                VBLibrary.VB6Methods.DoEvents6()
            Loop
        End With

        oGrupos = Nothing

        ' Leaves the placeholder selected.
        cbGrupos.ListIndex = 0

        Exit Sub

Trata_Erro:
        BuscaErro = oErr.CR_ExibeErros(Err.Number, Err.Description, vbCritical, "Operação", 0)

    End Sub

    ''' <summary>
    ''' Rebuilds the tree from scratch with a root node, one child per table and, under each table,
    ''' one child per effective-date row. Because of On Error Resume Next, a failing step is skipped
    ''' and the loop carries on.
    ''' </summary>
    Private Sub sCarregaTabelas()
        Dim BuscaErro As Short
        On Error Resume Next

        Dim Node As VBLibrary.VB6Node
        Dim svar As String = ""
        Dim sComplemento As String = ""

        Me.MousePointer = VBLibrary.VBRUN.MousePointerConstants.vbHourglass
        lfFilling = True

        With tvTabSal
            .Nodes.Clear()
            .Indentation = 2
            .Style = VBLibrary.MSComctlLib.TreeStyleConstants.tvwTreelinesPlusMinusPictureText

            .ImageList = CR77LibView.FMDI.ImageList1

            .LabelEdit = VBLibrary.MSComctlLib.LabelEditConstants.tvwManual

            ' The root has no parent, and tvTabSal_NodeClick uses that to recognise it; its key
            ' "Root" is the parent key given to every table node.
            Node = .Nodes.Add(Nothing, VBLibrary.MSComctlLib.TreeRelationshipConstants.tvwNext, "Root", "Tabelas Salariais do Grupo " & sCodGrupo, 0, 0)

            Node.Image = 6
            Node.Expanded = True

        End With

        svar = ""
        With oTabSal
            .CodEmpresa = P_EmpCargo
            .CodGrupo = sCodGrupo
            .TotalSet = True
            .MontaSet(crEnumTBRModoMontaSet.e1tbrComDatas)

            While .Retorno = 0

                ' A table node is added only when the code differs from the previous row. Rows
                ' T1/d1, T1/d2, T2/d1 therefore give two table nodes, with two dates and one date
                ' under them.
                If .CodTabela = svar Then
                Else

                    svar = .CodTabela

                    ' Inclui as Tabelas
                    Node = tvTabSal.Nodes.Add("Root", VBLibrary.MSComctlLib.TreeRelationshipConstants.tvwChild, "TAB" & .CodTabela, .CodTabela & " - " & .Denominacao, 0, 0)
                    ' Tag keeps the bare table code, which tvTabSal_NodeClick copies into
                    ' sCodTabela.
                    Node.Tag = .CodTabela

                    Node.Image = 9
                    Node.Expanded = True

                End If

                If .Ativa = 1 Then
                    sComplemento = " - ATIVA"
                Else
                    sComplemento = ""
                End If
                ' Inclui as vigências
                Node = tvTabSal.Nodes.Add("TAB" & .CodTabela, VBLibrary.MSComctlLib.TreeRelationshipConstants.tvwChild, "VIG" & .CodTabela & .DataVigencia, "Vigência a partir de " & VBLibrary.VB6Methods.Format6(.DataVigencia, "dd/mm/yyyy", 0, 0) & sComplemento, 0, 0)
                ' The key joins "VIG", the table code and the date, so each date node has its own
                ' key; Tag keeps the raw date for sDataVigencia.
                Node.Tag = .DataVigencia

                ' Ativa = 1 selects image 14, matching the suffix above; any other value gets
                ' image 15.
                If .Ativa = 1 Then
                    Node.Image = 14
                Else
                    Node.Image = 15
                End If
                Node.Expanded = True

                ' Reads on in the same mode that MontaSet was given, so the walk stays in the row
                ' set that includes dates.
                .LeProximo(crEnumTBRModoMontaSet.e1tbrComDatas)
                VBLibrary.VB6Methods.DoEvents6()
            End While
        End With

        tvTabSal.Refresh()

Trata_Fim:
        ' Clears the flag so EDITA works again once the tree is complete.
        lfFilling = False
        Me.MousePointer = VBLibrary.VBRUN.MousePointerConstants.vbDefault
        Exit Sub

Trata_Erro:
        BuscaErro = oErr.CR_ExibeErros(Err.Number, Err.Description, vbCritical, "Carrega Tabelas", 0)
        Resume Trata_Fim

    End Sub

    ''' <summary>
    ''' If toolbar button 6 is active, asks for confirmation; on Yes the unload is cancelled and
    ''' button 6 is clicked instead.
    ''' </summary>
    Private Sub Form_QueryUnload(ByRef Cancel As Short, ByRef UnloadMode As Short) Handles MyBase.QueryUnload
        On Error Resume Next

        If CRTBAR1.CR_BotaoAtivo(6) Then
            If oErr.CR_ExibeErros(1, "", vbYesNo + vbQuestion, "Confirmação", 1) = vbYes Then
                Cancel = True
                CRTBAR1.CR_ClicaBotao(6)
            End If
        End If
    End Sub

    Private Sub Form_Unload(ByRef Cancel As Short) Handles MyBase.Unload
        On Error Resume Next

    End Sub

    Private Sub CRTBAR1_Clicado(ByVal Button As VBLibrary.VB6Button) Handles CRTBAR1.Clicado
        Dim BuscaErro As Short
        On Error GoTo Trata_Erro

        ' Button keys come from the toolbar; each Case sets the form state that the next allowed
        ' action relies on.
        Select Case Button.Key

            Case "SAI"

                VBLibrary.VB6Methods.Unload6(Me)

            Case "INCLUI"

                If Not (CR_f76ChecaUsrPriv(lsUsrPrivInd, CRSegMgr80.crEnumPrivilegios.crPRIVEDICAO, 0)) Then
                    Exit Sub
                End If

                ' Clears the edit fields and sets liModoEdicao to 1; the vigência and níveis
                ' buttons stay disabled until the table exists.
                frEdicao.Enabled = True
                frEdicao.Caption = "Inclusão"
                txCodTabela.Enabled = True
                txCodTabela.Text = ""
                txDenominacao.Text = ""
                txNroNiveis.Text = ""
                txeDtVigencia.Text = ""

                txCodTabela.SetFocus()

                liModoEdicao = 1
                cmdIncluiVigencia.Enabled = False
                cmdNiveis.Enabled = False
                CRTBAR1.CR_SetBarra("2021102")

            Case "EDITA"

                ' Ignores a request that arrives while the tree is still being filled.
                If lfFilling Then Exit Sub
                lfLoading = True
                liModoEdicao = 0
                cmdNiveis.Enabled = False
                cmdAtiva.Enabled = False

                With oTabSal
                    .CodEmpresa = P_EmpCargo
                    .CodGrupo = sCodGrupo
                    .CodTabela = sCodTabela
                    ' TotalSet False with e0tbrSemDatas reads only the selected table's own
                    ' record, without its dates.
                    .TotalSet = False

                    .MontaSet(crEnumTBRModoMontaSet.e0tbrSemDatas)
                    If .Retorno = 0 Then
                        frEdicao.Enabled = True
                        frEdicao.Caption = "Edição"
                        txCodTabela.Text = .CodTabela
                        txCodTabela.Enabled = False
                        txDenominacao.Text = .Denominacao
                        txNroNiveis.Text = CStr(.NroNiveisPorClasse)
                        CRTBAR1.CR_SetBarra("2012101")
                        ' Only with a date node selected is the date shown; the níveis and
                        ' activation buttons are enabled only when that date is not empty.
                        If iModoOperacao = 1 Then
                            txeDtVigencia.Text = sDataVigencia
                            If sDataVigencia <> "" Then
                                cmdNiveis.Enabled = True
                                cmdAtiva.Enabled = True
                            End If
                        End If
                    End If
                End With

                lfLoading = False

            Case "EXCLUI"

                If Not (CR_f76ChecaUsrPriv(lsUsrPrivInd, CRSegMgr80.crEnumPrivilegios.crPRIVEXCLUSAO, 0)) Then
                    Exit Sub
                End If

                ' With a date node selected, the stored date must be a valid date before the
                ' delete continues.
                If iModoOperacao = 1 And Not (VBLibrary.VB6Methods.IsDate6(sDataVigencia)) Then
                    VBLibrary.VB6Methods.MsgBox6("Não há mais vigências para serem excluídas, selecione a própria tabela!", vbCritical, "Crítica")
                    Exit Sub
                End If

                If oErr.CR_Msg(481, 292, "Confirmação") <> vbYes Then
                    Exit Sub
                End If

                With oTabSal
                    .CodEmpresa = P_EmpCargo
                    .CodGrupo = sCodGrupo
                    .CodTabela = sCodTabela
                    .DataVigencia = sDataVigencia
                    ' The selection mode goes along with the date, so Exclui is told whether a
                    ' table node or a date node was selected.
                    .ModoOperacao = iModoOperacao
                    .Exclui()
                    If .Retorno = 0 Then

                        ' After a successful delete, the audit entry is written and the tree is
                        ' rebuilt.
                        CRTBAR1.CR_ClicaBotao(7)

                        oAudit.CR_Registra("Tab. Sal. Ref./Exclui/Tabela: " & sCodTabela)
                        sCarregaTabelas()
                    End If
                End With

            Case "SALVA"

                If Not (CR_f76ChecaUsrPriv(lsUsrPrivInd, CRSegMgr80.crEnumPrivilegios.crPRIVEDICAO, 0)) Then
                    Exit Sub
                End If

                If VB.Trim(txCodTabela.Text) = "" Then
                    BuscaErro = oErr.CR_ExibeErros(13, "", vbCritical, "Crítica", 1)
                    txCodTabela.SetFocus()
                    Exit Sub
                End If

                If VB.Trim(txDenominacao.Text) = "" Then
                    BuscaErro = oErr.CR_ExibeErros(14, "", vbCritical, "Crítica", 1)
                    txDenominacao.SetFocus()
                    Exit Sub
                End If

                ' Checks run in order, and the first failure moves focus to the offending box.
                If Not VBLibrary.VB6Methods.IsNumeric6(txNroNiveis.Text) Then
                    BuscaErro = oErr.CR_ExibeErros(168, "", vbCritical, "Crítica", 1)
                    txNroNiveis.SetFocus()
                    Exit Sub
                End If

                ' At least 3 levels; for example 2 is rejected here. A value beyond the Short
                ' range raises an overflow that goes to Trata_Erro.
                If CShort(txNroNiveis.Text) < 3 Then
                    BuscaErro = oErr.CR_ExibeErros(679, "", vbCritical, "Crítica", 1)
                    txNroNiveis.SetFocus()
                    Exit Sub
                End If

                ' The count must be odd; for example 4 is rejected and 5 passes.
                If (CInt(txNroNiveis.Text) Mod 2) = 0 Then
                    BuscaErro = oErr.CR_ExibeErros(678, "", vbCritical, "Crítica", 1)
                    txNroNiveis.SetFocus()
                    Exit Sub
                End If

                ' The typed code becomes the current table, so later actions use the saved table.
                sCodTabela = txCodTabela.Text

                With oTabSal
                    .CodEmpresa = P_EmpCargo
                    .CodGrupo = sCodGrupo
                    .CodTabela = sCodTabela
                    .Denominacao = txDenominacao.Text
                    .NroNiveisPorClasse = CShort(txNroNiveis.Text)
                    ' BuscaChave is called on the filled object before Salva, which receives the
                    ' include or edit mode.
                    .BuscaChave()
                    .Salva(liModoEdicao)
                    ' A Retorno above 2 is shown as an error with Retorno as its code; 1 or 2
                    ' shows nothing and does not reload.
                    If .Retorno > 2 Then
                        BuscaErro = oErr.CR_ExibeErros(.Retorno, "", vbCritical, "Salva", 1)
                    ElseIf .Retorno = 0 Then

                        oAudit.CR_Registra("Tab. Sal. Ref./" & If(liModoEdicao = 1, "Inclui", "Edita") & "/Tabela: " & sCodTabela)
                        CRTBAR1.CR_ClicaBotao(CRToolBar80.crEnumTBBotoes.crTBBotaoCANCELAR)
                        sCarregaTabelas()
                    End If
                End With

            Case "CANCELA"

                ' Resets the edit frame, the date and the mode, and returns the toolbar to the
                ' layout set in Form_Load.
                frEdicao.Enabled = False
                frEdicao.Caption = "<>"
                txCodTabela.Text = ""
                txDenominacao.Text = ""
                txNroNiveis.Text = ""
                txeDtVigencia.Text = ""
                sDataVigencia = ""
                txeDtVigencia.Enabled = False

                liModoEdicao = 0
                cmdIncluiVigencia.Enabled = False
                cmdNiveis.Enabled = False
                CRTBAR1.CR_SetBarra("1022201")

            Case "IMPRIME"
                If Not (CR_f76ChecaUsrPriv(lsUsrPrivInd, CRSegMgr80.crEnumPrivilegios.crPRIVIMPRESSAO, 0)) Then
                    Exit Sub
                End If
                Me.MousePointer = VBLibrary.VBRUN.MousePointerConstants.vbHourglass

                ' The report form receives the selection through these C_CES globals.
                C_CES.P_tsrCodAtiv = sCodGrupo
                C_CES.C_tsrCodTabela = txCodTabela.Text
                C_CES.C_tsrDataVigencia = sDataVigencia

                f76TabReferenciaImp.Show(0, Nothing)
                VBLibrary.VB6Methods.DoEvents6()
                Me.Refresh()

                Me.MousePointer = VBLibrary.VBRUN.MousePointerConstants.vbDefault

        End Select

Trata_Fim:
        Exit Sub

Trata_Erro:
        lfLoading = False
        BuscaErro = oErr.CR_ExibeErros(Err.Number, Err.Description, vbCritical, "Operação", 0)
        Resume Trata_Fim
        Resume

    End Sub

    Private Sub tvTabSal_NodeClick(ByVal Node As VBLibrary.VB6Node) Handles tvTabSal.NodeClick
        Dim BuscaErro As Short
        On Error GoTo Trata_Erro

        ' Clicking the root only clicks toolbar button 7.
        If Node.Parent Is Nothing Then
            CRTBAR1.CR_ClicaBotao(7)
            Exit Sub
        End If

        ' The key prefix set in sCarregaTabelas tells a table node ("TAB") from a date node
        ' ("VIG").
        If (VB.Left(Node.Key, 3) = "TAB") Then
            iModoOperacao = 0
            sCodTabela = Node.Tag
            txeDtVigencia.Text = ""
            sDataVigencia = ""
            txeDtVigencia.Enabled = False

        Else
            iModoOperacao = 1
            ' For a date node, the table code comes from the parent table node's Tag.
            sCodTabela = Node.Parent.Tag
            sDataVigencia = Node.Tag
            txeDtVigencia.Enabled = True
        End If

        ' Button 4 is clicked only after the selection fields are set, so the toolbar handler
        ' works on the new selection.
        CRTBAR1.CR_ClicaBotao(4)

Trata_Fim:
        Exit Sub

Trata_Erro:
        BuscaErro = oErr.CR_ExibeErros(Err.Number, Err.Description, vbCritical, "Seleção", 0)
        Resume Trata_Fim

    End Sub

    ''' <summary>
    ''' Editing the name by hand, outside an EDITA load, changes the Salva and Cancela button
    ''' status.
    ''' </summary>
    Private Sub txDenominacao_Change() Handles txDenominacao.Change
        If Not lfLoading Then
            CRTBAR1.CR_SetBotao(CRToolBar80.crEnumTBBotoes.crTBBotaoSALVA, CRToolBar80.crEnumTBBotaoStatus.crTBBotaoStatusDESLIGADO)
            CRTBAR1.CR_SetBotao(CRToolBar80.crEnumTBBotoes.crTBBotaoCANCELAR, CRToolBar80.crEnumTBBotaoStatus.crTBBotaoStatusDESLIGADO)
        End If
    End Sub

    Private Sub txeDtVigencia_Change() Handles txeDtVigencia.Change
        If Not lfLoading Then
            ' An empty date disables both the inclusion and the activation of a date; a non-empty
            ' date enables only the inclusion.
            If CRLib80.CRBiblioteca.GetTextBoxValue(txeDtVigencia) = "" Then
                cmdIncluiVigencia.Enabled = False
                cmdAtiva.Enabled = False
            Else
                cmdIncluiVigencia.Enabled = True
            End If
        End If
    End Sub

    ''' <summary>
    ''' Same toolbar update as txDenominacao_Change, for changes to the level count.
    ''' </summary>
    Private Sub txNroNiveis_Change() Handles txNroNiveis.Change
        If Not lfLoading Then
            CRTBAR1.CR_SetBotao(CRToolBar80.crEnumTBBotoes.crTBBotaoSALVA, CRToolBar80.crEnumTBBotaoStatus.crTBBotaoStatusDESLIGADO)
            CRTBAR1.CR_SetBotao(CRToolBar80.crEnumTBBotoes.crTBBotaoCANCELAR, CRToolBar80.crEnumTBBotaoStatus.crTBBotaoStatusDESLIGADO)
        End If
    End Sub

    ''' <summary>
    ''' Enter (13), comma (44) and period (46) are discarded, so the level count cannot take decimal
    ''' separators from the keyboard.
    ''' </summary>
    Private Sub txNroNiveis_KeyPress(ByRef KeyAscii As Short) Handles txNroNiveis.KeyPress
        If KeyAscii = 13 Then
            KeyAscii = 0
        End If
        If KeyAscii = 44 Then
            KeyAscii = 0
        End If
        If KeyAscii = 46 Then
            KeyAscii = 0
        End If
    End Sub

End Class
