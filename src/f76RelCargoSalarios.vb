' Positions-and-salaries report form: at load it fills a person-type list and a checked list of
' enabled positions (CES_CARGO), then lets the user pick a branch, an optional lotação or time
' through the picklist, and the report breaks. When the toolbar's IMPRIME is pressed, sImprime
' reads those controls back and builds a selection formula and report formulas, then runs the
' report file named "rcrsal". The branch number (liFilial) and the picklist code (sLotac) are kept
' in fields that the event handlers set and sImprime reads. Because sImprime parses the list item
' text back into codes, the text layouts built by sCarregaCargos and sCarregaTpPess must not
' change. cmdPlist refuses to open the picklist until a branch is chosen.
Partial Class f76RelCargoSalarios
    Inherits VBLibrary.VB6Form

    ''' <summary>
    ''' Holds 0 for "TODAS", which adds no branch clause; any other value becomes an equality filter
    ''' on mteNroFilial.
    ''' </summary>
    Dim liFilial As Short
    Dim lsCodAgrupMat As String = ""
    Dim liTpPess As Short
    ''' <summary>
    ''' Holds the code returned by the picklist: a lotação code or a time code, depending on
    ''' opQbrLT. It is cleared when the picklist returns without a choice.
    ''' </summary>
    Dim sLotac As String = ""
    ''' <summary>
    ''' Form_Load replaces this instance with a new one before configuring the preview.
    ''' </summary>
    Dim Report1 As New CRRelMgr80.CRGerenciadorRelatorios
    ''' <summary>
    ''' These are parallel arrays filled by sImprime. Slots 1..n hold the selected positions and
    ''' slot 0 is never used.
    ''' </summary>
    Dim vtCodCargo() As String
    Dim vtEmpCargo() As String

    ''' <summary>
    ''' Items are written at a fixed width so sImprime can cut them back apart. For example, code
    ''' "12" becomes "12      - Name", or "(001)  12      - Name" when companies are shown. That
    ''' puts the company at characters 2-4 and the code at characters 8-15.
    ''' </summary>
    Private Sub sCarregaCargos(ByRef pLstCargo As VBLibrary.VB6CheckedListBox)

        On Error GoTo ERRO_Carrega_Cargos

        Dim lsSql = "SELECT * From CES_CARGO"
        Dim saTipCod As Boolean
        Dim liRetorno As Short
        Dim rr As ADODB.Recordset

        saTipCod = oModObj.CR_f76CodCargoNumerico()

        ' Only rows with Habilitado=0 are listed.
        lsSql = lsSql & " WHERE Habilitado=0"
        ' When codes are numeric, a text sort would put "10" before "2". The code is therefore
        ' cast with the numeric function of the dialect chosen by HSIS.BDClasse, and TO_NUMBER is
        ' used for any class not listed.
        If saTipCod Then
            If HSIS.BDClasse = 0 Then
                lsSql = lsSql & " ORDER BY Val(Codcargo) ASC"
            ElseIf HSIS.BDClasse = 1 Then
                lsSql = lsSql & " ORDER BY TO_NUMBER(Codcargo) ASC"
            ElseIf HSIS.BDClasse = 2 Or HSIS.BDClasse = 3 Or HSIS.BDClasse = 4 Then
                lsSql = lsSql & " ORDER BY Cast(Codcargo as int) ASC"
            Else
                lsSql = lsSql & " ORDER BY TO_NUMBER(Codcargo) ASC"
            End If
        Else
            lsSql = lsSql & " ORDER BY CodCargo ASC"
        End If

        rr = HSIS.BDConexao.Execute(lsSql, , 0)

        pLstCargo.Clear()

        ' The list is hidden while it fills. SAI makes it visible again on both the normal path
        ' and the error path.
        pLstCargo.Visible = False

        Do While Not rr.EOF
            ' When P_EmpCargo is "000", the company prefix is left out. sImprime checks the same
            ' condition to choose its parsing.
            If P_EmpCargo = "000" Then
                pLstCargo.AddItem(Strings.Left(Trim(rr.Fields("CodCargo").Value) & Space(8), 8) & " - " & rr.Fields("Denominacao").Value, -1)
            Else
                pLstCargo.AddItem("(" & Strings.Left(rr.Fields("CodEmpresa").Value & Space(3), 3) & ")  " & Strings.Left(Trim(rr.Fields("CodCargo").Value) & Space(8), 8) & " - " & rr.Fields("Denominacao").Value, -1)
            End If
            rr.MoveNext()
        Loop

