' Runs a report over CES_SALARIO_ALTPROG rows, filtered and grouped by the options on this form.
' The option groups, the pick list and the filial selector only update controls and the fields
' sLotac and iNroFilial. The toolbar's IMPRIME button calls sImprime, which validates the
' competence range, turns the current choices into a selection formula plus four numbered report
' formulas, and runs Report1. The scope options (optOpc) decide which grouping options
' (optOpcEmis) are enabled, and the grouping chosen decides whether the page-numbering checkbox
' can be used.
Option Explicit On
Imports VB = Microsoft.VisualBasic
Friend Class f76RelSalProgramado
    Inherits VBLibrary.VB6Form

    'Sinaliza se foi informado lotação
    Dim sLotac As String = ""

    ''' <summary>
    ''' Sent to the report as TpRes: 1, 2 or 3 for optOpcEmis 0, 1 or 2. The field keeps its value
    ''' between prints, so a scope and grouping pair that matches no branch in sImprime leaves the
    ''' previous value (0 before the first print).
    ''' </summary>
    Dim intTpRes As Short

    ''' <summary>
    ''' Set by CRFILIAL1_Resposta, and 0 when the selector answers without a choice; appended
    ''' unquoted to the filial and lotação clauses.
    ''' </summary>
    Dim iNroFilial As Short

    'Parametro da função de emissão de relatório
    Dim Report1 As New CRRelMgr80.CRGerenciadorRelatorios

    'Imprime o relatório
    Private Sub sImprime()
        ' Every validation exits before the pointer changes, so none of them needs cleanup. After
        ' that point every exit passes through L0, so the pointer is reset even when an error
        ' jumps to L1.
        Dim sqlstring As String = ""
        Dim iRet As Short, iCompetDe, iCompetAte As Integer

        On Error GoTo L1

        ' A blank field skips validation. A non-blank field that CR_fValidaCompetencia rejects
        ' (nonzero return) shows message 535 and gets the focus back.
        If Trim(CRLib80.CRBiblioteca.GetTextBoxValue(txeCompet.Item(0))) <> "" Then
            If CR77Lib.oLib.CR_fValidaCompetencia(txeCompet(0).Text) <> 0 Then
                CR77Lib.oErr.CR_Msg(535, 16, "Crítica")
                txeCompet(0).SetFocus()
                Exit Sub
            End If
        End If

        If Trim(CRLib80.CRBiblioteca.GetTextBoxValue(txeCompet.Item(1))) <> "" Then
            If CR77Lib.oLib.CR_fValidaCompetencia(txeCompet(1).Text) <> 0 Then
                CR77Lib.oErr.CR_Msg(535, 16, "Crítica")
                txeCompet(1).SetFocus()
                Exit Sub
            End If
        End If

        ' Under the YYYY/MM mask, the four year digits and the two month digits join into one
        ' six-digit YYYYMM number, so numeric order is year then month. A blank field gives
        ' Val("") = 0.
        iCompetDe = VB.Val(Mid(txeCompet.Item(0).Text, 1, 4) & Mid(txeCompet.Item(0).Text, 6, 2))
        iCompetAte = VB.Val(Mid(txeCompet.Item(1).Text, 1, 4) & Mid(txeCompet.Item(1).Text, 6, 2))

        ' A blank field counts as 0 here. A filled From with a blank To always fails this check,
        ' while a blank From with a filled To passes and later adds no competence filter at all.
        If iCompetDe > iCompetAte Then
            CR77Lib.oErr.CR_Msg(283, 16, "Crítica")
            txeCompet(1).SetFocus()
            Exit Sub
        End If

        'Informar o nome da lotação
        If optOpc(3).Value = True Then
            ' Only the displayed name is checked, not sLotac, and the focus goes to the pick list
            ' button.
            If Trim(txNomeLotacao.Text) = "" Then
                VBLibrary.VB6Methods.MsgBox6("Informe a Lotação!", MsgBoxStyle.Information, "Crítica")
                cmdPLst(1).SetFocus()
                Exit Sub
            End If
        End If

        Me.MousePointer = 11
        CR77LibRelats.CR_s77SetRPreviewDim(Report1, Me.Caption)

        Report1.LogOnServer(CR77Lib.CR_oRegConexao.FonteDados, CR77Lib.CR_oRegConexao.UserID, CR77Lib.CR_oRegConexao.UserPWD)

        sqlstring = ""

        ' Under the general scope (optOpc 0) no company clause is written, so the string may still
        ' be empty. The filial and lotação branches start with " AND " because they run only when
        ' optOpc(0) is False, so the company clause is already there.
        If optOpc(0).Value = False Then
            sqlstring = "{MATRICULA_EXTERNA.mteCodEmpresa} = '" & Replace(CR77LibLogin.HSIS.CodEmpresa, "'", "''") & "'"
        End If

        If optOpc(2).Value Then
            sqlstring = sqlstring & " AND {MATRICULA_EXTERNA.mteNroFilial} = " & iNroFilial
        ElseIf optOpc(3).Value Then
            ' Lotação scope filters by filial and lotação code together. Quotes in the code are
            ' doubled, as in the company clause, so the value stays one string literal.
            sqlstring = sqlstring & " AND {MATRICULA_EXTERNA.mteNroFilial} = " & iNroFilial & " AND "
            sqlstring = sqlstring & "{PESSOA_FUNC.pfuCodLotacao} = '" & Replace(sLotac, "'", "''") & "'"
        End If

        'Competencia
        If iCompetDe <> 0 Then
            If Trim(sqlstring) <> "" Then
                sqlstring = sqlstring & " AND "
            End If
            sqlstring = sqlstring & " {CES_SALARIO_ALTPROG.Competencia} >= " & CStr(iCompetDe)
            sqlstring = sqlstring & " AND {CES_SALARIO_ALTPROG.Competencia} <= " & CStr(iCompetAte)
        End If

        'Alterações pendentes
        If opAltProc(0).Value Then
            If Trim(sqlstring) <> "" Then
                sqlstring = sqlstring & " AND "
            End If
            sqlstring = sqlstring & " {CES_SALARIO_ALTPROG.Executado} = 0"
        ElseIf opAltProc(1).Value Then
            If Trim(sqlstring) <> "" Then
                sqlstring = sqlstring & " AND "
            End If
            sqlstring = sqlstring & " {CES_SALARIO_ALTPROG.Executado} = 1"
        End If

        'Colaboradores demitidos
        If opTpColab(0).Value Then  'Somente Ativos
            If Trim(sqlstring) <> "" Then
                sqlstring = sqlstring & " AND "
            End If
            ' The value '3' alone separates the two lists; with neither option set, no situation
            ' filter is added.
            sqlstring = sqlstring & " {MATRICULA_EXTERNA.mteUltSituacao} <> '3'"
        ElseIf opTpColab(1).Value Then 'Somente Desligados
            If Trim(sqlstring) <> "" Then
                sqlstring = sqlstring & " AND "
            End If
            sqlstring = sqlstring & " {MATRICULA_EXTERNA.mteUltSituacao} = '3'"
        End If

        ' General and company scope allow all three groupings, filial scope leaves out grouping 0,
        ' and lotação scope allows only grouping 2. Any other pairing leaves intTpRes as it was.
        If optOpc(0).Value = True Or optOpc(1).Value = True Then
            If optOpcEmis(0).Value = True Then
                intTpRes = 1
            ElseIf optOpcEmis(1).Value = True Then
                intTpRes = 2
            ElseIf optOpcEmis(2).Value = True Then
                intTpRes = 3
            End If
        ElseIf optOpc(2).Value = True Then
            'Quebra por Empresa não é permitida
            If optOpcEmis(1).Value = True Then
                intTpRes = 2
            ElseIf optOpcEmis(2).Value = True Then
                intTpRes = 3
            End If
        ElseIf optOpc(3).Value = True Then
            'Somente quebra por Lotação
            If optOpcEmis(2).Value = True Then
                intTpRes = 3
            End If
        End If

        ' Formula slots 0 to 3 carry NomEmpr, TpRes, Periodo and NPag in that order. The company
        ' name has its quotes doubled so the formula stays a valid string.
        Report1.SelectionFormula = sqlstring
        Report1.SetFormula("NomEmpr= '" & Replace(CR77LibLogin.HSIS.NomeEmpresa, "'", "''") & "'", 0)

        Report1.SetFormula("TpRes= " & CStr(intTpRes), 1)

        If iCompetDe <> 0 Then
            ' The period label uses the raw masked texts, so it shows exactly what was typed.
            Report1.SetFormula("Periodo= '" & txeCompet(0).Text & " a " & txeCompet(1).Text & "'", 2)
        Else
            Report1.SetFormula("Periodo= ''", 2)
        End If

        If chkNpag.Value = VBLibrary.VBRUN.CheckBoxConstants.vbChecked Then
            Report1.SetFormula("NPag= 1", 3)
        Else
            Report1.SetFormula("NPag= 0", 3)
        End If

        Report1.ReportFileName = CR77Lib.CR_f76MontaNomeExterno("rcprsl", False, 0)

        ' A False return is a report failure, not a runtime error. It is shown from Report1's own
        ' CodErro and MsgErro rather than through L1.
        If Not Report1.Action(1) Then
            iRet = CR77Lib.oErr.CR_ExibeErros(Report1.CodErro, Report1.MsgErro, vbCritical, "Impressão", 0)
        End If

L0:
        Me.MousePointer = 0
        Exit Sub
L1:
        ' Resume L0 clears the error and leaves through L0, so the mouse pointer is restored.
        iRet = CR77Lib.oErr.CR_ExibeErros(Err.Number, Err.Description, vbCritical, "Impressão", 0)
        Resume L0

    End Sub

    '*****************************************************************************************************
    '* Procedures de Inicialização e Finalização                                                         *
    '*****************************************************************************************************
    Private Sub Form_Load() Handles MyBase.Load
        CR77Lib.setaHelpContextID(Me)
        CR77LibView.CR_s76CenterForm(Me)

        'Toolbar
        CRTBAR1.CR_SetBarra("0000001")

        ' The general scope option can be chosen only when CR_Restricao is 0.
        If CR77Lib.oSegMgr.CR_Restricao = 0 Then
            optOpc(0).Enabled = True
        Else
            optOpc(0).Enabled = False
        End If

        ' All selector properties come from the session and are set before CR_Carrega loads the
        ' list.
        With CRFILIAL1
            .CR_DBConexao = CR77LibLogin.HSIS.BDConexao
            .CR_DBClasse = CR77LibLogin.HSIS.BDClasse
            .CR_IncluiMsgSelecao = False
            .CR_CodEmpresa = CR77LibLogin.HSIS.CodEmpresa
            .CR_IncluiTODAS = False
            .CR_ModoDeCarga = CRSelFilial80.crEnumFilialModoCarga.todas
            .CR_UsrNivel = CR77LibLogin.HSIS.UsrNivel
            .CR_UsrNome = CR77LibLogin.HSIS.UsrNome
            .CR_TipoRestricao = CR77Lib.oModObj.CR_TipoRestricao
            .CR_Carrega()
        End With


        ' Company scope is the starting selection.
        optOpc.Item(1).Value = True

        'Construtor da classe para impressão de relatórios
        Report1 = New CRRelMgr80.CRGerenciadorRelatorios()
        ' This replaces the instance created at the field declaration and sizes the preview from
        ' the caption; sImprime applies the sizing again on each print.
        CR77LibRelats.CR_s77SetRPreviewDim(Report1, Me.Caption)

    End Sub

    Private Sub Form_Unload(ByRef Cancel As Short) Handles MyBase.Unload
    End Sub

    '*****************************************************************************************************
    '* Procedures de Validação e Clique para Tipo de Classificação                                      *
    '*****************************************************************************************************
    Private Sub optOpc_Click(ByRef Index As Short)

        ' Each scope enables only the groupings it allows and then selects grouping 2. Grouping 2
        ' is enabled in every case, so a disabled option never stays selected.
        Select Case Index
            Case 0, 1 'Geral ou empresa
                optOpcEmis.Item(0).Enabled = True
                optOpcEmis.Item(1).Enabled = True
                optOpcEmis.Item(2).Enabled = True
                optOpcEmis.Item(2).Value = True

            Case 2 ' Filial Específica
                optOpcEmis.Item(0).Enabled = False
                optOpcEmis.Item(1).Enabled = True
                optOpcEmis.Item(2).Enabled = True

                'Seleciona por ultimo habilitado
                optOpcEmis.Item(2).Value = True

            Case 3 ' Lotação Específica
                optOpcEmis.Item(0).Enabled = False
                optOpcEmis.Item(1).Enabled = False
                optOpcEmis.Item(2).Enabled = True

                'Seleciona por ultimo habilitado
                optOpcEmis.Item(2).Value = True

        End Select
    End Sub

    Private Sub optOpcEmis_Click(ByRef Index As Short)
        ' Reads the option values rather than Index. For groupings 0 and 1 the checkbox is cleared
        ' and locked, so sImprime sends NPag= 0 for them.
        If optOpcEmis.Item(0).Value = True Then
            'Empresas
            chkNpag.Value = VBLibrary.VBRUN.CheckBoxConstants.vbUnchecked
            chkNpag.Enabled = False
        ElseIf optOpcEmis.Item(1).Value = True Then
            'Filiais
            chkNpag.Value = VBLibrary.VBRUN.CheckBoxConstants.vbUnchecked
            chkNpag.Enabled = False
        ElseIf optOpcEmis.Item(2).Value = True Then
            'Lotações
            chkNpag.Enabled = True
        End If

    End Sub

    '*****************************************************************************************************
    '* Procedures de Validação e Clique do PickList                                                      *
    '*****************************************************************************************************
    Private Sub PL1_Change(ByVal Indice As Short, ByVal Status As Boolean) Handles PL1.Change
        ' For index 1 the code and name are copied every time the event fires. Only when Status is
        ' True is the lotação scope also enabled and selected.
        Select Case Indice

            Case 1
                sLotac = PL1.Retorno1
                txNomeLotacao.Text = PL1.Retorno2

        End Select

        If Status = True Then
            If Indice = 1 Then
                sLotac = PL1.Retorno1
                txNomeLotacao.Text = PL1.Retorno2
                optOpc.Item(3).Enabled = True
                optOpc.Item(3).Value = True
            End If
        End If

        ' Resets the pointer whatever the index or status.
        Me.MousePointer = 0

    End Sub

    Private Sub PL1_TrapError(ByVal Tipo As Short, ByVal CodErro As Integer, ByVal Descricao As String, ByVal OndeOcorreu As String) Handles PL1.TrapError
        CR77Lib.oErr.CR_TrataErros(CodErro, Descricao, vbCritical, "Picklist")
    End Sub

    Private Sub txeCompet_GotFocus(ByRef Index As Short)
        ' Sets the YYYY/MM layout that sImprime slices by character position.
        txeCompet(Index).Mask = "####\/##"
    End Sub

    '*****************************************************************************************************
    '* Procedures de Validação e Clique do Botão de Pick List                                        *
    '*****************************************************************************************************
    Private Sub cmdPlst_Click(ByRef Index As Short)
        ' Connection, type and index are set for every index, but only index 1 fills in the title,
        ' fields and query.
        PL1.DBClasse = CR77LibLogin.HSIS.BDClasse
        PL1.DBConexao = CR77LibLogin.HSIS.BDConexao
        PL1.Tipo = CRPLst80.crEnumTipoPickList.enumTipoSimples
        PL1.Indice = Index

        Select Case Index
            Case 1 'Lotação
                PL1.Titulo = "Lotação"
                PL1.Campo1 = "lotCodLotacao"
                PL1.Campo2 = "lotDenominacao"
                ' Lists only lotações of company P_EmpLotac with lotHabilitado=0, with quotes
                ' doubled in the company code.
                PL1.Sql = "LOTACAO WHERE lotCodEmpresa='" & Replace(CR77Lib.P_EmpLotac, "'", "''") & "' AND lotHabilitado=0"
                PL1.SqlOrdCod = "ORDER BY lotCodLotacao ASC"
                PL1.SqlOrdAlfa = "ORDER BY lotDenominacao ASC"
        End Select

        PL1.Ativa()
    End Sub

    '*****************************************************************************************************
    '* Procedures de Controle do Filial                                                                  *
    '*****************************************************************************************************
    Private Sub CRFILIAL1_Erro(ByVal CodErro As Integer, ByVal Descricao As String, ByVal OndeOcorreu As String, ByVal Tipo As Short) Handles CRFILIAL1.Erro
        Dim iRet As Short

        iRet = CR77Lib.oErr.CR_ExibeErros(CodErro, Descricao, vbCritical, OndeOcorreu, Tipo)
    End Sub

    Private Sub CRFILIAL1_Resposta(ByVal pModo As Boolean) Handles CRFILIAL1.Resposta
        ' A negative answer resets the number to 0, so an earlier filial is not kept.
        If pModo Then
            iNroFilial = CRFILIAL1.CR_NroFilial
        Else
            iNroFilial = 0
        End If
    End Sub

    '*****************************************************************************************************
    '* Procedures do Toolbar                                                                             *
    '*****************************************************************************************************
    Private Sub CRTBAR1_Clicado(ByVal Button As Object) Handles CRTBAR1.Clicado

        ' Errors anywhere in this handler, including the security lines, are skipped and execution
        ' goes on.
        On Error Resume Next

        Dim sVar As String

        'requisito de seguranca
        sVar = S76CodProg
        ' These security lines run on every button click, before the key is examined.
        sVar = CR77LibRequisitosSeguranca.S76DecompF(sVar, CR77LibLogin.HSIS.FileLicense)
        'requisito de seguranca
        Select Case Button.Key
            Case "SAI"
                VBLibrary.VB6Methods.Unload6(Me)
            Case "IMPRIME"
                sImprime()
        End Select
    End Sub

End Class
