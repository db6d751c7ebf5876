' Runs a maintenance screen for job positions (cargos): it lists them from oCargo into a FlexGrid,
' fills lookup fields through the PL1 picklist, and turns on the toolbar's Save and Cancel buttons
' whenever an edit control changes. Form_Load must run first, because it gives oCargo its
' connection, database class and custom ID and builds both grids' headers, and only then presses
' the toolbar's search button. sMostraGrid reloads grGrade using oCargo's filter properties, and
' showing the placeholder grid grGradeAux while loading. The Save button's enabled state acts as
' the unsaved-changes flag that Form_QueryUnload checks. lfLoading stops field changes made while
' it is True from enabling Save/Cancel. A grid click stores the chosen code in sCodCargo.
Option Strict Off
Option Explicit On
Imports VB = Microsoft.VisualBasic
Imports VBLibrary

Friend Class f76CargoCadastro

	Dim Report1 As New CRRelMgr80.CRGerenciadorRelatorios
	''' <summary>
	''' Data object for positions: it holds the connection settings and filter inputs (CodEmpresa,
	''' OrdemSet, Habilitado and others), and after MontaSet/LeProximo it exposes the current row's
	''' fields plus a Retorno status.
	''' </summary>
	Private oCargo As New o76CadCargos

	Dim liModoEdicao As Short
	''' <summary>
	''' Sort order handed to oCargo.OrdemSet on every grid refresh.
	''' </summary>
	Dim iOrdem As Short


    ''' <summary>
    ''' Privilege key for positions, read in Form_Load from C_CES.C_Priv.Cargos.
    ''' </summary>
    Private lsUsrPrivInd As String = ""
    ''' <summary>
    ''' Code of the position in the last grid row clicked or double-clicked; an empty row leaves it
    ''' unchanged.
    ''' </summary>
    Private sCodCargo As String = ""

    ''' <summary>
    ''' Guard read by every change handler: while True, edits made by code do not enable
    ''' Save/Cancel.
    ''' </summary>
    Private lfLoading As Boolean

    Private oADOFuncao As New o77ADOFuncao
    ''' <summary>
    ''' Text of module option 9/20; Val turns it into a number, so an empty or non-numeric value
    ''' counts as 0 and oADOFuncao stays unconfigured.
    ''' </summary>
    Private sUsaMegaADO As String = ""

#Region "Trata Mudanças"
    ''' <summary>
    ''' Toggling the active-only filter reloads the whole grid, because sMostraGrid reads this
    ''' checkbox to choose oCargo.Habilitado.
    ''' </summary>
    Private Sub chkCargosAtivos_Click() Handles chkCargosAtivos.Click
        sMostraGrid()
    End Sub

    Private Sub chkDescansoAdicional_Click() Handles chkDescansoAdicional.Click
        ' Only user edits mark the record dirty; enabling Save here is what later makes
        ' Form_QueryUnload ask before closing.
        If Not lfLoading Then
            CRTBAR1.CR_SetBotao(( _
                    CRToolBar80.crEnumTBBotoes.tbGravar), CRToolBar80.crEnumTBBotaoStatus.tbHabilitado)

            CRTBAR1.CR_SetBotao(( _
                    CRToolBar80.crEnumTBBotoes.tbCancelar), CRToolBar80.crEnumTBBotaoStatus.tbHabilitado)
        End If
    End Sub

    Private Sub chkElegivelAvalCompet_Click() Handles chkElegivelAvalCompet.Click
        If Not lfLoading Then
            CRTBAR1.CR_SetBotao(( _
                    CRToolBar80.crEnumTBBotoes.tbGravar), CRToolBar80.crEnumTBBotaoStatus.tbHabilitado)

            CRTBAR1.CR_SetBotao(( _
                    CRToolBar80.crEnumTBBotoes.tbCancelar), CRToolBar80.crEnumTBBotaoStatus.tbHabilitado)
        End If
    End Sub

    Private Sub chkElegivelAvalMetas_Click() Handles chkElegivelAvalMetas.Click
        If Not lfLoading Then
            CRTBAR1.CR_SetBotao(( _
                    CRToolBar80.crEnumTBBotoes.tbGravar), CRToolBar80.crEnumTBBotaoStatus.tbHabilitado)

            CRTBAR1.CR_SetBotao(( _
                    CRToolBar80.crEnumTBBotoes.tbCancelar), CRToolBar80.crEnumTBBotaoStatus.tbHabilitado)
        End If
    End Sub

    Private Sub chkElegivelFuncConf_Click() Handles chkElegivelFuncConf.Click
        If Not lfLoading Then
            CRTBAR1.CR_SetBotao(( _
                    CRToolBar80.crEnumTBBotoes.tbGravar), CRToolBar80.crEnumTBBotaoStatus.tbHabilitado)

            CRTBAR1.CR_SetBotao(( _
                    CRToolBar80.crEnumTBBotoes.tbCancelar), CRToolBar80.crEnumTBBotaoStatus.tbHabilitado)
        End If
    End Sub

    ''' <summary>
    ''' The two public-sector checkboxes exclude each other: checking this one clears the career
    ''' box. Tab 1 is enabled when either box is checked, but frCargoPublico is enabled only for
    ''' this one.
    ''' </summary>
    Private Sub chkESindCargoPublico_Click() Handles chkESindCargoPublico.Click
        If chkESindCargoPublico.Value = VBRUN.CheckBoxConstants.vbChecked Then
            chkESindCarreiraPublica.Value = VBRUN.CheckBoxConstants.vbUnchecked
        End If

        If chkESindCargoPublico.Value = VBRUN.CheckBoxConstants.vbChecked _
        Or chkESindCarreiraPublica.Value = VBRUN.CheckBoxConstants.vbChecked Then
            SSTab1.set_TabEnabled(1, True)

            If chkESindCargoPublico.Value = VBRUN.CheckBoxConstants.vbChecked Then
                frCargoPublico.Enabled = True
            Else
                frCargoPublico.Enabled = False
            End If
        Else
            SSTab1.set_TabEnabled(1, False)
        End If

        ' The career field, its labels and picklist button 2 are hidden first and shown again only
        ' when this box is checked, so unchecking it always hides them.
        txCarreira.Visible = False
        lblCarreira.Visible = False
        lblTitCarreira.Visible = False
        cmdPLst(2).Visible = False
        If chkESindCargoPublico.Value = VBRUN.CheckBoxConstants.vbChecked Then
            txCarreira.Visible = True
            lblCarreira.Visible = True
            lblTitCarreira.Visible = True
            cmdPLst(2).Visible = True
        End If

        If Not lfLoading Then
            CRTBAR1.CR_SetBotao(( _
                    CRToolBar80.crEnumTBBotoes.tbGravar), CRToolBar80.crEnumTBBotaoStatus.tbHabilitado)

            CRTBAR1.CR_SetBotao(( _
                    CRToolBar80.crEnumTBBotoes.tbCancelar), CRToolBar80.crEnumTBBotaoStatus.tbHabilitado)
        End If
    End Sub

    ''' <summary>
    ''' Mirrors chkESindCargoPublico_Click, with the two boxes swapped. The career controls are only
    ''' hidden here, when this box is checked. Unchecking it leaves their visibility as it was.
    ''' </summary>
    Private Sub chkESindCarreiraPublica_Click() Handles chkESindCarreiraPublica.Click
        If chkESindCarreiraPublica.Value = VBRUN.CheckBoxConstants.vbChecked Then
            chkESindCargoPublico.Value = VBRUN.CheckBoxConstants.vbUnchecked
        End If

        If chkESindCargoPublico.Value = VBRUN.CheckBoxConstants.vbChecked _
        Or chkESindCarreiraPublica.Value = VBRUN.CheckBoxConstants.vbChecked Then
            SSTab1.set_TabEnabled(1, True)

            If chkESindCargoPublico.Value = VBRUN.CheckBoxConstants.vbChecked Then
                frCargoPublico.Enabled = True
            Else
                frCargoPublico.Enabled = False
            End If
        Else
            SSTab1.set_TabEnabled(1, False)
        End If

        If chkESindCarreiraPublica.Value = VBRUN.CheckBoxConstants.vbChecked Then
            txCarreira.Visible = False
            lblCarreira.Visible = False
            lblTitCarreira.Visible = False
            cmdPLst(2).Visible = False
        End If

        If Not lfLoading Then
            CRTBAR1.CR_SetBotao(( _
                    CRToolBar80.crEnumTBBotoes.tbGravar), CRToolBar80.crEnumTBBotaoStatus.tbHabilitado)

            CRTBAR1.CR_SetBotao(( _
                    CRToolBar80.crEnumTBBotoes.tbCancelar), CRToolBar80.crEnumTBBotaoStatus.tbHabilitado)
        End If
    End Sub

    Private Sub chkHabilitado_Click() Handles chkHabilitado.Click
        If Not lfLoading Then
            CRTBAR1.CR_SetBotao(( _
                    CRToolBar80.crEnumTBBotoes.tbGravar), CRToolBar80.crEnumTBBotaoStatus.tbHabilitado)

            CRTBAR1.CR_SetBotao(( _
                    CRToolBar80.crEnumTBBotoes.tbCancelar), CRToolBar80.crEnumTBBotaoStatus.tbHabilitado)
        End If
    End Sub

    Private Sub chkIdSecretaria_Click() Handles chkIdSecretaria.Click
        If Not lfLoading Then
            CRTBAR1.CR_SetBotao(( _
                    CRToolBar80.crEnumTBBotoes.tbGravar), CRToolBar80.crEnumTBBotaoStatus.tbHabilitado)

            CRTBAR1.CR_SetBotao(( _
                    CRToolBar80.crEnumTBBotoes.tbCancelar), CRToolBar80.crEnumTBBotaoStatus.tbHabilitado)
        End If
    End Sub

    Private Sub chkMenorAprendiz_Click() Handles chkMenorAprendiz.Click
        If Not lfLoading Then
            CRTBAR1.CR_SetBotao(( _
                    CRToolBar80.crEnumTBBotoes.tbGravar), CRToolBar80.crEnumTBBotaoStatus.tbHabilitado)

            CRTBAR1.CR_SetBotao(( _
                    CRToolBar80.crEnumTBBotoes.tbCancelar), CRToolBar80.crEnumTBBotaoStatus.tbHabilitado)
        End If
    End Sub

    Private Sub chkNIntegraESocial_Click() Handles chkNIntegraESocial.Click
        If Not lfLoading Then
            CRTBAR1.CR_SetBotao(( _
                    CRToolBar80.crEnumTBBotoes.tbGravar), CRToolBar80.crEnumTBBotaoStatus.tbHabilitado)

            CRTBAR1.CR_SetBotao(( _
                    CRToolBar80.crEnumTBBotoes.tbCancelar), CRToolBar80.crEnumTBBotaoStatus.tbHabilitado)
        End If
    End Sub

    Private Sub cmdPList_Click(ByRef Index As Short)

    End Sub
#End Region

#Region "CMDs PickList"
    ''' <summary>
    ''' Sets up the shared picklist PL1 for lookup button Index, then opens it. The Index is saved
    ''' in PL1.Indice and comes back in PL1_Change, which uses it to decide which field gets the
    ''' result. The hourglass set here is reset in PL1_Change or PL1_TrapError.
    ''' </summary>
    Private Sub cmdPlst_Click(ByRef Index As Short)


        Me.MousePointer = VBRUN.MousePointerConstants.vbHourglass
        PL1.DBClasse = CR77LibLogin.HSIS.BDClasse
        PL1.DBConexao = CR77LibLogin.HSIS.BDConexao
        PL1.Indice = Index
        ' Class-type lookup is the default; indexes 0 and 3 keep it and pass a class code in Sql,
        ' while 1 and 2 switch to a table lookup with code/description columns and two sort
        ' clauses.
        PL1.Tipo = CRPLst80.crEnumTipoPickList.pl_tbClasse

        Select Case Index
            Case 0
                PL1.Titulo = "Classificação de Cargos"
                PL1.Sql = "CLASSCAR"
            Case 1
                PL1.Tipo = CRPLst80.crEnumTipoPickList.pl_tabela
                PL1.Titulo = "Job ID"
                PL1.Campo1 = "CodigoJobId"
                PL1.Campo2 = "Denominacao"
                PL1.Sql = "CES_JOBID "
                PL1.SqlOrdCod = "ORDER BY  CodigoJobId ASC"
                PL1.SqlOrdAlfa = "ORDER BY Denominacao ASC"
            Case 2
                PL1.Tipo = CRPLst80.crEnumTipoPickList.pl_tabela
                PL1.Titulo = "Cargos"
                PL1.Campo1 = "CodCargo"
                PL1.Campo2 = "Denominacao"
                ' Alterado par chamar somente cargos Públicos
                PL1.Sql = "CES_CARGO WHERE CodEmpresa='" + Replace(CR77Lib.P_EmpCargo, "'", "''") + "' AND Habilitado=0 AND ESindCargoPublico = 2"
                ' With numeric position codes, ordering by code must convert to a number, or text
                ' order puts "10" before "2". The conversion syntax depends on BDClasse: 0 uses
                ' Val, 1 and any unlisted class use TO_NUMBER, and 2 to 4 use Cast as int.
                If CR77Lib.oModObj.CR_f76CodCargoNumerico() Then
                    If CR77LibLogin.HSIS.BDClasse = 0 Then
                        PL1.SqlOrdCod = "ORDER BY Val(Codcargo) ASC"
                    ElseIf CR77LibLogin.HSIS.BDClasse = 1 Then
                        PL1.SqlOrdCod = "ORDER BY TO_NUMBER(Codcargo) ASC"
                    ElseIf CR77LibLogin.HSIS.BDClasse = 2 Or CR77LibLogin.HSIS.BDClasse = 3 _
                           Or CR77LibLogin.HSIS.BDClasse = 4 Then
                        PL1.SqlOrdCod = "ORDER BY Cast(Codcargo as int) ASC"
                    Else
                        PL1.SqlOrdCod = "ORDER BY TO_NUMBER(Codcargo) ASC"
                    End If
                Else
                    PL1.SqlOrdCod = "ORDER BY Codcargo ASC"
                End If
                PL1.SqlOrdAlfa = "ORDER BY Denominacao ASC"
            Case 3
                PL1.Titulo = "Classificação de CBO"
                PL1.Sql = "CODCBO"
        End Select
        PL1.Ativa()

    End Sub
#End Region

#Region "Form Load, Unload e QueryUnload"
    Private Sub Form_Load() Handles MyBase.Load

        Dim nCount As Short
        Dim i As Boolean

        CR77Lib.setaHelpContextID(Me)
        Me.Icon = CR77LibView.FMDI.Icon

        Me.Top = 45
        Me.Left = 45

        ' Reads the privilege key used for positions.
        lsUsrPrivInd = C_CES.C_Priv.Cargos

        ' Sets the starting state of the nine toolbar buttons; grid clicks later replace it with
        ' "211210111".
        CRTBAR1.CR_SetBarra("222220222")

        ' oCargo must get its connection, database class and custom ID before sMostraGrid calls
        ' MontaSet.
        With oCargo
            .BD = CR77LibLogin.HSIS.BDConexao
            .TipoBanco = CR77LibLogin.HSIS.BDClasse
            .CustomID = CR77LibLogin.HSIS.CustomID
        End With

        ' The ADO helper object is configured, and module option 9/21 is read into C_Main.sOwner,
        ' only when module option 9/20 evaluates to 1.
        CR77Lib.oFAD.CR_fGetOpcaoModulo(9, 20, sUsaMegaADO)
        If Val(sUsaMegaADO) = 1 Then
            With oADOFuncao
                .BDConexao = CR77LibLogin.HSIS.BDConexao
                .BDClasse = CR77LibLogin.HSIS.BDClasse
            End With
            CR77Lib.oFAD.CR_fGetOpcaoModulo(9, 21, C_Main.sOwner)
        End If


        ' The public-sector tab starts disabled; the two public-sector checkbox handlers are what
        ' enable it.
        SSTab1.set_TabEnabled(1, False)

        lblCarreira.Caption = ""
        ' The competence and goals evaluation checkboxes are shown only when CES_CARGO has an
        ' ElegivelAvalCompet column; the result is applied below.
        i = CR77Lib.f77ExisteColunaTabela("CES_CARGO", "ElegivelAvalCompet")

        ' Layout varies by custom ID: CST0023 and CST0047 show the foreign-denomination field.
        ' CST0097 reuses it as a read-only 10-character classification filled by picklist 0.
        ' CST0139 shows the confidence checkbox.
        Select Case CR77LibLogin.HSIS.CustomID
            Case "CST0023", "CST0047"
                Label6.Visible = True
                txDenomEstr.Visible = True

            Case "CST0097"
                Label6.Visible = True
                Label6.Caption = "Classificação"
                txDenomEstr.Visible = True
                txDenomEstr.Enabled = False
                txDenomEstr.MaxLength = 10
                txDenomEstr.Width = 1200
                cmdPLst(0).Visible = True
                cmdPLst(0).Left = 5550

            Case "CST0139"
                chkElegivelFuncConf.Visible = True

        End Select

        ' The Job ID controls and picklist button 1 are shown only for CST0003, and the extra rest
        ' checkbox only for CST0146.
        If CR77LibLogin.HSIS.CustomID <> "CST0003" Then
            chkIdSecretaria.Visible = False
            lbnomejobid.Visible = False
            LblJobId.Visible = False
            txCodJobID.Visible = False
            cmdPLst(1).Visible = False
        Else
            chkIdSecretaria.Visible = True
            lbnomejobid.Visible = True
            LblJobId.Visible = True
            txCodJobID.Visible = True
            cmdPLst(1).Visible = True
        End If

        If CR77LibLogin.HSIS.CustomID <> "CST0146" Then
            chkDescansoAdicional.Visible = False
        Else
            chkDescansoAdicional.Visible = True
        End If

        If Not i Then
            chkElegivelAvalCompet.Visible = False
            chkElegivelAvalMetas.Visible = False
        End If

        ' For CST0139 the grid has a seventh Confiança column, filled by sMostraGrid from
        ' ElegivelFuncConf; otherwise it has six columns.
        With grGrade
            If CR77LibLogin.HSIS.CustomID = "CST0139" Then
                .Cols = 7
                .set_FixedAlignment(6, MSFlexGridLib.AlignmentSettings.flexAlignCenterCenter)
                .set_ColWidth(6, 900)

            Else
                .Cols = 6
            End If
            .ScrollBars = MSFlexGridLib.ScrollBarsSettings.flexScrollBarBoth
            ' Rows fill the control's height at 230 units each, e.g. a height of 4600 gives 20
            ' rows: the header plus 19 data rows.
            .Rows = .Height / 230

            .set_FixedAlignment(0, MSFlexGridLib.AlignmentSettings.flexAlignCenterCenter)
            .set_FixedAlignment(1, MSFlexGridLib.AlignmentSettings.flexAlignCenterCenter)
            .set_FixedAlignment(2, MSFlexGridLib.AlignmentSettings.flexAlignCenterCenter)
            .set_FixedAlignment(3, MSFlexGridLib.AlignmentSettings.flexAlignCenterCenter)
            .set_FixedAlignment(4, MSFlexGridLib.AlignmentSettings.flexAlignCenterCenter)
            .set_FixedAlignment(5, MSFlexGridLib.AlignmentSettings.flexAlignCenterCenter)

            .set_ColWidth(0, 1095)
            ' Column 1 takes the width left after the fixed columns, e.g. a grid 9000 wide gives
            ' 9000 - 6050 = 2950.
            .set_ColWidth(1, .Width - 6050)
            .set_ColWidth(2, 1095)
            .set_ColWidth(3, 1095)
            .set_ColWidth(4, 900)
            .set_ColWidth(5, 600)

            ' Total column width, used below to widen column 1; with the 9000 example,
            ' 1095+2950+1095+1095+900+600 = 7735.
            nCount = .get_ColWidth(0) + .get_ColWidth(1) + .get_ColWidth(2) + .get_ColWidth(3) + .get_ColWidth(4) + .get_ColWidth(5)
            .Row = 0

            .Col = 0
            .Text = "Código"
            .Col = 1
            .Text = "Denominação"
            .Col = 2
            .Text = "C.B.O."
            .Col = 3
            .Text = "C.B.O. 94"
            .Col = 4
            .Text = "Cota M.A."
            .Col = 5
            .Text = "Ativo"
            If CR77LibLogin.HSIS.CustomID = "CST0139" Then
                .Col = 6
                .Text = "Confiança"
            End If

            ' CST0023/CST0047 add a seventh column only after the headers are written, sized Width
            ' - 3000, and its width is added to nCount. Because that usually pushes nCount past
            ' the grid width, the column-1 widening below is then skipped.
            If CR77LibLogin.HSIS.CustomID = "CST0023" Or CR77LibLogin.HSIS.CustomID = "CST0047" Then
                .Cols = 7
                .set_FixedAlignment(6, MSFlexGridLib.AlignmentSettings.flexAlignCenterCenter)
                .set_ColWidth(6, .Width - 3000)
                nCount = nCount + .get_ColWidth(6)
                .Col = 6
                .Text = "Denominação Estrangeira"
            End If

        End With

        ' grGradeAux gets the same headers but no data; sMostraGrid shows it in place of grGrade
        ' while rows load, and leaves it showing when no rows come back.
        With grGradeAux
            If CR77LibLogin.HSIS.CustomID = "CST0139" Then
                .Cols = 7
                .set_FixedAlignment(6, MSFlexGridLib.AlignmentSettings.flexAlignCenterCenter)
                .set_ColWidth(6, 900)
                ' For CST0139 the 900-wide confidence column is counted into nCount here rather
                ' than in the grGrade block.
                nCount = nCount + .get_ColWidth(6)
                .Row = 0
                .Col = 6
                .Text = "Confiança"
            Else
                .Cols = 6
            End If
            .ScrollBars = MSFlexGridLib.ScrollBarsSettings.flexScrollBarBoth
            .Rows = .Height / 230

            .set_FixedAlignment(0, MSFlexGridLib.AlignmentSettings.flexAlignCenterCenter)
            .set_FixedAlignment(1, MSFlexGridLib.AlignmentSettings.flexAlignCenterCenter)
            .set_FixedAlignment(2, MSFlexGridLib.AlignmentSettings.flexAlignCenterCenter)
            .set_FixedAlignment(3, MSFlexGridLib.AlignmentSettings.flexAlignCenterCenter)
            .set_FixedAlignment(4, MSFlexGridLib.AlignmentSettings.flexAlignCenterCenter)
            .set_FixedAlignment(5, MSFlexGridLib.AlignmentSettings.flexAlignCenterCenter)

            .set_ColWidth(0, 1095)
            .set_ColWidth(1, .Width - 6050)
            .set_ColWidth(2, 1095)
            .set_ColWidth(3, 1095)
            .set_ColWidth(4, 900)
            .set_ColWidth(5, 600)

            .Row = 0
            .Col = 0
            .Text = "Código"
            .Col = 1
            .Text = "Denominação"
            .Col = 2
            .Text = "C.B.O."
            .Col = 3
            .Text = "C.B.O. 94"
            .Col = 4
            .Text = "Cota M.A."
            .Col = 5
            .Text = "Ativo"
            If CR77LibLogin.HSIS.CustomID = "CST0023" Or CR77LibLogin.HSIS.CustomID = "CST0047" Then
                .Cols = 7
                .set_FixedAlignment(6, MSFlexGridLib.AlignmentSettings.flexAlignCenterCenter)
                .set_ColWidth(6, .Width - 3000)
                .Col = 6
                .Text = "Denominação Estrangeira"
            End If

        End With
        ' Column 1 grows so that the columns plus 380 units fill the grid, e.g. 2950 + 9000 -
        ' (7735 + 380) = 3835.
        If grGrade.Width > nCount Then
            grGrade.set_ColWidth(1, grGrade.get_ColWidth(1) + grGrade.Width - (nCount + 380))
        End If
        ' Presses the toolbar's search button as the last load step, after the grids and oCargo
        ' are ready.
        CRTBAR1.CR_ClicaBotao(CRToolBar80.crEnumTBBotoes.tbPesquisar)
        Report1 = New CRRelMgr80.CRGerenciadorRelatorios
    End Sub

    Private Sub Form_QueryUnload(ByRef Cancel As Short, ByRef UnloadMode As Short) Handles MyBase.QueryUnload
        ' An enabled Save button means there are unsaved edits. A Yes answer cancels the close and
        ' presses Save, so the form stays open. Any other answer lets the close go ahead.
        If CRTBAR1.CR_BotaoAtivo(CRToolBar80.crEnumTBBotoes.tbGravar) Then
            If CR77Lib.oErr.CR_ExibeErros(1, "", 36, "Conformação", 1) = MsgBoxResult.Yes Then
                Cancel = -1
                CRTBAR1.CR_ClicaBotao(CRToolBar80.crEnumTBBotoes.tbGravar)
            End If
        End If
    End Sub

	Private Sub Form_Unload(ByRef Cancel As Short) Handles MyBase.Unload
		' Errors raised while releasing the data object are ignored so the unload is not
		' interrupted.
		On Error Resume Next
        oCargo = Nothing
		
	End Sub

    Private Sub Frame1_DragDrop(ByRef Source As Object, _
            ByRef x As Single, ByRef y As Single)

    End Sub
#End Region

#Region "Grid Grade"
    ''' <summary>
    ''' Column 0 of the clicked row holds the position code. An empty row, such as a spare row below
    ''' the data, presses Cancel. Otherwise the code is stored, the toolbar state changes and
    ''' columns 0 to 3 are highlighted.
    ''' </summary>
    Private Sub grGrade_Click() Handles grGrade.Click
        With grGrade
            .Col = 0
            If .Text = "" Then
                CRTBAR1.CR_ClicaBotao(CRToolBar80.crEnumTBBotoes.tbCancelar)
            Else
                sCodCargo = .Text
                CRTBAR1.CR_SetBarra("211210111")
                .Col = 0
                .ColSel = 3
            End If
        End With
    End Sub

    ''' <summary>
    ''' Works like a single click, except that instead of changing the toolbar state it presses the
    ''' toolbar's first-record button once sCodCargo is set.
    ''' </summary>
    Private Sub grGrade_DblClick() Handles grGrade.DblClick
        With grGrade
            .Col = 0
            If .Text = "" Then
                CRTBAR1.CR_ClicaBotao(CRToolBar80.crEnumTBBotoes.tbCancelar)
            Else
                sCodCargo = .Text
                CRTBAR1.CR_ClicaBotao(CRToolBar80.crEnumTBBotoes.tbPrimeiro)
                .Col = 0
                .ColSel = 3
            End If
        End With
    End Sub
#End Region

    Private Sub opAcumCargo_Click(ByRef Index As Short)
        If Not lfLoading Then
            CRTBAR1.CR_SetBotao(( _
                    CRToolBar80.crEnumTBBotoes.tbGravar), CRToolBar80.crEnumTBBotaoStatus.tbHabilitado)

            CRTBAR1.CR_SetBotao(( _
                    CRToolBar80.crEnumTBBotoes.tbCancelar), CRToolBar80.crEnumTBBotaoStatus.tbHabilitado)
        End If
    End Sub

    ''' <summary>
    ''' After enabling Save/Cancel, a double-click clears the option button that was double-clicked;
    ''' the other option handlers below use the same pair of click and double-click handlers.
    ''' </summary>
    Private Sub opAcumCargo_DblClick(ByRef Index As Short)
        If Not lfLoading Then
            CRTBAR1.CR_SetBotao(( _
                    CRToolBar80.crEnumTBBotoes.tbGravar), CRToolBar80.crEnumTBBotaoStatus.tbHabilitado)

            CRTBAR1.CR_SetBotao(( _
                    CRToolBar80.crEnumTBBotoes.tbCancelar), CRToolBar80.crEnumTBBotaoStatus.tbHabilitado)
            opAcumCargo(Index).Value = False
        End If
    End Sub

    Private Sub opContagemEsp_Click(ByRef Index As Short)
        If Not lfLoading Then
            CRTBAR1.CR_SetBotao(( _
                    CRToolBar80.crEnumTBBotoes.tbGravar), CRToolBar80.crEnumTBBotaoStatus.tbHabilitado)

            CRTBAR1.CR_SetBotao(( _
                    CRToolBar80.crEnumTBBotoes.tbCancelar), CRToolBar80.crEnumTBBotaoStatus.tbHabilitado)
        End If
    End Sub

    Private Sub opContagemEsp_DblClick(ByRef Index As Short)
        If Not lfLoading Then
            CRTBAR1.CR_SetBotao(( _
                    CRToolBar80.crEnumTBBotoes.tbGravar), CRToolBar80.crEnumTBBotaoStatus.tbHabilitado)

            CRTBAR1.CR_SetBotao(( _
                    CRToolBar80.crEnumTBBotoes.tbCancelar), CRToolBar80.crEnumTBBotaoStatus.tbHabilitado)
            opContagemEsp(Index).Value = False
        End If
    End Sub

    Private Sub opDedicExcl_Click(ByRef Index As Short)
        If Not lfLoading Then
            CRTBAR1.CR_SetBotao(( _
                    CRToolBar80.crEnumTBBotoes.tbGravar), CRToolBar80.crEnumTBBotaoStatus.tbHabilitado)

            CRTBAR1.CR_SetBotao(( _
                    CRToolBar80.crEnumTBBotoes.tbCancelar), CRToolBar80.crEnumTBBotaoStatus.tbHabilitado)
        End If
    End Sub

    Private Sub opDedicExcl_DblClick(ByRef Index As Short)
        If Not lfLoading Then
            CRTBAR1.CR_SetBotao(( _
                    CRToolBar80.crEnumTBBotoes.tbGravar), CRToolBar80.crEnumTBBotaoStatus.tbHabilitado)

            CRTBAR1.CR_SetBotao(( _
                    CRToolBar80.crEnumTBBotoes.tbCancelar), CRToolBar80.crEnumTBBotaoStatus.tbHabilitado)
            opDedicExcl(Index).Value = False
        End If
    End Sub

    Private Sub opSitCargo_Click(ByRef Index As Short)
        If Not lfLoading Then
            CRTBAR1.CR_SetBotao(( _
                    CRToolBar80.crEnumTBBotoes.tbGravar), CRToolBar80.crEnumTBBotaoStatus.tbHabilitado)

            CRTBAR1.CR_SetBotao(( _
                    CRToolBar80.crEnumTBBotoes.tbCancelar), CRToolBar80.crEnumTBBotaoStatus.tbHabilitado)
        End If
    End Sub

    Private Sub opSitCargo_DblClick(ByRef Index As Short)
        If Not lfLoading Then
            CRTBAR1.CR_SetBotao(( _
                    CRToolBar80.crEnumTBBotoes.tbGravar), CRToolBar80.crEnumTBBotaoStatus.tbHabilitado)

            CRTBAR1.CR_SetBotao(( _
                    CRToolBar80.crEnumTBBotoes.tbCancelar), CRToolBar80.crEnumTBBotaoStatus.tbHabilitado)
            opSitCargo(Index).Value = False
        End If
    End Sub

    ''' <summary>
    ''' Status False means the picklist returned nothing: fields 0, 2 and 3 are cleared and the Job
    ''' ID field keeps its value. On success, Retorno1 holds the code and Retorno2 the description,
    ''' and the description is used only for Job ID and career.
    ''' </summary>
    Private Sub PL1_Change(ByVal Indice As Short, ByVal Status As Boolean) Handles PL1.Change
        If Not Status Then
            Select Case Indice
                Case 0
                    txDenomEstr.Text = ""

                Case 2
                    txCarreira.Text = ""
                    lblCarreira.Caption = ""

                Case 3
                    txCodCBO.Text = ""
            End Select

        Else
            Select Case Indice
                Case 0
                    txDenomEstr.Text = PL1.Retorno1
                Case 1
                    txCodJobID.Text = PL1.Retorno1
                    lbnomejobid.Caption = PL1.Retorno2
                Case 2
                    txCarreira.Text = PL1.Retorno1
                    lblCarreira.Caption = PL1.Retorno2
                Case 3 ' codigo de cbo
                    txCodCBO.Text = PL1.Retorno1
            End Select
        End If

        ' Resets the hourglass that cmdPlst_Click set before opening the picklist.
        Me.MousePointer = VBRUN.MousePointerConstants.vbDefault 'Seta MousePointer para padrão

    End Sub

    ''' <summary>
    ''' Reports picklist failures and also resets the hourglass, because PL1_Change does not run on
    ''' this path.
    ''' </summary>
    Private Sub PL1_TrapError(ByVal Tipo As Short, ByVal CodErro As Integer, ByVal Descricao As String, ByVal OndeOcorreu As String) Handles PL1.TrapError
        CR77Lib.oErr.CR_TrataErros(CodErro, Descricao, 16, "Picklist")
        Me.MousePointer = VBRUN.MousePointerConstants.vbDefault
    End Sub

    ''' <summary>
    ''' Runs when the career field is filled from picklist 2 as well as when the user types, so a
    ''' picklist choice also marks the record dirty.
    ''' </summary>
    Private Sub txCarreira_Change() Handles txCarreira.Change
        If Not lfLoading Then
            CRTBAR1.CR_SetBotao(( _
                    CRToolBar80.crEnumTBBotoes.tbGravar), CRToolBar80.crEnumTBBotaoStatus.tbHabilitado)

            CRTBAR1.CR_SetBotao(( _
                    CRToolBar80.crEnumTBBotoes.tbCancelar), CRToolBar80.crEnumTBBotaoStatus.tbHabilitado)
        End If
    End Sub

    Private Sub txCodCBO_Change() Handles txCodCBO.Change
        If Not lfLoading Then
            CRTBAR1.CR_SetBotao(( _
                    CRToolBar80.crEnumTBBotoes.tbGravar), CRToolBar80.crEnumTBBotaoStatus.tbHabilitado)

            CRTBAR1.CR_SetBotao(( _
                    CRToolBar80.crEnumTBBotoes.tbCancelar), CRToolBar80.crEnumTBBotaoStatus.tbHabilitado)
        End If
    End Sub

    Private Sub txCodCBO2002_Change() Handles txCodCBO2002.Change
        If Not lfLoading Then
            CRTBAR1.CR_SetBotao(( _
                    CRToolBar80.crEnumTBBotoes.tbGravar), CRToolBar80.crEnumTBBotaoStatus.tbHabilitado)

            CRTBAR1.CR_SetBotao(( _
                    CRToolBar80.crEnumTBBotoes.tbCancelar), CRToolBar80.crEnumTBBotaoStatus.tbHabilitado)
        End If
    End Sub

    Private Sub txDenom_Change() Handles txDenom.Change
        If Not lfLoading Then
            CRTBAR1.CR_SetBotao(( _
                    CRToolBar80.crEnumTBBotoes.tbGravar), CRToolBar80.crEnumTBBotaoStatus.tbHabilitado)

            CRTBAR1.CR_SetBotao(( _
                    CRToolBar80.crEnumTBBotoes.tbCancelar), CRToolBar80.crEnumTBBotaoStatus.tbHabilitado)
        End If
    End Sub

    Private Sub txDenomEstr_Change() Handles txDenomEstr.Change
        If Not lfLoading Then
            CRTBAR1.CR_SetBotao(( _
                    CRToolBar80.crEnumTBBotoes.tbGravar), CRToolBar80.crEnumTBBotaoStatus.tbHabilitado)

            CRTBAR1.CR_SetBotao(( _
                    CRToolBar80.crEnumTBBotoes.tbCancelar), CRToolBar80.crEnumTBBotaoStatus.tbHabilitado)
        End If
    End Sub
#Region "Mostra Grid"
    ''' <summary>
    ''' Reloads every position of the current company into grGrade. The form's error handler sends
    ''' both success and failure to Exit_Proc, which presses Cancel and restores the pointer.
    ''' </summary>
    Private Sub sMostraGrid()
        On Error GoTo Trata_Erro
        Dim res As Short
        Dim i As Short
        Dim lNumCargoNumerico As Boolean

        Me.MousePointer = VBRUN.MousePointerConstants.vbHourglass

        With grGrade
            ' Setting Rows to 1 first throws away the old data rows; the grid is then resized to
            ' fill its height at 235 units per row, e.g. 4700 gives 20.
            .Rows = 1
            .Rows = grGrade.Height / 235
        End With

        lNumCargoNumerico = CR77Lib.oModObj.CR_f76CodCargoNumerico()

        SSTab1.Tab = 0

        ' grGrade is hidden while it is filled; grGradeAux stands in and is swapped back only if
        ' at least one row was read.
        grGrade.Visible = False
        grGradeAux.Visible = True

        With oCargo
            .CodEmpresa = CR77Lib.P_EmpCargo
            .OrdemSet = iOrdem
            ' Habilitado is 9 when the active-only box is checked and 0 otherwise, and oCargo
            ' applies it as the filter.
            If chkCargosAtivos.Value = VBRUN.CheckBoxConstants.vbChecked Then
                .Habilitado = 9
            Else
                .Habilitado = 0
            End If
            .TotalSet = True
            If lNumCargoNumerico Then
                .CargoNumerico = 1
            Else
                .CargoNumerico = 0
            End If
            .TodosCargos = True

            .MontaSet()

            ' Retorno 0 means a current row is available; the loop reads rows until LeProximo sets
            ' a non-zero Retorno.
            If .Retorno = 0 Then
                i = 1
                While .Retorno = 0
                    grGrade.Row = i

                    grGrade.Col = 0
                    grGrade.set_ColAlignment(0, MSFlexGridLib.AlignmentSettings.flexAlignLeftBottom)
                    grGrade.Text = .CodCargo
                    grGrade.Col = 1
                    grGrade.set_ColAlignment(1, MSFlexGridLib.AlignmentSettings.flexAlignLeftBottom)
                    grGrade.Text = .Denominacao
                    grGrade.Col = 2
                    grGrade.set_ColAlignment(2, MSFlexGridLib.AlignmentSettings.flexAlignCenterCenter)
                    grGrade.Text = .CodCBO
                    grGrade.Col = 3
                    grGrade.set_ColAlignment(3, MSFlexGridLib.AlignmentSettings.flexAlignCenterCenter)
                    grGrade.Text = .CodCBO2002
                    grGrade.Col = 4
                    grGrade.set_ColAlignment(4, MSFlexGridLib.AlignmentSettings.flexAlignCenterCenter)
                    ' The quota column shows Sim when MenorAprendiz is 1, while the active column
                    ' is inverted: HABILITADO = 1 displays Não.
                    grGrade.Text = If(.MenorAprendiz = 1, "Sim", "Não")
                    grGrade.Col = 5
                    grGrade.set_ColAlignment(5, MSFlexGridLib.AlignmentSettings.flexAlignCenterCenter)
                    grGrade.Text = If(.HABILITADO = 1, "Não", "Sim")
                    If CR77LibLogin.HSIS.CustomID = "CST0139" Then
                        grGrade.Col = 6
                        grGrade.set_ColAlignment(6, MSFlexGridLib.AlignmentSettings.flexAlignCenterCenter)
                        grGrade.Text = If(.ElegivelFuncConf = 1, "Sim", "Não")
                    End If
                    If CR77LibLogin.HSIS.CustomID = "CST0023" Or CR77LibLogin.HSIS.CustomID = "CST0047" Then
                        grGrade.Col = 6
                        grGrade.set_ColAlignment(6, MSFlexGridLib.AlignmentSettings.flexAlignLeftBottom)
                        grGrade.Text = .DenomEstrangeira
                    End If

                    i = i + 1
                    'Criado o If para aumentar o número de linhas quando?
                    'chegar o final do Grid pois o FlexGrid tava em modelo
                    'não compatível com a nova lógica do SetMode
                    If i > (grGrade.Rows - 1) Then
                        grGrade.Rows = i + 1
                    End If
                    .LeProximo()
                    ' Lets the window process pending messages between rows so the screen keeps
                    ' responding during long loads.
                    VB6Methods.DoEvents6()
                End While
                grGradeAux.Visible = False
                grGrade.Visible = True
            End If
        End With

Exit_Proc:
        ' Pressing Cancel on every exit puts the toolbar back into its idle state after a reload.
        CRTBAR1.CR_ClicaBotao(CRToolBar80.crEnumTBBotoes.tbCancelar)
        Me.MousePointer = VBRUN.MousePointerConstants.vbDefault
        Exit Sub
Trata_Erro:
        ' Shows the error with its number and description, then falls through to the shared exit.
        res = CR77Lib.oErr.CR_ExibeErros(Err.Number, Err.Description, 16, "Exibição da Tela", 0)
        Resume Exit_Proc
    End Sub
#End Region
''' <summary>
''' Runs when picklist 1 fills the Job ID field as well as when the user types.
''' </summary>
Private Sub txCodJobID_Change() Handles txCodJobID.Change
    If Not lfLoading Then
        CRTBAR1.CR_SetBotao( _
                CRToolBar80.crEnumTBBotoes.tbGravar, CRToolBar80.crEnumTBBotaoStatus.tbHabilitado)

        CRTBAR1.CR_SetBotao( _
                CRToolBar80.crEnumTBBotoes.tbCancelar, CRToolBar80.crEnumTBBotaoStatus.tbHabilitado)
    End If
End Sub

''' <summary>
''' Changes to the law date and law number fields on the public-sector tab enable Save/Cancel, just
''' like fields on the main tab.
''' </summary>
Private Sub txeESDtLei_Change() Handles txeESDtLei.Change
    If Not lfLoading Then
        CRTBAR1.CR_SetBotao( _
                CRToolBar80.crEnumTBBotoes.tbGravar, CRToolBar80.crEnumTBBotaoStatus.tbHabilitado)

        CRTBAR1.CR_SetBotao( _
                CRToolBar80.crEnumTBBotoes.tbCancelar, CRToolBar80.crEnumTBBotaoStatus.tbHabilitado)
    End If
End Sub

Private Sub txNrLei_Change() Handles txNrLei.Change
    If Not lfLoading Then
        CRTBAR1.CR_SetBotao( _
                CRToolBar80.crEnumTBBotoes.tbGravar, CRToolBar80.crEnumTBBotaoStatus.tbHabilitado)

        CRTBAR1.CR_SetBotao( _
                CRToolBar80.crEnumTBBotoes.tbCancelar, CRToolBar80.crEnumTBBotaoStatus.tbHabilitado)
    End If
End Sub
End Class