SAI:
        pLstCargo.Visible = True
        ' The error path can reach here before rr is assigned, hence the Nothing check.
        If rr IsNot Nothing Then
            rr.Close()
        End If
        rr = Nothing
        Exit Sub

ERRO_Carrega_Cargos:
        liRetorno = oErr.CR_TrataErros(Err.Number, ErrorToString(), 0, "Carrega Cargos")
        ' A handler result of 5 continues after the failing statement; any other result goes
        ' straight to cleanup.
        If liRetorno = 5 Then
            Resume Next
        End If
        Resume SAI

    End Sub


    ''' <summary>
    ''' The selection formula is built in this order: company, situation, candidate, person types,
    ''' branch, lotação/time, and finally the position pairs.
    ''' </summary>
    Private Sub sImprime()

        On Error GoTo TrataErro

        Dim lsRegraSelecao As String
        Dim lsDescricao As String
        Dim liPosicao As Short
        Dim lsResultado As String
        Dim liCargo As Short
        Dim lbTodosSelecionados As Boolean
        Dim liTotSelec As Short

        lsRegraSelecao = ""
        liTotSelec = 0
        ' Resetting to one slot throws away the selection from the previous print.
        ReDim Preserve vtCodCargo(liTotSelec)
        ReDim Preserve vtEmpCargo(liTotSelec)
        For liCargo = 0 To LstCargo.ListCount - 1
            If LstCargo.Selected(liCargo) = True Then
                liTotSelec = liTotSelec + 1
                ReDim Preserve vtCodCargo(liTotSelec)
                ReDim Preserve vtEmpCargo(liTotSelec)
                If P_EmpCargo = "000" Then
                    vtEmpCargo(liTotSelec) = "000"
                    ' The code is the trimmed text before the first "-". For example, "12      -
                    ' Gerente" gives "12".
                    vtCodCargo(liTotSelec) = Trim(Mid(LstCargo.List(liCargo), 1, InStr(1, LstCargo.List(liCargo), "-") - 1))
                Else
                    ' These offsets match the "(ccc)  code" layout: company at characters 2-4 and
                    ' code at characters 8-15.
                    vtEmpCargo(liTotSelec) = Trim(Mid(LstCargo.List(liCargo), 2, 3))
                    vtCodCargo(liTotSelec) = Trim(Mid(LstCargo.List(liCargo), 8, 8))
                End If
            End If
        Next liCargo

        ' Selecting no positions is treated the same as selecting all of them, so no position
        ' clause is added.
        If LstCargo.ListCount = liTotSelec Or liTotSelec = 0 Then
            lbTodosSelecionados = True
        Else
            lbTodosSelecionados = False
        End If

        Report1.LogOnServer(CR_oRegConexao.FonteDados, CR_oRegConexao.UserID, CR_oRegConexao.UserPWD)

        ' With the general-issue box unchecked, the report keeps only the current company. The
        ' trailing AND joins this clause to the one that follows.
        If chkEmissaoGeral.Value = 0 Then
            lsRegraSelecao = "{MATRICULA_EXTERNA.mteCodEmpresa} = '" & HSIS.CodEmpresa & "' AND"
        End If
        lsRegraSelecao = lsRegraSelecao & " {MATRICULA_EXTERNA.mteUltSituacao} <> '3'"
        lsRegraSelecao = lsRegraSelecao & " AND {MATRICULA_EXTERNA.mteCandidato} = 0"

        lsResultado = ""

        ' Only selected person types are used, or every type when none is selected. Each item is
        ' "code-desc", and only the text before the "-" is kept.
        For liCargo = 0 To lstTpPes.ListCount - 1
            If lstTpPes.Selected(liCargo) = True Or lstTpPes.SelCount = 0 Then
                lsDescricao = lstTpPes.List(liCargo)
                liPosicao = InStr(lsDescricao, "-")
                lsDescricao = Strings.Left(lsDescricao, liPosicao - 1)
                lsResultado = lsResultado & lsDescricao & "', '"
            End If
        Next liCargo
        ' This strips the final "', '" separator. For example, "1-Func" and "2-Est" give "1', '2",
        ' which becomes in ['1', '2'].
        lsResultado = Strings.Left(lsResultado, VBLibrary.VB6Methods.Len6(lsResultado) - 4)
        lsRegraSelecao = lsRegraSelecao & " AND {PESSOA_PESS.pesTipoPessoa} in ['" & lsResultado & "']"

        If liFilial <> 0 Then
            lsRegraSelecao = lsRegraSelecao & " and {MATRICULA_EXTERNA.mteNroFilial} = " & liFilial
        End If

        ' The lotação/time filter is added only when the specific option is chosen. opQbrLT
        ' decides whether sLotac is matched against the lotação field or the time field.
        If opLot(1).Value = True Then
            If opQbrLT(0).Value = True Then
                lsRegraSelecao = lsRegraSelecao & " and {PESSOA_FUNC.pfuCodLotacao} = '" & sLotac & "'"
            Else
                lsRegraSelecao = lsRegraSelecao & " and {PESSOA_FUNC.pfuCodTime} = '" & sLotac & "'"
            End If
        End If

        ' Each position is matched as a code AND company pair, and the pairs are ORed together
        ' inside one outer parenthesis. Two selections give AND ((a AND x) OR (b AND y)).
        If lbTodosSelecionados = False Then
            For liCargo = 1 To liTotSelec
                If liCargo = 1 Then
                    lsRegraSelecao = lsRegraSelecao & " AND (({PESSOA_FIS_FUNC.pffCodCargo} ='" & vtCodCargo(liCargo) & "' AND {CES_CARGO.CodEmpresa} = '" & vtEmpCargo(liCargo) & "')"
                Else
                    lsRegraSelecao = lsRegraSelecao & " OR ({PESSOA_FIS_FUNC.pffCodCargo} ='" & vtCodCargo(liCargo) & "' AND {CES_CARGO.CodEmpresa} = '" & vtEmpCargo(liCargo) & "')"
                End If
            Next liCargo
            lsRegraSelecao = lsRegraSelecao & ")"
        End If

        Report1.SelectionFormula = lsRegraSelecao
        Report1.SetFormula("QbrLot= " & chkQbrLot.Value, 1)
        Report1.SetFormula("QbrFil= " & chkQbrFil.Value, 2)

        ' The report's I_PacRelTime formula is 0 for a lotação break and 1 for a time break.
        If opQbrLT(0).Value = True Then
            Report1.SetFormula("I_PacRelTime= 0", 3)
        Else
            Report1.SetFormula("I_PacRelTime= 1", 3)
        End If

        'configurando o destino do relatório
        Report1.ReportFileName = CR_f76MontaNomeExterno("rcrsal", False, 0)

        ' Action(1) returns False on failure, and the report's own error code and message are then
        ' shown.
        If Report1.Action(1) = False Then
            liPosicao = oErr.CR_ExibeErros(Report1.CodErro, Report1.MsgErro, 16, "Impressão", 0)
        End If

SAI:
        ' Every exit, including the error path, restores the mouse pointer.
        MousePointer = VBLibrary.VBRUN.MousePointerConstants.vbDefault
        Exit Sub

TrataErro:
        liPosicao = oErr.CR_ExibeErros(Err.Number, Err.Description, 16, "Impressão", 0)
        Resume SAI

    End Sub

    ''' <summary>
    ''' Choosing "TODAS" forces the general lotação option, because the picklist needs a branch.
    ''' Choosing a specific branch forces the branch break on and locks it.
    ''' </summary>
    Private Sub cbFilial_Click() Handles cbFilial.Click
        If cbFilial.List(cbFilial.ListIndex) = "TODAS" Then
            liFilial = 0
            opLot(1).Enabled = False
            opLot(0).Value = True
            txNomeLotacao.Text = ""
            chkQbrFil.Enabled = True
            Exit Sub
        Else
            ' Val reads the leading number of the item text as the branch number.
            liFilial = Val(cbFilial.List(cbFilial.ListIndex))
            opLot(1).Enabled = True
            chkQbrFil.Value = VBLibrary.VBRUN.CheckBoxConstants.vbChecked
            chkQbrFil.Enabled = False
            Exit Sub
        End If
    End Sub

    Private Sub chkQbrFil_Click() Handles chkQbrFil.Click
        ' Unchecking the branch break also unchecks the lotação break, so a lotação break always
        ' comes with a branch break.
        If chkQbrFil.Value = 0 Then
            chkQbrLot.Value = 0 'desabilitando a quebra por lotação
        End If
    End Sub

    Private Sub chkQbrLot_Click() Handles chkQbrLot.Click
        ' Checking the lotação break turns the branch break on, which keeps the same rule from the
        ' other side.
        If chkQbrLot.Value = 1 Then
            chkQbrFil.Value = 1 'habilitando a quebra por filial
        End If
    End Sub

    Private Sub cmdDesmarca_Click(ByRef Index As Short)
        Dim liCargo As Short
        ' Only index 2 exists in the cmdDesmarca array. The list is hidden while every item is
        ' cleared.
        Select Case Index
            Case 2
                LstCargo.Visible = False
                For liCargo = 0 To LstCargo.ListCount - 1
                    LstCargo.Selected(liCargo) = False
                Next liCargo
                LstCargo.Visible = True
                LstCargo.ListIndex = 0
        End Select
    End Sub

    Private Sub cmdDesmTodos_Click() Handles cmdDesmTodos.Click
        Dim liTpPess As Short
        For liTpPess = 0 To lstTpPes.ListCount - 1
            lstTpPes.Selected(liTpPess) = False
        Next liTpPess
    End Sub

    Private Sub cmdMarca_Click(ByRef Index As Short)
        Dim liCargo As Short
        Select Case Index
            Case 2
                LstCargo.Visible = False
                For liCargo = 0 To LstCargo.ListCount - 1
                    LstCargo.Selected(liCargo) = True
                Next liCargo
                LstCargo.Visible = True
                LstCargo.ListIndex = 0
        End Select
    End Sub

    ''' <summary>
    ''' The user must choose a branch before the picklist opens. Its result comes back through
    ''' PL1_Change.
    ''' </summary>
    Private Sub cmdPlist_Click() Handles cmdPList.Click
        Dim lsSql As String

        lsSql = ""

        If liFilial = 0 Then
            Call oErr.CR_Msg(134, 16, "Crítica")
            cbFilial.SetFocus()
            Exit Sub
        End If

        MousePointer = VBLibrary.VBRUN.MousePointerConstants.vbHourglass

        PL1.DBClasse = HSIS.BDClasse
        PL1.DBConexao = HSIS.BDConexao

        PL1.Tipo = 0

        ' The picklist lists either lotações (enabled, for company P_EmpLotac) or times (enabled
        ' or null), depending on opQbrLT.
        If opQbrLT(0).Value = True Then
            PL1.Titulo = "Lotação"
            PL1.Campo1 = "lotCodLotacao"
            PL1.Campo2 = "lotDenominacao"
            lsSql = "LOTACAO WHERE lotCodEmpresa='" & P_EmpLotac & "' AND lotHabilitado=0"
            PL1.Sql = lsSql
            PL1.SqlOrdCod = "ORDER BY lotCodLotacao ASC"
            PL1.SqlOrdAlfa = "ORDER BY lotDenominacao ASC"
        Else
            PL1.Titulo = "Times"
            PL1.Campo1 = "CodTime"
            PL1.Campo2 = "Denominacao"
            PL1.Sql = " PROJETO_TIME WHERE (Habilitado = 0 OR Habilitado Is Null)"
            PL1.SqlOrdCod = "ORDER BY CodTime ASC"
            PL1.SqlOrdAlfa = "ORDER BY Denominacao ASC"
        End If

        PL1.Ativa()
    End Sub

    Private Sub cmdSelTodos_Click() Handles cmdSelTodos.Click
        Dim liTpPess As Short

        For liTpPess = 0 To lstTpPes.ListCount - 1
            lstTpPes.Selected(liTpPess) = True
        Next liTpPess
    End Sub

    Private Sub CRTBAR1_Clicado(ByVal Button As Object) Handles CRTBAR1.Clicado

        On Error GoTo TrataErro
        ' The toolbar dispatches on Button.Key. "SAI" closes the form and "IMPRIME" prints.
        Select Case Button.Key
            Case "SAI"
                VBLibrary.VB6Methods.Unload6(Me)

            Case "IMPRIME"
                Call sImprime()

        End Select
SAI:
        Exit Sub

TrataErro:
        Dim liRet As Short
        liRet = oErr.CR_ExibeErros(Err.Number, Err.Description, 16, "Operação", 0)
    End Sub

    ''' <summary>
    ''' The branch combo, person types, break defaults and position list are all filled here, before
    ''' any print can read them.
    ''' </summary>
    Private Sub Form_Load() Handles Me.Load

        setaHelpContextID(Me)

        Me.Icon = FMDI.Icon
        Me.Top = 1000
        Me.Left = 3600
        CRTBAR1.CR_MostraTitulo(HSIS.MostraTituloTBar)
        CRTBAR1.CR_SetBarra("0000001")

        ' General issue across companies can only be enabled when there is no restriction.
        If oSegMgr.CR_Restricao = 0 Then
            chkEmissaoGeral.Enabled = True
        Else
            chkEmissaoGeral.Enabled = False
        End If

        opLot(0).Value = True

        oModObj.CR_sCarregaFiliais(cbFilial, 1)

        sCarregaTpPess(lstTpPes)

        chkQbrLot.Value = 1
        chkQbrFil.Value = 1

        sCarregaCargos(LstCargo)

        Dim lsOpcao As String
        Dim liTipo As Short

        oFAD.CR_fGetOpcaoModulo(6, 13, lsOpcao)
        If Trim(lsOpcao) = "1" Then
            liTipo = 1
        ElseIf Trim(lsOpcao) = "2" Then
            liTipo = 2
        Else
            liTipo = 0
        End If

        ' The lotação/time choice is shown only when I_PacRelTime is nonzero and module option
        ' 6/13 is "1" or "2".
        If I_PacRelTime = 0 Or liTipo = 0 Then
            frQbrLT.Visible = False
        Else
            frQbrLT.Visible = True
        End If

        Report1 = New CRRelMgr80.CRGerenciadorRelatorios
        CR_s77SetRPreviewDim(Report1, "Relação de Cargos e Salários")

    End Sub

    ''' <summary>
    ''' The method walks the oTipoPessoa set until Retorno is nonzero. It keeps types where
    ''' TipoFisJur and PesFisCadastro are both 1, as "code-desc" items that sImprime splits at the
    ''' first "-".
    ''' </summary>
    Private Sub sCarregaTpPess(ByRef pLstTpPess As VBLibrary.VB6ListBox)

        Dim lsTpPess As oTipoPessoa
        Dim liContador As Short
        Dim lsDesc As String
        Dim lsArr()

        lsTpPess = New oTipoPessoa

        lsTpPess.BD = HSIS.BDConexao

        On Error GoTo ERRO_CARREGA_TP_PESS

        lsTpPess.SetTotal = True
        lsTpPess.MontaSet()

        liContador = 0
        Do While lsTpPess.Retorno = 0
            If lsTpPess.TipoFisJur = 1 And lsTpPess.PesFisCadastro = 1 Then
                lsDesc = lsTpPess.CodTipoPessoa & "-" & lsTpPess.Denominacao
                pLstTpPess.AddItem(lsDesc, -1)
                liContador = liContador + 1
            End If
            lsTpPess.LeProximo()
        Loop

        ReDim lsArr(liContador)

SAI:
        Exit Sub

ERRO_CARREGA_TP_PESS:
        oErr.CR_TrataErros(Err.Number, ErrorToString(), 0, "CAGED")
        Resume SAI

    End Sub


    Private Sub Form_Unload(ByRef Cancel As Short) Handles Me.Unload

    End Sub

    Private Sub opLot_Click(ByRef Index As Short)
        ' The general option clears the chosen name and disables the picklist. The specific option
        ' forces both breaks on and locks them.
        If opLot(0).Value = True Then
            txNomeLotacao.Text = ""
            cmdPList.Enabled = False
            chkQbrFil.Enabled = True
            chkQbrLot.Enabled = True
            Exit Sub
        Else
            cmdPList.Enabled = True
            chkQbrFil.Value = VBLibrary.VBRUN.CheckBoxConstants.vbChecked
            chkQbrFil.Enabled = False
            chkQbrLot.Value = VBLibrary.VBRUN.CheckBoxConstants.vbChecked
            chkQbrLot.Enabled = False
        End If

    End Sub

    Private Sub PL1_Change(ByVal Indice As Short, ByVal Status As Boolean) Handles PL1.Change
        ' A cancelled picklist clears sLotac but leaves the displayed name. A choice stores the
        ' code and the name and selects the specific option.
        If Status = False Then
            sLotac = ""
        Else
            sLotac = PL1.Retorno1
            txNomeLotacao.Text = PL1.Retorno2
            opLot(1).Value = True
        End If
        MousePointer = VBLibrary.VBRUN.MousePointerConstants.vbDefault
    End Sub

    Private Sub PL1_TrapError(ByVal Tipo As Short, ByVal CodErro As Integer, ByVal Descricao As String, ByVal OndeOcorreu As String) Handles PL1.TrapError
        Call oErr.CR_TrataErros(CodErro, Descricao, 16, "Picklist")
        MousePointer = VBLibrary.VBRUN.MousePointerConstants.vbDefault
    End Sub

    ''' <summary>
    ''' The captions follow the break type, so the same controls work for lotações and for times.
    ''' </summary>
    Private Sub opQbrLT_000_Click() Handles opQbrLT_000.Click
        chkQbrLot.Text = "Quebra por Lotação"
        opLot_000.Text = "Lotações em Geral"
    End Sub

    Private Sub opQbrLT_001_Click() Handles opQbrLT_001.Click
        chkQbrLot.Text = "Quebra por Time"
        opLot_000.Text = "Times em Geral"
    End Sub

    ''' <summary>
    ''' InitializeComponents groups the designer controls into the indexed arrays opLot, opQbrLT,
    ''' cmdMarca and cmdDesmarca, which the handlers above index by position.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()> _
    Public Sub New()
        InitializeComponents()
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub InitializeComponents()
        Me.ObjectIsInitializing = True
        InitializeComponent()
        opLot = New VBLibrary.VB6ControlArray(Of VBLibrary.VB6OptionButton)(New VBLibrary.VB6OptionButton() {opLot_000, opLot_001})
        cmdDesmarca = New VBLibrary.VB6ControlArray(Of VBLibrary.VB6CommandButton)(New VBLibrary.VB6CommandButton() {cmdDesmarca_002})
        cmdMarca = New VBLibrary.VB6ControlArray(Of VBLibrary.VB6CommandButton)(New VBLibrary.VB6CommandButton() {cmdMarca_002})
        opQbrLT = New VBLibrary.VB6ControlArray(Of VBLibrary.VB6OptionButton)(New VBLibrary.VB6OptionButton() {opQbrLT_000, opQbrLT_001})
        Me.ObjectIsInitializing = False
    End Sub
End Class
